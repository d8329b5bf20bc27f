' Sets up the station-attributes form when it loads: picks lookup names by version, sets print
' margins and portrait layout, resolves the station id, reads the data rows into dr and dr2, then
' fills the form and translates its texts. setMyTacticID and set_is_a_Tactic set state that the
' Load handler reads, so they must be called before the form is shown.
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Imports TorriVo.language

Partial Public Class OnePAGER
    Inherits System.Windows.Forms.Form

    Sub setMyTacticID(ByVal Id As Integer)
        MY_TACTIC_ID = Id
    End Sub

    Public Sub set_is_a_Tactic()
        IS_THIS_A_TACTIC = True
    End Sub

    Private Sub ROForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If (MainModule.Version > 1) Then
            combobcg1.LookUp = "TYPE_OF_OPERATION1"
            combobcg23.LookUp = "Disposicion_Islas1"
            combobcg14.LookUp = "FORECOURT_LAYOUT1"
        Else
            combobcg1.LookUp = "TYPE_OF_OPERATION2"
            combobcg23.LookUp = "Disposicion_Islas2"
            combobcg14.LookUp = "FORECOURT_LAYOUT2"
        End If


        Dim dd As New Printing.Margins(10, 10, 10, 10)
        PrintDocument1.DefaultPageSettings.Margins = dd

        PrintDocument1.DefaultPageSettings.Landscape = False

        ' If neither id is positive, the message is shown and the form closes without loading.
        If (MainModule.nSubjectNum <= 0) Then
            If MainModule.Estacion > 0 Then
                MainModule.nSubjectNum = MainModule.Estacion
            Else
                MsgBox("Store Id missing...")
                Me.Close()
                Exit Sub
            End If
        End If

        Form_Header.Text = "Atributos de la Estación - " & MainModule.nSubjectNum

        If IS_THIS_A_TACTIC Then
            dt = BD.queryDataTable("SELECT * from OUTL_TAC Where OUTL_ID= " & MainModule.nSubjectNum & " And Tactic_ID=" & MY_TACTIC_ID & ";")
            ' For a tactic of type 2, dt2 is the same table as dt; for any other type, dr2 comes
            ' from the base OUTL row.
            If BD.QueryView("SELECT TAC_TYpe from OUTL_TAC Where OUTL_ID= " & MainModule.nSubjectNum & " And Tactic_ID=" & MY_TACTIC_ID & ";").Rows(0)(0) = 2 Then
                dt2 = dt
            Else
                dt2 = BD.queryDataTable("SELECT * from OUTL Where OUTL_ID= " & MainModule.nSubjectNum)
            End If
        Else
            dt = BD.queryDataTable("SELECT * from OUTL Where OUTL_ID= " & MainModule.nSubjectNum)
            dt2 = dt
        End If

        ' Rows(0) throws if the query returned no rows.
        dr = dt.Rows(0)
        dr2 = dt2.Rows(0)

        ' The language setting is used as a column name; rows where that column is empty fall back
        ' to CODE_NAME.
        tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & MainModule.Language & " = '',CODE_NAME," & MainModule.Language & "),LK_GRP_NAME from LK order by BASE_CODE")
        ToolTip1.RemoveAll()
        ToolTip1.Active = True

        Fill_Form()


        ' Only labels, buttons and checkboxes directly inside Panel1 are translated; a failure
        ' shows its message and the loop goes on.
        For Each ctrl As Object In Panel1.Controls
            If TypeName(ctrl) = "Label" Or TypeName(ctrl) = "Button" Or TypeName(ctrl) = "CheckBox" Then
                Try : ctrl.Text = Utilitarios.Translated_Str(ctrl.Text) : Catch ex As Exception : MsgBox(ex.Message) : End Try
            End If
        Next
        Me.Text = Utilitarios.Translated_Str(Me.Text)
    End Sub
End Class
