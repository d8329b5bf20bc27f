''' <summary>
''' The outlets inside the isochrone the map has drawn, summarised as a trade area.
''' </summary>
Public Class frmIsoSelected
    Inherits frmTASummary

    ''' <summary>
    ''' selected is the map's where clause, "OUTL_ID=5 or OUTL_ID=9 ". OUTL_ID is qualified
    ''' because VVSR_TAC has the column too.
    ''' </summary>
    Public Overloads Sub ini_(ByVal selected As String)
        ini_(ActiveProduct, SelectecTacticID, " FROM OUTL LEFT join VVSR_TAC on (OUTL.OUTL_ID=VVSR_TAC.OUTL_ID and VVSR_TAC.Ref_Prod=" & ActiveProduct & " and VVSR_TAC.Tactic_ID=0) where " _
             & selected.Replace("OUTL_ID", "OUTL.OUTL_ID") & " Order by OUTL.OUTL_ID")
        Text = "Isochrone"
    End Sub
End Class
