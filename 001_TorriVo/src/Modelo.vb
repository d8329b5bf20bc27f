Imports TorriVo.Funciones_UNCLOUD
Imports System.Windows.Forms.DataVisualization.Charting
Imports Microsoft.Office.Interop

Partial Module Modelo
    Public Global_Debug As Boolean = True
    Dim drOUTL As DataRow
    Dim Sql_Strg As String
    Public frmEjecutarTactic As Ejecutar_Estrategia


    Function Run_INI_Convenience_ratings(mainForm As Form, MY_TACTIC_ID As Integer, runMany As Boolean) As Boolean

        Try

            ' Nothing on an Integer is 0, so only a zero ID is rejected.
            If MY_TACTIC_ID = Nothing Then
                MsgBox("Tactic ID cannot be zero")
                Return False
            End If

            ' Rows with OVR_CR set are manual overrides and survive the rebuild.
            BD.QueryUpdate("DELETE FROM CR Where TACTIC_ID=" & MY_TACTIC_ID & " and OVR_CR is null;")


            Funciones_Distancia.Create_CR_withoutProduct(mainForm, MY_TACTIC_ID, runMany)

            Return True
        Catch ex As Exception
            ' Clears the running flag on every SETTINGS row.
            BD.QueryUpdate("update SETTINGS set RUNNNG_TACTIC=0")
            Return False
        End Try
    End Function


End Module
