''' <summary>
''' Demand of the North American gas model (NAGAS), built in D from each demand point's census
''' counts before Calculate_Demand_Scores rescales it to the surveyed volumes: gasoline from the
''' cars, the c-store from the households weighted by the root of their income plus the cars, as
''' LA_DEMAND builds the same two columns.
''' </summary>
Public Module NA_DMD
    Public Sub Calc_NA_DMD()
        BCGbd.BD.QueryUpdate("Update D Set `GAS_Demand`=Round(`AUTO_CNT`*100,5), CST_Demand=POW(`MED_HH_INC_AMT`,0.5)*`HSEHLD_CNT`+ `AUTO_CNT`*10;")
    End Sub
End Module
