''' <summary>
''' The simulation entry points that the engine modules of both parts call. QuabeRo cannot
''' reference TorriVo, so they live here; TorriVo's Modelo reaches them through QuabeRo.Modelo.
''' </summary>
Public Module Modelo
    Public Sub Run_Simulation_2012(mainForm As Form, MY_TACTIC_ID As Integer, pBar As ToolStripProgressBar, stBar As ToolStripLabel, runMany As Boolean, Optional Language As String = "English")
    End Sub

    Public Function BatchUpdate_VVSR_PROCESSING(dt As DataTable, batch As Integer) As Boolean
        Return BCGbd.BD.UpdateDataTable(dt, "VVSR_PROCESSING", batch)
    End Function
End Module

Public Module NA_DMD
    Public Sub Calc_NA_DMD()
    End Sub
End Module

Public Module Demand_Hokkaido
    Public Sub CalcHokkaidoDemand()
    End Sub
End Module
