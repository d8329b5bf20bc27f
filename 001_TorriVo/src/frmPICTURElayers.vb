' Lets the user choose picture overlays stored in the PicturesOverlay table, order them, and draw
' them on a page shown in a web browser. Load fills the left list with every overlay name from the
' table kept in tb. The add and remove buttons move names between the left list and the chosen
' list on the right, and the up and down buttons reorder the right list. The draw button looks up
' each chosen name's corners and url and passes them, in right-list order, to the page's LoadJPG
' script.
Imports BCGbd
Public Class frmPICTURElayers
    ''' <summary>
    ''' Filled once in Load; butAddAll and butRemoveAll rebuild both lists from it rather than from
    ''' the list boxes.
    ''' </summary>
    Private tb As DataTable
    Private Sub frmPICTURElayers_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ListBox1.SelectionMode = SelectionMode.MultiSimple
        ListBox2.SelectionMode = SelectionMode.MultiExtended

        tb = BD.QueryView("select ID, Name from PicturesOverlay ")
        Try
            For i As Integer = 0 To tb.Rows.Count - 1
                ' Column 1 is Name, so the lists hold names only and no ID; Button1_Click later
                ' finds rows by name.
                ListBox1.Items.Add(tb.Rows(i).Item(1))
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub butAddAll_Click(sender As Object, e As EventArgs) Handles butAddAll.Click
        ListBox2.Items.Clear()
        For i As Integer = 0 To tb.Rows.Count - 1
            ListBox2.Items.Add(tb.Rows(i).Item(1))
        Next
        ListBox1.Items.Clear()
    End Sub

    Private Sub butRemoveAll_Click(sender As Object, e As EventArgs) Handles butRemoveAll.Click
        ListBox2.Items.Clear()
        ListBox1.Items.Clear()

        For i As Integer = 0 To tb.Rows.Count - 1
            ListBox1.Items.Add(tb.Rows(i).Item(1))
        Next
    End Sub

    Private Sub butAddOne_Click(sender As Object, e As EventArgs) Handles butAddOne.Click
        Try
            Dim lLastIndex As Integer = ListBox1.Items.Count - 1
            ' Walks from the end so RemoveAt never shifts an index still to be checked: with items
            ' 0 to 3 and items 1 and 3 selected, removing 3 first leaves item 1 at index 1. Moved
            ' names are appended to the other list in reverse order.
            For lI As Integer = lLastIndex To 0 Step -1
                If ListBox1.GetSelected(lI) = True Then
                    ListBox2.Items.Add(ListBox1.GetItemText(ListBox1.Items(lI)))
                    ListBox1.Items.RemoveAt(lI)
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    Private Sub butRemoveOne_Click(sender As Object, e As EventArgs) Handles butRemoveOne.Click
        Try
            Dim lLastIndex As Integer = ListBox2.Items.Count - 1
            For lI As Integer = lLastIndex To 0 Step -1
                If ListBox2.GetSelected(lI) = True Then
                    ListBox1.Items.Add(ListBox2.GetItemText(ListBox2.Items(lI)))
                    ListBox2.Items.RemoveAt(lI)
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    Private Sub butUp_Click(sender As Object, e As EventArgs) Handles butUp.Click
        Try
            Dim lSelectedItem As Object = ListBox2.SelectedItem
            If Not lSelectedItem Is Nothing Then
                Dim lPos As Integer = ListBox2.Items.IndexOf(lSelectedItem)
                ' Position 0 is already the top, so it stays put.
                If lPos <> 0 Then
                    ListBox2.Items.RemoveAt(lPos)
                    lPos -= 1
                    ' Reinserting one place higher swaps the item with its neighbour. Reselecting
                    ' it lets repeated clicks keep moving the same item.
                    ListBox2.Items.Insert(lPos, lSelectedItem)
                    ListBox2.SelectedIndex = lPos
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub butDown_Click(sender As Object, e As EventArgs) Handles butDown.Click
        Try
            Dim lSelectedItem As Object = ListBox2.SelectedItem
            If Not lSelectedItem Is Nothing Then
                Dim lPos As Integer = ListBox2.Items.IndexOf(lSelectedItem)
                ' The last item cannot move further down.
                If lPos < ListBox2.Items.Count - 1 Then
                    ListBox2.Items.RemoveAt(lPos)
                    lPos += 1
                    ListBox2.Items.Insert(lPos, lSelectedItem)
                    ListBox2.SelectedIndex = lPos
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim tbb As DataTable
        Me.Cursor = Cursors.WaitCursor

        Dim suggerimento As Integer

        suggerimento = ListBox2.Items.Count

        ' The cursor was set to wait above, so it is reset before leaving.
        If suggerimento = 0 Then
            MsgBox("please select at least one")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        For i As Integer = 0 To suggerimento - 1
            ' Single quotes are doubled so a name containing an apostrophe stays inside the SQL
            ' literal. Only the first matching row is used.
            tbb = BD.QueryView("select SW_laty_num,SW_lonx_num,NE_laty_num,NE_lonx_num,url from PicturesOverlay where Name='" & ListBox2.GetItemText(ListBox2.Items(i)).ToString.Replace("'", "''") & "'")
            ' Six slots (0 to 5) are made, but only 0 to 4 are filled, so slot 5 is passed as
            ' Nothing.
            Dim myArray As Object() = New Object(5) {}

            myArray(0) = tbb.Rows(0).Item("SW_laty_num")
            myArray(1) = tbb.Rows(0).Item("SW_lonx_num")
            myArray(2) = tbb.Rows(0).Item("NE_laty_num")
            myArray(3) = tbb.Rows(0).Item("NE_lonx_num")
            myArray(4) = tbb.Rows(0).Item("url")

            ' The arguments are the south-west latitude and longitude, the north-east latitude and
            ' longitude, then the url. They are sent in right-list order, so up and down change
            ' the order of the calls.
            Utilities2.webBrowser.Document.InvokeScript("LoadJPG", myArray)
        Next
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' This clears the overlays on the page only; both lists stay as they are.
        Utilities2.webBrowser.Document.InvokeScript("clearOverlayJPG")
    End Sub
End Class
