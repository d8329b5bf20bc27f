' Turns each group's raw score into a whole number by adding 0.5 and flooring with Int. This
' rounds halves upward, so 2.5 becomes 3 and -2.5 becomes -2. Every function returns an untyped
' value and passes nothing to the score it calls.
Partial Public Module LatinAmerica
    Private Function P1VS6_VAR_SCR_Result()
        ' A gas price score of 7.49 gives Int(7.99) = 7.
        Return Int(Gas_PriceScore() + 0.5)
    End Function

    Private Function P1VS7_VAR_SCR_Result()
        Return Int(New_Traffic() + 0.5)
    End Function

    Private Function P2VS4_VAR_SCR_Result()
        Return Int(DSL_FAC_SCR() + 0.5)
    End Function

    Private Function P2VS5_VAR_SCR_Result()
        Return Int(DSL_MERCH_SCR() + 0.5)
    End Function

    Private Function P2VS6_VAR_SCR_Result()
        Return Int(Dsl_PriceScore() + 0.5)
    End Function

    Private Function P2VS7_VAR_SCR_Result()
        Return Int(New_Dsl_Traffic() + 0.5)
    End Function

    Private Function P3VS4_VAR_SCR_Result()
        Return Int(Cst_FacilityScore() + 0.5)
    End Function

    Private Function P3VS5_VAR_SCR_Result()
        Return Int(Cst_MerchScore() + 0.5)
    End Function

    Private Function P3VS6_VAR_SCR_Result()
        Return Int(Cst_PriceScore() + 0.5)
    End Function

    Private Function P3VS7_VAR_SCR_Result()
        Return Int(Cst_TrafficScore() + 0.5)
    End Function

    Private Function P4VS4_VAR_SCR_Result()
        Return Int(CNG_FacilityScore() + 0.5)
    End Function

    Private Function P4VS5_VAR_SCR_Result()
        Return Int(CNG_MerchScore() + 0.5)
    End Function

    Private Function P4VS6_VAR_SCR_Result()
        Return Int(CNG_PriceScore() + 0.5)
    End Function

    Private Function P4VS7_VAR_SCR_Result()
        ' The last group repeats the same rounding over its traffic score.
        Return Int(CNG_Traffic() + 0.5)
    End Function

End Module
