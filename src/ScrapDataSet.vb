''' <summary>
''' The typed DataSet that ScrapReport binds: one table, ScrapDataSetTable, whose columns are typed as
''' ScrapReport.ScrapPercent takes them.
''' </summary>
Public Class ScrapDataSet
    Inherits System.Data.DataSet

    Public ReadOnly Property ScrapDataSetTable As System.Data.DataTable

    Public Sub New()
        ScrapDataSetTable = Tables.Add("ScrapDataSetTable")
        ScrapDataSetTable.Columns.Add("Name", GetType(String))
        ScrapDataSetTable.Columns.Add("OrderQty", GetType(Integer))
        ScrapDataSetTable.Columns.Add("ScrappedQty", GetType(Short))
        ScrapDataSetTable.Columns.Add("StockedQty", GetType(Integer))
    End Sub
End Class

Namespace ScrapDataSetTableAdapters
    ''' <summary>Fills ScrapDataSetTable from the database that the ScrapConnectionString setting names.</summary>
    Public Class ScrapDataSetTableAdapter
        Public Property ClearBeforeFill As Boolean = True

        ''' <summary>Loads the work orders that scrapped something; returns the number of rows read.</summary>
        Public Function Fill(ByVal dataTable As System.Data.DataTable) As Integer
            Using connection As New Microsoft.Data.Sqlite.SqliteConnection(My.MySettings.Default.ScrapConnectionString)
                connection.Open()
                Dim command = connection.CreateCommand()
                command.CommandText = "SELECT Product.Name, WorkOrder.OrderQty, WorkOrder.ScrappedQty, WorkOrder.StockedQty " &
                    "FROM WorkOrder JOIN Product ON Product.ProductID = WorkOrder.ProductID " &
                    "WHERE WorkOrder.ScrappedQty > 0 ORDER BY WorkOrder.WorkOrderID"
                Using reader = command.ExecuteReader()
                    If ClearBeforeFill Then dataTable.Clear()
                    Dim count = dataTable.Rows.Count
                    dataTable.Load(reader)
                    Return dataTable.Rows.Count - count
                End Using
            End Using
        End Function
    End Class
End Namespace
