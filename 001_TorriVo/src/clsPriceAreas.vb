' Builds a PZ table of outlets and their strongest competitors, then groups outlets into numbered
' zones. Run_PriceAreas fills PZ from OUTL and GAS_TACTIC_RESULT, pairs outlets that share a
' competitor, and calls CIASrecursiva to flood-fill a zone number across each connected group. It
' then writes the zones and reverse-direction volume effects back to PZ.
Imports BCGbd

Class clsPriceAreas

    Public Function Run_PriceAreas(ByVal Min_N_KC As Integer, ByVal Min_VOL_Change As Integer) As Boolean
        Try
            BD.QueryInsert("CREATE TABLE IF NOT EXISTS `PZ` ( `ID` INT(10) NOT NULL AUTO_INCREMENT, `SO` INT(10) NOT NULL, `Competitor_ID` INT(10) NOT NULL, `Type_Comp` VARCHAR(5) NOT NULL, `CIA_ID` INT(10) NOT NULL, `Ref_Prod` SMALLINT(6) NOT NULL,  `Vol_Change` INT(10) NOT NULL, `Vol_SO_EFFECT` INT(10) NOT NULL, `ZONE_ID` INT(10) NOT NULL, `KC` TINYINT(4) NOT NULL, `ACTIVE` SMALLINT(6) NOT NULL DEFAULT '1', `COMMENTS` VARCHAR(200) NOT NULL DEFAULT '', 	PRIMARY KEY (`ID`) ) COLLATE='utf8_general_ci' ENGINE = InnoDB ROW_FORMAT=DEFAULT")
            ' PZ is created if absent and then emptied, so each run rebuilds it from scratch.
            BD.QueryDelete("Delete  From PZ;")
            Dim Tb1 As DataTable = BD.queryDataTable("Select * From OUTL Where (P1_BR_NAME='TERPEL' or P1_BR_NAME='ACCEL') And (Type_Of_Operation<5) And (P1_Vol>0)")
            For I = 0 To Tb1.Rows.Count - 1
                ' PRIM rows take up to Min_N_KC+1 rows with no threshold or self filter, so
                ' Min_N_KC=3 allows at most 4.
                BD.QueryInsert("INSERT Into PZ (`SO` ,	`Competitor_ID`, `CIA_ID`, `Ref_Prod`, `Vol_Change`, `Type_Comp` )  Select `SO` , `Competitor_ID`, " & Tb1.Rows(I)("OUTL_ID") & ", 1, Vol_Change, 'PRIM' From `GAS_TACTIC_RESULT`  " & " Where(SO = " & Tb1.Rows(I)("OUTL_ID") & " )" & " Order By VOL_CHANGE Desc Limit 0," & (Min_N_KC + 1))
                ' Finds up to Min_N_KC other outlets whose Vol_Change exceeds Min_VOL_Change; each
                ' one's own top competitors are then copied as SEC rows under this outlet's
                ' CIA_ID.
                Dim TbResult As DataTable = BD.queryDataTable("Select `SO` , `Competitor_ID`, " & I & ", 1, Vol_Change From `GAS_TACTIC_RESULT`   Where(SO = " & Tb1.Rows(I)("OUTL_ID") & " And Vol_Change>" & Min_VOL_Change & " And (SO <> Competitor_ID))" & " Order By VOL_CHANGE Desc Limit 0," & Min_N_KC)
                If TbResult.Rows.Count > 0 Then
                    For J = 0 To TbResult.Rows.Count - 1
                        BD.QueryInsert("INSERT Into PZ (`SO` ,	`Competitor_ID`, `CIA_ID`, `Ref_Prod`, `Vol_Change`, `Type_Comp` )  Select `SO` , `Competitor_ID`, " & Tb1.Rows(I)("OUTL_ID") & ", 1, Vol_Change, 'SEC' From `GAS_TACTIC_RESULT`  " & " Where(SO = " & TbResult.Rows(J)("Competitor_ID") & " And Vol_Change>" & Min_VOL_Change & " And (SO <> Competitor_ID))" & " Order By VOL_CHANGE Desc Limit 0," & Min_N_KC)
                    Next
                End If
            Next I
            ' The self-join pairs CIA_IDs that share any Competitor_ID, so every CIA_ID also pairs
            ' with itself; zoneID starts null.
            Dim Tb2 As DataTable = BD.QueryView("select distinct a.CIA_ID as CIAfrom, b.CIA_ID as CIAto, null as zoneID from PZ as a inner join PZ as b on (a.Competitor_ID=b.Competitor_ID) order by  a.CIA_ID, b.CIA_ID")
            Dim N_ZONES As Integer = 1
            For I = 0 To Tb2.Rows.Count - 1
                ' An unlabelled pair of different outlets seeds a new zone, and the flood fill
                ' labels its whole group.
                If IsDBNull(Tb2.Rows(I)("zoneID")) And Tb2.Rows(I)("CIAfrom") <> Tb2.Rows(I)("CIAto") Then
                    CIASrecursiva(Tb2, Tb2.Rows(I)("CIAfrom"), N_ZONES)
                    N_ZONES += 1
                End If
            Next
            ' Outlets paired only with themselves get one zone each: if 10 and 20 share competitor
            ' 7 they form zone 1, and an isolated 30 gets zone 2.
            For Each FILA As DataRow In Tb2.Select("zoneID is null and CIAfrom= CIAto")
                CIASrecursiva(Tb2, FILA.Item("CIAfrom"), N_ZONES)
                N_ZONES += 1
            Next
            Dim LastCIA As Integer = 0
            For I = 0 To Tb2.Rows.Count - 1
                ' Rows are sorted by CIAfrom, so each outlet's first row carries its zone.
                If Tb2.Rows(I)("CIAfrom") <> LastCIA Then
                    BD.QueryUpdate("update PZ set ZONE_ID=" & Tb2.Rows(I)("zoneID") & " where CIA_ID=" & Tb2.Rows(I)("CIAfrom"))
                    LastCIA = Tb2.Rows(I)("CIAfrom")
                End If
            Next
            ' Vol_SO_EFFECT takes the change in the reverse direction, competitor on outlet.
            BD.QueryUpdate("update PZ Inner Join GAS_TACTIC_RESULT on  (PZ.Competitor_ID=GAS_TACTIC_RESULT.SO) and (GAS_TACTIC_RESULT.Competitor_ID=PZ.SO) Set PZ.Vol_SO_EFFECT = GAS_TACTIC_RESULT.VOL_CHANGE  Where Ref_Prod=1;")
            BD.QueryUpdate("update PZ  Set PZ.Type_Comp = 'SO'  Where (PZ.SO=PZ.Competitor_ID) and  Ref_Prod=1;")
            Return True
        Catch ex As Exception
            ' Any failure returns False, leaving PZ in whatever state it reached.
            Return False
        End Try
    End Function

    Public Sub CIASrecursiva(ByRef tb As DataTable, ByVal CIAfrom As Integer, ByVal ZONE_ID As Integer)
        ' Labels every row from CIAfrom, then recurses into each CIAto; the null check stops
        ' revisits.
        For Each FILA As DataRow In tb.Select("CIAfrom = " & CIAfrom & "")
            If IsDBNull(FILA("zoneID")) Then
                FILA("zoneID") = ZONE_ID
                CIASrecursiva(tb, FILA("CIAto"), ZONE_ID)
            End If
        Next
    End Sub


End Class
