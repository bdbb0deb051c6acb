-- The database that ScrapReport reads, with a few sample rows: build it with
-- sqlite3 ScrapDataSet.db < src/ScrapDataSet.sql
CREATE TABLE Product (
    ProductID INTEGER PRIMARY KEY,
    Name TEXT NOT NULL
);

CREATE TABLE WorkOrder (
    WorkOrderID INTEGER PRIMARY KEY,
    ProductID INTEGER NOT NULL REFERENCES Product (ProductID),
    OrderQty INTEGER NOT NULL,
    StockedQty INTEGER NOT NULL,
    ScrappedQty INTEGER NOT NULL
);

INSERT INTO Product (ProductID, Name) VALUES
    (1, 'Chain Stay'),
    (2, 'Seat Tube'),
    (3, 'Down Tube');

INSERT INTO WorkOrder (WorkOrderID, ProductID, OrderQty, StockedQty, ScrappedQty) VALUES
    (1, 1, 200, 195, 5),
    (2, 2, 80, 80, 0),
    (3, 3, 40, 37, 3);
