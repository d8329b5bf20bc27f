Option Strict On
Imports System.Math
Module Jenks_ClassificationMethod

    Public Const moRawGaps As Integer = 0, moRatioGaps As Integer = 1, moJenks As Integer = 2

    Public Sub CreateNatBreaks(ByVal gapConstant As Integer, ByVal Field_Name As String)
        'gapConstant allows for different methods of evaluating the greatest gaps.
        'moRawGaps is just the difference current and previous value, moRatioGaps is
        'current/previous, and moJenks is Jenks se within group variance. In this
        'implementation, the first two are not optimized, but do produce good results.
        'the current data array shoud be sorted, otherwise the final printout will be
        'somewhat confusing
        Dim number As Double

        Dim nbreaks As Integer = 6
        Dim gap(nbreaks - 2) As Double
        Dim level_top(nbreaks - 2) As Double
        Dim breaks((UBound(level_top))) As Double
        Dim count As Integer
        Dim iterate1 As Integer
        Dim temp_db As DataTable
        'now need to sort data in order to compute raw or ratio gaps
        temp_db = queryDataTable("SELECT * FROM  VVSR_TAC Where Calc_Vol>0 And Ref_Prod=1 and TACTIC_ID=0 ORDER BY `" & Replace(Field_Name, "`", "``") & "`")
        Dim count_element As Integer
        Dim current, difference, gapsize, lower, minValue As Double
        minValue = 999999999
        For initialize1 = 0 To UBound(gap)
            gap(initialize1) = -1
        Next
        ' An empty table has nothing to classify. The first row's gap is 0 because lower starts equal to it.
        If temp_db.Rows.Count = 0 Then Exit Sub
        current = CDbl(temp_db.Rows(0).Item(Field_Name))
        lower = CDbl(temp_db.Rows(0).Item(Field_Name))

        'now loop through all values finding the largest gaps but force those gaps to be at least
        'greater than gapsize to avoid grouping obvious groups together for large data sets
        'using 1-D k-means might be better, but that is exponentially hard in time.
        'But it would be possible to construct a decision tree learner for 1-D data, since
        'ranges of values would have to form the leaves
        For count_element = 0 To CInt(temp_db.Rows.Count - 1)
            current = CDbl(temp_db.Rows(count_element).Item(Field_Name))
            If current < minValue Then
                minValue = current
            End If
            difference = current - lower
            Select Case gapConstant
                Case 0
                    gapsize = difference
                Case 1
                    ' The ratio divides by the upper value: 100 then 150 gives 50/150 ≈ 0.333.
                    gapsize = difference / current
                Case 2
                    MsgBox("Jenks not yet supported.")
                    Exit Sub
            End Select
            'now we need to compare this gapsize to largest previous gaps
            'first see if gapsize is any bigger
            For count = 0 To UBound(gap)
                ' Strict comparison keeps the earlier value on ties. Gaps start at -1, so the
                ' first row's zero gap is always recorded.
                If gapsize > gap(count) Then
                    'need to move all gap and level_top elements down before inserting current vals
                    For iterate1 = UBound(gap) To (count + 1) Step -1
                        gap(iterate1) = gap(iterate1 - 1)
                        level_top(iterate1) = level_top(iterate1 - 1)
                    Next
                    gap(count) = gapsize
                    ' After the shift loop, iterate1 always equals count, even when the loop body
                    ' never runs, so this writes to the slot just opened.
                    level_top(iterate1) = current
                    Exit For
                End If
            Next
            lower = current
        Next

        Dim levels_used As Integer
        Dim index As Integer

        'now we have a certain number of levels, count levels used from 0 the highest used array element
        levels_used = UBound(level_top) + 1
        breaks(0) = level_top(0)
        For index = 0 To UBound(level_top)
            If level_top(index) < breaks(0) Then
                breaks(0) = level_top(index)
            End If
        Next
        ' Each break is the smallest level_top above the previous break. Duplicate values leave
        ' 999999999 as a sentinel.
        For index = 1 To levels_used - 1
            breaks(index) = 999999999
            For count_element = 0 To UBound(level_top)
                If level_top(count_element) < breaks(index) Then
                    If level_top(count_element) > breaks(index - 1) Then
                        breaks(index) = level_top(count_element)
                    End If
                End If
            Next
        Next
        ' All five breaks are shown.
        MsgBox(breaks(0) & " -- " & breaks(1) & " -- " & breaks(2) & " -- " & breaks(3) & " -- " & breaks(4))
    End Sub

End Module
