' Sets up an outlet-attribute editing form whose Load handler reads the NEW_RECORD flag that INI
' stores. Load shows two navigation buttons only for one ApplicationEmpresaUser value, sets print
' page settings, and fills the brand, region and city lists from distinct OUTL values. It then
' either clears the form or loads the OUTL row for nSubjectOUTL into dt and dr before Fill_Form.
' Finally it translates captions through Translated_Str.
Imports Microsoft.Office.Interop
Imports ZedGraph

Partial Public Class frmOnePAGERgasLatEdit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Call before showing the form, since Load branches on the NEW_RECORD set here; lat and lon
    ''' are only stored.
    ''' </summary>
    Public Sub INI(ByVal newR As Boolean, ByVal lat As Single, ByVal lon As Single)
        NEW_RECORD = newR
        newLatitud = lat
        newLongitud = lon
    End Sub

    Private Sub ROForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ApplicationEmpresaUser = "DORVANEX" Then
            butDORVANEXNext.Visible = True
            butDORVANEXPrevious.Visible = True
        Else
            butDORVANEXNext.Visible = False
            butDORVANEXPrevious.Visible = False
        End If

        ' Margins are in hundredths of an inch, so 10 is a tenth of an inch on each side.
        Dim margins As New System.Drawing.Printing.Margins(10, 10, 10, 10)
        PrintDocument1.DefaultPageSettings.Margins = margins
        PrintDocument1.DefaultPageSettings.Landscape = False

        ' Each list gets only distinct, non-null values, sorted by name.
        FillComboBox(cboGASBrand, BD.QueryView("select distinct P1_BR_NAME,P1_BR_NAME from OUTL where P1_BR_NAME is not null order by P1_BR_NAME"), True, "")
        FillComboBox(cboCVSBrand, BD.QueryView("select distinct P3_BR_NAME,P3_BR_NAME from OUTL where P3_BR_NAME is not null order by P3_BR_NAME"), True, "")
        FillComboBox(cboGNVBrand, BD.QueryView("select distinct P4_BR_NAME,P4_BR_NAME from OUTL where P4_BR_NAME is not null order by P4_BR_NAME"), True, "")

        FillComboBox(cbRegion, BD.QueryView("select distinct REGION,REGION from OUTL where REGION is not null order by REGION"), True, "")
        FillComboBox(cbCity, BD.QueryView("select distinct CITY,CITY from OUTL where CITY is not null order by CITY"), True, "")

        ' Set before the caption translation loop below.
        MainModule.Language = "Spanish"

        ToolTip1.RemoveAll()
        ToolTip1.Active = True

        If NEW_RECORD = True Then
            Form_Header.Text = "Atributos de la Nueva Estación"
            Clear_Form()
            Me.Text = "Atributos: New"
            NEW_RECORD = True
            txtOUTL_ID.Text = ""
        Else
            Form_Header.Text = "Atributos de la Estación - " & nSubjectOUTL.ToString()
            ' Rows.Item(0) requires a matching row; if the query returns none, it throws before
            ' Fill_Form.
            dt = BD.QueryView("SELECT * from OUTL Where OUTL_ID= " & nSubjectOUTL & ";")
            dr = dt.Rows.Item(0)
            Fill_Form()
            Set_Error_Mesages()
        End If
        Dim lTabNum As Integer
        ' Translates only direct children of each tab page and controls one level inside a
        ' GroupBox; deeper nesting is skipped.
        For lTabNum = 0 To TabControl1.TabPages.Count - 1

            For Each ctrl In TabControl1.TabPages(lTabNum).Controls


                If TypeName(ctrl) = "GroupBox" Then

                    For Each ctrl2 In ctrl.Controls
                        If TypeName(ctrl2) = "Label" Or TypeName(ctrl2) = "Button" Or TypeName(ctrl2) = "CheckBox" Then

                            Try
                                ctrl2.Text = Translated_Str(ctrl2.Text)

                            Catch ex As Exception
                                ' A failed translation shows the message, keeps that caption, and
                                ' the loop goes on.
                                MsgBox(ex.Message)

                            End Try

                        End If
                    Next

                Else

                    If TypeName(ctrl) = "Label" Or TypeName(ctrl) = "Button" Or TypeName(ctrl) = "CheckBox" Then

                        Try
                            ctrl.Text = Translated_Str(ctrl.Text)

                        Catch ex As Exception
                            MsgBox(ex.Message)

                        End Try

                    End If

                End If

            Next
        Next
        ' The title is translated last, after the branch above has set it.
        Me.Text = Translated_Str(Me.Text)

    End Sub

End Class
