' Loads the attributes of one station into this form. An ID set through iniID before the form
' loads is the one the Load handler reads. The handler fills the shared tables dt and dt2, either
' from the tactic table or through setForm. setForm then calls Fill_Form, and Load translates the
' captions of Panel1's controls.
Imports System.Drawing.Printing
Partial Public Class frmOnePAGERPanama
    Inherits System.Windows.Forms.Form

    Sub iniID(ByVal ID As Integer)
        myOutlID = ID
    End Sub
    Private Sub ROForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If Version > 1 Then
        Else
            Dim tabComboCoverage As DataTable = BD.QueryView("select BASE_CODE,LK_GRP_NAME, if(" & Language & " = '',CODE_NAME," & Language & ") as name from LK where LK_GRP_NAME = 'TYPE_OF_OPERATION2' or  LK_GRP_NAME = 'FORECOURT_LAYOUT2'")
            Dim dv As DataView = tabComboCoverage.DefaultView.Table.DefaultView
        End If

        ' Margins are in hundredths of an inch, so each side gets a tenth of an inch.
        Dim mymargins As New System.Drawing.Printing.Margins(10, 10, 10, 10)

        'Sets the PageSetting Margins to the new specifications.
        PrintDocument1.DefaultPageSettings.Margins = mymargins
        PrintDocument1.DefaultPageSettings.Landscape = False

        ' An ID at or below zero falls back to the current station; if that is also unset, the
        ' message is shown and loading stops.
        If myOutlID <= 0 Then
            If Estacion > 0 Then
                myOutlID = Estacion
            Else
                MsgBox("Store Id missing...")
                Return
            End If

        End If

        Me.Text = "Atributos de la Estación - " & myOutlID
        If IS_THIS_A_TACTIC Then

            dt = BD.queryDataTable("SELECT * from OUTL_TAC Where OUTL_ID= " & myOutlID & " And Tactic_ID=" & myTacticID & ";")

            ' Rows(0) needs a matching OUTL_TAC row. A tactic of type 2 reuses its own row as dt2;
            ' any other type takes dt2 from the station's OUTL row.
            If BD.QueryView("SELECT TAC_TYpe from OUTL_TAC Where OUTL_ID= " & myOutlID & " And Tactic_ID=" & myTacticID & ";").Rows(0)(0) = 2 Then
                dt2 = dt
            Else
                dt2 = BD.queryDataTable("SELECT * from OUTL Where OUTL_ID= " & myOutlID)
            End If

        Else
            setForm("SELECT * from OUTL Where OUTL_ID= " & myOutlID)
        End If

        ' Language names a column; where that column is empty for a row, CODE_NAME is used
        ' instead.
        tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Language & " = '',CODE_NAME," & Language & "),LK_GRP_NAME from LK order by BASE_CODE")

        ToolTip1.RemoveAll()     ' remove any tooltip messages
        ToolTip1.Active = True   ' activate the tooltip control
        Dim temp As Object
        For Each temp In Panel1.Controls
            ' Only labels, buttons and check boxes placed directly in Panel1 are translated.
            ' Controls inside nested containers keep their text.
            If TypeName(temp) = "Label" Or TypeName(temp) = "Button" Or TypeName(temp) = "CheckBox" Then
                'the name string can be retrieved directly
                Try
                    temp.Text = Translated_Str(temp.text)

                Catch ex As Exception
                    ' A failed translation is reported and the loop goes on with the next control.
                    MsgBox(ex.Message)
                End Try
            End If
        Next

        Me.Text = Translated_Str(Me.Text)

    End Sub

    Sub setForm(ByVal query As String)
        ' The empty check comes before the query, so an empty form runs no query.
        If formEmpty Then
            Fill_Form_Empty()
            Return
        End If


        dt = BD.queryDataTable(query)
        dt2 = dt
        ' dt2 is the same table as dt, so dr and dr2 are the same first row.
        dr = dt.Rows(0)
        dr2 = dt2.Rows(0)
        Fill_Form()

    End Sub

    Sub setForm_With_Overrides(ByVal query As String)
        dt = BD.queryDataTable(query)
        dt2 = dt
        dr = dt.Rows(0)
        dr2 = dt2.Rows(0)
        dr = dt.Rows(0)

        tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Language & " = '',CODE_NAME," & Language & "),LK_GRP_NAME from LK order by BASE_CODE")

        ' Unlike setForm, the query and lookup load run even when the form ends up empty.
        If formEmpty Then
            Fill_Form_Empty()
            Return
        End If

        Fill_Form()

    End Sub

End Class
