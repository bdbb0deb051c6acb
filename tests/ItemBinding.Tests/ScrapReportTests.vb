Imports System.Data
Imports System.IO
Imports ItemBinding
Imports Microsoft.Data.Sqlite
Imports Xunit

' One class: the tests share ScrapDataSet.db, the file that the default connection string names.
Public Class ScrapReportTests
    ''' <summary>
    ''' Replaces ScrapDataSet.db with a fresh database built by the script; ClearAllPools runs first
    ''' so that pooled connections from an earlier test release the file before it is deleted.
    ''' </summary>
    Private Shared Sub NewDatabase(script As String)
        SqliteConnection.ClearAllPools()
        File.Delete("ScrapDataSet.db")
        Using connection As New SqliteConnection("Data Source=ScrapDataSet.db")
            connection.Open()
            Dim command = connection.CreateCommand()
            command.CommandText = script
            command.ExecuteNonQuery()
        End Using
    End Sub

    <Fact>
    Public Sub ReportLoadsTheScrappedWorkOrders()
        NewDatabase(File.ReadAllText("ScrapDataSet.sql"))

        Dim report As New ScrapReport()

        ' Rows are compared through ItemArray, so the expected values must follow ScrapDataSet's
        ' column order and CLR types, which is why the scrapped quantity is a Short.
        Dim rows = CType(report.DataSource, ScrapDataSet).ScrapDataSetTable.Rows.Cast(Of DataRow)().Select(Function(row) row.ItemArray)
        Assert.Equal(New Object()() {
            New Object() {"Chain Stay", 200, CShort(5), 195},
            New Object() {"Down Tube", 40, CShort(3), 37}}, rows)
    End Sub

    <Fact>
    Public Sub ReportWithoutTheTableIsEmpty()
        ' An empty script leaves a database with no WorkOrder or Product table, and the test
        ' requires the report to end up with an empty table rather than an exception.
        NewDatabase("")

        Dim report As New ScrapReport()

        Assert.Empty(CType(report.DataSource, ScrapDataSet).ScrapDataSetTable.Rows)
    End Sub

    <Fact>
    Public Sub ScrapPercentIsTheFractionScrapped()
        ' ScrapPercent gives a fraction, not a hundredfold value: 5 scrapped of 200 ordered is
        ' 0.025. A zero order quantity gives infinity, or NaN when nothing was scrapped either,
        ' rather than an exception.
        Assert.Equal(0.025, ScrapReport.ScrapPercent(200, 5))
        Assert.Equal(Double.PositiveInfinity, ScrapReport.ScrapPercent(0, 5))
        Assert.Equal(Double.NaN, ScrapReport.ScrapPercent(0, 0))
    End Sub
End Class
