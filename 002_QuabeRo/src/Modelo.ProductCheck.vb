' Decides whether an outlet had a given product offered and answered. It queries the OUTL table
' for that outlet, keeping the row only when the product's offer-answer flag is 1. Under the JPCST
' model, the business type then limits product 1 to non-type-3 outlets and product 2 to type-3
' outlets.
Imports System.Math
Partial Module Modelo

    Private Function Tenia_Producto(ByVal OUTL_num As Double, ByVal Iprod As Integer)

        Dim dt_Search As New DataTable

        If Model = "JPCST" Then
            ' Column names are built from Iprod, so Iprod=2 reads P2_OFFR_ANS and P2_VOL.
            Sql_Strg = "SELECT OUTL.OUTL_ID, OUTL.P" & Iprod & "_OFFR_ANS, OUTL.P" & Iprod & "_VOL, TYPE_BUSINESS_LK " &
            " FROM(OUTL) " &
            " WHERE (OUTL.OUTL_ID=" & OUTL_num & ")" &
            " And (OUTL.P" & Iprod & "_OFFR_ANS=1);"
        Else
            Sql_Strg = "SELECT OUTL.OUTL_ID, OUTL.P" & Iprod & "_OFFR_ANS, OUTL.P" & Iprod & "_VOL " &
            " FROM(OUTL) " &
            " WHERE (OUTL.OUTL_ID=" & OUTL_num & ")" &
            " And (OUTL.P" & Iprod & "_OFFR_ANS=1);"
        End If

        dt_Search = BD.queryDataTable(Sql_Strg)

        If dt_Search.Rows.Count > 0 Then
            If Model = "JPCST" Then
                Tenia_Producto = True
                ' For example, Iprod=1 with TYPE_BUSINESS_LK=3 gives False, while Iprod=2 stays
                ' True only when the type is 3.
                If Iprod = 1 And dt_Search.Rows(0).Item("TYPE_BUSINESS_LK") = 3 Then
                    Tenia_Producto = False
                    Exit Function
                ElseIf Iprod = 2 And dt_Search.Rows(0).Item("TYPE_BUSINESS_LK") <> 3 Then
                    Tenia_Producto = False
                    Exit Function
                End If
            Else
                Tenia_Producto = True
            End If
        Else
            ' No row means the outlet is absent or its flag for this product is not 1.
            Tenia_Producto = False
        End If

        dt_Search.Dispose()

    End Function

End Module
