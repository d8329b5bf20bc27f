Imports BCGbd
''' <summary>
''' TA > Load > Multiple Areas: draws the checked areas together and summarises their outlets
''' as one trade area. The ids are left in AREAS_ID_MULTIPLES ("3,7,12").
''' </summary>
Public Class frmLoadSeveralPolygones
    Private tb As DataTable

    Private Sub frmLoadSeveralPolygones_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tb = BD.QueryView("select AREA_ID, Area_Name from AREAS where ifnull(DMD_AREA_ID,0)=0 order by Area_Name")
        For i As Integer = 0 To tb.Rows.Count - 1
            CheckedListBox1.Items.Add(NZ(tb.Rows(i)("Area_Name"), tb.Rows(i)("AREA_ID")))
        Next
        endLoadFormShowDialog(Me, DorvanexStyle1, components)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If CheckedListBox1.CheckedIndices.Count = 0 Then
            MsgBox(Translated_Str("please select at least one"))
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        AREAS_ID_MULTIPLES = ""
        For Each i As Integer In CheckedListBox1.CheckedIndices
            AREAS_ID_MULTIPLES &= IIf(AREAS_ID_MULTIPLES = "", "", ",") & tb.Rows(i)("AREA_ID")
        Next

        ' The areas are drawn in the colour each was saved with.
        HTML_Functions.DrawZones(BD.QueryView("select c.Area_ID, c.Lat, c.Lon, a.Area_Name, a.Color from AREAS_COORDINATES as c inner join AREAS as a on a.AREA_ID=c.Area_ID where c.Area_ID in (" & AREAS_ID_MULTIPLES & ") order by c.Area_ID, c.SeqNum"))

        ' An outlet in two of the areas is counted once.
        Dim frmA As New frmTASummary
        frmA.ini_(ActiveProduct, SelectecTacticID, " FROM OUTL inner join (select distinct OUTL_ID from AREAS_OUTL where AREA_ID in (" & AREAS_ID_MULTIPLES & ")) as A on OUTL.OUTL_ID=A.OUTL_ID" _
                  & " LEFT join VVSR_TAC on (OUTL.OUTL_ID=VVSR_TAC.OUTL_ID and VVSR_TAC.Ref_Prod=" & ActiveProduct & " and VVSR_TAC.Tactic_ID=0) Order by OUTL.OUTL_ID")
        frmA.Show()
        Me.Cursor = Cursors.Default
        Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Close()
    End Sub
End Class
