''' <summary>
''' Computes four scores for each outlet in one tactic (facility, merchandise, price and traffic)
''' and writes them back to the database. Honduras_VAR_Scores loads the market price row and the
''' tactic's outlet rows. For each row it sets drVarScr, calls InitGlobalVars to copy the row's
''' columns into module fields, and then calls the four P1VS*_VAR_SCR_Result functions. Those
''' functions, and the score functions beneath them, take no arguments and read only module fields,
''' so InitGlobalVars must run for a row before any score is computed for it. Every field is module
''' state that lasts between calls, including the market row in drMKT.
''' </summary>
Public Module Honduras_Var
    Dim con As New MySql.Data.MySqlClient.MySqlConnection
    Dim cmd As New MySql.Data.MySqlClient.MySqlCommand
    Dim da As New MySql.Data.MySqlClient.MySqlDataAdapter
    Dim dt As New DataTable
    Dim dtMKT As New DataTable
    Dim dtVVSR As New DataTable
    Dim ds As New DataSet

    ''' <summary>
    ''' drVarScr passes the current row from the loop in Honduras_VAR_Scores to InitGlobalVars.
    ''' drMKT keeps its row between calls, so an empty MKT table on a later run leaves the previous
    ''' market row in place.
    ''' </summary>
    Dim drVarScr, drD, drMKT As DataRow
    Dim EDS_ID As String
    ''' <summary>
    ''' Outlet attributes copied from drVarScr by InitGlobalVars. The integer fields receive
    ''' CInt-rounded column values, and each one is reassigned for every row processed.
    ''' </summary>
    Dim PROX_TAXI As Integer
    Dim PROX_SCHOOLS As Integer
    Dim PROX_COMMERCIAL_SQUARE As Integer
    Dim PROX_BANK As Integer
    Dim PROX_BUSS As Integer
    Dim VINOLICOR As Integer
    Dim Cigarrillos As Integer
    Dim Cerveza As Integer
    Dim Verduras As Integer
    Dim Utility_Payment As Integer
    Dim Phone_Cards As Integer
    Dim LOTTO As Integer
    Dim ATM As Integer
    Dim PIZZA As Integer
    Dim HAMBURGER As Integer
    Dim BALADAS As Integer
    Dim BURRITAS As Integer
    Dim TACOS As Integer
    Dim ENCHILADAS As Integer
    Dim PAN_FRIJOLES As Integer
    Dim CHICKEN As Integer
    Dim HOTDOGS As Integer
    Dim SANDWICH As Integer

    Dim PARK_SPACES_INTERNAL As Integer
    Dim PARK_SPACES_EXTERNAL As Integer
    Dim HOURS_OPEN_MON_FRI As Integer
    Dim HOURS_OPEN_SAT As Integer
    Dim HOURS_OPEN_SUN As Integer
    Dim ADDRESS1_TRAFFIC As Integer
    Dim ADDRESS2_TRAFFIC As Integer
    Dim ADDRESS1_BARRIER As Integer
    Dim ADDRESS2_BARRIER As Integer
    Dim ADDRESS1_THRU_LANES As Integer
    Dim ADDRESS2_THRU_LANES As Integer
    Dim ADDRESS1_SEMAFORO As Integer
    Dim ADDRESS2_SEMAFORO As Integer
    Dim NEAR_FAR_CORNER As Integer
    ''' <summary>
    ''' The PRICE fields are Doubles read with CDbl, so fractional prices are kept.
    ''' HondurasPriceScore pairs each PRICE_n with MKT_AVG_PRICE_n.
    ''' </summary>
    Dim PRICE_1 As Double
    Dim PRICE_2 As Double
    Dim PRICE_3 As Double
    Dim PRICE_4 As Double
    Dim PRICE_5 As Double
    Dim PRICE_6 As Double
    Dim PRICE_7 As Double
    Dim PRICE_8 As Double
    Dim PRICE_9 As Double
    Dim INSIDE_APPEARANCE As Integer
    Dim EXTERNAL_APPEARANCE As Integer
    Dim ACCESSIBILITY_RATING As Integer
    Dim VISIBILITY_RATING As Integer
    Dim CLEANNESS_RATING As Integer
    Dim PEDESTRIAN_RATING As Integer
    Dim PRODUCT_DIVERSITY As Integer
    Dim PRODUCT_DISPLAY As Integer
    Dim TYPE_OF_OPERATION As Integer
    Dim TYPE_LOCATION As Integer
    Dim ACCESS_TYPE As Integer
    Dim SERVICE_WINDOWS As Integer
    Dim EXTERNAL_SELLING_AREA As Integer
    Dim CLERKS As Integer
    Dim NO_OF_REGISTERS As Integer
    Dim SHELVES As Integer
    Dim GONDOLAS_SIZE As Integer
    Dim GONDOLAS As Integer
    Dim OPEN_CASE As Integer
    Dim COOLER_DOORS As Integer

    Dim SEATS As Integer
    Dim BREAKFAST_SERVED As Integer
    Dim LUNCH_SERVED As Integer
    Dim DINNER_SERVED As Integer
    Dim P1_VOL As Double
    Dim P1_OFFR_ANS As Integer
    Dim STORE_TYPE As Integer
    Dim SELLING_AREA As Integer
    Dim CREDIT_CARD As Integer

    ''' <summary>
    ''' Market average prices come from the first MKT row. Unlike the outlet fields, they are set
    ''' only when drMKT is not Nothing, so they start at 0. A 0 average makes HondurasPriceScore use
    ''' that item's default factor.
    ''' </summary>
    Dim MKT_AVG_PRICE_1 As Double
    Dim MKT_AVG_PRICE_2 As Double
    Dim MKT_AVG_PRICE_3 As Double
    Dim MKT_AVG_PRICE_4 As Double
    Dim MKT_AVG_PRICE_5 As Double
    Dim MKT_AVG_PRICE_6 As Double
    Dim MKT_AVG_PRICE_7 As Double
    Dim MKT_AVG_PRICE_8 As Double
    Dim MKT_AVG_PRICE_9 As Double


    ''' <summary>
    ''' Copies the current outlet row (drVarScr) and the market row (drMKT) into module fields. A
    ''' null column reads as 0. CInt rounds a fractional value to the nearest integer with ties to
    ''' even, so 12.5 hours becomes 12 and 13.5 becomes 14. When drMKT holds no row, the market
    ''' averages keep their current values.
    ''' </summary>
    Private Sub InitGlobalVars()

        Dim MyOutletID = NZ(drVarScr.Item("OUTL_ID"), 0)
        Dim MyOutletName = NZ(drVarScr.Item("OUTL_NAME"), 0)

        '' VARIABLES DE SES
        PROX_TAXI = CInt(NZ(drVarScr.Item("PROX_TAXI"), 0))
        PROX_SCHOOLS = CInt(NZ(drVarScr.Item("PROX_SCHOOLS"), 0))
        PROX_COMMERCIAL_SQUARE = CInt(NZ(drVarScr.Item("PROX_COMMERCIAL_SQUARE"), 0))
        PROX_BANK = CInt(NZ(drVarScr.Item("PROX_BANK"), 0))
        PROX_BUSS = CInt(NZ(drVarScr.Item("PROX_BUSS"), 0))
        ' Some fields read a column with a different name: VINOLICOR from WINE_LIQUOR, Cigarrillos
        ' from CIGARRETES, Cerveza from BEER, Verduras from PRODUCE, Phone_Cards from PHONECARD
        ' and PAN_FRIJOLES from BEAN_BREAD. DataRow.Item throws for an unknown column name, so
        ' renaming only one side breaks the lookup.
        VINOLICOR = CInt(NZ(drVarScr.Item("WINE_LIQUOR"), 0))
        Cigarrillos = CInt(NZ(drVarScr.Item("CIGARRETES"), 0))
        Cerveza = CInt(NZ(drVarScr.Item("BEER"), 0))
        Verduras = CInt(NZ(drVarScr.Item("PRODUCE"), 0))
        Utility_Payment = CInt(NZ(drVarScr.Item("UTILITY_PAYMENT"), 0))
        Phone_Cards = CInt(NZ(drVarScr.Item("PHONECARD"), 0))
        LOTTO = CInt(NZ(drVarScr.Item("LOTTO"), 0))
        ATM = CInt(NZ(drVarScr.Item("ATM"), 0))
        PIZZA = CInt(NZ(drVarScr.Item("PIZZA"), 0))
        HAMBURGER = CInt(NZ(drVarScr.Item("HAMBURGER"), 0))
        BALADAS = CInt(NZ(drVarScr.Item("BALADAS"), 0))
        BURRITAS = CInt(NZ(drVarScr.Item("BURRITAS"), 0))
        TACOS = CInt(NZ(drVarScr.Item("TACOS"), 0))
        ENCHILADAS = CInt(NZ(drVarScr.Item("ENCHILADAS"), 0))
        PAN_FRIJOLES = CInt(NZ(drVarScr.Item("BEAN_BREAD"), 0))
        CHICKEN = CInt(NZ(drVarScr.Item("CHICKEN"), 0))
        HOTDOGS = CInt(NZ(drVarScr.Item("HOTDOGS"), 0))
        SANDWICH = CInt(NZ(drVarScr.Item("SANDWICH"), 0))

        PARK_SPACES_INTERNAL = CInt(NZ(drVarScr.Item("PARK_SPACES_INTERNAL"), 0))
        PARK_SPACES_EXTERNAL = CInt(NZ(drVarScr.Item("PARK_SPACES_EXTERNAL"), 0))
        ' The hours columns are HOURS_MON_FRI, HOURS_SAT and HOURS_SUN. Honduras_MerchScore treats
        ' the value 24 in these fields as open all day.
        HOURS_OPEN_MON_FRI = CInt(NZ(drVarScr.Item("HOURS_MON_FRI"), 0))
        HOURS_OPEN_SAT = CInt(NZ(drVarScr.Item("HOURS_SAT"), 0))
        HOURS_OPEN_SUN = CInt(NZ(drVarScr.Item("HOURS_SUN"), 0))
        ADDRESS1_TRAFFIC = CInt(NZ(drVarScr.Item("ADDRESS1_TRAFFIC"), 0))
        ADDRESS2_TRAFFIC = CInt(NZ(drVarScr.Item("ADDRESS2_TRAFFIC"), 0))
        ADDRESS1_BARRIER = CInt(NZ(drVarScr.Item("ADDRESS1_BARRIER"), 0))
        ADDRESS2_BARRIER = CInt(NZ(drVarScr.Item("ADDRESS2_BARRIER"), 0))
        ADDRESS1_THRU_LANES = CInt(NZ(drVarScr.Item("ADDRESS1_THRU_LANES"), 0))
        ADDRESS2_THRU_LANES = CInt(NZ(drVarScr.Item("ADDRESS2_THRU_LANES"), 0))
        ADDRESS1_SEMAFORO = CInt(NZ(drVarScr.Item("ADDRESS1_SEMAFORO"), 0))
        ADDRESS2_SEMAFORO = CInt(NZ(drVarScr.Item("ADDRESS2_SEMAFORO"), 0))
        NEAR_FAR_CORNER = CInt(NZ(drVarScr.Item("NEAR_FAR_CORNER"), 0))

        PRICE_1 = CDbl(NZ(drVarScr.Item("PRICE_1"), 0))
        PRICE_2 = CDbl(NZ(drVarScr.Item("PRICE_2"), 0))
        PRICE_3 = CDbl(NZ(drVarScr.Item("PRICE_3"), 0))
        PRICE_4 = CDbl(NZ(drVarScr.Item("PRICE_4"), 0))
        PRICE_5 = CDbl(NZ(drVarScr.Item("PRICE_5"), 0))
        PRICE_6 = CDbl(NZ(drVarScr.Item("PRICE_6"), 0))
        PRICE_7 = CDbl(NZ(drVarScr.Item("PRICE_7"), 0))
        PRICE_8 = CDbl(NZ(drVarScr.Item("PRICE_8"), 0))
        PRICE_9 = CDbl(NZ(drVarScr.Item("PRICE_9"), 0))

        INSIDE_APPEARANCE = CInt(NZ(drVarScr.Item("INSIDE_APPEARANCE"), 0))
        EXTERNAL_APPEARANCE = CInt(NZ(drVarScr.Item("EXTERNAL_APPEARANCE"), 0))
        ' The ACCESSIBILITY, VISIBILITY, CLEANNESS and PEDESTRIAN columns land in the *_RATING
        ' fields. The facility and merchandise scores award points only for specific values of
        ' these ratings, such as 1 to 5 for visibility.
        ACCESSIBILITY_RATING = CInt(NZ(drVarScr.Item("ACCESSIBILITY"), 0))
        VISIBILITY_RATING = CInt(NZ(drVarScr.Item("VISIBILITY"), 0))
        CLEANNESS_RATING = CInt(NZ(drVarScr.Item("CLEANNESS"), 0))
        PEDESTRIAN_RATING = CInt(NZ(drVarScr.Item("PEDESTRIAN"), 0))
        PRODUCT_DIVERSITY = CInt(NZ(drVarScr.Item("PRODUCT_DIVERSITY"), 0))
        PRODUCT_DISPLAY = CInt(NZ(drVarScr.Item("PRODUCT_DISPLAY"), 0))
        TYPE_OF_OPERATION = CInt(NZ(drVarScr.Item("TYPE_OF_OPERATION"), 0))
        TYPE_LOCATION = CInt(NZ(drVarScr.Item("TYPE_LOCATION"), 0))
        ACCESS_TYPE = CInt(NZ(drVarScr.Item("ACCESS_TYPE"), 0))
        SERVICE_WINDOWS = CInt(NZ(drVarScr.Item("SERVICE_WINDOWS"), 0))
        EXTERNAL_SELLING_AREA = CInt(NZ(drVarScr.Item("EXTERNAL_SELLING_AREA"), 0))
        CLERKS = CInt(NZ(drVarScr.Item("CLERKS"), 0))
        NO_OF_REGISTERS = CInt(NZ(drVarScr.Item("NO_OF_REGISTERS"), 0))
        SHELVES = CInt(NZ(drVarScr.Item("SHELVES"), 0))
        GONDOLAS_SIZE = CInt(NZ(drVarScr.Item("GONDOLAS_SIZE"), 0))
        GONDOLAS = CInt(NZ(drVarScr.Item("GONDOLAS"), 0))
        OPEN_CASE = CInt(NZ(drVarScr.Item("OPEN_CASE"), 0))
        COOLER_DOORS = CInt(NZ(drVarScr.Item("COOLER_DOORS"), 0))

        SEATS = CInt(NZ(drVarScr.Item("SEATS"), 0))
        BREAKFAST_SERVED = CInt(NZ(drVarScr.Item("BREAKFAST_SERVED"), 0))
        LUNCH_SERVED = CInt(NZ(drVarScr.Item("LUNCH_SERVED"), 0))
        DINNER_SERVED = CInt(NZ(drVarScr.Item("DINNER_SERVED"), 0))
        ' P1_VOL is copied here, but Honduras_VAR_Scores writes Survey_Vol straight from the row,
        ' not from this field.
        P1_VOL = CDbl(NZ(drVarScr.Item("P1_VOL"), 0))
        P1_OFFR_ANS = CInt(NZ(drVarScr.Item("P1_OFFR_ANS"), 0))
        ' STORE_TYPE comes from the TYPE_BUSINESS_LK column.
        STORE_TYPE = CInt(NZ(drVarScr.Item("TYPE_BUSINESS_LK"), 0))
        SELLING_AREA = CInt(NZ(drVarScr.Item("SELLING_AREA"), 0))
        CREDIT_CARD = CInt(NZ(drVarScr.Item("CREDIT_CARD"), 0))

        If drMKT IsNot Nothing Then
        MKT_AVG_PRICE_1 = CDbl(NZ(drMKT.Item("MKT_AVG_PRICE_1"), 0))
        MKT_AVG_PRICE_2 = CDbl(NZ(drMKT.Item("MKT_AVG_PRICE_2"), 0))
        MKT_AVG_PRICE_3 = CDbl(NZ(drMKT.Item("MKT_AVG_PRICE_3"), 0))
        MKT_AVG_PRICE_4 = CDbl(NZ(drMKT.Item("MKT_AVG_PRICE_4"), 0))
        MKT_AVG_PRICE_5 = CDbl(NZ(drMKT.Item("MKT_AVG_PRICE_5"), 0))
        MKT_AVG_PRICE_6 = CDbl(NZ(drMKT.Item("MKT_AVG_PRICE_6"), 0))
        MKT_AVG_PRICE_7 = CDbl(NZ(drMKT.Item("MKT_AVG_PRICE_7"), 0))
        MKT_AVG_PRICE_8 = CDbl(NZ(drMKT.Item("MKT_AVG_PRICE_8"), 0))
        MKT_AVG_PRICE_9 = CDbl(NZ(drMKT.Item("MKT_AVG_PRICE_9"), 0))
        End If

    End Sub

    ''' <summary>
    ''' For one tactic, scores every OUTL_TAC row whose Tac_Type is positive and not 3, and updates
    ''' the matching VVSR_PROCESSING row for reference product 1. A failure on one row shows a
    ''' message box and the loop moves on, so the caller gets no error for that row.
    ''' </summary>
    Public Sub Honduras_VAR_Scores(ByVal MyTacticID As Integer)

        Dim cmdUpdVVSR As New MySql.Data.MySqlClient.MySqlCommand
        ' The connection is opened before the Try, so the Finally block closes it on every later
        ' exit path, including an exception thrown by the queries.
        Dim conUpdVVSR As New MySql.Data.MySqlClient.MySqlConnection(BD.getConnecionString)
        conUpdVVSR.Open()
        Try

        ' Every MKT row is fetched, but only the first supplies market averages. When the table is
        ' empty, drMKT keeps whatever it held before, which is Nothing on the first run.
        dtMKT = BD.queryDataTable("Select * From MKT;")
        If dtMKT.Rows.Count > 0 Then
            drMKT = dtMKT.Rows(0)
        End If

        ' MyTacticID is an Integer, so concatenating it puts only digits into the SQL text.
        dt = BD.queryDataTable("Select * from OUTL_TAC Where (Tac_Type>0) and (Tac_Type<>3) " & _
            " And TACTIC_ID=" & MyTacticID & ";")

        Dim MyTrans As MySql.Data.MySqlClient.MySqlTransaction

        ' The transaction is begun on conUpdVVSR before the loop and committed after it. The
        ' updates themselves go through BD.QueryUpdate.
        MyTrans = conUpdVVSR.BeginTransaction

        If dt.Rows.Count > 0 Then

            Dim MyCompAdj, MyOffrAnsV, MyPriceScore, MyTraffScore As Double

            For i As Integer = 0 To dt.Rows.Count - 1

                ' Order matters here: drVarScr must be set and InitGlobalVars called before any
                ' score function runs, because those functions read only the module fields.
                drVarScr = dt.Rows(i)

                InitGlobalVars()

                Try
                    ' Each score is floored at 10, so a result of 7 becomes 10 and 42 stays 42.
                    ' IIf is an ordinary function, so all its arguments are evaluated before the
                    ' call, and each P1VS*_VAR_SCR_Result therefore runs twice per row. Both calls
                    ' read the same fields and return the same value.
                    MyCompAdj = CDbl(IIf(P1VS4_VAR_SCR_Result() < 10, 10, P1VS4_VAR_SCR_Result()))
                    MyOffrAnsV = CDbl(IIf(P1VS5_VAR_SCR_Result() < 10, 10, P1VS5_VAR_SCR_Result()))
                    MyPriceScore = CDbl(IIf(P1VS6_VAR_SCR_Result() < 10, 10, P1VS6_VAR_SCR_Result()))
                    MyTraffScore = CDbl(IIf(P1VS7_VAR_SCR_Result() < 10, 10, P1VS7_VAR_SCR_Result()))

                    ' P1_BR_NAME is escaped with MySqlHelper.EscapeString and wrapped in double
                    ' quotes. Survey_Vol takes P1_VOL straight from the row. The WHERE clause
                    ' limits the change to this outlet, Ref_Prod 1 and this tactic.
                    BD.QueryUpdate("Update VVSR_PROCESSING set Fac_Scr =" & MyCompAdj & _
                        ", Merch_SCR=" & MyOffrAnsV & _
                        ", Price_SCR=" & MyPriceScore & _
                        ", Traffic_SCR=" & MyTraffScore & _
                        ", Survey_Vol=" & NZ(drVarScr("P1_VOL"), 0) & ", Br_Name=" & """" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(drVarScr("P1_BR_NAME").ToString) & """" & _
                        " where ((OUTL_ID=" & drVarScr("OUTL_ID") & ") And (Ref_Prod=1) And (TACTIC_ID=" & MyTacticID & "));")

                Catch ex As Exception
                    ' Any exception from scoring or from the update for this row is shown and
                    ' swallowed. Commit below still runs once the loop ends.
                    MessageBox.Show(ex.ToString, "Calculando variables...")
                End Try

            Next
        End If

        ' Reached even when every row failed. An exception before this point, for example from the
        ' queries, skips Commit and goes straight to Finally.
        MyTrans.Commit()
        Finally
        conUpdVVSR.Close()
        conUpdVVSR.Dispose()
        End Try
        ' dt and dtMKT are disposed only on a normal exit, after the Finally block. The next call
        ' reassigns both fields with new tables.
        dt.Dispose()
        dtMKT.Dispose()

    End Sub

    ''' <summary>
    ''' vBool is converted with CBool. The caller has already evaluated both vTrue and vFalse before
    ''' this runs, so IIf cannot be used to skip a costly or failing branch.
    ''' </summary>
    Public Function IIf(ByVal vBool As Object, ByVal vTrue As Object, ByVal vFalse As Object) As Object
        If CBool(vBool) Then
            IIf = vTrue
        Else
            IIf = vFalse
        End If
    End Function

    ''' <summary>
    ''' Rounds half up by adding 0.5 and applying Int, which floors toward negative infinity. With 2
    ''' places, 3.14159 becomes Int(314.159 + 0.5) / 100 = 3.14. With 0 places, 7.5 becomes 8 and
    ''' -2.5 becomes -2.
    ''' </summary>
    Public Function DORVANEXRound(ByVal vVal As Object, ByVal vDecPlaces As Object) As Object
        Dim vMult As Object
        If vDecPlaces = 0 Then
            DORVANEXRound = Int(vVal + 0.5)
        Else
            vMult = 10 ^ vDecPlaces
            DORVANEXRound = Int(vVal * vMult + 0.5) / vMult
        End If
    End Function

    '' SES
    Public Function Honduras_FacilityScore()
        ' Builds the facility score by adding points from lookup tables on equipment and ratings,
        ' plus square-root terms for parking and selling area. The result is an unrounded Object
        ' that P1VS4_VAR_SCR_Result later rounds.
        Dim parkingFac As Double
        Dim VBL_REF_FCL_SCORE_PT_1 As Object = 0
        Dim OfferAnswerScore As Object = 0

        OfferAnswerScore = OfferAnswerScore * 0.25
        If OfferAnswerScore > 10 Then OfferAnswerScore = 10

        VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 + OfferAnswerScore

        ' ' --------partial 1
        ' ' ------------- Broad Variables

        Select Case COOLER_DOORS
            ' Cooler doors earn 0, 6, 13, 22, 28, 31, 34 and 37 points for 0 to 7 doors. Case Else
            ' gives 40 for 8 or more doors, and also for a negative count.
            Case 0
                VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 + 0
            Case 1
                VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 + 6
            Case 2
                VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 + 13
            Case 3
                VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 + 22
            Case 4
                VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 + 28
            Case 5
                VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 + 31
            Case 6
                VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 + 34
            Case 7
                VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 + 37
            Case Else
                VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 + 40
        End Select


        ' Open cases earn 0, 5, 10, 18 and 22 points for 0 to 4 cases. Any other value, including
        ' a negative one, gives 26.
        Select Case OPEN_CASE
            Case 0
                VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 + 0
            Case 1
                VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 + 5
            Case 2
                VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 + 10
            Case 3
                VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 + 18
            Case 4
                VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 + 22
            Case Else
                VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 + 26
        End Select


        'Variables usadas para el Producto
        Select Case GONDOLAS_SIZE - 1
            ' The subtraction shifts the cases so that gondola sizes 1, 2 and 3 add 1, 2 and 3
            ' points. Size 0, or 4 and above, adds nothing.
            Case 0
                VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 + 1
            Case 1
                VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 + 2
            Case 2
                VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 + 3
            Case Else
                VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1
        End Select

        ' Each gondola adds 2 points and each shelf adds half a point, with no cap, so 10 shelves
        ' add 5.
        VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 + GONDOLAS * 2

        VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 + SHELVES * 0.5

        ' Accessibility 1 subtracts 5 points, and ratings 2 to 5 add 5, 10, 14 and 17. There is no
        ' Case Else, so 0 and any value outside 0 to 5 leave the score unchanged.
        Select Case ACCESSIBILITY_RATING
            Case 0
                VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1
            Case 1
                VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 - 5
            Case 2
                VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 + 5
            Case 3
                VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 + 10
            Case 4
                VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 + 14
            Case 5
                VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 + 17
        End Select

        ' This rating and the two appearance ratings below are shifted by one, so ratings 1 to 5
        ' map to Cases 0 to 4. Visibility 1 costs 3 points and 5 adds 15, while 0 or anything
        ' above 5 adds nothing.
        Select Case VISIBILITY_RATING - 1
            Case 0
                VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 - 3
            Case 1
                VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 + 3
            Case 2
                VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 + 8
            Case 3
                VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 + 12
            Case 4
                VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 + 15
        End Select

        ' Inside appearance ratings 1 to 5 give -1, 6, 12, 18 and 27. External appearance below
        ' gives -5, 4, 10, 16 and 20 for the same ratings.
        Select Case INSIDE_APPEARANCE - 1
            Case 0
                VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 - 1
            Case 1
                VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 + 6
            Case 2
                VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 + 12
            Case 3
                VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 + 18
            Case 4
                VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 + 27
        End Select

        Select Case EXTERNAL_APPEARANCE - 1
            Case 0
                VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 - 5
            Case 1
                VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 + 4
            Case 2
                VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 + 10
            Case 3
                VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 + 16
            Case 4
                VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 + 20
        End Select

        ' Registers earn 0, 3 and 9 points for 0 to 2 registers, then 13 for three or more or for
        ' a negative count.
        Select Case NO_OF_REGISTERS
            Case 0
                VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 + 0
            Case 1
                VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 + 3
            Case 2
                VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 + 9
            Case Else
                VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 + 13
        End Select


        ' External selling area is banded: 1 to 4 adds 2, 5 to 10 adds 4, and any other nonzero
        ' value, above 10 or negative, adds 6.
        Select Case EXTERNAL_SELLING_AREA
            Case 0
                VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 + 0
            Case 1, 2, 3, 4
                VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 + 2
            Case 5, 6, 7, 8, 9, 10
                VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 + 4
            Case Else
                VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 + 6
        End Select

        parkingFac = 0

        ' Internal spaces weigh four times as much as external ones before the square root, so 5
        ' internal and 10 external spaces give sqrt(4 + 2) * 20, about 49 points. When both counts
        ' are 0, the guard skips the root and the term is 0.
        If PARK_SPACES_INTERNAL + PARK_SPACES_EXTERNAL > 0 Then
            parkingFac = Math.Sqrt(PARK_SPACES_INTERNAL * 0.8 + PARK_SPACES_EXTERNAL * 0.2) * 20
        Else
            parkingFac = 0
        End If


        VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 + parkingFac

        ' Worked example: 3 cooler doors (22), 2 open cases (10), gondola size 2 (2), 4 gondolas
        ' (8), 10 shelves (5), accessibility 3 (10), visibility 4 (12), inside 3 (12), external 3
        ' (10) and 2 registers (9). With no external area or parking, a selling area of 99 adds
        ' sqrt(100) * 15 = 150, for a total of 250. A selling area of 0 still adds 15.
        VBL_REF_FCL_SCORE_PT_1 = VBL_REF_FCL_SCORE_PT_1 + (SELLING_AREA + 1) ^ 0.5 * 15

        ' ' --------- end 

        Honduras_FacilityScore = VBL_REF_FCL_SCORE_PT_1

    End Function


    ''' <summary>
    ''' Adds points for opening hours, credit cards, food combos, an ATM, meals served, clerks and
    ''' cleanliness. The total stays unrounded until P1VS5_VAR_SCR_Result.
    ''' </summary>
    Public Function Honduras_MerchScore()

        Dim ValueScore As Double = 0.0

        'Cantidad de Horas de Atencion
        Dim cantHrsMonFri As Object
        Dim cantHrsMonFriTemp As Object
        cantHrsMonFri = 0
        cantHrsMonFriTemp = 0
        ' Hours go through a piecewise-linear curve that is continuous at each break: 3 hours give
        ' 18, 10 give 46, 13 give 70, 16 give 89.5, 18 give 98.5 and 24 give 113.5. The steepest
        ' band is 10 to 13 hours at 8 points per hour. Values at or below 3, including negatives,
        ' score 6 per hour.
        cantHrsMonFriTemp = HOURS_OPEN_MON_FRI
        If cantHrsMonFriTemp <= 3 Then
            cantHrsMonFri = cantHrsMonFriTemp * 6
        ElseIf cantHrsMonFriTemp > 3 And cantHrsMonFriTemp <= 10 Then
            cantHrsMonFri = 18 + (cantHrsMonFriTemp - 3) * 4
        ElseIf cantHrsMonFriTemp > 10 And cantHrsMonFriTemp <= 13 Then
            cantHrsMonFri = 46 + (cantHrsMonFriTemp - 10) * 8
        ElseIf cantHrsMonFriTemp > 13 And cantHrsMonFriTemp <= 16 Then
            cantHrsMonFri = 70 + (cantHrsMonFriTemp - 13) * 6.5
        ElseIf cantHrsMonFriTemp > 16 And cantHrsMonFriTemp <= 18 Then
            cantHrsMonFri = 89.5 + (cantHrsMonFriTemp - 16) * 4.5
        Else
            cantHrsMonFri = 98.5 + (cantHrsMonFriTemp - 18) * 2.5
        End If

        Dim cantHrsSat As Object
        Dim cantHrsSatTemp As Object
        cantHrsSat = 0
        ' Saturday and Sunday use the same curve as weekdays.
        cantHrsSatTemp = HOURS_OPEN_SAT
        If cantHrsSatTemp <= 3 Then
            cantHrsSat = cantHrsSatTemp * 6
        ElseIf cantHrsSatTemp > 3 And cantHrsSatTemp <= 10 Then
            cantHrsSat = 18 + (cantHrsSatTemp - 3) * 4
        ElseIf cantHrsSatTemp > 10 And cantHrsSatTemp <= 13 Then
            cantHrsSat = 46 + (cantHrsSatTemp - 10) * 8
        ElseIf cantHrsSatTemp > 13 And cantHrsSatTemp <= 16 Then
            cantHrsSat = 70 + (cantHrsSatTemp - 13) * 6.5
        ElseIf cantHrsSatTemp > 16 And cantHrsSatTemp <= 18 Then
            cantHrsSat = 89.5 + (cantHrsSatTemp - 16) * 4.5
        Else
            cantHrsSat = 98.5 + (cantHrsSatTemp - 18) * 2.5
        End If

        Dim cantHrsSun As Object
        Dim cantHrsSunTemp As Object
        cantHrsSun = 0
        cantHrsSunTemp = HOURS_OPEN_SUN
        If cantHrsSunTemp <= 3 Then
            cantHrsSun = cantHrsSunTemp * 6
        ElseIf cantHrsSunTemp > 3 And cantHrsSunTemp <= 10 Then
            cantHrsSun = 18 + (cantHrsSunTemp - 3) * 4
        ElseIf cantHrsSunTemp > 10 And cantHrsSunTemp <= 13 Then
            cantHrsSun = 46 + (cantHrsSunTemp - 10) * 8
        ElseIf cantHrsSunTemp > 13 And cantHrsSunTemp <= 16 Then
            cantHrsSun = 70 + (cantHrsSunTemp - 13) * 6.5
        ElseIf cantHrsSunTemp > 16 And cantHrsSunTemp <= 18 Then
            cantHrsSun = 89.5 + (cantHrsSunTemp - 16) * 4.5
        Else
            cantHrsSun = 98.5 + (cantHrsSunTemp - 18) * 2.5
        End If

        ' Weekdays weigh 0.69, Saturday 0.16 and Sunday 0.15 before the total is scaled by 0.75.
        ' For example, 12 weekday hours (62), 10 Saturday hours (46) and Sunday closed give 0.75 *
        ' (42.78 + 7.36) = 37.605.
        ValueScore = ValueScore + 0.75 * (0.69 * cantHrsMonFri + 0.16 * cantHrsSat + 0.15 * cantHrsSun)

        ' Opening all day (value 24) earns fixed bonuses on top of the curve: 10 for weekdays, 5
        ' for Saturday and 3 for Sunday.
        If HOURS_OPEN_MON_FRI = 24 Then ValueScore = ValueScore + 10
        If HOURS_OPEN_SAT = 24 Then ValueScore = ValueScore + 5
        If HOURS_OPEN_SUN = 24 Then ValueScore = ValueScore + 3

        'Credit Card
        Dim creditScore As Object
        creditScore = 0
        If CREDIT_CARD = 1 Then creditScore = creditScore + 15
        ValueScore = ValueScore + creditScore

        'Cantidad de Combos
        Dim ComboVariables As Integer
        ComboVariables = 0

        ' Each of the ten food flags counts only when it is exactly 1 and then adds 2. After the
        ' 1.1 multiplier below, all ten together give 22 points.
        If PIZZA = 1 Then ComboVariables = ComboVariables + 2
        If HAMBURGER = 1 Then ComboVariables = ComboVariables + 2
        If BALADAS = 1 Then ComboVariables = ComboVariables + 2
        If BURRITAS = 1 Then ComboVariables = ComboVariables + 2
        If TACOS = 1 Then ComboVariables = ComboVariables + 2
        If ENCHILADAS = 1 Then ComboVariables = ComboVariables + 2
        If PAN_FRIJOLES = 1 Then ComboVariables = ComboVariables + 2
        If CHICKEN = 1 Then ComboVariables = ComboVariables + 2
        If HOTDOGS = 1 Then ComboVariables = ComboVariables + 2
        If SANDWICH = 1 Then ComboVariables = ComboVariables + 2

        ValueScore = ValueScore + 1.1 * ComboVariables

        'ATM
        Dim atmScore As Object
        atmScore = 0
        ' An ATM adds 10 * 1.5 = 15 points.
        If ATM = 1 Then atmScore = atmScore + 10
        ValueScore = ValueScore + 1.5 * atmScore

        'Service Offered Value
        Dim serviceOfferScore As Object
        serviceOfferScore = 0

        ' The meal flags add 2 for breakfast, 2 for dinner and 3 for lunch. Multiplied by 1.5, the
        ' maximum is 10.5.
        If BREAKFAST_SERVED = 1 Then serviceOfferScore = serviceOfferScore + 2
        If DINNER_SERVED = 1 Then serviceOfferScore = serviceOfferScore + 2
        If LUNCH_SERVED = 1 Then serviceOfferScore = serviceOfferScore + 3
        ValueScore = ValueScore + serviceOfferScore * 1.5

        'Cantidad de Cajas
        Dim boxSctore As Integer
        boxSctore = 0
        ' Clerk counts of 1, 2 and 3 score 2, 12 and 18, and more than 3 scores 22. A count of 0
        ' or a negative count scores 0.
        If CLERKS = 1 Then boxSctore = 2
        If CLERKS = 2 Then boxSctore = 12
        If CLERKS = 3 Then boxSctore = 18
        If CLERKS > 3 Then boxSctore = 22

        ValueScore = ValueScore + boxSctore

        'Cleanness Rating
        Dim cleanScore As Integer
        cleanScore = 0
        ' Cleanness 1 costs one point, and ratings 2 and 3 add 5 and 7. A rating of 0, a negative
        ' rating or anything above 3 adds nothing.
        If CLEANNESS_RATING > 0 Then
            If CLEANNESS_RATING = 1 Then cleanScore = -1
            If CLEANNESS_RATING = 2 Then cleanScore = 5
            If CLEANNESS_RATING = 3 Then cleanScore = 7
        Else
            cleanScore = 0
        End If

        Honduras_MerchScore = ValueScore + cleanScore

    End Function

    ''' <summary>
    ''' Starts at 100 and multiplies by one factor per item. Each factor is sqrt(market average /
    ''' outlet price) times an item weight, so pricing below the market raises the score and pricing
    ''' above it lowers the score.
    ''' </summary>
    Public Function HondurasPriceScore()

        Dim valueScore As Double = 100.0
        Dim priceScoreP1, priceScoreP2, priceScoreP3, priceScoreP4, priceScoreP5 As Double
        Dim priceScoreP6, priceScoreP7, priceScoreP8, priceScoreP9 As Double

        ' Price Score - 1
        If PRICE_1 <> 0 And MKT_AVG_PRICE_1 <> 0 Then
            ' A missing price or market average (0) gives a neutral factor of 1.0 instead of
            ' dividing by zero. Item 9 uses 0.5 in that case. A price one quarter of the market
            ' average gives sqrt(4) = 2 here.
            priceScoreP1 = Math.Sqrt(MKT_AVG_PRICE_1 / PRICE_1) * 1.0
        Else
            priceScoreP1 = 1.0
        End If

        ' Price Score - 2
        If PRICE_2 <> 0 And MKT_AVG_PRICE_2 <> 0 Then
            priceScoreP2 = Math.Sqrt(MKT_AVG_PRICE_2 / PRICE_2) * 1.1
        Else
            priceScoreP2 = 1.0
        End If

        ' Price Score - 3
        If PRICE_3 <> 0 And MKT_AVG_PRICE_3 <> 0 Then
            priceScoreP3 = Math.Sqrt(MKT_AVG_PRICE_3 / PRICE_3) * 1.65
        Else
            priceScoreP3 = 1.0
        End If

        ' Price Score - 4
        If PRICE_4 <> 0 And MKT_AVG_PRICE_4 <> 0 Then
            priceScoreP4 = Math.Sqrt(MKT_AVG_PRICE_4 / PRICE_4) * 1.17
        Else
            priceScoreP4 = 1.0
        End If

        ' Price Score - 5
        If PRICE_5 <> 0 And MKT_AVG_PRICE_5 <> 0 Then
            priceScoreP5 = Math.Sqrt(MKT_AVG_PRICE_5 / PRICE_5) * 1.26
        Else
            priceScoreP5 = 1.0
        End If

        ' Price Score - 6
        If PRICE_6 <> 0 And MKT_AVG_PRICE_6 <> 0 Then
            priceScoreP6 = Math.Sqrt(MKT_AVG_PRICE_6 / PRICE_6) * 0.9
        Else
            priceScoreP6 = 1.0
        End If

        ' Price Score - 7
        If PRICE_7 <> 0 And MKT_AVG_PRICE_7 <> 0 Then
            ' Item 7 is the only factor with an upper cap, at 2. The cap is reached when the
            ' market average is about 4.94 times the outlet price, since sqrt(4.94) * 0.9 ≈ 2.
            priceScoreP7 = Math.Sqrt(MKT_AVG_PRICE_7 / PRICE_7) * 0.9
            If priceScoreP7 > 2 Then priceScoreP7 = 2
        Else
            priceScoreP7 = 1.0
        End If

        ' Price Score - 8
        If PRICE_8 <> 0 And MKT_AVG_PRICE_8 <> 0 Then
            priceScoreP8 = Math.Sqrt(MKT_AVG_PRICE_8 / PRICE_8) * 0.7
        Else
            priceScoreP8 = 1.0
        End If

        ' Price Score - 9
        If PRICE_9 <> 0 And MKT_AVG_PRICE_9 <> 0 Then
            ' When every price equals its market average, the factors reduce to the weights: 100 *
            ' 1 * 1.1 * 1.65 * 1.17 * 1.26 * 0.9 * 0.9 * 0.7 * 0.6 ≈ 91.03. P1VS6_VAR_SCR_Result
            ' rounds this to 91.
            priceScoreP9 = Math.Sqrt(MKT_AVG_PRICE_9 / PRICE_9) * 0.6
        Else
            priceScoreP9 = 0.5
        End If

        ' Calculating final score
        HondurasPriceScore = valueScore * priceScoreP1 * priceScoreP2 * priceScoreP3 _
                      * priceScoreP4 * priceScoreP5 * priceScoreP6 * priceScoreP7 _
                      * priceScoreP8 * priceScoreP9
    End Function

    ''' <summary>
    ''' Weighted sum of the proximity flags, with weights totalling 1.2 and taxi weighing most. Taxi
    ''' and bus at 1 each give 0.71 + 0.19 = 0.9, and HondurasTrafficScore multiplies the result by
    ''' 2.8.
    ''' </summary>
    Public Function Proximity()
        Return PROX_TAXI * 0.71 + PROX_SCHOOLS * 0.1 + PROX_BANK * 0.1 + PROX_COMMERCIAL_SQUARE * 0.1 + PROX_BUSS * 0.19
    End Function

    Public Function HondurasVehicleTraffic()

        ' Scales each address's traffic count by lane, traffic-light and barrier factors, combines
        ' the two, and raises the result to the 0.7 power. The second address counts at half
        ' weight.
        Dim nearfarvar, traffic1, traffic2, barrier1, barrier2, traffic
        Dim thrulanes1, thrulanes2, semaforo1, semaforo2

        Dim vbl_semaforo
        Dim trafficweight1fact
        Dim trrafficweight2fac
        Dim vector_thru_lanes1, vector_thru_lanes2, vector_semaforos1, vector_semaforos2, vector_near_far_corner

        Dim vehicular_traffic_index As Integer
        vehicular_traffic_index = 0

        nearfarvar = NEAR_FAR_CORNER
        barrier1 = ADDRESS1_BARRIER
        barrier2 = ADDRESS2_BARRIER
        traffic1 = ADDRESS1_TRAFFIC
        thrulanes1 = ADDRESS1_THRU_LANES
        traffic2 = ADDRESS2_TRAFFIC
        thrulanes2 = ADDRESS2_THRU_LANES
        semaforo1 = ADDRESS1_SEMAFORO
        semaforo2 = ADDRESS2_SEMAFORO


        trafficweight1fact = 1.0
        trrafficweight2fac = 1.0
        traffic = 0.0

        ' Barrier code 1 halves that address's weight and code 2 reduces it to 0.75. Any other
        ' code keeps 1.0.
        If barrier1 = 1 Then
            trafficweight1fact = 0.5
        ElseIf barrier1 = 2 Then
            trafficweight1fact = 0.75
        End If

        If barrier2 = 1 Then
            trrafficweight2fac = 0.5
        ElseIf barrier2 = 2 Then
            trrafficweight2fac = 0.75
        End If

        ' Lane vectors fall by 0.1 per lane from 2 to 4 lanes and bottom out at 0.6 above 4 lanes.
        ' One lane, or a code of 0, keeps 1.0.
        vector_thru_lanes1 = 1.0
        vector_thru_lanes2 = 1.0
        vector_semaforos1 = 1.0
        vector_semaforos2 = 1.0
        vector_near_far_corner = 1.0
        vbl_semaforo = 1.0
        ' vector to impact the thru lanes 1

        If thrulanes1 = 2 Then
            vector_thru_lanes1 = vector_thru_lanes1 * 0.9
        ElseIf thrulanes1 = 3 Then
            vector_thru_lanes1 = vector_thru_lanes1 * 0.8
        ElseIf thrulanes1 = 4 Then
            vector_thru_lanes1 = vector_thru_lanes1 * 0.7
        ElseIf thrulanes1 > 4 Then
            vector_thru_lanes1 = vector_thru_lanes1 * 0.6
        End If

        If thrulanes2 = 2 Then
            vector_thru_lanes2 = vector_thru_lanes2 * 0.9
        ElseIf thrulanes2 = 3 Then
            vector_thru_lanes2 = vector_thru_lanes2 * 0.8
        ElseIf thrulanes2 = 4 Then
            vector_thru_lanes2 = vector_thru_lanes2 * 0.7
        ElseIf thrulanes2 > 4 Then
            vector_thru_lanes2 = vector_thru_lanes2 * 0.6
        End If

        ' For address 1, a light at a near corner (NEAR_FAR_CORNER 1) nets 0.8 * 1.2 = 0.96, while
        ' a light at any other corner gives 1.2. Address 2 gets 1.2 from its light alone.
        If nearfarvar = 1 And semaforo1 = 1 Then
            vector_near_far_corner = vector_near_far_corner * 0.8
        End If
        ' vector to impact semaforos

        If semaforo1 = 1 Then
            vector_near_far_corner = vector_near_far_corner * 1.2
        End If

        If semaforo2 = 1 Then
            vbl_semaforo = vbl_semaforo * 1.2
        End If

        ' The light factors are folded into the lane vectors here, so the entry and exit scores
        ' below each use one combined multiplier.
        vector_thru_lanes1 = vector_thru_lanes1 * vector_near_far_corner
        vector_thru_lanes2 = vector_thru_lanes2 * vbl_semaforo

        Dim my_entry_score, my_exit_score, vector_product
        Dim traffic1adj, traffic2adj

        my_entry_score = 0
        my_exit_score = 0
        vector_product = 1.0


        traffic1adj = vector_product * vector_thru_lanes1
        traffic2adj = vector_product * vector_thru_lanes2

        ' With the index at 0, the entry score is traffic1 times its combined vector, and the exit
        ' score below is built the same way from traffic2.
        If vehicular_traffic_index = 0 Then
            my_entry_score = traffic1 * 1.0 * vector_thru_lanes1
        ElseIf vehicular_traffic_index = 1 Then
            my_entry_score = traffic1 * 1.1 * vector_thru_lanes1
        ElseIf vehicular_traffic_index = 2 Then
            my_entry_score = traffic1 * 1.2 * vector_thru_lanes1
        ElseIf vehicular_traffic_index = 3 Then
            my_entry_score = traffic1 * 1.4 * vector_thru_lanes1
        ElseIf vehicular_traffic_index = 4 Then
            my_entry_score = traffic1 * 1.7 * vector_thru_lanes1
        ElseIf vehicular_traffic_index = 5 Then
            my_entry_score = traffic1 * 1.0 * vector_thru_lanes1
        End If


        If vehicular_traffic_index = 0 Then
            my_exit_score = traffic2 * 1 * vector_thru_lanes2
        ElseIf vehicular_traffic_index = 1 Then
            my_exit_score = traffic2 * 1.1 * vector_thru_lanes2
        ElseIf vehicular_traffic_index = 2 Then
            my_exit_score = traffic2 * 1.2 * vector_thru_lanes2
        ElseIf vehicular_traffic_index = 3 Then
            my_exit_score = traffic2 * 1.4 * vector_thru_lanes2
        ElseIf vehicular_traffic_index = 4 Then
            my_exit_score = traffic2 * 1.7 * vector_thru_lanes2
        ElseIf vehicular_traffic_index = 5 Then
            my_exit_score = traffic2 * 1 * vector_thru_lanes2
        End If

        ' Worked example: traffic counts 3 and 2, address 1 with 2 lanes and a far-corner light
        ' (0.9 * 1.2 = 1.08), address 2 with one lane and no light, and no barriers. That gives 30
        ' * (3.24 + 2 * 0.5) = 127.2, and 127.2 ^ 0.7 ≈ 29.7.
        traffic = (30 * (my_entry_score * trafficweight1fact * 1 + my_exit_score * trrafficweight2fac * 0.5)) ^ 0.7

        HondurasVehicleTraffic = traffic


    End Function

    ''' <summary>
    ''' The pedestrian rating is scaled by 1.2 and raised to the 1.5 power, so rating 3 gives 3.6 ^
    ''' 1.5 ≈ 6.83 and rating 0 gives 0.
    ''' </summary>
    Public Function HondurasPedestrianTraffic() As Double
        ' #################################
        'Compute Pedestrian Traffic Score
        '##################################
        Dim pedestrianTrafficScore As Double
        pedestrianTrafficScore = (PEDESTRIAN_RATING * 1.2) ^ 1.5

        HondurasPedestrianTraffic = pedestrianTrafficScore
    End Function

    ''' <summary>
    ''' Worked example: with the vehicle value 29.7, taxi and bus proximity of 1 each (0.9) and
    ''' pedestrian rating 3 (6.83), the sum is 74.3 + 2.52 + 11.61 ≈ 88.4. P1VS7_VAR_SCR_Result
    ''' rounds this to 88.
    ''' </summary>
    Public Function HondurasTrafficScore() As Double
        ' #################################
        'Compute Traffic Score
        '##################################
        HondurasTrafficScore = HondurasVehicleTraffic() * 2.5 + Proximity() * 2.8 + HondurasPedestrianTraffic() * 1.7
    End Function

    ''' <summary>
    ''' The four P1VS*_VAR_SCR_Result functions round half up with Int(x + 0.5), so 12.5 becomes 13
    ''' where CInt would give 12, and -3.5 becomes -3. Honduras_VAR_Scores then raises any result
    ''' below 10 to 10.
    ''' </summary>
    Public Function P1VS4_VAR_SCR_Result() As Integer
        P1VS4_VAR_SCR_Result = Int(Honduras_FacilityScore() + 0.5)
    End Function

    Public Function P1VS5_VAR_SCR_Result() As Integer
        P1VS5_VAR_SCR_Result = Int(Honduras_MerchScore() + 0.5)
    End Function

    Public Function P1VS6_VAR_SCR_Result() As Integer
        P1VS6_VAR_SCR_Result = Int(HondurasPriceScore() + 0.5)
    End Function

    Public Function P1VS7_VAR_SCR_Result() As Integer
        ' Same rounding as the others; the explicit CInt only converts the already whole Double to
        ' Integer.
        P1VS7_VAR_SCR_Result = CInt(Int(HondurasTrafficScore() + 0.5))
    End Function

End Module
