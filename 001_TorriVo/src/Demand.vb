' Estimates demand at a point by adding up, over every row of table D within distance 10 of that
' point, the chosen product's demand column, discounted exponentially by distance.
' MainModule.Model sets both the decay rate and the list of demand columns, and dmdProd picks a
' column from that list.
Imports System.Math

Module Demand
    '\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\
    '\\\\\\\\\\\\\\\\\\\\\\\\\\\ / I N I C I O   D E   S U B /S   Y   F U N C I O N E S \ \ \ \ \ \ \ \ \\\\\\\\\\\\\\\\\\\\\\\\\\\
    '\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\
    Public Function Calcular_Demand_Tactica(ByVal OutletNum As Double, ByVal Latitud As Double, ByVal Longitud As Double, ByVal dmdProd As Integer) As Double

        Dim grav As Double = 0
        Dim producto As String()
        ' Gas models decay more slowly: a row at distance 1 keeps 1/e, about 37%, of its demand
        ' with grav 1, but only about 6% with grav 2.8.
        If MainModule.Model = "LAGAS" Or MainModule.Model = "NAGAS" Then
            grav = 1
        Else
            grav = 2.8
        End If

        ' Index 0 is a placeholder so dmdProd counts from 1; the default list repeats CST_Demand
        ' for indexes 1 to 3.
        If MainModule.Model = "LAGAS" Or MainModule.Model = "NAGAS" Then
            producto = {"", "GAS_Demand", "DSL_Demand", "CST_Demand", "GNV_Demand"}
        ElseIf MainModule.Model = "CLSUPER" Then
            producto = {"", "SUPER_Demand"}
        Else
            producto = {"", "CST_Demand", "CST_Demand", "CST_Demand", "GNV_Demand"}
        End If

        Dim distancia As Double
        Dim DmdTabDs As DataSet
        DmdTabDs = BD.queryDataSet("Select * From D;")
        Dim demand As Double
        Dim sum_Vol As Double = 0

        For i As Integer = 0 To DmdTabDs.Tables(0).Rows.Count - 1

            demand = 0
            distancia = Distance(DmdTabDs.Tables(0).Rows(i).Item("LONX_NUM"), DmdTabDs.Tables(0).Rows(i).Item("LATY_NUM"), Longitud, Latitud)

            If distancia <= 10 Then

                demand = DmdTabDs.Tables(0).Rows(i).Item(producto(dmdProd)) / Exp(distancia * grav)
                sum_Vol += demand
                Debug.Print((OutletNum & vbTab & distancia & vbTab & DmdTabDs.Tables(0).Rows(i).Item(producto(dmdProd)) & vbTab & sum_Vol))

            End If
        Next
        Return sum_Vol

    End Function


End Module
