' Computes demand figures per location, both as module-level values copied from a data row and as
' columns updated in the database table D. InitDemandGlobalVars must run before P1_DMD_QTY_Result,
' because that function reads the module-level fields it fills. Calc_LA_DMD works separately on
' the database. It reads settings from MKT, picks a gas-demand formula, and writes all four demand
' columns in one UPDATE.
Imports System.Windows.Forms

Module LA_DEMAND
    Dim drDemScr As DataRow
    Public Function [IIf](vBool, vTrue, vFalse)
        If vBool Then
            Return vTrue
        Else
            Return vFalse
        End If
    End Function
    ''' <summary>
    ''' Rounds half up by adding 0.5 and flooring with Int, e.g. (2.345, 2) gives factor 100,
    ''' Int(235) / 100 = 2.35, while (-2.5, 0) gives Int(-2.0) = -2.
    ''' </summary>
    Public Function DORVANEXRound(vVal, vDecPlaces)
        If vDecPlaces = 0 Then
            Return (Int(vVal + 0.5))
        Else
            Dim factor = 10 ^ vDecPlaces
            Return (Int(vVal * factor + 0.5) / factor)
        End If
    End Function

    Dim AUTO_CNT, GNV_CNT, MED_HH_INC_AMT, DMD_ID, TAC_ID, LATY_NUM, LONX_NUM, MKT_CNG_HI_PCT, MKT_CNG_LO_PCT, MKT_CNG_OBS_VOL_AVG As Object
    Dim AGE5_CNT, AGE6_CNT, HSEHLD_CNT, ETH_GRP_LK, MULTI_DWELL_CNT, PED_CNT, TAXI_CNT As Object
    Dim MKT_DSL_PRICE_ATTD_GRD1_AVG, MKT_CNG_PRICE_AVG, MKT_CNTRY_CODE As Object
    Dim DMD_TXT, DSL_AUTO_CNT, EMP_CNT, AREA, FEM_CNT, MKT_HIGH_INCOME, MKT_OIL_CHANGE_AVG As Object

    Dim ds_D As New DataSet

    ''' <summary>
    ''' Only seven of the declared fields are filled here, and each keeps the row's value as an
    ''' untyped Object; the function always returns True.
    ''' </summary>
    Public Function InitDemandGlobalVars()
        ''Initialize the variables (GLOBAL)
        AUTO_CNT = drDemScr("AUTO_CNT")
        MED_HH_INC_AMT = drDemScr("MED_HH_INC_AMT")
        DMD_ID = drDemScr("DMD_ID")
        LATY_NUM = drDemScr("LATY_NUM")
        LONX_NUM = drDemScr("LONX_NUM")
        HSEHLD_CNT = drDemScr("HSEHLD_CNT")
        AREA = drDemScr("AREA")

        Return (True)
    End Function

    Public Sub Calc_LA_DMD(ByVal toolStrip As ToolStripProgressBar)
        Dim ds As New DataSet


        ds_D = BCGbd.BD.queryDataSet("SELECT * FROM D;")

        ' The row count of D is used only as the progress bar's maximum.
        Dim no_data = ds_D.Tables(0).Rows.Count

        ''Progress Bar Param
        With toolStrip
            .Visible = True
            .Enabled = True
            .Value = 0
            .Maximum = no_data
        End With

        ' Only the first row of MKT is read for VERSION and COUNTRY_FIT.
        Dim VERSION As Integer = CInt(BCGbd.BD.QueryView("Select VERSION From MKT").Rows(0)(0))

        Dim CountryFit As Integer = CInt(BCGbd.BD.QueryView("Select COUNTRY_FIT From MKT").Rows(0)(0))

        ' The curved gas formula applies only when VERSION >= 6 and COUNTRY_FIT = 1; every other
        ' case uses the linear AUTO_CNT*100 form.
        If VERSION >= 6 Then
            If CountryFit = 1 Then
                ' AUTO_CNT = 1 gives 0.1^0.29 ≈ 0.513, and counts below 1 give 0.
                BCGbd.BD.QueryUpdate("Update D Set `GAS_Demand`=if(AUTO_CNT>=1,pow((AUTO_CNT-0.9),0.29) , 0), DSL_Demand=POW(`MED_HH_INC_AMT`*5,0.5), CST_Demand=POW(`MED_HH_INC_AMT`,0.5)*`HSEHLD_CNT`+ `AUTO_CNT`*10,GNC_Demand=`GNV_CNT`;")
            Else
                BCGbd.BD.QueryUpdate("Update D Set `GAS_Demand`=Round(`AUTO_CNT`*100,5), DSL_Demand=POW(`MED_HH_INC_AMT`*5,0.5), CST_Demand=POW(`MED_HH_INC_AMT`,0.5)*`HSEHLD_CNT`+ `AUTO_CNT`*10,GNC_Demand=`GNV_CNT`;")

            End If

        Else
            BCGbd.BD.QueryUpdate("Update D Set `GAS_Demand`=Round(`AUTO_CNT`*100,5), DSL_Demand=POW(`MED_HH_INC_AMT`*5,0.5), CST_Demand=POW(`MED_HH_INC_AMT`,0.5)*`HSEHLD_CNT`+ `AUTO_CNT`*10,GNC_Demand=`GNV_CNT`;")
        End If

        ds_D.Dispose()

    End Sub

    Public Function P1_DMD_QTY_Result()
        Dim MKT_INCOME_LEVEL = MED_HH_INC_AMT ^ 0.5
        ' Mirrors the SQL CST_Demand formula, e.g. income 400, 10 households, 3 autos gives 20*10
        ' + 30 = 230.
        Return (DORVANEXRound(MKT_INCOME_LEVEL * HSEHLD_CNT + (AUTO_CNT * 10), 5))
    End Function
End Module
