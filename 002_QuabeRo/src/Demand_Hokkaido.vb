''' <summary>
''' Demand of the Japanese convenience-store model (JPCST), built in D before
''' Calculate_Demand_Scores rescales it to the surveyed volumes: the people at each demand point,
''' residents and workers alike.
''' </summary>
Public Module Demand_Hokkaido
    Public Sub CalcHokkaidoDemand()
        BCGbd.BD.QueryUpdate("Update D Set CST_Demand=`POPULATION_CNT`+`EMP_CNT`;")
    End Sub
End Module
