' Rounds shared score values to whole-number results by adding 0.5 and taking Int, so halves round
' upward: 3.5 gives 4, and 3.4 gives 3. The set price results for pages 2 and 3 first check
' P1_OFFR_ANS and return a fixed score when it is zero. Results reflect whatever the shared values
' hold when called.
Partial Public Module NA_VAR_SCRS
#Region "VAR SCORE LOCAL VARIABLES"

#End Region
#Region "VAR SCORE FUNCTIONS"
#Region "Page 1 and 2 var score section"
    Function P2VS5_VAR_SCR_Result() As Int16
        'Competition Offerings Score #1
        P2VS5_VAR_SCR_Result = Int(Cst_MP_25_MerchScore + 0.5)
    End Function
    Function P1VS6_VAR_SCR_Result() As Int16
        'Set Price Score Page 1 Q6
        P1VS6_VAR_SCR_Result = Int(Price_Scr_CommonPriceScr + 0.5)
    End Function
    Function P2VS6_VAR_SCR_Result() As Int16
        'Set Price Score Page 2 Q6
        Dim SRLN_SetPrice_P2_V6
        If P1_OFFR_ANS = 0 Then
            SRLN_SetPrice_P2_V6 = 159
        Else : SRLN_SetPrice_P2_V6 = Int(Price_Scr_CommonPriceScr + 0.5)
        End If

        ' The Double is narrowed back to Int16 on return, so a score above 32767 would raise an
        ' overflow.
        P2VS6_VAR_SCR_Result = CDbl(SRLN_SetPrice_P2_V6)
    End Function
    Function P1VS7_VAR_SCR_Result() As Int16
        'Traffic Score Page 1, variable 7
        P1VS7_VAR_SCR_Result = Int(Traf_22_TrafficScore + 0.5)
    End Function
    Function P2VS7_VAR_SCR_Result() As Int16
        'Traffic Score Page 2, variable 7
        P2VS7_VAR_SCR_Result = Int(Traf_22_TrafficScore + 0.5)
    End Function
#End Region
#Region "QSR score section"
    Public Function P3VS4_VAR_SCR_Result() As Int16
        'Facility coverage score
        P3VS4_VAR_SCR_Result = Int(QSR_FacilityScore + 0.5)
    End Function
    Public Function P3VS5_VAR_SCR_Result() As Int16
        'MPP Score section
        P3VS5_VAR_SCR_Result = Int(QSR_FinalMerch + 0.5)
    End Function
    Public Function P3VS6_VAR_SCR_Result() As Int16
        'Set price Score
        Dim queQSR_SetPrice_P3_V6 As Int16
        ' This follows the same rule as page 2, but the fixed score here is 150.
        If P1_OFFR_ANS = 0 Then
            queQSR_SetPrice_P3_V6 = 150
        Else : queQSR_SetPrice_P3_V6 = Int(Price_Scr_CommonPriceScr + 0.5)
        End If

        P3VS6_VAR_SCR_Result = CDbl(queQSR_SetPrice_P3_V6)
    End Function
    ''' <summary>
    ''' Unlike the others, this returns Double, though Int still makes the value whole.
    ''' </summary>
    Public Function P3VS7_VAR_SCR_Result() As Double
        'Traffic score section
        P3VS7_VAR_SCR_Result = Int(Traf_22_TrafficScore + 0.5)
    End Function
#End Region
#End Region

End Module
