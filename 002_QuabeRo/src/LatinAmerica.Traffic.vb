' Computes a site's traffic scores from module-level fields describing two streets: traffic
' counts, barrier codes, thru-lane counts, traffic-control flags, site location and street access,
' plus a convenience rating. New_Dsl_Traffic and New_Traffic follow the same steps: they turn
' those codes into multipliers, scale each street's traffic, combine the two streets, and raise
' the sum to the 0.7 power on a scale picked by Utilitarios.Version1. They differ only in which
' traffic fields they read and how heavily the streets are weighted. Both functions only read the
' shared fields, so the fields must be filled before either is called. Two small functions round
' other scores to whole numbers.
Partial Public Module LatinAmerica

    ''' <summary>
    ''' These fields have no As clause, so they are Object, and every numeric comparison and product
    ''' on them below is late-bound.
    ''' </summary>
    Private SITE_LOCATION, ACCESS_TO_3RD_STREET,
    ADDRESS1_THRU_LANES, NEAR_FAR_CORNER, ACCESS_2_PRIMARY_ST, ADDRESS1_TRAFFIC, ADDRESS2_TRAFFIC, ADDRESS1_NEAR_TRAFFIC_CONTROL,
    DSL_ADR1_AADT_TRAFF, DSL_ADR2_AADT_TRAFF, ADDRESS1_BARRIER, ADDRESS2_BARRIER, ADDRESS2_THRU_LANES,
    ADDRESS2_NEAR_TRAFFIC_CONTROL


