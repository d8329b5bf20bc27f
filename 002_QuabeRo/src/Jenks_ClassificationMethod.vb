''' <summary>
''' Picks class break values for a column of VVSR_TAC by finding the largest jumps between
''' consecutive sorted values, then shows them in a message box. CreateNatBreaks reads the rows
''' ordered by the chosen field and measures each row's gap to the previous row, either as a raw
''' difference or as that difference divided by the current value. It keeps the five largest gaps in
''' descending order, together with the value that ends each gap, and finally sorts those values
''' ascending. Only the two gap modes are computed; the Jenks mode stops with a message.
''' </summary>
Public Module Jenks_ClassificationMethod

    Public Const moRawGaps As Integer = 0
    Public Const moRatioGaps As Integer = 1
    Public Const moJenks As Integer = 2

    Public Sub CreateNatBreaks(ByVal gapConstant As Integer, ByVal Field_Name As String)

        Dim Classes As Integer = 6
        Dim TDT As System.Data.DataTable
        Dim i, j As Integer
        Dim Lastvalue, currentValue As Double
        Dim currentInterval As Double
        Dim nextValue As Double
        Dim minGap As Double
        Dim gap As Double
        Dim breaks(Classes - 2) As Double
        Dim classBreaks(Classes - 2) As Double
        Dim A(UBound(classBreaks)) As Double


        TDT = BCGbd.BD.queryDataTable("SELECT * FROM  VVSR_TAC Where Calc_Vol>0 And Ref_Prod=1 and TACTIC_ID=0 ORDER BY " + Field_Name)
        minGap = 999999999

        ' With rows ascending, raw gaps are never negative, so -1 marks an empty slot that any gap
        ' will fill.
        For j = 0 To UBound(breaks)
            breaks(j) = -1
        Next

        ' Row 0 is read before the loop; an empty table has nothing to classify.
        If TDT.Rows.Count = 0 Then Exit Sub
        currentValue = CDbl(TDT.Rows(0).Item(Field_Name))
        Lastvalue = CDbl(TDT.Rows(0).Item(Field_Name))
        Dim m As Integer

        For i = 0 To TDT.Rows.Count - 1
            currentValue = CDbl(TDT.Rows(i).Item(Field_Name))
            If currentValue < minGap Then minGap = currentValue
            currentInterval = CDbl(currentValue - Lastvalue)
            Select Case gapConstant
                Case moRawGaps
                    gap = currentInterval
                Case moRatioGaps

                    gap = currentInterval / currentValue
                Case moJenks

                    MsgBox("Jenks not yet supported.")
                    Exit Sub

                Case Else
            End Select


            For j = 0 To UBound(breaks)
                If gap > breaks(j) Then
                    For m = UBound(breaks) To j + 1 Step -1

                        breaks(m) = breaks(m - 1)
                        classBreaks(m) = classBreaks(m - 1)

                    Next

                    breaks(j) = gap
                    ' When the shift loop ends, m equals j, and it also equals j when the loop
                    ' runs zero times, so the value goes into the freed slot j. For example,
                    ' values 1,2,5,6,20 give gaps 0,1,3,1,14 and leave classBreaks as 20,5,2,6,1.
                    classBreaks(m) = currentValue
                    Exit For
                End If
            Next
            Lastvalue = currentValue
        Next
        Dim t As Integer
        t = UBound(classBreaks) + 1

        A(0) = classBreaks(0)
        For i = 0 To UBound(classBreaks)
            If classBreaks(i) < A(0) Then A(0) = classBreaks(i)
        Next

        ' Each A(j) is the smallest break above A(j-1), so A ends up ascending; duplicate breaks
        ' collapse into one, and positions left unfilled stay 999999999.
        For j = 1 To t - 1
            A(j) = 999999999
            For i = 0 To UBound(classBreaks)
                If classBreaks(i) < A(j) Then
                    If classBreaks(i) > A(j - 1) Then A(j) = classBreaks(i)
                End If
            Next

        Next
        MsgBox(A(0) & " -- " & A(1) & " -- " & A(2) & " -- " & A(3) & " -- " & A(4))

    End Sub

End Module
