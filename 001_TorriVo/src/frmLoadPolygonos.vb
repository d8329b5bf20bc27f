Imports BCGbd
''' <summary>
''' TA > Load > Single Area: picks a saved area (to show it, or to edit its polygon) or a
''' submarket. The choice is left in whereSubmarket, Edit_Poly and AREAS_ID for the caller.
''' </summary>
Public Class frmLoadPolygonos

    Private Sub frmLoadPolygonos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Nothing stays picked from an earlier load, so CANCEL leaves no area and no submarket.
        whereSubmarket = ""
        Edit_Poly = False
        AREAS_ID = 0

        ' Demand areas (DMD_AREA_ID) are themes, not trade areas.
        FillComboBox(cboArea, BD.QueryView("select AREA_ID, Area_Name from AREAS where ifnull(DMD_AREA_ID,0)=0 order by Area_Name"), True, "")
        FillComboBox(cboSubmarket, BD.QueryView("select distinct SUB_MKTS_NUM, SUB_MKTS_NUM from OUTL where SUB_MKTS_NUM is not null order by SUB_MKTS_NUM"), True, "")

        endLoadFormShowDialog(Me, DorvanexStyle1, components)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' A submarket wins over an area, as the caller reads them.
        If cboSubmarket.SelectedIndex > 0 Then
            whereSubmarket = "OUTL.SUB_MKTS_NUM=" & cboSubmarket.SelectedValue
        ElseIf cboArea.SelectedIndex > 0 Then
            AREAS_ID = CInt(cboArea.SelectedValue)
            Edit_Poly = chbEdit.Checked
        Else
            MsgBox(Translated_Str("please select one"))
            Exit Sub
        End If
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Close()
    End Sub
End Class
