Imports System.Data
Imports ItemBinding
Imports Telerik.Reporting

' Stands in for the report host: creates the Scrapped Items report as a host would and prints it
' as text, one line per band, values separated by tabs.
Module Program
    Sub Main()
        Dim report As New ScrapReport()
        Dim header = report.Items.OfType(Of PageHeaderSection)().First().Items.Cast(Of TextBox)()
        Dim detail = report.Items.OfType(Of DetailSection)().First().Items.Cast(Of TextBox)()

        Console.WriteLine(Evaluate(header.First(), Nothing))
        Console.WriteLine(String.Join(vbTab, header.Skip(1).Select(Function(box) Evaluate(box, Nothing))))
        For Each row As DataRow In CType(report.DataSource, DataSet).Tables(0).Rows
            Console.WriteLine(String.Join(vbTab, detail.Select(Function(box) Evaluate(box, row))))
        Next
    End Sub

    ' "=Fields.X" is the row's column X; "=F(Fields.A, Fields.B)" calls ScrapReport's shared function F.
    Function Evaluate(box As TextBox, row As DataRow) As String
        Dim value As Object = box.Value
        If box.Value.StartsWith("=Fields.") Then
            value = row(box.Value.Substring("=Fields.".Length))
        ElseIf box.Value.StartsWith("=") Then
            Dim open = box.Value.IndexOf("("c)
            Dim arguments = box.Value.Substring(open + 1).TrimEnd(")"c).Split(","c).
                Select(Function(field) row(field.Trim().Substring("Fields.".Length))).ToArray()
            value = GetType(ScrapReport).GetMethod(box.Value.Substring(1, open - 1)).Invoke(Nothing, arguments)
        End If
        Return If(box.Format Is Nothing, value.ToString(), String.Format(box.Format, value))
    End Function
End Module
