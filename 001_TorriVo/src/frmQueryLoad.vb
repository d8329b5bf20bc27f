' Shows the saved query names from the QUERIES table in alphabetical order, translates the form's
' captions, and hands the chosen query's ID back through LoadQueryID. The caller should read
' LoadQueryID only after the dialog closes with OK, because every other way out leaves it at 0.
Imports BCGbd
Public Class frmQueryLoad
    ''' <summary>
    ''' Zero means no query was chosen. A matched ID replaces it only when OK is pressed.
    ''' </summary>
    Public LoadQueryID As Integer = 0
    Private Sub frmQueryLoad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim d As DataTable = BD.QueryView("select Name from QUERIES order by Name")
        For i As Integer = 0 To d.Rows.Count - 1
            ListBox1.Items.Add(d.Rows(i).Item(0))
        Next

        ' Only top-level controls and controls one level inside a GroupBox are translated. Deeper
        ' nesting and other containers keep their text, and a failed translation shows its message
        ' and moves on to the next control.
        For Each c As Object In Me.Controls
            If TypeName(c) = "GroupBox" Then
                For Each m As Object In c.Controls
                    If TypeName(m) = "Label" Or TypeName(m) = "Button" Or TypeName(m) = "CheckBox" Then
                        Try
                            m.Text = Translated_Str(m.Text)
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End If
                Next
            Else
                If TypeName(c) = "Label" Or TypeName(c) = "Button" Or TypeName(c) = "CheckBox" Then
                    Try
                        c.Text = Translated_Str(c.Text)
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End If
            End If
        Next

        Me.Text = Translated_Str(Me.Text)
        Call endLoadFormShowDialog(Me, DorvanexStyle1, components)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            If ListBox1.SelectedItem = Nothing Then
                LoadQueryID = 0
                MsgBox("please select at one")
                Exit Sub
            End If
            ' Quotes are doubled so a name containing an apostrophe stays one literal. The name is
            ' compared exactly; only the first row returned is
            ' used.
            Dim d As DataTable = BD.QueryView("select ID from QUERIES where Name ='" & ListBox1.SelectedItem.ToString.Replace("'", "''") & "'")
            If d.Rows.Count > 0 Then
                LoadQueryID = d.Rows(0).Item(0)
            Else
                LoadQueryID = 0
            End If
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch x As Exception
            MsgBox(x.Message)
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Cancel always returns 0, even if an ID was set earlier.
        LoadQueryID = 0
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
