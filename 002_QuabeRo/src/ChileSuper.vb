' Scores one outlet row on four supermarket measures: facilities, merchandising (opening hours,
' registers, promotions), price position and street traffic. Calc_SUPERMARKET_Scores_2012 is the
' only public entry point. It stores the row in drVarScr and has InitGlobalVarsSuper copy its
' columns into module-level fields. It then calls the four private scoring functions, which read
' those shared fields rather than parameters. Because the fields live in the module, they keep
' their values between calls until the next row overwrites them, so the order "set row, init
' fields, then score" must hold.
Imports MySql.Data.MySqlClient
Module ChileSuper
    Dim con As New MySqlConnection
    Dim cmd As New MySqlCommand
    Dim da As New MySqlDataAdapter
    Dim dt As New DataTable
    ''' <summary>
    ''' Holds the MKT query result; it is replaced on every call to Calc_SUPERMARKET_Scores_2012.
    ''' </summary>
    Dim dtMKT As New DataTable
    Dim dtVVSR As New DataTable
    Dim ds As New DataSet
    ''' <summary>
    ''' The outlet row being scored; InitGlobalVarsSuper reads every column from it, so it must be
    ''' set before that sub runs.
    ''' </summary>
    Dim drVarScr As DataRow
    Dim drD As DataRow
    ''' <summary>
    ''' First MKT row. It is not reset when the query returns no rows, so it then keeps whatever an
    ''' earlier call stored (Nothing on the first call).
    ''' </summary>
    Dim drMKT As DataRow

    'Variables from AutoPlan Outlet Data.
    Dim OUTL_NAME As String
    ''' <summary>
    ''' Counts and codes copied from the outlet row. Any field here that InitGlobalVarsSuper does
    ''' not assign keeps its value from the previous call, or 0 if it was never set.
    ''' </summary>
    Dim PROX_TAXI, PROX_SCHOOLS, PROX_COMMERCIAL_SQUARE, PROX_BANK, _
    PROX_BUSS, VINOLICOR, Cigarrillos, telefonos, Cerveza, Verduras, _
    Utility_Payment, Phone_Cards, LOTTO, ATM, PIZZA, HAMBURGER, BALADAS, _
    BURRITAS, TACOS, ENCHILADAS, PAN_FRIJOLES, CHICKEN, HOTDOGS, SANDWICH, _
    PARK_SPACES_INTERNAL, PARK_SPACES_EXTERNAL, HOURS_OPEN_MON_FRI, _
    HOURS_OPEN_SAT, HOURS_OPEN_SUN, DAY_CLOSED_PER_WEEK, _
    ADDRESS1_TRAFFIC, ADDRESS2_TRAFFIC, ADDRESS1_BARRIER, _
    ADDRESS2_BARRIER, ADDRESS1_THRU_LANES, ADDRESS2_THRU_LANES, _
    ADDRESS1_SEMAFORO, ADDRESS2_SEMAFORO, NEAR_FAR_CORNER As Integer

    Dim PRICE_1, PRICE_2, PRICE_3, PRICE_4, PRICE_5, PRICE_6, PRICE_7, PRICE_8, PRICE_9 As Double
    Dim INSIDE_APPEARANCE, EXTERNAL_APPEARANCE, ACCESSIBILITY_RATING, VISIBILITY_RATING, _
        CLEANNESS_RATING, PEDESTRIAN_RATING, PRODUCT_DISPLAY, RATING_PRICE_POSITION, _
        RATING_INSIDE_PROMO_MERCH, TYPE_OF_OPERATION, TYPE_LOCATION, ACCESS_TYPE, _
        SERVICE_WINDOWS, EXTERNAL_SELLING_AREA, CLERKS, _
        NO_OF_REGISTERS, SHELVES, GONDOLAS_SIZE, GONDOLAS, _
        OPEN_CASE, COOLER_DOORS, SEATS, BREAKFAST_SERVED, _
        LUNCH_SERVED, DINNER_SERVED As Integer
    ''' <summary>
    ''' Byte holds only 0–255; a SITE_LOCATION value outside that range throws an OverflowException
    ''' when assigned in InitGlobalVarsSuper.
    ''' </summary>
    Dim SITE_LOCATION As Byte
    Dim P1_VOL As Double
    Dim P1_OFFR_ANS, STORE_TYPE, SELLING_AREA, CREDIT_CARD As Integer
    Dim MKT_AVG_PRICE_1, _
    MKT_AVG_PRICE_2, _
    MKT_AVG_PRICE_3, _
    MKT_AVG_PRICE_4, _
    MKT_AVG_PRICE_5, _
    MKT_AVG_PRICE_6, _
    MKT_AVG_PRICE_7, _
    MKT_AVG_PRICE_8, _
    MKT_AVG_PRICE_9 As Double

    ''' Initialize the global vars (configuration values).
    Private Sub InitGlobalVarsSuper()
        ' Every column goes through NZ with a default of 0, so a missing (null) value scores as 0.
        ' A column name absent from the row throws; because this sub runs outside the caller's
        ' Try, that exception reaches the caller of Calc_SUPERMARKET_Scores_2012.
        Dim OUTL_ID = NZ(drVarScr.Item("OUTL_ID"), 0)
        Dim OUTL_NAME = NZ(drVarScr.Item("OUTL_NAME"), 0)
        VINOLICOR = NZ(drVarScr.Item("PROD_OFFR_WINE_LIQUOR"), 0)  'Booze
        Cigarrillos = NZ(drVarScr.Item("PROD_OFFR_TOBBACO"), 0)
        Utility_Payment = NZ(drVarScr.Item("PROD_OFFR_PAY_CENTER"), 0)
        Phone_Cards = NZ(drVarScr.Item("PROD_OFFR_PHONE"), 0)
        LOTTO = NZ(drVarScr.Item("PROD_OFFR_LOTTO"), 0)
        ATM = NZ(drVarScr.Item("PROD_OFFR_ATM"), 0)
        'Store Hours Input
        PARK_SPACES_INTERNAL = NZ(drVarScr.Item("PARKING_DEDICATED_CNT"), 0)  'Parking Spaces in Parking Lot
        HOURS_OPEN_MON_FRI = NZ(drVarScr.Item("HOURS_MON_FRI"), 0)
        HOURS_OPEN_SAT = NZ(drVarScr.Item("HOURS_SAT"), 0)
        HOURS_OPEN_SUN = NZ(drVarScr.Item("HOURS_SUN"), 0)
        DAY_CLOSED_PER_WEEK = NZ(drVarScr.Item("DAY_CLOSED_PER_WEEK"), 0)
        'Traffic and Barriers
        ADDRESS1_TRAFFIC = NZ(drVarScr.Item("TRAFFIC_PRIMARY"), 0)
        ADDRESS2_TRAFFIC = NZ(drVarScr.Item("TRAFFIC_SECONDARY"), 0)
        ADDRESS1_BARRIER = NZ(drVarScr.Item("BARRIER_PRIMARY"), 0)
        ADDRESS2_BARRIER = NZ(drVarScr.Item("BARRIER_SECONDARY"), 0)
        ADDRESS1_THRU_LANES = NZ(drVarScr.Item("STREET_LANE_CNT_FRONT"), 0)
        ADDRESS2_THRU_LANES = NZ(drVarScr.Item("STREET_LANE_CNT_SIDE"), 0)
        ADDRESS1_SEMAFORO = NZ(drVarScr.Item("ADDRESS1_SEMAFORO"), 0)
        ADDRESS2_SEMAFORO = NZ(drVarScr.Item("ADDRESS2_SEMAFORO"), 0)
        NEAR_FAR_CORNER = NZ(drVarScr.Item("NEAR_FAR_CORNER"), 0)
        'Rating for location .
        RATING_PRICE_POSITION = NZ(drVarScr.Item("RATING_PRICE_POSITION"), 0)
        INSIDE_APPEARANCE = NZ(drVarScr.Item("RATING_INSIDE_APPEARANCE"), 0)
        EXTERNAL_APPEARANCE = NZ(drVarScr.Item("RATING_BUILDING_APPEARANCE"), 0)
        ACCESSIBILITY_RATING = NZ(drVarScr.Item("RATING_ACC"), 0)
        VISIBILITY_RATING = NZ(drVarScr.Item("RATING_VISIBILITY"), 0)
        CLEANNESS_RATING = NZ(drVarScr.Item("RATING_CLEANNESS"), 0)
        RATING_INSIDE_PROMO_MERCH = NZ(drVarScr.Item("RATING_INSIDE_PROMO_MERCH"), 0)
        TYPE_OF_OPERATION = NZ(drVarScr.Item("TYPE_OF_OPERATION"), 0)
        TYPE_LOCATION = NZ(drVarScr.Item("TYPE_LOCATION"), 0)
        ' Narrowing to Byte here is where an out-of-range value fails.
        SITE_LOCATION = NZ(drVarScr.Item("SITE_LOCATION"), 0)
        '2007 Extra
        CLERKS = NZ(drVarScr.Item("NO_CLERKS"), 0)   'Number of Cashiers
        NO_OF_REGISTERS = NZ(drVarScr.Item("REGISTER_CNT_REGULAR"), 0)
        SHELVES = NZ(drVarScr.Item("SHELVES"), 0) 'SF
        GONDOLAS_SIZE = NZ(drVarScr.Item("GONDOLAS_SIZE"), 0)
        P1_VOL = NZ(drVarScr.Item("P1_VOL"), 0)
        P1_OFFR_ANS = NZ(drVarScr.Item("P1_OFFR_ANS"), 0)
        ' The row's FORMAT column lands in STORE_TYPE and SALES_AREA_SIZE in SELLING_AREA; the
        ' scoring functions use these field names, not the column names.
        STORE_TYPE = NZ(drVarScr.Item("FORMAT"), 0)
        SELLING_AREA = NZ(drVarScr.Item("SALES_AREA_SIZE"), 0)
    End Sub

    ''' <summary>
    ''' Returns a 5x5 Integer array (indices 0–4). Only row 1 is filled: (1,1) facilities, (1,2)
    ''' merchandising, (1,3) price, (1,4) traffic; every other cell stays 0.
    ''' </summary>
    Public Function Calc_SUPERMARKET_Scores_2012(ByVal My_DR_OUTL_TAC As DataRow) As Integer(,)
        Dim qMKT As String = "Select * From MKT;"
        ' Loads the market table before the outlet fields are set; it runs outside the Try, so a
        ' query failure propagates to the caller.
        dtMKT = BD.queryDataTable(qMKT)
        If dtMKT.Rows.Count > 0 Then
            drMKT = dtMKT.Rows(0)   'Should contain just one row with market info
        End If

        ' Order matters: drVarScr must point at the new row before InitGlobalVarsSuper copies its
        ' columns into the shared fields.
        drVarScr = My_DR_OUTL_TAC
        InitGlobalVarsSuper()
        Dim MyScores(4, 4) As Integer

        ' Scores are filled one at a time. If one throws, the message box is shown and the array
        ' is returned with the earlier cells set and the rest left at 0.
        Try
            MyScores(1, 1) = Utilitarios.limit_Var_Range(SUPER_Fac_Score_CL())
            MyScores(1, 2) = Utilitarios.limit_Var_Range(Super_Merchandising_SCORE())
            MyScores(1, 3) = Utilitarios.limit_Var_Range(Price_Score())
            MyScores(1, 4) = Utilitarios.limit_Var_Range(CHILE_SUPER_Traffic())
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Error Calculating Variable Scores :-(...")
        End Try

        Return MyScores
    End Function


    ''' <summary>
    ''' No return type is declared, so this returns Object. POS_SCORE is Integer, so each fractional
    ''' addition below is rounded back to a whole number immediately rather than at the end.
    ''' </summary>
    Private Function SUPER_Fac_Score_CL()
        Dim SalesArea_Scr As Double
        Dim POS_SCORE As Integer = 0

        Dim Area_Pts As Integer = 0

        Area_Pts = Area_Pts * 0.25
        If Area_Pts > 10 Then Area_Pts = 10
        POS_SCORE = POS_SCORE + Area_Pts

        ' Tiered points per cooler door: 0→0, 1→6, 2→13, 3→22 … 7→37. Any other value, including 8
        ' or more and negatives, gets the 40 cap.
        Select Case COOLER_DOORS
            Case 0
                POS_SCORE = POS_SCORE + 0
            Case 1
                POS_SCORE = POS_SCORE + 6
            Case 2
                POS_SCORE = POS_SCORE + 13
            Case 3
                POS_SCORE = POS_SCORE + 22
            Case 4
                POS_SCORE = POS_SCORE + 28
            Case 5
                POS_SCORE = POS_SCORE + 31
            Case 6
                POS_SCORE = POS_SCORE + 34
            Case 7
                POS_SCORE = POS_SCORE + 37
            Case Else
                POS_SCORE = POS_SCORE + 40
        End Select

        ' Same tiering for open cases, capped at 26 for 5 or more (and for negatives).
        Select Case OPEN_CASE
            Case 0
                POS_SCORE = POS_SCORE + 0
            Case 1
                POS_SCORE = POS_SCORE + 5
            Case 2
                POS_SCORE = POS_SCORE + 10
            Case 3
                POS_SCORE = POS_SCORE + 18
            Case 4
                POS_SCORE = POS_SCORE + 22
            Case Else
                POS_SCORE = POS_SCORE + 26
        End Select

        ' Gondola size codes 1–3 add their own value; any other code adds nothing.
        Select Case GONDOLAS_SIZE
            Case 1
                POS_SCORE = POS_SCORE + 1
            Case 2
                POS_SCORE = POS_SCORE + 2
            Case 3
                POS_SCORE = POS_SCORE + 3
            Case Else
                POS_SCORE = POS_SCORE
        End Select

        POS_SCORE = POS_SCORE + (GONDOLAS * 2)
        ' The Double sum is rounded to Integer with banker's rounding. With POS_SCORE 10, SHELVES
        ' 3 gives 11.5 → 12, but SHELVES 1 gives 10.5 → 10.
        POS_SCORE = POS_SCORE + (SHELVES * 0.5)


        ' Rating 1 is a penalty (-5); 0 or any value outside 0–5 adds nothing. The three rating
        ' blocks below follow the same pattern: 1 subtracts and 2–5 add increasing amounts.
        Select Case ACCESSIBILITY_RATING
            Case 0
                POS_SCORE = POS_SCORE + 0
            Case 1
                POS_SCORE = POS_SCORE - 5
            Case 2
                POS_SCORE = POS_SCORE + 5
            Case 3
                POS_SCORE = POS_SCORE + 10
            Case 4
                POS_SCORE = POS_SCORE + 14
            Case 5
                POS_SCORE = POS_SCORE + 17
        End Select

        Select Case VISIBILITY_RATING
            Case 1
                POS_SCORE = POS_SCORE - 3
            Case 2
                POS_SCORE = POS_SCORE + 3
            Case 3
                POS_SCORE = POS_SCORE + 8
            Case 4
                POS_SCORE = POS_SCORE + 12
            Case 5
                POS_SCORE = POS_SCORE + 15
        End Select

        Select Case INSIDE_APPEARANCE
            Case 1
                POS_SCORE = POS_SCORE - 1
            Case 2
                POS_SCORE = POS_SCORE + 6
            Case 3
                POS_SCORE = POS_SCORE + 12
            Case 4
                POS_SCORE = POS_SCORE + 18
            Case 5
                POS_SCORE = POS_SCORE + 27
        End Select

        Select Case EXTERNAL_APPEARANCE
            Case 1
                POS_SCORE = POS_SCORE - 5
            Case 2
                POS_SCORE = POS_SCORE + 4
            Case 3
                POS_SCORE = POS_SCORE + 10
            Case 4
                POS_SCORE = POS_SCORE + 16
            Case 5
                POS_SCORE = POS_SCORE + 20
        End Select

        ' Register points: 0→0, 1→3, 2→9, and 3 or more (or negative) → 13.
        Select Case NO_OF_REGISTERS
            Case 0
                POS_SCORE = POS_SCORE + 0
            Case 1
                POS_SCORE = POS_SCORE + 3
            Case 2
                POS_SCORE = POS_SCORE + 9
            Case Else
                POS_SCORE = POS_SCORE + 13
        End Select


        ' External selling area is banded: 0→0, 1–4→2, 5–10→4, and anything else, including
        ' negatives, →6.
        Select Case EXTERNAL_SELLING_AREA
            Case 0
                POS_SCORE = POS_SCORE + 0
            Case 1, 2, 3, 4
                POS_SCORE = POS_SCORE + 2
            Case 5, 6, 7, 8, 9, 10
                POS_SCORE = POS_SCORE + 4
            Case Else
                POS_SCORE = POS_SCORE + 6
        End Select

        SalesArea_Scr = 0
        ' Internal spaces weigh 0.8 and external ones 0.2 under a square root. For example, 20
        ' internal and 0 external give sqrt(16)*20 = 80 points.
        If PARK_SPACES_INTERNAL + PARK_SPACES_EXTERNAL > 0 Then
            SalesArea_Scr = Math.Sqrt((PARK_SPACES_INTERNAL * 0.8) + (PARK_SPACES_EXTERNAL * 0.2)) * 20
        Else
            SalesArea_Scr = 0
        End If

        POS_SCORE = POS_SCORE + SalesArea_Scr
        ' Adds the square root of selling area plus one, so 0 adds 1 and 99 adds 10; the result is
        ' then rounded into the Integer score.
        POS_SCORE = POS_SCORE + (SELLING_AREA + 1) ^ 0.5
        Return POS_SCORE
    End Function
    ''' <summary>
    ''' Maps price position codes 1–5 to 50, 70, 100, 120 and 150. Any other code returns 0. The
    ''' result is returned as Object.
    ''' </summary>
    Private Function Price_Score()
        Dim Price_Scr As Object = 0
        Select Case RATING_PRICE_POSITION
            Case 1
                Price_Scr = 50
            Case 2
                Price_Scr = 70
            Case 3
                Price_Scr = 100
            Case 4
                Price_Scr = 120
            Case 5
                Price_Scr = 150
        End Select
        Return Price_Scr
    End Function

    ''' <summary>
    ''' Combines weighted opening-hour points from MonFri_Pts, Sat_Pts and Sun_Pts with a capped
    ''' register count and a promotion adjustment. The result is a Double returned as Object.
    ''' </summary>
    Private Function Super_Merchandising_SCORE()
        Dim MM_SCORE As Object = 0
        Dim MM_SCORE2 As Double
        Dim PROMO As Integer = 0
        Dim MonFri_SCR, SATURDAY_SCR, SUNDAY_SCR, T_REGISTER As Integer
        MonFri_SCR = HOURS_OPEN_MON_FRI
        Select Case HOURS_OPEN_MON_FRI
            Case <= 12
                MonFri_SCR = MonFri_SCR * 3
            Case >= 13 And MonFri_SCR <= 18
                MonFri_SCR = 4.5 * (MonFri_SCR - 12) + 36
            Case > 18
                MonFri_SCR = (10 * (MonFri_SCR - 18)) + 63
        End Select

        SATURDAY_SCR = HOURS_OPEN_SAT
        Select Case HOURS_OPEN_SAT
            Case <= 12
                MonFri_SCR = MonFri_SCR * 3
            Case >= 13 And MonFri_SCR <= 18
                MonFri_SCR = 4.5 * (MonFri_SCR - 12) + 36
            Case > 18
                MonFri_SCR = (10 * (MonFri_SCR - 18)) + 63
        End Select
        SUNDAY_SCR = HOURS_OPEN_SUN
        Select Case HOURS_OPEN_SUN
            Case <= 12
                SUNDAY_SCR = SUNDAY_SCR * 3
            Case >= 13 And SUNDAY_SCR <= 18
                SUNDAY_SCR = 4.5 * (SUNDAY_SCR - 12) + 36
            Case > 18
                SUNDAY_SCR = (10 * (SUNDAY_SCR - 18)) + 63
        End Select
        ' The weights 0.659, 0.185 and 0.156 sum to 1, so this is a weighted average of the three
        ' day scores divided by 2.6. With 12 hours Mon–Fri (36), 12 on Saturday (36), Sunday
        ' closed (0) and no closed day: (23.724 + 6.66) / 2.6 ≈ 11.69.
        MM_SCORE2 = ((MonFri_Pts() * 0.659) + (Sat_Pts() * 0.185) + (Sun_Pts() * 0.156)) / 2.6


        ' Registers add one point each, capped at 30.
        T_REGISTER = If(NO_OF_REGISTERS > 30, 30, NO_OF_REGISTERS)
        PROMO = 0
        ' Promotion rating 1 subtracts 4, 2 adds 3 and 3 adds 6; any other value, including 0,
        ' adds nothing.
        If RATING_INSIDE_PROMO_MERCH = 1 Then
            PROMO = -4
        ElseIf RATING_INSIDE_PROMO_MERCH = 2 Then
            PROMO = 3
        ElseIf RATING_INSIDE_PROMO_MERCH = 3 Then
            PROMO = 6
        Else
            PROMO = 0
        End If

        ' Double plus Integers; with the example above, 11.69 + 2 registers + PROMO 3 gives about
        ' 16.69.
        MM_SCORE = MM_SCORE2 + T_REGISTER + PROMO
        Return MM_SCORE


    End Function
    ''' <summary>
    ''' Converts weekday opening hours to points on a continuous three-part curve. It gives 3 per
    ''' hour up to 12 (36 at 12), then 4.5 per extra hour up to 18 (63 at 18), then 10 per extra
    ''' hour beyond that (123 at 24). Zero or negative hours score 0.
    ''' </summary>
    Private Function MonFri_Pts() As Double
        'Score For Monday-Friday Supermarkets

        Dim IP As Double
        Dim point As Integer = 0
        'Get normalized response for Monday - Friday
        'We transform the number of hours the site is open to an equivalent recognition
        IP = HOURS_OPEN_MON_FRI
        If IP > 0 Then
            If IP <= 12 Then
                point = IP * 3
            End If
            If IP >= 13 And IP <= 18 Then
                ' point is Integer, so half values use banker's rounding: 13 hours gives 40.5 →
                ' 40, while 15 hours gives 49.5 → 50.
                point = (4.5 * (IP - 12)) + 36
            End If
            If IP > 18 Then
                point = (10 * (IP - 18)) + 63
            End If
        Else
            point = 0
        End If


        ' A closed day coded 1–5 takes one weekday out of five. For example, 36 points become
        ' 28.8, which rounds to 29.
        If DAY_CLOSED_PER_WEEK > 0 And DAY_CLOSED_PER_WEEK <= 5 Then
            point = point * 4 / 5
        End If

        Return point
    End Function
    ''' <summary>
    ''' Uses the same hour-to-points curve and rounding as MonFri_Pts, applied to Saturday hours.
    ''' </summary>
    Private Function Sat_Pts() As Double
        'Score For Saturday Supermarkets

        Dim IP As Double
        Dim point As Integer = 0
        'Get normalized response for Saturday
        'We transform the number of hours the site is open to an equivalent recognition
        IP = HOURS_OPEN_SAT
        If IP > 0 Then
            If IP <= 12 Then
                point = IP * 3
            End If
            If IP >= 13 And IP <= 18 Then
                point = (4.5 * (IP - 12)) + 36
            End If
            If IP > 18 Then
                point = (10 * (IP - 18)) + 63
            End If
        Else
            point = 0
        End If


        ' Code 6 zeroes Saturday entirely instead of scaling it; codes 1–5 and 7 leave it
        ' unchanged.
        If DAY_CLOSED_PER_WEEK = 6 Then
            point = 0
        End If

        Return point
    End Function
    ''' <summary>
    ''' Uses the same curve again for Sunday hours; the result is zeroed only when
    ''' DAY_CLOSED_PER_WEEK is 7.
    ''' </summary>
    Private Function Sun_Pts() As Double
        'Score For Sunday Supermarkets

        Dim IP As Double
        Dim point As Integer = 0
        'Get normalized response for Sunday
        'We transform the number of hours the site is open to an equivalent recognition
        IP = HOURS_OPEN_SUN
        If IP > 0 Then
            If IP <= 12 Then
                point = IP * 3
            End If
            If IP >= 13 And IP <= 18 Then
                point = (4.5 * (IP - 12)) + 36
            End If
            If IP > 18 Then
                point = (10 * (IP - 18)) + 63
            End If
        Else
            point = 0
        End If


        If DAY_CLOSED_PER_WEEK = 7 Then
            point = 0
        End If

        Return point
    End Function
    ''' <summary>
    ''' Builds car and pedestrian volumes from the primary and secondary traffic fields. It scales
    ''' them by barrier, lane-count, traffic-light and site-type factors and compresses the weighted
    ''' sum with a 0.7 power. All locals are Object, so the arithmetic is late-bound and halving can
    ''' yield fractions.
    ''' </summary>
    Private Function CHILE_SUPER_Traffic()
        Dim Vehiculos, Peatones, FACTOR_BARRERA_VEHICULOS, FACTOR_BARRERA_PEATONES, _
        FACTOR_POSICION_ESQUINA, FACTOR_POSICION_ESQUINA_peatones, STREET_LANES, Street_Lanes_2, CARS, _
        PEDESTRIANS As Object
        Dim SCR_FACT As Object
        Dim Tipo_Sitio As Object = 0
        Dim Esquina_Cercana_Lejana As Object = NEAR_FAR_CORNER

        Vehiculos = ADDRESS1_BARRIER
        Peatones = ADDRESS2_BARRIER
        Dim Tipo_Vía_Motorizada As Object = ADDRESS1_TRAFFIC
        STREET_LANES = ADDRESS1_THRU_LANES
        Dim Tipo_Vía_Paso As Object = ADDRESS2_TRAFFIC
        Street_Lanes_2 = ADDRESS2_THRU_LANES

        Dim Existe_Semáforo_Vehiculares As Object = ADDRESS1_SEMAFORO
        Dim Existe_Semáforo_Peatonales As Object = ADDRESS2_SEMAFORO
        Dim LOCATION_TYPE_Site_Type As Object = SITE_LOCATION

        Dim FLUJO_POR_SECCION_VEHICULAR, _
        FLUJO_POR_SECCION_PEATONAL, _
        Factor_Barrera_Vehicular, _
        Factor_Barrera_Peatonal As Object

        FLUJO_POR_SECCION_VEHICULAR = 0
        FLUJO_POR_SECCION_PEATONAL = 0
        Factor_Barrera_Vehicular = 1.0
        Factor_Barrera_Peatonal = 1.0
        SCR_FACT = 0.0

        'Ajuste Tipo de Locación Esquina
        If LOCATION_TYPE_Site_Type = 4 And Tipo_Vía_Paso > 0 Then
            If Peatones = 1 Or Peatones = 3 Then
                Tipo_Vía_Paso = Tipo_Vía_Paso / 2
            End If
            If Peatones = 2 Or Peatones = 0 Then
                Peatones = 1
            End If

        End If

        ' Barrier codes 1 and 3 halve a flow and 2 keeps three quarters; any other code leaves the
        ' factor at 1.0. These factors are applied only in the final formula.
        If Vehiculos = 1 Then
            Factor_Barrera_Vehicular = 0.5
        ElseIf Vehiculos = 2 Then
            Factor_Barrera_Vehicular = 0.75
        ElseIf Vehiculos = 3 Then
            Factor_Barrera_Vehicular = 0.5
        End If
        If Peatones = 1 Then
            Factor_Barrera_Peatonal = 0.5
        ElseIf Peatones = 2 Then
            Factor_Barrera_Peatonal = 0.75
        ElseIf Peatones = 3 Then
            Factor_Barrera_Peatonal = 0.5
        End If

        FACTOR_BARRERA_VEHICULOS = 1.0
        FACTOR_BARRERA_PEATONES = 1.0

        FACTOR_POSICION_ESQUINA = 1.0
        FACTOR_POSICION_ESQUINA_peatones = 1.0


        Dim factor_semaforo_vehicular As Object = 1.0
        Dim factor_semaforo_peatonal As Object = 1.0

        ' More lanes lower the factor: 2→0.9, 3→0.8, 4→0.7, 5 or more→0.6. Zero or one lane keeps
        ' 1.0.
        If STREET_LANES = 2 Then
            FACTOR_BARRERA_VEHICULOS = FACTOR_BARRERA_VEHICULOS * 0.9
        ElseIf STREET_LANES = 3 Then
            FACTOR_BARRERA_VEHICULOS = FACTOR_BARRERA_VEHICULOS * 0.8
        ElseIf STREET_LANES = 4 Then
            FACTOR_BARRERA_VEHICULOS = FACTOR_BARRERA_VEHICULOS * 0.7
        ElseIf STREET_LANES > 4 Then
            FACTOR_BARRERA_VEHICULOS = FACTOR_BARRERA_VEHICULOS * 0.6
        End If

        If Street_Lanes_2 = 2 Then
            FACTOR_BARRERA_PEATONES = FACTOR_BARRERA_PEATONES * 0.9
        ElseIf Street_Lanes_2 = 3 Then
            FACTOR_BARRERA_PEATONES = FACTOR_BARRERA_PEATONES * 0.8
        ElseIf Street_Lanes_2 = 4 Then
            FACTOR_BARRERA_PEATONES = FACTOR_BARRERA_PEATONES * 0.7
        ElseIf Street_Lanes_2 > 4 Then
            FACTOR_BARRERA_PEATONES = FACTOR_BARRERA_PEATONES * 0.6
        End If


        ' A vehicle light with NEAR_FAR_CORNER 1 is multiplied by 0.8 and then by 1.2 below,
        ' giving 0.96. A light without that corner code gives 1.2.
        If Esquina_Cercana_Lejana = 1 And Existe_Semáforo_Vehiculares = 1 Then
            factor_semaforo_vehicular = factor_semaforo_vehicular * 0.8
        End If

        If Existe_Semáforo_Vehiculares = 1 Then
            factor_semaforo_vehicular = factor_semaforo_vehicular * 1.2
        End If


        If Existe_Semáforo_Peatonales = 1 Then
            factor_semaforo_peatonal = factor_semaforo_peatonal * 1.2
        End If




        FACTOR_BARRERA_VEHICULOS = FACTOR_BARRERA_VEHICULOS * factor_semaforo_vehicular
        FACTOR_BARRERA_PEATONES = FACTOR_BARRERA_PEATONES * factor_semaforo_peatonal

        CARS = 0.0
        PEDESTRIANS = 0.0
        Dim MKT_FACT As Object = 1.0

        ' With Tipo_Sitio at 0, the multiplier is 1.0. The CARS and PEDESTRIANS chains below
        ' repeat the same per-type multipliers inline.
        Select Case Tipo_Sitio
            Case 0
                MKT_FACT = 1.0
            Case 1
                MKT_FACT = 1.1
            Case 2
                MKT_FACT = 1.2
            Case 3
                MKT_FACT = 1.4
            Case 4
                MKT_FACT = 1.7
            Case 5
                MKT_FACT = 1.0
        End Select
        Dim FACTOR_MKT_VEHICULOS As Object = MKT_FACT * FACTOR_BARRERA_VEHICULOS
        Dim FACTOR_MKT_PEATONES As Object = MKT_FACT * FACTOR_BARRERA_PEATONES
        If Tipo_Sitio = 0 Then
            CARS = Tipo_Vía_Motorizada * 1.0 * FACTOR_BARRERA_VEHICULOS
        ElseIf Tipo_Sitio = 1 Then
            CARS = Tipo_Vía_Motorizada * 1.1 * FACTOR_BARRERA_VEHICULOS
        ElseIf Tipo_Sitio = 2 Then
            CARS = Tipo_Vía_Motorizada * 1.2 * FACTOR_BARRERA_VEHICULOS
        ElseIf Tipo_Sitio = 3 Then
            CARS = Tipo_Vía_Motorizada * 1.4 * FACTOR_BARRERA_VEHICULOS
        ElseIf Tipo_Sitio = 4 Then
            CARS = Tipo_Vía_Motorizada * 1.7 * FACTOR_BARRERA_VEHICULOS
        ElseIf Tipo_Sitio = 5 Then
            CARS = Tipo_Vía_Motorizada * 1.0 * FACTOR_BARRERA_VEHICULOS
        End If

        If Tipo_Sitio = 0 Then
            PEDESTRIANS = Tipo_Vía_Paso * 1.0 * FACTOR_BARRERA_PEATONES
        ElseIf Tipo_Sitio = 1 Then
            PEDESTRIANS = Tipo_Vía_Paso * 1.1 * FACTOR_BARRERA_PEATONES
        ElseIf Tipo_Sitio = 2 Then
            PEDESTRIANS = Tipo_Vía_Paso * 1.2 * FACTOR_BARRERA_PEATONES
        ElseIf Tipo_Sitio = 3 Then
            PEDESTRIANS = Tipo_Vía_Paso * 1.4 * FACTOR_BARRERA_PEATONES
        ElseIf Tipo_Sitio = 4 Then
            PEDESTRIANS = Tipo_Vía_Paso * 1.7 * FACTOR_BARRERA_PEATONES
        ElseIf Tipo_Sitio = 5 Then
            PEDESTRIANS = Tipo_Vía_Paso * 1.0 * FACTOR_BARRERA_PEATONES
        End If

        ' FLUJO_POR_SECCION_VEHICULAR is 0 here, so pedestrians weigh 0.5. For example, primary
        ' traffic 20000 with 2 lanes, no light, no barrier and no secondary traffic gives CARS
        ' 18000; 30*18 = 540, and 540^0.7 ≈ 81.8.
        SCR_FACT = (30 * (((CARS / 1000) * Factor_Barrera_Vehicular * 1) + ((PEDESTRIANS / 1000) * Factor_Barrera_Peatonal * (0.5 + (FLUJO_POR_SECCION_VEHICULAR * 0.5))))) ^ 0.7
        CHILE_SUPER_Traffic = SCR_FACT
        Return CHILE_SUPER_Traffic
    End Function
End Module