#Region "Traffic Scores"
    ''' <summary>
    ''' Scores traffic from DSL_ADR1_AADT_TRAFF and DSL_ADR2_AADT_TRAFF. Each street's traffic is
    ''' weighted by 5 before combining, and the second street is also scaled by its access factor.
    ''' The function has no As clause, so it returns the score as Object.
    ''' </summary>
    Private Function New_Dsl_Traffic()
        Dim IntBarWieghting, PrimBarWieghting As Object
        Dim IntLanesAdr1Mult, IntLanesAdr2Mult, PrimLanesAdr1Mult, PrimLanesAdr2Mult As Object
        Dim PrimLevel1Adj, IntLevel1Adj, IntConveniencRating As Object
        Dim NearFarCorner, Address2Barrier, DslAdr2Traffic As Object
        Dim SiteLocation, PrimTraffTotaled, AccessTo3rdStreet As Object


        PrimTraffTotaled = 0.0

        'Converting interstate convenience rating indicator to value
        IntConveniencRating = Class1.NZ(INTERSTATE_CONVENIENCE_RATING, 0)
        ' Address2Barrier and DslAdr2Traffic are local copies because the site-location rule below
        ' reassigns them; the reassignment goes to the locals, so the module fields keep their
        ' values for New_Traffic.
        NearFarCorner = NEAR_FAR_CORNER
        Address2Barrier = ADDRESS2_BARRIER
        DslAdr2Traffic = DSL_ADR2_AADT_TRAFF

        ' A weight of 1.0 stays in force for barrier code 0 or any code other than 1, 2 or 3.
        PrimBarWieghting = 1.0      '07-22-10 Adding initital score value for no barrier
        IntBarWieghting = 1.0    '07-22-10 Adding initital score value for no barrier

        SiteLocation = SITE_LOCATION

        ' The lane and control multipliers start at 1.0 so that each adjustment below can compound
        ' with *=.
        PrimLanesAdr1Mult = 1.0       'OB-20001 Set initial value to 1
        PrimLanesAdr2Mult = 1.0       'OB-20001 Set initial value to 1
        IntLanesAdr1Mult = 1.0       'OB-20001 Set initial value to 1
        IntLanesAdr2Mult = 1.0       'OB-20001 Set initial value to 1

        PrimLevel1Adj = 1.0           'OB-20001 Set initial value to 1
        IntLevel1Adj = 1.0            'OB-20001 Set initial value to 1

        AccessTo3rdStreet = ACCESS_TO_3RD_STREET

        ' For site location 4 with second-street traffic, barrier codes 1 and 3 halve that
        ' traffic. Codes 0 and 2 are remapped to 1, which gives a 0.5 weight without halving. The
        ' halving test runs first, so remapped codes are not halved as well. For example, code 2
        ' with 8000 traffic keeps 8000 but is weighted 0.5 instead of 0.75.
        If SiteLocation = 4 And DslAdr2Traffic > 0 Then
            If Address2Barrier = 1 Or Address2Barrier = 3 Then
                DslAdr2Traffic = DslAdr2Traffic / 2
            End If
            If Address2Barrier = 2 Or Address2Barrier = 0 Then
                Address2Barrier = 1
            End If
        End If

        'Adjustment factor for address1 traffic lights
        If ADDRESS1_BARRIER = 1 Then
            ' Codes 1 and 3 both give 0.5 and code 2 gives 0.75, for the first street here and for
            ' the second street just below.
            PrimBarWieghting = 0.5
        ElseIf ADDRESS1_BARRIER = 2 Then
            PrimBarWieghting = 0.75
        ElseIf ADDRESS1_BARRIER = 3 Then
            PrimBarWieghting = 0.5
        End If


        'Adjustment factor for address2 traffic lights
        If Address2Barrier = 1 Then
            IntBarWieghting = 0.5
        ElseIf Address2Barrier = 2 Then
            IntBarWieghting = 0.75
        ElseIf Address2Barrier = 3 Then
            IntBarWieghting = 0.5
        End If

        'OB-20001 Changing GAS Model to calculate lower DSL Traffic Score
        'Multiply traffic by thru lanes Add1
        '10/05 added formula to adjust for thru lanes on primary street
        If ADDRESS1_THRU_LANES = 2 Then
            ' A single lane, zero or any unlisted value leaves 1.0. Each extra lane lowers the
            ' multiplier by 0.1 down to 4 lanes, and anything above 4 is capped at 0.6.
            PrimLanesAdr1Mult *= 0.9
        ElseIf ADDRESS1_THRU_LANES = 3 Then
            PrimLanesAdr1Mult *= 0.8
        ElseIf ADDRESS1_THRU_LANES = 4 Then
            PrimLanesAdr1Mult *= 0.7
        ElseIf ADDRESS1_THRU_LANES > 4 Then
            PrimLanesAdr1Mult *= 0.6
        End If

        If ADDRESS2_THRU_LANES = 2 Then
            PrimLanesAdr2Mult *= 0.9
        ElseIf ADDRESS2_THRU_LANES = 3 Then
            PrimLanesAdr2Mult *= 0.8
        ElseIf ADDRESS2_THRU_LANES = 4 Then
            PrimLanesAdr2Mult *= 0.7
        ElseIf ADDRESS2_THRU_LANES > 4 Then
            PrimLanesAdr2Mult *= 0.6
        End If

        'Adjustment factor for traffic control devices
        If NearFarCorner = 1 And ADDRESS1_NEAR_TRAFFIC_CONTROL = 1 Then
            ' Both control steps can apply to the first street, so a near-far corner with near
            ' control gives 0.8 * 1.2 = 0.96, while near control alone gives 1.2.
            PrimLevel1Adj *= 0.8
        End If

        If ADDRESS1_NEAR_TRAFFIC_CONTROL = 1 Then
            PrimLevel1Adj *= 1.2
        End If

        If ADDRESS2_NEAR_TRAFFIC_CONTROL = 1 Then
            IntLevel1Adj *= 1.2
        End If

        ' The control adjustments are folded into the lane multipliers, so from here on
        ' PrimLanesAdr1Mult and PrimLanesAdr2Mult carry both lanes and controls. For example, 3
        ' lanes with near control gives 0.8 * 1.2 = 0.96.
        PrimLanesAdr1Mult *= PrimLevel1Adj
        PrimLanesAdr2Mult *= IntLevel1Adj

        'Varriables to hold totaled traffic
        Dim PrimTraffCalcd As Object = 0.0
        Dim IntTraffCalcd As Object = 0.0

        'Multiply thru lanes by convenience rating
        'OB-20001 changing convenience rating adjustment
        Dim IntcnvnceMultPrim As Object = 1.0
        ' Ratings 0 and 5 both map to 1.0, and 1 to 4 map to 1.1, 1.2, 1.4 and 1.7. The traffic
        ' steps below write the same factors inline, so a change to this table has to be repeated
        ' there.
        If IntConveniencRating = 0 Then
            IntcnvnceMultPrim = 1.0
        ElseIf IntConveniencRating = 1 Then
            IntcnvnceMultPrim = 1.1
        ElseIf IntConveniencRating = 2 Then
            IntcnvnceMultPrim = 1.2
        ElseIf IntConveniencRating = 3 Then
            IntcnvnceMultPrim = 1.4
        ElseIf IntConveniencRating = 4 Then
            IntcnvnceMultPrim = 1.7
        ElseIf IntConveniencRating = 5 Then
            IntcnvnceMultPrim = 1.0
        End If

        Dim PrimSubTtlLevel1 As Object = IntcnvnceMultPrim * PrimLanesAdr1Mult
        Dim IntSubTtlLevel1 As Object = IntcnvnceMultPrim * PrimLanesAdr2Mult

        If IntConveniencRating = 0 Then
            ' A rating outside 0 to 5 matches no branch, so PrimTraffCalcd and IntTraffCalcd stay
            ' at 0.0 and only the access bonus can add to the score.
            PrimTraffCalcd = DSL_ADR1_AADT_TRAFF * 1.0 * PrimLanesAdr1Mult
            'No multiplication factor at 0
        ElseIf IntConveniencRating = 1 Then
            PrimTraffCalcd = DSL_ADR1_AADT_TRAFF * 1.1 * PrimLanesAdr1Mult
        ElseIf IntConveniencRating = 2 Then
            PrimTraffCalcd = DSL_ADR1_AADT_TRAFF * 1.2 * PrimLanesAdr1Mult
        ElseIf IntConveniencRating = 3 Then
            PrimTraffCalcd = DSL_ADR1_AADT_TRAFF * 1.4 * PrimLanesAdr1Mult
        ElseIf IntConveniencRating = 4 Then
            PrimTraffCalcd = DSL_ADR1_AADT_TRAFF * 1.7 * PrimLanesAdr1Mult
        ElseIf IntConveniencRating = 5 Then
            PrimTraffCalcd = DSL_ADR1_AADT_TRAFF * 1.0 * PrimLanesAdr1Mult
        End If

        If IntConveniencRating = 0 Then
            IntTraffCalcd = DslAdr2Traffic * 1.0 * PrimLanesAdr2Mult
        ElseIf IntConveniencRating = 1 Then
            IntTraffCalcd = DslAdr2Traffic * 1.1 * PrimLanesAdr2Mult
        ElseIf IntConveniencRating = 2 Then
            IntTraffCalcd = DslAdr2Traffic * 1.2 * PrimLanesAdr2Mult
        ElseIf IntConveniencRating = 3 Then
            IntTraffCalcd = DslAdr2Traffic * 1.4 * PrimLanesAdr2Mult
        ElseIf IntConveniencRating = 4 Then
            IntTraffCalcd = DslAdr2Traffic * 1.7 * PrimLanesAdr2Mult
        ElseIf IntConveniencRating = 5 Then
            IntTraffCalcd = DslAdr2Traffic * 1.0 * PrimLanesAdr2Mult
        End If

        'Now we multiply traffic by barriers 
        If (Utilitarios.Version1 = 5) Then
            ' Traffic is taken in thousands and weighted by barrier. The second street is also
            ' multiplied by 0.5 + 0.5 * ACCESS_2_PRIMARY_ST, which is 0.5 without access and 1.0
            ' with it. For example, 10000 first-street traffic with no barrier and no second
            ' street gives 30 * 50 = 1500, and 1500 ^ 0.7 ≈ 167.
            PrimTraffTotaled = (30 * ((((PrimTraffCalcd / 1000) * PrimBarWieghting) * 5) + ((5 * ((IntTraffCalcd / 1000) * IntBarWieghting)) * (0.5 + (ACCESS_2_PRIMARY_ST * 0.5))))) ^ 0.7
        ElseIf (Utilitarios.Version1 >= 6) Then
            ' The power binds tighter than the product, so 1.3 scales the already-powered value:
            ' the example above becomes about 217.
            PrimTraffTotaled = 1.3 * (30 * ((((PrimTraffCalcd / 1000) * PrimBarWieghting) * 5) + ((5 * ((IntTraffCalcd / 1000) * IntBarWieghting)) * (0.5 + (ACCESS_2_PRIMARY_ST * 0.5))))) ^ 0.7
        Else
            ' Versions below 5 skip the division by 1000, so the same inputs score 1000 ^ 0.7 ≈
            ' 126 times higher than under version 5.
            PrimTraffTotaled = (30 * (((PrimTraffCalcd * PrimBarWieghting) * 5) + ((5 * (IntTraffCalcd * IntBarWieghting)) * (0.5 + (ACCESS_2_PRIMARY_ST * 0.5))))) ^ 0.7
        End If
        'End of code change for OB-20001


        If AccessTo3rdStreet = 1 Then
            ' The bonus of 5 is added after the power and the version factor, so it is the same on
            ' every version.
            PrimTraffTotaled = PrimTraffTotaled + 5
        End If

        New_Dsl_Traffic = PrimTraffTotaled

    End Function


    ''' <summary>
    ''' Scores traffic from ADDRESS1_TRAFFIC and ADDRESS2_TRAFFIC with the same barrier, lane,
    ''' control and rating steps as New_Dsl_Traffic. Here the first street is weighted by 1 rather
    ''' than 5, and the second street is unweighted apart from its access factor.
    ''' </summary>
    Private Function New_Traffic()
        Dim IntBarWieghting, PrimBarWieghting As Object
        Dim IntLanesAdr1Mult, IntLanesAdr2Mult, PrimLanesAdr1Mult, PrimLanesAdr2Mult As Object
        Dim PrimLevel1Adj, IntLevel1Adj, IntConveniencRating As Object
        Dim NearFarCorner, Address2Barrier, Address2Traffic As Object
        Dim SiteLocation, PrimTraffTotaled, PrimAccess, AccessTo3rdStreet As Object


        PrimTraffTotaled = 0.0

        'Converting interstate convenience rating indicator to value
        IntConveniencRating = Class1.NZ(INTERSTATE_CONVENIENCE_RATING, 0)
        NearFarCorner = NEAR_FAR_CORNER
        Address2Barrier = ADDRESS2_BARRIER
        ' Only the local Address2Barrier and Address2Traffic are changed by the site-location
        ' rule, so the module fields stay as they were.
        Address2Traffic = ADDRESS2_TRAFFIC

        PrimBarWieghting = 1.0      '07-22-10 Adding initital score value for no barrier
        IntBarWieghting = 1.0    '07-22-10 Adding initital score value for no barrier

        SiteLocation = SITE_LOCATION

        PrimLanesAdr1Mult = 1.0       'OB-20001 Set initial value to 1
        PrimLanesAdr2Mult = 1.0       'OB-20001 Set initial value to 1
        IntLanesAdr1Mult = 1.0       'OB-20001 Set initial value to 1
        IntLanesAdr2Mult = 1.0       'OB-20001 Set initial value to 1

        PrimLevel1Adj = 1.0           'OB-20001 Set initial value to 1
        IntLevel1Adj = 1.0            'OB-20001 Set initial value to 1

        PrimAccess = ACCESS_2_PRIMARY_ST
        AccessTo3rdStreet = ACCESS_TO_3RD_STREET

        ' This is the same site-location 4 rule as in New_Dsl_Traffic: codes 1 and 3 halve
        ' second-street traffic, and codes 0 and 2 become 1 afterwards, so they get a 0.5 weight
        ' without halving.
        If SiteLocation = 4 And Address2Traffic > 0 Then
            If Address2Barrier = 1 Or Address2Barrier = 3 Then
                Address2Traffic = Address2Traffic / 2
            End If
            If Address2Barrier = 2 Or Address2Barrier = 0 Then
                Address2Barrier = 1
            End If
        End If

        'Adjustment factor for address1 traffic lights
        If ADDRESS1_BARRIER = 1 Then
            PrimBarWieghting = 0.5
        ElseIf ADDRESS1_BARRIER = 2 Then
            PrimBarWieghting = 0.75
        ElseIf ADDRESS1_BARRIER = 3 Then
            PrimBarWieghting = 0.5
        End If


        'Adjustment factor for address2 traffic lights
        If Address2Barrier = 1 Then
            IntBarWieghting = 0.5
        ElseIf Address2Barrier = 2 Then
            IntBarWieghting = 0.75
        ElseIf Address2Barrier = 3 Then
            IntBarWieghting = 0.5
        End If

        'OB-20001 Changing GAS Model to calculate lower DSL Traffic Score
        'Multiply traffic by thru lanes Add1
        '10/05 added formula to adjust for thru lanes on primary street
        If ADDRESS1_THRU_LANES = 2 Then
            PrimLanesAdr1Mult *= 0.9
        ElseIf ADDRESS1_THRU_LANES = 3 Then
            PrimLanesAdr1Mult *= 0.8
        ElseIf ADDRESS1_THRU_LANES = 4 Then
            PrimLanesAdr1Mult *= 0.7
        ElseIf ADDRESS1_THRU_LANES > 4 Then
            PrimLanesAdr1Mult *= 0.6
        End If

        If ADDRESS2_THRU_LANES = 2 Then
            PrimLanesAdr2Mult *= 0.9
        ElseIf ADDRESS2_THRU_LANES = 3 Then
            PrimLanesAdr2Mult *= 0.8
        ElseIf ADDRESS2_THRU_LANES = 4 Then
            PrimLanesAdr2Mult *= 0.7
        ElseIf ADDRESS2_THRU_LANES > 4 Then
            PrimLanesAdr2Mult *= 0.6
        End If

        'Adjustment factor for traffic control devices
        If NearFarCorner = 1 And ADDRESS1_NEAR_TRAFFIC_CONTROL = 1 Then
            PrimLevel1Adj *= 0.8
        End If

        If ADDRESS1_NEAR_TRAFFIC_CONTROL = 1 Then
            PrimLevel1Adj *= 1.2
        End If

        If ADDRESS2_NEAR_TRAFFIC_CONTROL = 1 Then
            IntLevel1Adj *= 1.2
        End If

        PrimLanesAdr1Mult *= PrimLevel1Adj
        PrimLanesAdr2Mult *= IntLevel1Adj

        'Varriables to hold totaled traffic
        Dim PrimTraffCalcd As Object = 0.0
        Dim IntTraffCalcd As Object = 0.0

        'Multiply thru lanes by convenience rating
        'OB-20001 changing convenience rating adjustment
        Dim IntcnvnceMultPrim As Object = 1.0
        If IntConveniencRating = 0 Then
            IntcnvnceMultPrim = 1.0
        ElseIf IntConveniencRating = 1 Then
            IntcnvnceMultPrim = 1.1
        ElseIf IntConveniencRating = 2 Then
            IntcnvnceMultPrim = 1.2
        ElseIf IntConveniencRating = 3 Then
            IntcnvnceMultPrim = 1.4
        ElseIf IntConveniencRating = 4 Then
            IntcnvnceMultPrim = 1.7
        ElseIf IntConveniencRating = 5 Then
            IntcnvnceMultPrim = 1.0
        End If

        Dim PrimSubTtlLevel1 As Object = IntcnvnceMultPrim * PrimLanesAdr1Mult
        Dim IntSubTtlLevel1 As Object = IntcnvnceMultPrim * PrimLanesAdr2Mult

        If IntConveniencRating = 0 Then
            PrimTraffCalcd = ADDRESS1_TRAFFIC * 1.0 * PrimLanesAdr1Mult
            'No multiplication factor at 0
        ElseIf IntConveniencRating = 1 Then
            PrimTraffCalcd = ADDRESS1_TRAFFIC * 1.1 * PrimLanesAdr1Mult
        ElseIf IntConveniencRating = 2 Then
            PrimTraffCalcd = ADDRESS1_TRAFFIC * 1.2 * PrimLanesAdr1Mult
        ElseIf IntConveniencRating = 3 Then
            PrimTraffCalcd = ADDRESS1_TRAFFIC * 1.4 * PrimLanesAdr1Mult
        ElseIf IntConveniencRating = 4 Then
            PrimTraffCalcd = ADDRESS1_TRAFFIC * 1.7 * PrimLanesAdr1Mult
        ElseIf IntConveniencRating = 5 Then
            PrimTraffCalcd = ADDRESS1_TRAFFIC * 1.0 * PrimLanesAdr1Mult
        End If

        If IntConveniencRating = 0 Then
            IntTraffCalcd = Address2Traffic * 1.0 * PrimLanesAdr2Mult
        ElseIf IntConveniencRating = 1 Then
            IntTraffCalcd = Address2Traffic * 1.1 * PrimLanesAdr2Mult
        ElseIf IntConveniencRating = 2 Then
            IntTraffCalcd = Address2Traffic * 1.2 * PrimLanesAdr2Mult
        ElseIf IntConveniencRating = 3 Then
            IntTraffCalcd = Address2Traffic * 1.4 * PrimLanesAdr2Mult
        ElseIf IntConveniencRating = 4 Then
            IntTraffCalcd = Address2Traffic * 1.7 * PrimLanesAdr2Mult
        ElseIf IntConveniencRating = 5 Then
            IntTraffCalcd = Address2Traffic * 1.0 * PrimLanesAdr2Mult
        End If

        'Now we multiply traffic by barriers 
        If (Utilitarios.Version1 = 5) Then
            ' For example, 10000 first-street traffic with no barrier and nothing on the second
            ' street gives 30 * 10 = 300, and 300 ^ 0.7 ≈ 54.2. Access to a third street then
            ' makes it about 59.2.
            PrimTraffTotaled = (30 * ((((PrimTraffCalcd / 1000) * PrimBarWieghting) * 1) + (((IntTraffCalcd / 1000) * IntBarWieghting) * (0.5 + (PrimAccess * 0.5))))) ^ 0.7
        ElseIf (Utilitarios.Version1 >= 6) Then
            PrimTraffTotaled = 1.3 * (30 * ((((PrimTraffCalcd / 1000) * PrimBarWieghting) * 1) + (((IntTraffCalcd / 1000) * IntBarWieghting) * (0.5 + (PrimAccess * 0.5))))) ^ 0.7
        Else
            ' As in New_Dsl_Traffic, versions below 5 use the raw counts without dividing by 1000.
            PrimTraffTotaled = (30 * (((PrimTraffCalcd * PrimBarWieghting) * 1) + ((IntTraffCalcd * IntBarWieghting) * (0.5 + (PrimAccess * 0.5))))) ^ 0.7
        End If
        'End of code change for OB-20001

        If AccessTo3rdStreet = 1 Then
            PrimTraffTotaled = PrimTraffTotaled + 5
        End If

        New_Traffic = PrimTraffTotaled

    End Function

    Private Function P1VS4_VAR_SCR_Result()
        ' Int floors the value, so adding 0.5 first rounds halves upward: 7.5 becomes 8, 7.49
        ' becomes 7, and -2.5 becomes -2.
        P1VS4_VAR_SCR_Result = Int(Gas_FacilityScore() + 0.5)
    End Function


    Private Function P1VS5_VAR_SCR_Result()
        ' The merchandise score is rounded the same way, with halves going up.
        P1VS5_VAR_SCR_Result = Int(Gas_MerchScore() + 0.5)
    End Function

#End Region




End Module
