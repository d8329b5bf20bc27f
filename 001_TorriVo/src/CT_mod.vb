Option Compare Text
Imports BCGbd

Public Class CT_mod
    Public Function CT(ByRef inSql As String) As String
        ''''' This modul uses its own method for its cross tab querry
        On Error GoTo err_
        Dim a As Object
        Dim b, c, Data, Clause, Aggregate As String
        Dim crossTable As DataTable
        Dim oRow As DataRow

        crossTable = New DataTable

        'Scoot in SQL string, hook its source, target, Aggregate maths function 

        'Extract Cross tab DATA vale, colomn and source
        'SELECT DOKKM AS Department, SUM(IF(TRANSFORM = 1, 1, 0)) AS IPG, SUM(IF(TRANSFORM = 2, 1, 0)) AS GM INTO New FROM nieuw GROUP BY DOKKM ORDER BY DOKKM;
        'TRANSFORM Count(Weekdata)
        'SELECT LIENR, SUM(IF(Weekdata = 1, 1, 0)) AS IPG, SUM(IF(Weekdata = 2, 1, 0)) AS GM INTO New FROM CTdata GROUP BY LIENR ORDER BY LIENR;
        'TRANSFORM avg(bfiets)
        'SELECT LIENR, avg(IF(Weekdata = 1, bfiets,Null)) AS IPG, avg(IF(Weekdata = 2, bfiets,Null)) AS GM INTO New FROM CTdata GROUP BY LIENR ORDER BY LIENR;
        b = giveBetween(inSql, "FROM", "GROUP BY")
        c = giveBetween(inSql, "PIVOT", ";")
        Data = giveBetween(inSql, "GROUP BY", "PIVOT")
        Clause = giveBetween(inSql, "(", ")")
        Aggregate = giveBetween(inSql, "TRANSFORM", "(")
        'verify values
        If b = "" Or c = "" Or Data = "" Or Clause = "" Or Aggregate = "" Then
            MsgBox("Can't read TRANSFORM statement, please check", MsgBoxStyle.Exclamation, "Error")
            Return ""
        End If

        If Aggregate = "stdev" Or Aggregate = "var" Then
            MsgBox(Aggregate & " is not implemented in mySQL yet.", MsgBoxStyle.OkOnly, "Sorry")
            Return ""
        End If

        If Aggregate = "First" Or Aggregate = "last" Then
            MsgBox("We don't use " & Aggregate & " in the real world, it's just wrong." & "(And it's not in mySQL anyway)", MsgBoxStyle.OkOnly, "NO!")
            Return ""
        End If

        crossTable = BCGbd.BD.QueryView("SELECT DISTINCT " & c & " FROM " & b & " ORDER BY " & c & ";")
        a = "SELECT " & Data

        For i As Integer = 0 To crossTable.Rows.Count - 1
            oRow = crossTable.Rows(i)
            If Aggregate = "Count" Then
                a = a & ", " & "SUM(IF(" & c & " = '" & Replace(oRow.Item(0).ToString(), "'", "''") & "',1,0)) AS '" & Replace(oRow.Item(0).ToString(), "'", "''") & "'"
            Else
                a = a & ", " & Aggregate & "(IF(" & c & " = '" & Replace(oRow.Item(0).ToString(), "'", "''") & "'," & Clause & ",Null)) AS '" & Replace(oRow.Item(0).ToString(), "'", "''") & "'"

            End If
        Next

        a = a & " FROM " & b & " GROUP BY " & Data & " ORDER BY " & Data & ";"
        crossTable = Nothing
        Return a

err_:
        MsgBox(Err.Description)
    End Function
    Private Function giveBetween(ByRef inString As String, ByRef Point1 As String, ByRef Point2 As String) As String
        ' error handeling for startposition > endingPoint
        On Error Resume Next
        Dim b As Int16
        Dim c As Int16
        Dim Result As String
        b = InStr(1, inString, Point1, CompareMethod.Text) + Len(Point1)
        c = InStr(1, inString, Point2, CompareMethod.Text)
        Result = Mid(inString, b, c - b)
        Return Trim(Result)
    End Function
End Class
