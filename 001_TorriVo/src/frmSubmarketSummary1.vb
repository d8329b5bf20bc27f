''' <summary>
''' The outlets of the submarket chosen in frmLoadPolygonos (whereSubmarket), summarised as a
''' trade area.
''' </summary>
Public Class frmSubmarketSummary1
    Inherits frmTASummary

    Public Sub loadProduct(ByVal product As Integer)
        ini_(product, 0, " FROM OUTL LEFT join VVSR_TAC on (OUTL.OUTL_ID=VVSR_TAC.OUTL_ID and VVSR_TAC.Ref_Prod=" & product & " and VVSR_TAC.Tactic_ID=0) where " _
             & whereSubmarket & " Order by OUTL.OUTL_ID")
        Text = "Submarket Summary - " & whereSubmarket
    End Sub
End Class
