''' <summary>
''' Quad Position List of the tactic window: the quad list (frmQuadList) of the outlets of one
''' tactic with the quadrant each falls in after the tactic. As in the quad chart, the first half
''' of the position says whether its actual volume is above (HP) or below (LP) the tactic's average
''' volume of that product, the second half the same for its location volume: "LP &amp; HP" is an
''' outlet that sells less than average on a better than average location.
''' </summary>
Public Class frmQuadPPsositionList
    Inherits frmQuadList

    Public Overloads Sub ini(ByVal tacticID As Integer, ByVal title As String)
        Dim tactic As DataTable = BD.QueryView("SELECT TACTIC_DESC FROM TACTIC WHERE TACTIC_ID=" & tacticID)
        ini("SELECT V.OUTL_ID, V.OUTL_NAME AS Name, V.BR_NAME AS Brand, P.Abreviacion AS Prod, " &
            " ROUND(V.LOC_VOL) AS `Loc Vol`, ROUND(V.CALC_AFT_CIERRE) AS `Actual Vol`, " &
            " CONCAT(IF(V.CALC_AFT_CIERRE>A.AVG_VOL,'HP','LP'),' & ',IF(V.LOC_VOL>A.AVG_VOL,'HP','LP')) AS Position " &
            " FROM VVSR_TAC AS V INNER JOIN PRODS AS P ON P.Ref_Prod=V.Ref_Prod " &
            " INNER JOIN (SELECT Ref_Prod, AVG(CALC_AFT_CIERRE) AS AVG_VOL FROM VVSR_TAC WHERE TACTIC_ID=" & tacticID & " AND CALC_AFT_CIERRE>0 GROUP BY Ref_Prod) AS A ON A.Ref_Prod=V.Ref_Prod " &
            " WHERE V.TACTIC_ID=" & tacticID & " AND V.CALC_AFT_CIERRE>0 ORDER BY V.Ref_Prod, Position, V.OUTL_ID",
            title & " - " & If(tactic.Rows.Count > 0, tactic.Rows(0)(0).ToString, tacticID.ToString))
    End Sub
End Class
