Imports System.Data.OleDb
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Drawing
Imports System.Drawing.Color
Imports System.Drawing.Drawing2D
Imports BCGbd
Imports QuabeRo.Utilitarios
Imports QuabeRo.Utilitarios1
Partial Public Class frmViewTactic
    Inherits frmParent

    ''' <summary>
    ''' Fills DataGridView1 with a before and after comparison for one tactic. There is one row per
    ''' brand and type of operation, followed by a closing MARKET total row. Rows with Tactic_ID 0
    ''' are the baseline in every query, and mytacticid selects the rows for the after state.
    ''' </summary>
    Private Sub Populate_NEB(ByVal mytacticid As Integer)
        Try

            Me.Text = "Tactic Results: " + cboTactic.Text
            Dim myString As String
            Dim mydata As New DataTable
            Dim test As String = ""

            ' test is the LK group name whose BASE_CODE entries turn TYPE_OF_OPERATION codes into
            ' the T Oper label. The group depends on Model and Version1. When no LK row matches,
            ' the left join still keeps the row, with an empty T Oper.
            If Model = "JPCST" Then
                test = "OPTYP"
            Else
                If Version1 > 1 Then
                    test = "TYPE_OF_OPERATION1"
                Else
                    test = "TYPE_OF_OPERATION2"

                End If
            End If

            ' Product 5 combines Ref_Prod 1 and 2 in every numerator and denominator, so its
            ' shares are taken against the two products together. This branch adds no per-brand
            ' 'All' rows, and its rows pair before and after within one product.
            If cboProduct.SelectedValue = 5 Then
                ' Each query builds a full outer join from two halves. The left join keeps every
                ' brand and type of operation seen in the baseline. The right join, filtered on
                ' tab1.BR_Name is null, adds the pairs that appear only after the tactic. A
                ' missing side counts as 0 in the Diff columns. So a pair with 10 outlets before
                ' and none after shows a Diff of -10, and a new pair with 4 outlets shows +4 with
                ' an empty before value.
                myString = "select Brand, LK." + Language + " as 'T Oper', " & _
          " `EDS Bef`, " & _
          " `EDS Aft`, `EDS Diff`, `Tot Vol Aft`, " & _
          " `Tot Vol Bef`, `Tot Vol Diff`, `Avg Vol Aft`, `Avg Vol Bef`, `Avg Vol Diff` ,`MS Bef`, `MS Aft`, `MS Diff`, `OS Bef`,`OS Aft`, `OS Diff` " & _
          "from (select tab1.BR_Name as Brand, tab1.TYPE_OF_Operation, tab1.Ref_Prod,	 " & _
          "	tab1.NEDS as 'EDS Bef', tab2.NEDS as 'EDS Aft', if(tab2.NEDS is null,0, tab2.NEDS ) - tab1.NEDS as 'EDS Diff',	 " & _
          "	tab1.TotVol as 'Tot Vol Bef', tab2.TotVol as 'Tot Vol Aft', if(tab2.TotVol is null,0, tab2.TotVol ) - tab1.TotVol as 'Tot Vol Diff',	 " & _
          "	tab1.Avg_Vol as 'Avg Vol Bef', tab2.Avg_Vol as 'Avg Vol Aft', if(tab2.Avg_Vol is null,0, tab2.Avg_Vol ) - tab1.Avg_Vol as 'Avg Vol Diff' ,	 " & _
          "	tab1.MS as 'MS Bef', tab2.MS as 'MS Aft', if(tab2.MS is null,0, tab2.MS ) - tab1.MS as 'MS Diff'  ,	 " & _
          "	tab1.OS as 'OS Bef', tab2.OS as 'OS Aft', if(tab2.OS is null,0, tab2.OS ) - tab1.OS as 'OS Diff'	 " & _
          "	from	 " & _
          "	(Select tactic_ID,BR_Name, TYPE_OF_Operation, Ref_Prod, count(VVSR_TAC.OUTL_ID)  as 'NEDS', sum(CALC_VOL) as 'TotVol', avg(CALC_VOL) as 'Avg_Vol' ,	 " & _
          "	Sum(VVSR_TAC.CALC_VOL)/(select sum(CALC_VOL) from VVSR_TAC where CALC_VOL>0 and (Ref_Prod=1 or Ref_Prod=2) AND TACTIC_ID=0)*100 AS MS,	 " & _
          "	Count(VVSR_TAC.CALC_VOL)/(select count(CALC_VOL) from VVSR_TAC where CALC_VOL>0 and (Ref_Prod=1 or Ref_Prod=2) AND TACTIC_ID=0)*100 AS OS	 " & _
          "	From VVSR_TAC	 " & _
          "	Where (Ref_Prod=1 or Ref_Prod=2) and Tactic_ID=0 and CALC_VOL>0	 " & _
          "	Group By Ref_Prod,BR_Name, TYPE_OF_Operation) as tab1	 " & _
          "	left join	 " & _
          "	(Select tactic_ID,BR_Name, TYPE_OF_Operation, Ref_Prod, count(VVSR_TAC.OUTL_ID) as 'NEDS', sum(CALC_AFT_CIERRE) as 'TotVol', avg(CALC_AFT_CIERRE) as 'Avg_Vol'  ,	 " & _
          "	Sum(VVSR_TAC.CALC_AFT_CIERRE)/(select sum(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=1 or Ref_Prod=2) AND TACTIC_ID=" + CStr(mytacticid) + ")*100 AS MS,	 " & _
          "	Count(VVSR_TAC.CALC_AFT_CIERRE)/(select count(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=1 or Ref_Prod=2) AND TACTIC_ID=" + CStr(mytacticid) + ")*100 AS OS	 " & _
          "	From VVSR_TAC	 " & _
          "	Where (Ref_Prod=1 or Ref_Prod=2) and Tactic_ID=" + CStr(mytacticid) + "  and CALC_AFT_CIERRE>0" & _
          "	Group By Ref_Prod,BR_Name, TYPE_OF_Operation	 " & _
          "	Order By BR_Name, TYPE_OF_Operation	 " & _
          "	)  as tab2 on tab1.TYPE_OF_Operation= tab2.TYPE_OF_Operation and tab1.br_name=tab2.br_name and tab1.Ref_Prod=tab2.Ref_Prod	 " & _
          "	UNION	 " & _
          "	select tab2.BR_Name as Brand, tab2.TYPE_OF_Operation, tab2.Ref_Prod,	 " & _
          "	tab1.NEDS as 'EDS Bef', tab2.NEDS as 'EDS Aft', tab2.NEDS -  if(tab1.NEDS is null,0, tab1.NEDS ) as 'EDS Diff',	 " & _
          "	tab1.TotVol as 'Tot Vol Aft', tab2.TotVol as 'Tot Vol Bef', tab2.TotVol -  if(tab1.TotVol is null,0, tab1.TotVol ) as 'Tot Vol Diff',	 " & _
          "	tab1.Avg_Vol as 'Avg Vol Aft', tab2.Avg_Vol as 'Avg Vol Bef', tab2.Avg_Vol -  if(tab1.Avg_Vol is null,0, tab1.Avg_Vol ) as 'Avg Vol Diff' ,	 " & _
          "	tab1.MS as 'MS Bef', tab2.MS as 'MS Aft', tab2.MS - if(tab1.MS is null,0, tab1.MS ) as 'MS Diff'  ,	 " & _
          "	tab1.OS as 'OS Bef', tab2.OS as 'OS Aft', tab2.OS - if(tab1.OS is null,0, tab1.OS ) as 'OS Diff'	 " & _
          "	from	 " & _
          "	(Select tactic_ID,BR_Name, TYPE_OF_Operation, Ref_Prod, count(VVSR_TAC.OUTL_ID)  as 'NEDS', sum(CALC_VOL) as 'TotVol', avg(CALC_VOL) as 'Avg_Vol' ,	 " & _
          "	Sum(VVSR_TAC.CALC_VOL)/(select sum(CALC_VOL) from VVSR_TAC where CALC_VOL>0 and (Ref_Prod=1 or Ref_Prod=2) AND TACTIC_ID=0)*100 AS MS,	 " & _
          "	Count(VVSR_TAC.CALC_VOL)/(select count(CALC_VOL) from VVSR_TAC where CALC_VOL>0 and (Ref_Prod=1 or Ref_Prod=2) AND TACTIC_ID=0)*100 AS OS	 " & _
          "	From VVSR_TAC	 " & _
          "	Where (Ref_Prod=1 or Ref_Prod=2) and Tactic_ID=0 and CALC_VOL>0	 " & _
          "	Group By Ref_Prod,BR_Name, TYPE_OF_Operation) as tab1	 " & _
          "	right join	 " & _
          "	(Select tactic_ID,BR_Name, TYPE_OF_Operation, Ref_Prod, count(VVSR_TAC.OUTL_ID) as 'NEDS', sum(CALC_AFT_CIERRE) as 'TotVol', avg(CALC_AFT_CIERRE) as 'Avg_Vol'  ,	 " & _
          "	Sum(VVSR_TAC.CALC_AFT_CIERRE)/(select sum(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and  (Ref_Prod=1 or Ref_Prod=2) AND TACTIC_ID=" + CStr(mytacticid) + ")*100 AS MS,	 " & _
          "	Count(VVSR_TAC.CALC_AFT_CIERRE)/(select count(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=1 or Ref_Prod=2) AND TACTIC_ID=" + CStr(mytacticid) + ")*100 AS OS	 " & _
          "	From VVSR_TAC	 " & _
          "	Where  (Ref_Prod=1 or Ref_Prod=2) and Tactic_ID=" + CStr(mytacticid) + "  and CALC_AFT_CIERRE>0	 " & _
          "	Group By Ref_Prod,BR_Name, TYPE_OF_Operation	 " & _
          "	Order By BR_Name, TYPE_OF_Operation	 " & _
          "	)  as tab2 on tab1.TYPE_OF_Operation= tab2.TYPE_OF_Operation and tab1.br_name=tab2.br_name and tab1.Ref_Prod=tab2.Ref_Prod " & _
          "	where tab1.BR_Name is null	" & _
          ") as tab3 left join LK on (LK.LK_GRP_NAME ='" + test + "' and LK.BASE_CODE=tab3.TYPE_OF_OPERATION) "


            Else


                ' With chbAllNEB checked, each brand also gets a row with T Oper set to 'All'.
                ' That row groups only on Ref_Prod and BR_Name, so it aggregates every type of
                ' operation. The outer order by Brand keeps that row next to the brand's type
                ' rows.
                If chbAllNEB.Checked Then
                    ' ME is MS over OS rounded to two places, so 25 over 20 gives 1.25. A value
                    ' above 1 means the brand takes a larger share of volume than of outlets. ME
                    ' Diff divides MS Diff by OS Diff rather than subtracting the two ratios: MS
                    ' +2 with OS +4 gives 0.5, and an OS Diff of 0 gives null.
                    myString = "select * from ( select Brand, LK." + Language + " as 'T Oper', " & _
  " `EDS Bef`, " & _
          " `EDS Aft`, `EDS Diff`, `Tot Vol Bef`, " & _
          " `Tot Vol Aft`, `Tot Vol Diff`, `Avg Vol Bef`, `Avg Vol Aft`, `Avg Vol Diff` ,`MS Bef`, `MS Aft`, `MS Diff`, `OS Bef`,`OS Aft`, `OS Diff`, " & _
          "round((tab3.`MS Bef`/ tab3.`OS Bef`),2) as `ME Bef`,round((tab3.`MS Aft`/ tab3.`OS Aft`),2) as `ME Aft`, round((tab3.`MS Diff`/ tab3.`OS Diff`),2) as `ME Diff`  " & _
          "from (select tab1.BR_Name as Brand, tab1.TYPE_OF_Operation, tab1.Ref_Prod,	 " & _
          "	tab1.NEDS as 'EDS Bef', tab2.NEDS as 'EDS Aft', if(tab2.NEDS is null,0, tab2.NEDS ) - tab1.NEDS as 'EDS Diff',	 " & _
          "	tab1.TotVol as 'Tot Vol Bef', tab2.TotVol as 'Tot Vol Aft', if(tab2.TotVol is null,0, tab2.TotVol ) - tab1.TotVol as 'Tot Vol Diff',	 " & _
          "	tab1.Avg_Vol as 'Avg Vol Bef', tab2.Avg_Vol as 'Avg Vol Aft', if(tab2.Avg_Vol is null,0, tab2.Avg_Vol ) - tab1.Avg_Vol as 'Avg Vol Diff' ,	 " & _
          "	tab1.MS as 'MS Bef', tab2.MS as 'MS Aft', if(tab2.MS is null,0, tab2.MS ) - tab1.MS as 'MS Diff'  ,	 " & _
          "	tab1.OS as 'OS Bef', tab2.OS as 'OS Aft', if(tab2.OS is null,0, tab2.OS ) - tab1.OS as 'OS Diff'	 " & _
          "	from	 " & _
          "	(Select tactic_ID,BR_Name, TYPE_OF_Operation, Ref_Prod, count(VVSR_TAC.OUTL_ID)  as 'NEDS', sum(CALC_VOL) as 'TotVol', avg(CALC_VOL) as 'Avg_Vol' ,	 " & _
          "	Sum(VVSR_TAC.CALC_VOL)/(select sum(CALC_VOL) from VVSR_TAC where CALC_VOL>0 and (Ref_Prod=" + CStr(cboProduct.SelectedValue) + ")AND TACTIC_ID=0)*100 AS MS,	 " & _
          "	Count(VVSR_TAC.CALC_VOL)/(select count(CALC_VOL) from VVSR_TAC where CALC_VOL>0 and (Ref_Prod=" + CStr(cboProduct.SelectedValue) + ")AND TACTIC_ID=0	)*100 AS OS	 " & _
          "	From VVSR_TAC	 " & _
          "	Where Ref_Prod=" + CStr(cboProduct.SelectedValue) + " and Tactic_ID=0 and CALC_VOL>0	" & _
          "	Group By Ref_Prod,BR_Name, TYPE_OF_Operation) as tab1	 " & _
          "	left join	 " & _
          "	(Select tactic_ID,BR_Name, TYPE_OF_Operation, Ref_Prod, count(VVSR_TAC.OUTL_ID) as 'NEDS', sum(CALC_AFT_CIERRE) as 'TotVol', avg(CALC_AFT_CIERRE) as 'Avg_Vol'  ,	 " & _
          "	Sum(VVSR_TAC.CALC_AFT_CIERRE)/(select sum(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" + CStr(cboProduct.SelectedValue) + ") AND TACTIC_ID=" + CStr(mytacticid) + "	)*100 AS MS,	 " & _
          "	Count(VVSR_TAC.CALC_AFT_CIERRE)/(select count(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" + CStr(cboProduct.SelectedValue) + ")AND TACTIC_ID=" + CStr(mytacticid) + "	)*100 AS OS	 " & _
          "	From VVSR_TAC	 " & _
          "	Where Ref_Prod=" + CStr(cboProduct.SelectedValue) + " and Tactic_ID=" + CStr(mytacticid) + "  and CALC_AFT_CIERRE>0" & _
          "	Group By Ref_Prod,BR_Name, TYPE_OF_Operation	 " & _
          "	Order By BR_Name, TYPE_OF_Operation	 " & _
          "	)  as tab2 on tab1.TYPE_OF_Operation= tab2.TYPE_OF_Operation and tab1.br_name=tab2.br_name	 " & _
          "	UNION	 " & _
          "	select tab2.BR_Name as Brand, tab2.TYPE_OF_Operation, tab2.Ref_Prod,	 " & _
          "	tab1.NEDS as 'EDS Bef', tab2.NEDS as 'EDS Aft', tab2.NEDS -  if(tab1.NEDS is null,0, tab1.NEDS ) as 'EDS Diff',	 " & _
          "	tab1.TotVol as 'Tot Vol Aft', tab2.TotVol as 'Tot Vol Bef', tab2.TotVol -  if(tab1.TotVol is null,0, tab1.TotVol ) as 'Tot Vol Diff',	 " & _
          "	tab1.Avg_Vol as 'Avg Vol Aft', tab2.Avg_Vol as 'Avg Vol Bef', tab2.Avg_Vol -  if(tab1.Avg_Vol is null,0, tab1.Avg_Vol ) as 'Avg Vol Diff' ,	 " & _
          "	tab1.MS as 'MS Bef', tab2.MS as 'MS Aft', tab2.MS - if(tab1.MS is null,0, tab1.MS ) as 'MS Diff'  ,	 " & _
          "	tab1.OS as 'OS Bef', tab2.OS as 'OS Aft', tab2.OS - if(tab1.OS is null,0, tab1.OS ) as 'OS Diff'	 " & _
          "	from	 " & _
          "	(Select tactic_ID,BR_Name, TYPE_OF_Operation, Ref_Prod, count(VVSR_TAC.OUTL_ID)  as 'NEDS', sum(CALC_VOL) as 'TotVol', avg(CALC_VOL) as 'Avg_Vol' ,	 " & _
          "	Sum(VVSR_TAC.CALC_VOL)/(select sum(CALC_VOL) from VVSR_TAC where CALC_VOL>0 and (Ref_Prod=" + CStr(cboProduct.SelectedValue) + ")AND TACTIC_ID=0	)*100 AS MS,	 " & _
          "	Count(VVSR_TAC.CALC_VOL)/(select count(CALC_VOL) from VVSR_TAC where CALC_VOL>0 and (Ref_Prod=" + CStr(cboProduct.SelectedValue) + ")AND TACTIC_ID=0	 )*100 AS OS	 " & _
          "	From VVSR_TAC	 " & _
          "	Where Ref_Prod=" + CStr(cboProduct.SelectedValue) + " and Tactic_ID=0 and CALC_VOL>0	 " & _
          "	Group By Ref_Prod,BR_Name, TYPE_OF_Operation) as tab1	 " & _
          "	right join	 " & _
          "	(Select tactic_ID,BR_Name, TYPE_OF_Operation, Ref_Prod, count(VVSR_TAC.OUTL_ID) as 'NEDS', sum(CALC_AFT_CIERRE) as 'TotVol', avg(CALC_AFT_CIERRE) as 'Avg_Vol'  ,	 " & _
          "	Sum(VVSR_TAC.CALC_AFT_CIERRE)/(select sum(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" + CStr(cboProduct.SelectedValue) + ")AND TACTIC_ID=" + CStr(mytacticid) + "	)*100 AS MS,	 " & _
          "	Count(VVSR_TAC.CALC_AFT_CIERRE)/(select count(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" + CStr(cboProduct.SelectedValue) + ")AND TACTIC_ID=" + CStr(mytacticid) + "	)*100 AS OS	 " & _
          "	From VVSR_TAC	 " & _
          "	Where Ref_Prod=" + CStr(cboProduct.SelectedValue) + " and Tactic_ID=" + CStr(mytacticid) + " and CALC_AFT_CIERRE>0" & _
          "	Group By Ref_Prod,BR_Name, TYPE_OF_Operation	 " & _
          "	Order By BR_Name, TYPE_OF_Operation	 " & _
          "	)  as tab2 on tab1.TYPE_OF_Operation= tab2.TYPE_OF_Operation and tab1.br_name=tab2.br_name " & _
          "	where tab1.BR_Name is null	" & _
          ") as tab3 left join LK on (LK.LK_GRP_NAME ='" + test + "' and LK.BASE_CODE=tab3.TYPE_OF_OPERATION) " & _
          " UNION " & _
          "select Brand,  'All',  `EDS Bef`,  `EDS Aft`, `EDS Diff`, `Tot Vol Bef`, " & _
          " `Tot Vol Aft`, `Tot Vol Diff`, `Avg Vol Bef`, `Avg Vol Aft`, `Avg Vol Diff` ,`MS Bef`, `MS Aft`, `MS Diff`, `OS Bef`,`OS Aft`, `OS Diff`, " & _
          "round((tab3.`MS Bef`/ tab3.`OS Bef`),2) as `ME Bef`,round((tab3.`MS Aft`/ tab3.`OS Aft`),2) as `ME Aft`, round((tab3.`MS Diff`/ tab3.`OS Diff`),2) as `ME Diff` " & _
          "from (select tab1.BR_Name as Brand, 'tipo oper', tab1.Ref_Prod, tab1.NEDS as 'EDS Bef', tab2.NEDS as 'EDS Aft', " & _
          "if(tab2.NEDS is null,0, tab2.NEDS ) - tab1.NEDS as 'EDS Diff',  tab1.TotVol as 'Tot Vol Bef', tab2.TotVol as 'Tot Vol Aft', " & _
          "if(tab2.TotVol is null,0, tab2.TotVol ) - tab1.TotVol as 'Tot Vol Diff',   tab1.Avg_Vol as 'Avg Vol Bef', tab2.Avg_Vol as 'Avg Vol Aft', " & _
          "if(tab2.Avg_Vol is null,0, tab2.Avg_Vol ) - tab1.Avg_Vol as 'Avg Vol Diff' ,    tab1.MS as 'MS Bef', tab2.MS as 'MS Aft', " & _
          "if(tab2.MS is null,0, tab2.MS ) - tab1.MS as 'MS Diff'  ,  tab1.OS as 'OS Bef', tab2.OS as 'OS Aft', " & _
          "if(tab2.OS is null,0, tab2.OS ) - tab1.OS as 'OS Diff' " & _
          "from " & _
          "(Select tactic_ID,BR_Name, '', Ref_Prod, count(VVSR_TAC.OUTL_ID)  as 'NEDS', sum(CALC_VOL) as 'TotVol', avg(CALC_VOL) as 'Avg_Vol' , " & _
          "Sum(VVSR_TAC.CALC_VOL)/(select sum(CALC_VOL)   from VVSR_TAC where CALC_VOL>0 and (Ref_Prod=" + CStr(cboProduct.SelectedValue) + ")AND TACTIC_ID=0)*100 AS MS, " & _
          "Count(VVSR_TAC.CALC_VOL)/(select count(CALC_VOL)   from VVSR_TAC where CALC_VOL>0 and (Ref_Prod=" + CStr(cboProduct.SelectedValue) + ")AND TACTIC_ID=0  )*100 AS OS " & _
          "From VVSR_TAC   Where Ref_Prod=" + CStr(cboProduct.SelectedValue) + " and Tactic_ID=0 and CALC_VOL>0 " & _
          "Group By Ref_Prod,BR_Name) as tab1 " & _
          "left join " & _
          "(Select tactic_ID,BR_Name, '', Ref_Prod, count(VVSR_TAC.OUTL_ID) as 'NEDS', sum(CALC_AFT_CIERRE) as 'TotVol', " & _
          "avg(CALC_AFT_CIERRE) as 'Avg_Vol'  ,    Sum(VVSR_TAC.CALC_AFT_CIERRE)/(select sum(CALC_AFT_CIERRE) " & _
          "from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" + CStr(cboProduct.SelectedValue) + ") AND TACTIC_ID=" + CStr(mytacticid) + ")*100 AS MS, " & _
          "Count(VVSR_TAC.CALC_AFT_CIERRE)/(select count(CALC_AFT_CIERRE) from VVSR_TAC " & _
          "where CALC_AFT_CIERRE>0 and (Ref_Prod=" + CStr(cboProduct.SelectedValue) + ")AND TACTIC_ID=" + CStr(mytacticid) + "   )*100 AS OS " & _
          "From VVSR_TAC Where Ref_Prod=" + CStr(cboProduct.SelectedValue) + " and Tactic_ID=" + CStr(mytacticid) + "  and CALC_AFT_CIERRE>0 " & _
          "Group By Ref_Prod,BR_Name Order By BR_Name   )  as tab2 on tab1.br_name=tab2.br_name " & _
          "UNION " & _
          "select tab2.BR_Name as Brand, '', tab2.Ref_Prod, " & _
          "tab1.NEDS as 'EDS Bef', tab2.NEDS as 'EDS Aft', tab2.NEDS -  if(tab1.NEDS is null,0, tab1.NEDS ) as 'EDS Diff', " & _
          "tab1.TotVol as 'Tot Vol Aft', tab2.TotVol as 'Tot Vol Bef', tab2.TotVol -  if(tab1.TotVol is null,0, tab1.TotVol ) as 'Tot Vol Diff', " & _
          "tab1.Avg_Vol as 'Avg Vol Aft', tab2.Avg_Vol as 'Avg Vol Bef', tab2.Avg_Vol -  if(tab1.Avg_Vol is null,0, tab1.Avg_Vol ) as 'Avg Vol Diff' , " & _
          "tab1.MS as 'MS Bef', tab2.MS as 'MS Aft', tab2.MS - if(tab1.MS is null,0, tab1.MS ) as 'MS Diff'  , " & _
          "tab1.OS as 'OS Bef', tab2.OS as 'OS Aft', tab2.OS - if(tab1.OS is null,0, tab1.OS ) as 'OS Diff' from " & _
          "(Select tactic_ID,BR_Name, '', Ref_Prod, count(VVSR_TAC.OUTL_ID)  as 'NEDS', sum(CALC_VOL) as 'TotVol', " & _
          "avg(CALC_VOL) as 'Avg_Vol' ,    Sum(VVSR_TAC.CALC_VOL)/(select sum(CALC_VOL) from VVSR_TAC where CALC_VOL>0 and (Ref_Prod=" + CStr(cboProduct.SelectedValue) + ")AND " & _
          "TACTIC_ID=0     )*100 AS MS,    Count(VVSR_TAC.CALC_VOL)/(select count(CALC_VOL) from VVSR_TAC where CALC_VOL>0 and (Ref_Prod=" + CStr(cboProduct.SelectedValue) + ")AND " & _
          "TACTIC_ID=0 )*100 AS OS From VVSR_TAC Where Ref_Prod=" + CStr(cboProduct.SelectedValue) + " and Tactic_ID=0 and CALC_VOL>0 " & _
          "Group By Ref_Prod,BR_Name) as tab1 right join " & _
          "(Select tactic_ID,BR_Name, '',Ref_Prod, count(VVSR_TAC.OUTL_ID) as 'NEDS', sum(CALC_AFT_CIERRE) as 'TotVol', " & _
          "avg(CALC_AFT_CIERRE) as 'Avg_Vol'  , " & _
          "Sum(VVSR_TAC.CALC_AFT_CIERRE)/(select sum(CALC_AFT_CIERRE)  " & _
          "from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" + CStr(cboProduct.SelectedValue) + ")AND TACTIC_ID=" + CStr(mytacticid) + " )*100 AS MS, " & _
          "Count(VVSR_TAC.CALC_AFT_CIERRE)/(select count(CALC_AFT_CIERRE)  from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" + CStr(cboProduct.SelectedValue) + ")AND TACTIC_ID=" + CStr(mytacticid) + "  )*100 AS OS " & _
          "From VVSR_TAC Where Ref_Prod=" + CStr(cboProduct.SelectedValue) + " and Tactic_ID=" + CStr(mytacticid) + " and CALC_AFT_CIERRE>0 " & _
          "Group By Ref_Prod,BR_Name Order By BR_Name) " & _
          "as tab2 on tab1.br_name=tab2.br_name " & _
          "where tab1.BR_Name is null " & _
          "   ) as tab3   " & _
          " ) as tab4 order by Brand  "

                Else
                    myString = "select * from ( select Brand, LK." + Language + " as 'T Oper', " & _
       " `EDS Bef`, " & _
          " `EDS Aft`, `EDS Diff`, `Tot Vol Bef`, " & _
          " `Tot Vol Aft`, `Tot Vol Diff`, `Avg Vol Bef`, `Avg Vol Aft`, `Avg Vol Diff` ,`MS Bef`, `MS Aft`, `MS Diff`, `OS Bef`,`OS Aft`, `OS Diff`, " & _
          "round((tab3.`MS Bef`/ tab3.`OS Bef`),2) as `ME Bef`,round((tab3.`MS Aft`/ tab3.`OS Aft`),2) as `ME Aft`, round((tab3.`MS Diff`/ tab3.`OS Diff`),2) as `ME Diff`  " & _
          "from (select tab1.BR_Name as Brand, tab1.TYPE_OF_Operation, tab1.Ref_Prod,	 " & _
          "	tab1.NEDS as 'EDS Bef', tab2.NEDS as 'EDS Aft', if(tab2.NEDS is null,0, tab2.NEDS ) - tab1.NEDS as 'EDS Diff',	 " & _
          "	tab1.TotVol as 'Tot Vol Bef', tab2.TotVol as 'Tot Vol Aft', if(tab2.TotVol is null,0, tab2.TotVol ) - tab1.TotVol as 'Tot Vol Diff',	 " & _
          "	tab1.Avg_Vol as 'Avg Vol Bef', tab2.Avg_Vol as 'Avg Vol Aft', if(tab2.Avg_Vol is null,0, tab2.Avg_Vol ) - tab1.Avg_Vol as 'Avg Vol Diff' ,	 " & _
          "	tab1.MS as 'MS Bef', tab2.MS as 'MS Aft', if(tab2.MS is null,0, tab2.MS ) - tab1.MS as 'MS Diff'  ,	 " & _
          "	tab1.OS as 'OS Bef', tab2.OS as 'OS Aft', if(tab2.OS is null,0, tab2.OS ) - tab1.OS as 'OS Diff'	 " & _
          "	from	 " & _
          "	(Select tactic_ID,BR_Name, TYPE_OF_Operation, Ref_Prod, count(VVSR_TAC.OUTL_ID)  as 'NEDS', sum(CALC_VOL) as 'TotVol', avg(CALC_VOL) as 'Avg_Vol' ,	 " & _
          "	Sum(VVSR_TAC.CALC_VOL)/(select sum(CALC_VOL) from VVSR_TAC where CALC_VOL>0 and (Ref_Prod=" + CStr(cboProduct.SelectedValue) + ")AND TACTIC_ID=0)*100 AS MS,	 " & _
          "	Count(VVSR_TAC.CALC_VOL)/(select count(CALC_VOL) from VVSR_TAC where CALC_VOL>0 and (Ref_Prod=" + CStr(cboProduct.SelectedValue) + ")AND TACTIC_ID=0	)*100 AS OS	 " & _
          "	From VVSR_TAC	 " & _
          "	Where Ref_Prod=" + CStr(cboProduct.SelectedValue) + " and Tactic_ID=0 and CALC_VOL>0	" & _
          "	Group By Ref_Prod,BR_Name, TYPE_OF_Operation) as tab1	 " & _
          "	left join	 " & _
          "	(Select tactic_ID,BR_Name, TYPE_OF_Operation, Ref_Prod, count(VVSR_TAC.OUTL_ID) as 'NEDS', sum(CALC_AFT_CIERRE) as 'TotVol', avg(CALC_AFT_CIERRE) as 'Avg_Vol'  ,	 " & _
          "	Sum(VVSR_TAC.CALC_AFT_CIERRE)/(select sum(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" + CStr(cboProduct.SelectedValue) + ") AND TACTIC_ID=" + CStr(mytacticid) + "	)*100 AS MS,	 " & _
          "	Count(VVSR_TAC.CALC_AFT_CIERRE)/(select count(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" + CStr(cboProduct.SelectedValue) + ")AND TACTIC_ID=" + CStr(mytacticid) + "	)*100 AS OS	 " & _
          "	From VVSR_TAC	 " & _
          "	Where Ref_Prod=" + CStr(cboProduct.SelectedValue) + " and Tactic_ID=" + CStr(mytacticid) + "  and CALC_AFT_CIERRE>0" & _
          "	Group By Ref_Prod,BR_Name, TYPE_OF_Operation	 " & _
          "	Order By BR_Name, TYPE_OF_Operation	 " & _
          "	)  as tab2 on tab1.TYPE_OF_Operation= tab2.TYPE_OF_Operation and tab1.br_name=tab2.br_name	 " & _
          "	UNION	 " & _
          "	select tab2.BR_Name as Brand, tab2.TYPE_OF_Operation, tab2.Ref_Prod,	 " & _
          "	tab1.NEDS as 'EDS Bef', tab2.NEDS as 'EDS Aft', tab2.NEDS -  if(tab1.NEDS is null,0, tab1.NEDS ) as 'EDS Diff',	 " & _
          "	tab1.TotVol as 'Tot Vol Aft', tab2.TotVol as 'Tot Vol Bef', tab2.TotVol -  if(tab1.TotVol is null,0, tab1.TotVol ) as 'Tot Vol Diff',	 " & _
          "	tab1.Avg_Vol as 'Avg Vol Aft', tab2.Avg_Vol as 'Avg Vol Bef', tab2.Avg_Vol -  if(tab1.Avg_Vol is null,0, tab1.Avg_Vol ) as 'Avg Vol Diff' ,	 " & _
          "	tab1.MS as 'MS Bef', tab2.MS as 'MS Aft', tab2.MS - if(tab1.MS is null,0, tab1.MS ) as 'MS Diff'  ,	 " & _
          "	tab1.OS as 'OS Bef', tab2.OS as 'OS Aft', tab2.OS - if(tab1.OS is null,0, tab1.OS ) as 'OS Diff'	 " & _
          "	from	 " & _
          "	(Select tactic_ID,BR_Name, TYPE_OF_Operation, Ref_Prod, count(VVSR_TAC.OUTL_ID)  as 'NEDS', sum(CALC_VOL) as 'TotVol', avg(CALC_VOL) as 'Avg_Vol' ,	 " & _
          "	Sum(VVSR_TAC.CALC_VOL)/(select sum(CALC_VOL) from VVSR_TAC where CALC_VOL>0 and (Ref_Prod=" + CStr(cboProduct.SelectedValue) + ")AND TACTIC_ID=0	)*100 AS MS,	 " & _
          "	Count(VVSR_TAC.CALC_VOL)/(select count(CALC_VOL) from VVSR_TAC where CALC_VOL>0 and (Ref_Prod=" + CStr(cboProduct.SelectedValue) + ")AND TACTIC_ID=0	 )*100 AS OS	 " & _
          "	From VVSR_TAC	 " & _
          "	Where Ref_Prod=" + CStr(cboProduct.SelectedValue) + " and Tactic_ID=0 and CALC_VOL>0	 " & _
          "	Group By Ref_Prod,BR_Name, TYPE_OF_Operation) as tab1	 " & _
          "	right join	 " & _
          "	(Select tactic_ID,BR_Name, TYPE_OF_Operation, Ref_Prod, count(VVSR_TAC.OUTL_ID) as 'NEDS', sum(CALC_AFT_CIERRE) as 'TotVol', avg(CALC_AFT_CIERRE) as 'Avg_Vol'  ,	 " & _
          "	Sum(VVSR_TAC.CALC_AFT_CIERRE)/(select sum(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" + CStr(cboProduct.SelectedValue) + ")AND TACTIC_ID=" + CStr(mytacticid) + "	)*100 AS MS,	 " & _
          "	Count(VVSR_TAC.CALC_AFT_CIERRE)/(select count(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" + CStr(cboProduct.SelectedValue) + ")AND TACTIC_ID=" + CStr(mytacticid) + "	)*100 AS OS	 " & _
          "	From VVSR_TAC	 " & _
          "	Where Ref_Prod=" + CStr(cboProduct.SelectedValue) + " and Tactic_ID=" + CStr(mytacticid) + " and CALC_AFT_CIERRE>0" & _
          "	Group By Ref_Prod,BR_Name, TYPE_OF_Operation	 " & _
          "	Order By BR_Name, TYPE_OF_Operation	 " & _
          "	)  as tab2 on tab1.TYPE_OF_Operation= tab2.TYPE_OF_Operation and tab1.br_name=tab2.br_name " & _
          "	where tab1.BR_Name is null	" & _
          ") as tab3 left join LK on (LK.LK_GRP_NAME ='" + test + "' and LK.BASE_CODE=tab3.TYPE_OF_OPERATION) " & _
          " ) as tab4 order by Brand  "

                End If



            End If

            mydata = BD.queryDataTable(CStr(myString))
            Dim myrow As DataRow
            myrow = mydata.NewRow


            ' The MARKET sums skip rows whose T Oper is 'All'. Those per-brand rows already repeat
            ' the figures of their type rows and would double the totals. Rows with an empty T Oper
            ' are counted.
            myrow(0) = "MARKET"
            myrow("EDS Bef") = mydata.Compute("Sum(`EDS Bef`)", "IsNull([T Oper], '') <> 'All'")
            myrow("EDS Aft") = mydata.Compute("Sum(`EDS Aft`)", "IsNull([T Oper], '') <> 'All'")
            myrow("EDS Diff") = mydata.Compute("Sum(`EDS Diff`)", "IsNull([T Oper], '') <> 'All'")

            myrow("Tot Vol Bef") = mydata.Compute("Sum(`Tot Vol Bef`)", "IsNull([T Oper], '') <> 'All'")
            myrow("Tot Vol Aft") = mydata.Compute("Sum(`Tot Vol Aft`)", "IsNull([T Oper], '') <> 'All'")

            myrow("Tot Vol Diff") = mydata.Compute("Sum(`Tot Vol Diff`)", "IsNull([T Oper], '') <> 'All'")

            ' These are unweighted means of the group averages. Groups averaging 10 over 1 outlet
            ' and 30 over 9 outlets give 20, not the outlet-weighted 28.
            myrow("AVG Vol Bef") = mydata.Compute("AVG(`AVG Vol Bef`)", "IsNull([T Oper], '') <> 'All'")
            myrow("AVG Vol Aft") = mydata.Compute("AVG(`AVG Vol Aft`)", "IsNull([T Oper], '') <> 'All'")


            myrow("AVG Vol Diff") = mydata.Compute("AVG(`AVG Vol Diff`)", "IsNull([T Oper], '') <> 'All'")
            ' The market holds all of the volume and all of the outlets. Its shares are therefore
            ' set to 100, its differences to 0 and its efficiency to 1, instead of being computed.
            myrow("MS Bef") = 100
            myrow("MS Aft") = 100

            myrow("MS Diff") = 0.0


            myrow("OS Bef") = 100

            myrow("OS Aft") = 100
            myrow("OS Diff") = 0.0

            ' Product 5's query has no ME columns.
            If mydata.Columns.Contains("ME Bef") Then
                myrow("ME Bef") = 1.0
                myrow("ME Aft") = 1.0

                myrow("ME Diff") = 0
            End If
            mydata.Rows.Add(myrow)
            Dim perce As DataGridViewImageColumn
            With DataGridView1
                .Columns.Clear()
                .AutoResizeColumns()

                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
                .RowHeadersVisible = False
                .AutoGenerateColumns = True

                .MultiSelect = True
                .SelectionMode = DataGridViewSelectionMode.CellSelect
                .AllowUserToOrderColumns = True
                .AllowUserToDeleteRows = False
                .AllowUserToAddRows = False
                .ScrollBars = ScrollBars.Both

                .RowsDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .ColumnHeadersHeight = 35
                .RowsDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DataSource = Nothing

                Me.DataGridView1.DataSource = mydata

                ' Column 0 is Brand, so formatting starts at 1. Shares and efficiency show two
                ' decimals, while counts and volumes show whole numbers.
                For j As Integer = 1 To .ColumnCount - 1
                    If (.Columns(j).Name = "OS Diff" Or .Columns(j).Name = "OS Bef" Or .Columns(j).Name = "OS Aft" Or .Columns(j).Name = "ME Bef" _
                    Or .Columns(j).Name = "ME Aft" Or .Columns(j).Name = "ME Diff" Or .Columns(j).Name = "MS Aft" Or .Columns(j).Name = "MS Bef" Or .Columns(j).Name = "MS Diff") Then
                        .Columns(j).DefaultCellStyle.Format = "f2"
                        .Columns(j).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    Else
                        .Columns(j).DefaultCellStyle.Format = "N0"
                        .Columns(j).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    End If
                    ' Diff columns are coloured by sign: red for a loss, blue for a gain, black
                    ' for zero. An empty cell also shows black because NZ reads it as 0.
                    If (.Columns(j).Name = "OS Diff" Or .Columns(j).Name = "Tot Vol Diff" Or .Columns(j).Name = "Diff Vol" Or .Columns(j).Name = "MS Diff" Or .Columns(j).Name = "ME Diff") Then
                        ' The MARKET row is appended last, so stopping at Rows.Count - 2 leaves it
                        ' uncoloured. This holds only while AllowUserToAddRows is False, so that
                        ' no placeholder row follows it.
                        For i As Integer = 0 To Me.DataGridView1.Rows.Count - 2
                            If NZ(.Item(j, i).Value, 0) < 0 Then
                                .Item(j, i).Style.ForeColor = Color.Red
                            ElseIf NZ(.Item(j, i).Value, 0) > 0 Then
                                .Item(j, i).Style.ForeColor = Color.Blue
                            Else : .Item(j, i).Style.ForeColor = Color.Black
                            End If
                        Next
                    End If
                    If (.Columns(j).Name = "ME") Then
                        For i As Integer = 0 To Me.DataGridView1.Rows.Count - 2
                            If NZ(.Item(j, i).Value, 0) < 1 Then
                                .Item(j, i).Style.ForeColor = Color.Red
                            ElseIf NZ(.Item(j, i).Value, 0) > 1 Then
                                .Item(j, i).Style.ForeColor = Color.Blue
                            Else : .Item(j, i).Style.ForeColor = Color.Black
                            End If
                        Next
                    End If
                    If (.Columns(j).Name = "Avg Vol") Then
                        For i As Integer = 0 To Me.DataGridView1.Rows.Count - 2
                            If NZ(.Item(j, i).Value, 0) < NZ(.Item(j, Me.DataGridView1.Rows.Count - 1).Value, 0) Then
                                .Item(j, i).Style.ForeColor = Color.Red
                            ElseIf NZ(.Item(j, i).Value, 0) > NZ(.Item(j, Me.DataGridView1.Rows.Count - 1).Value, 0) Then
                                .Item(j, i).Style.ForeColor = Color.Blue
                            Else : .Item(j, i).Style.ForeColor = Color.Black
                            End If
                        Next
                    End If

                Next
            End With
            ' The logo column is inserted only after formatting, so the column indices used above
            ' still point at the data columns. Inserting at position 1 shifts every later column
            ' right by one. Every cell shows the single bitmap set as the column image. If the
            ' file cannot be loaded, FromFile throws and the catch shows the message, with the
            ' grid already filled.
            perce = New DataGridViewImageColumn()

            myBmp = Bitmap.FromFile(Logos_Dir + "INDEPENDIENTE.BMP")

            perce.Image = myBmp
            perce.HeaderText = "BRAND"
            perce.Name = "LOGOBRAND"
            DataGridView1.Columns.Insert(1, perce)
            ' A row whose Brand equals the previous row's keeps default_color. A row that starts a
            ' new brand takes the colour from Change_Color. This depends on rows of the same brand
            ' being adjacent. The MARKET row differs from the last brand row, so it is treated as
            ' a new brand.
            For i As Integer = 0 To Me.DataGridView1.Rows.Count - 1



                If i = 0 Then
                    Me.DataGridView1.Rows(i).DefaultCellStyle.BackColor = default_color
                Else

                    If Me.DataGridView1(0, i).Value = Me.DataGridView1(0, i - 1).Value Then

                        Me.DataGridView1.Rows(i).DefaultCellStyle.BackColor = default_color
                    Else
                        DataGridView1.Rows(i).DefaultCellStyle.BackColor = Change_Color()

                    End If

                End If
            Next
            With DataGridView1

                For i As Integer = 0 To .ColumnCount - 1
                    ' Headers are translated from the column name, and LOGOBRAND is included. This
                    ' replaces the "BRAND" header set when the column was created.
                    .Columns(i).HeaderText = Translated_Str(.Columns(i).Name)
                Next
                ' Copying cells includes the translated headers, so pasted data keeps its column
                ' titles.
                .ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
                .EndEdit()
                .Refresh()
                .Parent.Refresh()

            End With
            mydata.Dispose()

        Catch ex As Exception
            ' Any failure, from the query through to the logo file, ends here as a message box.
            ' The grid keeps whatever state it had reached.
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
