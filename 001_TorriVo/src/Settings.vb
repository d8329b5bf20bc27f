' Loads the saved distance and curve choice from the first row of the Settings table into the
' form, translates label, button and checkbox captions and the title, and Button1 writes both
' values back to every row.
Imports BCGbd

Public Class Settings

    Private Sub Settings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        With Me.TA_CURVE
            .Items.Clear()
            .Items.Add("Normal")
            .Items.Add("Steep")
            .Items.Add("Long")
            .Items.Add("In Between")
        End With

        With Me.TA_DIST
            .DecimalPlaces = 2
            .Minimum = 0
            .Maximum = 10
            .Increment = 0.1D
        End With

        Dim DT As DataTable

        DT = BD.QueryView("Select * From Settings;")

        If DT.Rows.Count > 0 Then
            Me.TA_DIST.Value = DT.Rows(0).Item("DIST")
            ' CURVE is used as the list index, so the four items added above must keep their
            ' order; a value outside -1 to 3 throws.
            Me.TA_CURVE.SelectedIndex = DT.Rows(0).Item("CURVE")
        End If

        Dim con As Control

        For Each con In Me.Controls

            If TypeName(con) = "Label" Or TypeName(con) = "Button" Or TypeName(con) = "CheckBox" Then

                Try
                    con.Text = Translated_Str(con.Text)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

            End If

        Next

        Me.Text = Translated_Str(Me.Text)
        Call endLoadFormShowDialog(Me, DorvanexStyle1, components)

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' InvariantCulture writes 2.5 as "2.5" rather than "2,5", keeping the SQL valid.
        BD.QueryUpdate("Update Settings set Dist=" & TA_DIST.Value.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", Curve=" & Me.TA_CURVE.SelectedIndex & " Where 1=1;")

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
