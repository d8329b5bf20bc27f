' Stand-in for Excel, the host program that frmViewTactic and frmTacCompare drive through COM
' (Microsoft.Office.Interop.Excel) to export a grid. Excel is not on this machine. This keeps
' only the members those exports call: Application (and ApplicationClass), Workbooks.Add,
' Workbook.Sheets(name), Worksheet.Cells(row, column), SaveAs, Close and Quit. SaveAs writes the
' cells it was given to the file as plain text: one line per row, cells separated by tabs, rows
' and columns from 1 up to the highest one written.
Namespace Microsoft.Office.Interop.Excel

    Public Class Application
        Public ReadOnly Property Workbooks As New Workbooks

        Public Sub Quit()
        End Sub
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Workbooks
        Public Function Add(Optional template As Object = Nothing) As Workbook
            Return New Workbook
        End Function
    End Class

    Public Class Workbook
        Public ReadOnly Property Sheets As New Sheets

        Public Sub Close()
        End Sub
    End Class

    Public Class Sheets
        Private ReadOnly byName As New Dictionary(Of String, Worksheet)(StringComparer.OrdinalIgnoreCase)

        ''' <summary>A new workbook holds one sheet, named "Sheet1"; any other name is not found.</summary>
        Default Public ReadOnly Property Item(index As Object) As Object
            Get
                Dim name As String = If(TypeOf index Is String, CStr(index), "Sheet" & CStr(index))
                If Not String.Equals(name, "Sheet1", StringComparison.OrdinalIgnoreCase) Then
                    Throw New System.Runtime.InteropServices.COMException("Invalid index.")
                End If
                If Not byName.ContainsKey(name) Then byName(name) = New Worksheet
                Return byName(name)
            End Get
        End Property
    End Class

    Public Class Worksheet
        Private ReadOnly values As New Dictionary(Of Integer, Dictionary(Of Integer, Object))

        Public Property Cells(row As Integer, column As Integer) As Object
            Get
                If values.ContainsKey(row) AndAlso values(row).ContainsKey(column) Then Return values(row)(column)
                Return Nothing
            End Get
            Set(value As Object)
                If Not values.ContainsKey(row) Then values(row) = New Dictionary(Of Integer, Object)
                values(row)(column) = value
            End Set
        End Property

        Public Sub SaveAs(Filename As String)
            Dim lastRow As Integer = 0, lastColumn As Integer = 0
            For Each r In values
                lastRow = Math.Max(lastRow, r.Key)
                For Each c In r.Value.Keys
                    lastColumn = Math.Max(lastColumn, c)
                Next
            Next
            Dim text As New System.Text.StringBuilder
            For r = 1 To lastRow
                Dim cellsOfRow(lastColumn - 1) As String
                For c = 1 To lastColumn
                    cellsOfRow(c - 1) = Convert.ToString(Cells(r, c))
                Next
                text.Append(String.Join(vbTab, cellsOfRow)).Append(vbLf)
            Next
            System.IO.File.WriteAllText(Filename, text.ToString())
        End Sub
    End Class
End Namespace
