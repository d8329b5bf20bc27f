''' <summary>
''' Runs data-quality rules over one store record held in a DataRow and collects each failure as a
''' message and field-name pair in ErrorListHonduras. LogicChecks_Honduras resets the shared error
''' state, then copies the row's columns into module-level fields through InitGlobalVars. It then
''' evaluates each rule, mostly through small rule functions that read those fields. Every value
''' passes through NVL, which turns DBNull, empty text and zero into Nothing, so an empty field
''' compares equal to 0 and to "". Each failed rule calls Fill_In_List, so after a run
''' Error_IndexHonduras equals the number of entries recorded.
''' </summary>
Module QControlHonduras
    ''' <summary>
    ''' Rows 0 through 50 are usable and column 0 is left empty. LogicChecks_Honduras adds at most
    ''' 35 entries per run, starting again at row 0.
    ''' </summary>
    Public ErrorListHonduras(50, 2) As String 'List for the Logic Checks, index 1=Error message, index 2=Field name
    Public Error_MessageHonduras As String 'Shows a brief description of the Error
    Public ListOfErrorsHonduras As String
    ''' <summary>
    ''' This is the next free row and also the count of entries recorded so far.
    ''' </summary>
    Public Error_IndexHonduras As Integer = 0
    ''' <summary>
    ''' These fields have no As clause, so they are typed Object and hold whatever the DataRow
    ''' returned, including DBNull.Value. The rule functions below read them, so InitGlobalVars must
    ''' run first; before any call every field is Nothing.
    ''' </summary>
    Private ACCESS_TYPE
    Private TYPE_LOCATION
    Private ADDRESS1_BARRIER
    Private ADDRESS2_BARRIER
    Private P2_OFFR_ANS
    Private ACCESSIBILITY
    Private VISIBILITY
    Private EXTERNAL_APPEARANCE
    Private CHICKEN
    Private BURRITAS
    Private TACOS
    Private BALADAS
    Private ADDRESS1
    Private P1_VOL
    Private P2_VOL
    Private P1_OFFR_ANS
    Private P3_VOL
    Private OPERATION_TYPE
    Private CLEANNESS
    Private TYPE_BUSINESS_LK
    Private CLERKS
    Private P1_BR_NAME
    Private P2_BR_NAME
    Private HOURS_MON_FRI
    Private SRVY_DATE
    Private HOURS_SAT
    Private LATY_NUM
    Private LONX_NUM
    Private OUTL_ID
    Private SUB_MKTS_NUM
    Private OUTL_NAME
    Private P1_A_OVRD
    Private ADDRESS2_TRAFFIC
    Private NEAR_FAR_CORNER
    Private CIGARRETES
    Private WINE_LIQUOR
    Private GONDOLAS_SIZE
    Private GONDOLAS
    Private UTILITY_PAYMENT
    Private ATM
    Private HAMBURGER
    Private PRICE_1
    Private PRICE_2
    Private PRICE_3
    Private PRICE_4
    Private PRICE_5
    Private ADDRESS1_TRAFFIC
    Private HOURS_SUN
    Private SELLING_AREA
    Private NO_OF_REGISTERS
    Private OPEN_CASE
    Private PROX_BUSS
    Private PROX_SCHOOLS
    Private PROX_BANK
    Private PROX_COMMERCIAL_SQUARE
    Private PARK_SPACES_INTERNAL
    Private COMMENTS
    Private BEER
    Private PRODUCE
    Private LOTTO
    Private PHONECARD
    Private ADDRESS1_THRU_LANES
    Private ADDRESS2_THRU_LANES
    Private DINNER_SERVED
    Private BREAKFAST_SERVED
    Private LUNCH_SERVED
    Private ADDRESS2
    Private SERVICE_WINDOWS
    Private EXTERNAL_SELLING_AREA

    ''' <summary>
    ''' Copies each named column into its field by name. A column that is not in the row's table
    ''' makes the DataRow indexer throw ArgumentException. LogicChecks_Honduras calls this outside
    ''' its Try, so that exception reaches the caller rather than the message box.
    ''' </summary>
    Public Sub InitGlobalVars(rsO As DataRow)
        SERVICE_WINDOWS = rsO("SERVICE_WINDOWS")
        EXTERNAL_SELLING_AREA = rsO("EXTERNAL_SELLING_AREA")
        ACCESSIBILITY = rsO("ACCESSIBILITY")
        VISIBILITY = rsO("VISIBILITY")
        EXTERNAL_APPEARANCE = rsO("EXTERNAL_APPEARANCE")
        CHICKEN = rsO("CHICKEN")
        BURRITAS = rsO("BURRITAS")
        TACOS = rsO("TACOS")
        BALADAS = rsO("BALADAS")
        ADDRESS1 = rsO("ADDRESS1")
        ADDRESS2 = rsO("ADDRESS2")
        P1_VOL = rsO("P1_VOL")
        P1_OFFR_ANS = rsO("P1_OFFR_ANS")
        OPERATION_TYPE = rsO("OPERATION_TYPE")
        CLEANNESS = rsO("CLEANNESS")
        TYPE_BUSINESS_LK = rsO("TYPE_BUSINESS_LK")
        CLERKS = rsO("CLERKS")
        P1_BR_NAME = rsO("P1_BR_NAME")
        HOURS_MON_FRI = rsO("HOURS_MON_FRI")
        SRVY_DATE = rsO("SRVY_DATE")
        HOURS_SAT = rsO("HOURS_SAT")
        ADDRESS2_BARRIER = rsO("ADDRESS2_BARRIER")
        LATY_NUM = rsO("LATY_NUM")
        LONX_NUM = rsO("LONX_NUM")
        OUTL_ID = rsO("OUTL_ID")
        SUB_MKTS_NUM = rsO("SUB_MKTS_NUM")
        OUTL_NAME = rsO("OUTL_NAME")
        P1_A_OVRD = rsO("P1_A_OVRD")
        ADDRESS2_TRAFFIC = rsO("ADDRESS2_TRAFFIC")
        NEAR_FAR_CORNER = rsO("NEAR_FAR_CORNER")
        CIGARRETES = rsO("CIGARRETES")
        WINE_LIQUOR = rsO("WINE_LIQUOR")
        GONDOLAS_SIZE = rsO("GONDOLAS_SIZE")
        GONDOLAS = rsO("GONDOLAS")
        ACCESS_TYPE = rsO("ACCESS_TYPE")
        TYPE_LOCATION = rsO("TYPE_LOCATION")
        UTILITY_PAYMENT = rsO("UTILITY_PAYMENT")
        ATM = rsO("ATM")
        HAMBURGER = rsO("HAMBURGER")
        PRICE_1 = rsO("PRICE_1")
        PRICE_2 = rsO("PRICE_2")
        PRICE_3 = rsO("PRICE_3")
        PRICE_4 = rsO("PRICE_4")
        PRICE_5 = rsO("PRICE_5")
        ADDRESS1_TRAFFIC = rsO("ADDRESS1_TRAFFIC")
        HOURS_SUN = rsO("HOURS_SUN")
        SELLING_AREA = rsO("SELLING_AREA")
        NO_OF_REGISTERS = rsO("NO_OF_REGISTERS")
        OPEN_CASE = rsO("OPEN_CASE")
        PROX_BUSS = rsO("PROX_BUSS")
        PROX_SCHOOLS = rsO("PROX_SCHOOLS")
        PROX_BANK = rsO("PROX_BANK")
        PROX_COMMERCIAL_SQUARE = rsO("PROX_COMMERCIAL_SQUARE")
        PARK_SPACES_INTERNAL = rsO("PARK_SPACES_INTERNAL")
        COMMENTS = rsO("COMMENTS")
        BEER = rsO("BEER")
        PRODUCE = rsO("PRODUCE")
        LOTTO = rsO("LOTTO")
        PHONECARD = rsO("PHONECARD")
        ADDRESS1_THRU_LANES = rsO("ADDRESS1_THRU_LANES")
        ADDRESS2_THRU_LANES = rsO("ADDRESS2_THRU_LANES")
        DINNER_SERVED = rsO("DINNER_SERVED")
        BREAKFAST_SERVED = rsO("BREAKFAST_SERVED")
        LUNCH_SERVED = rsO("LUNCH_SERVED")
    End Sub

    ''' <summary>
    ''' Writes the message to column 1 and the field name to column 2 of the current row, then
    ''' advances the index. A call made when the index is already 51 throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Public Sub Fill_In_List(ByVal Error_Stng As String, ByVal Variable As String)
        ErrorListHonduras(Error_IndexHonduras, 1) = Error_Stng
        ErrorListHonduras(Error_IndexHonduras, 2) = Variable
        Error_IndexHonduras = Error_IndexHonduras + 1
    End Sub

    ''' <summary>
    ''' Returns Def for DBNull and otherwise a string. The Nothing test is late-bound, so it also
    ''' matches "", 0 and False. For example, NZ1(DBNull.Value, "x") gives "x", NZ1(0, "") gives "",
    ''' and NZ1(7, "") gives "7".
    ''' </summary>
    Public Function NZ1(ByVal S, ByVal Def)
        If IsDBNull(S) = True Then
            NZ1 = Def
        ElseIf (S = Nothing) Then
            NZ1 = ""
        Else
            NZ1 = S.ToString()
        End If
    End Function

    ''' <summary>
    ''' Normalises a value so that DBNull, "", 0 and False all become Nothing; anything else becomes
    ''' its ToString text. Later comparisons such as NVL(x) &gt; 24 are late-bound: numeric text
    ''' like "30" converts to a number, while non-numeric text throws InvalidCastException.
    ''' </summary>
    Public Function NVL(ByVal vVal)
        If NZ1(vVal, "") = "" Then
            NVL = Nothing
        Else
            NVL = vVal.ToString()
        End If
    End Function

    ''' <summary>
    ''' The checks run independently and every failing rule adds one entry, so one record can
    ''' produce several entries, some naming the same field.
    ''' </summary>
    Public Sub LogicChecks_Honduras(dr_erroecheck As DataRow)
        ListOfErrorsHonduras = ""
        Error_MessageHonduras = ""
        ' The error state is shared module state, so it must be cleared here or entries from the
        ' previous record would remain.
        Error_IndexHonduras = 0 'every time we open LogicChecks we start the Error_Index at 0
        InitGlobalVars(dr_erroecheck)
        Try
            ' This reads the column straight from the row rather than from the InitGlobalVars
            ' fields.
            If NVL(dr_erroecheck("OUTL_ID")) = "" Then
                Error_MessageHonduras = "Store Id missing"
                Fill_In_List(Error_MessageHonduras, "OUTL_ID")
            End If
            If NVL(dr_erroecheck("TYPE_OF_OPERATION")) = 0 Then
                Error_MessageHonduras = "Store has no Type Operation"
                Fill_In_List(Error_MessageHonduras, "TYPE_OF_OPERATION")
            End If
            ' An empty or zero value in either coordinate is enough; both cases are recorded once
            ' under LONX_NUM.
            If NVL(LONX_NUM) = 0 Or NVL(LATY_NUM) = 0 Then
                Error_MessageHonduras = "Store has no Latitude or Longitude"
                Fill_In_List(Error_MessageHonduras, "LONX_NUM")
            End If
            If (NVL(ACCESS_TYPE) = 0) Then
                Error_MessageHonduras = "Store has no ACCESS_TYPE indicated"
                Fill_In_List(Error_MessageHonduras, "ACCESS_TYPE")
            End If
            If (NVL(TYPE_LOCATION) = 0) Then
                Error_MessageHonduras = "Store has no TYPE_LOCATION indicated"
                Fill_In_List(Error_MessageHonduras, "TYPE_LOCATION")
            End If
            ' ACCESS_TYPE 2 requires both addresses and ACCESS_TYPE 1 must have no ADDRESS2. Other
            ' values skip both tests.
            If (NVL(ACCESS_TYPE) = 2 And (NVL(ADDRESS1) = "" Or NVL(ADDRESS2) = "")) Then
                Error_MessageHonduras = "Store is in a Corner location, and either address 1 and address 2 were not indicated"
                Fill_In_List(Error_MessageHonduras, "ADDRESS1")
            End If
            If (NVL(ACCESS_TYPE) = 1 And NVL(ADDRESS2) <> "") Then
                Error_MessageHonduras = "Store with one access does not require a secondary street"
                Fill_In_List(Error_MessageHonduras, "ADDRESS2")
            End If
            ' Any one of the three secondary-street values being empty or zero triggers a single
            ' entry.
            If (NVL(ACCESS_TYPE) = 2 And (NVL(ADDRESS2_BARRIER) = 0 Or NVL(ADDRESS2_THRU_LANES) = 0 Or NVL(ADDRESS2_TRAFFIC) = 0)) Then
                Error_MessageHonduras = "Store is in a Corner location, but some of the following info is missing on the secondary street: Barrier, Thru lanes or Traffic"
                Fill_In_List(Error_MessageHonduras, "ADDRESS2_BARRIER")
            End If
            If (NVL(ACCESS_TYPE) = 1 And (NVL(ADDRESS1_THRU_LANES) = 0 Or NVL(ADDRESS1_TRAFFIC) = 0)) Then
                Error_MessageHonduras = "Store is mid block location, but some of the following info is missing on the primary street: Thru lanes or Traffic"
                Fill_In_List(Error_MessageHonduras, "ADDRESS1_TRAFFIC")
            End If
            ' This fires when either outside-selling value is positive while SELLING_AREA is
            ' anything other than empty or zero.
            If ((NVL(SERVICE_WINDOWS) > 0 Or NVL(EXTERNAL_SELLING_AREA) > 0) And NVL(SELLING_AREA) <> 0) Then
                Error_MessageHonduras = "Error: Internal Stores with Service Windows or External Selling Area shows Selling Area"
                Fill_In_List(Error_MessageHonduras, "SERVICE_WINDOWS")
            End If
            If NVL(SELLING_AREA) > 0 And NVL(NO_OF_REGISTERS) = 0 Then
                Error_MessageHonduras = "Store has selling area but  doesn't have any registers"
                Fill_In_List(Error_MessageHonduras, "SELLING_AREA")
            End If
            ' The rule helpers return Boolean inside an Object, and True converts to -1 when
            ' compared, so a result of <> 0 means the rule failed.
            If eD_R90_MAND() <> 0 Then  'R90-MAND
                Error_MessageHonduras = "Store has CVS Volume greater than zero, but does not have CVS Product Offered"

                Fill_In_List(Error_MessageHonduras, "P1_OFFR_ANS")
            End If
            If eD_R89_MAND() <> 0 Then 'R89-MAND
                Error_MessageHonduras = "Store has zero CVS Volume, but Type Operation does not indicate Closed or Under Construction"
                Fill_In_List(Error_MessageHonduras, "P1_VOL")
            End If
            If wG_R4_MAND() <> 0 Then
                Error_MessageHonduras = "Store has no Address 1"
                Fill_In_List(Error_MessageHonduras, "ADDRESS1")
            End If
            If wD_R79() <> 0 Then
                Error_MessageHonduras = "Store has Area Score Override greater than 200"
                Fill_In_List(Error_MessageHonduras, "P1_OVRD_A_SCR")
            End If
            ' Unlike the other helpers, wD_R80 returns the hours expression itself rather than a
            ' test result, so this rule fires when that result equals 0.
            If wD_R80() = 0 Then
                Error_MessageHonduras = "Store doesn't have any hours open"
                Fill_In_List(Error_MessageHonduras, "HOURS_MON_FRI")
            End If
            If eD_R40() <> 0 Then 'R40
                Error_MessageHonduras = "Store has Monday - Friday Hours Open out of range (Valid range is 1 - 24)"
                Fill_In_List(Error_MessageHonduras, "HOURS_MON_FRI")
            End If
            If eD_R41() <> 0 Then 'R41
                Error_MessageHonduras = "Store has Saturday Hours Open out of range (Valid range is 0 - 24)"
                Fill_In_List(Error_MessageHonduras, "HOURS_SAT")
            End If
            If eD_R42() <> 0 Then 'R42
                Error_MessageHonduras = "Store has Sunday Hours Open out of range (Valid range is 0 - 24)"
                Fill_In_List(Error_MessageHonduras, "HOURS_SUN")
            End If
            If eD_R44() <> 0 Then 'R44
                Error_MessageHonduras = "Store has Number of Regular Registers out of range (Valid range is 0-99)"
                Fill_In_List(Error_MessageHonduras, "NO_OF_REGISTERS")
            End If
            If eD_R45() <> 0 Then 'R45
                Error_MessageHonduras = "Store has Sales Area out of range (Valid range is 0 - 99999)??"
                Fill_In_List(Error_MessageHonduras, "SELLING_AREA")
            End If
            If eD_R48() <> 0 Then 'R48
                Error_MessageHonduras = "Store has Number of Internal Parking Spaces out of range (Valid range is 0 - 200)"
                Fill_In_List(Error_MessageHonduras, "PARK_SPACES_INTERNAL")
            End If
            If eD_R49() <> 0 Then 'R49
                Error_MessageHonduras = "Store has Open Case Width out of range (Valid range is 0 - 30)"
                Fill_In_List(Error_MessageHonduras, "OPEN_CASE")
            End If
            If eD_R51() <> 0 Then 'R51
                Error_MessageHonduras = "Store has Price 3 out of range (Valid range is 0 - 999)"
                Fill_In_List(Error_MessageHonduras, "PRICE_3")
            End If
            If eD_R52() <> 0 Then 'R52
                Error_MessageHonduras = "Store has Price 4 out of range (Valid range is 0 - 999)"
                Fill_In_List(Error_MessageHonduras, "PRICE_4")
            End If
            If eD_R53() <> 0 Then 'R53
                Error_MessageHonduras = "Store has Price 5 out of range (Valid range is 0 - 999)"
                Fill_In_List(Error_MessageHonduras, "PRICE_5")
            End If
            If eD_R67() <> 0 Then 'R67
                Error_MessageHonduras = "Store is not Closed or Under Construction, but Manned Hours are zero (0)"
                Fill_In_List(Error_MessageHonduras, "HOURS_MON_FRI")
            End If
            If wD_R18() <> 0 Then 'R18
                Error_MessageHonduras = "Store has no Price 3"
                Fill_In_List(Error_MessageHonduras, "PRICE_3")
            End If
            If wD_R23() <> 0 Then 'R23
                Error_MessageHonduras = "Store does not have a rating for Accessibility"
                Fill_In_List(Error_MessageHonduras, "ACCESSIBILITY")
            End If
            If wD_R24() <> 0 Then 'R24
                Error_MessageHonduras = "Store does not have a rating for External Appearance"
                Fill_In_List(Error_MessageHonduras, "EXTERNAL_APPEARANCE")
            End If
            If wD_R25() <> 0 Then 'R25
                Error_MessageHonduras = "Store does not have a rating for Visibility"
                Fill_In_List(Error_MessageHonduras, "VISIBILITY")
            End If
            ' This is the same test as wD_R26, written inline.
            If NVL(CLEANNESS) = 0 Then 'R26
                Error_MessageHonduras = "Store does not have a rating for Cleanness"
                Fill_In_List(Error_MessageHonduras, "CLEANNESS")
            End If
            ' An empty SELLING_AREA is recorded here even when no earlier check fired.
            If NVL(SELLING_AREA) = 0 Then  'R47
                Error_MessageHonduras = "Store has no Selling Space"
                Fill_In_List(Error_MessageHonduras, "SELLING_AREA")
            End If
            If wD_R8() <> 0 Then 'R8
                Error_MessageHonduras = "Store has one but not both of the following:  Beer Product Offered, Beer Price"
                Fill_In_List(Error_MessageHonduras, "BEER")
            End If
            If wD_R81() <> 0 Then 'R81
                Error_MessageHonduras = "Store has Hours Open greater than 24"
                Fill_In_List(Error_MessageHonduras, "HOURS_MON_FRI")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Valid Monday-to-Friday hours are 1 to 24. For example, "25" gives True, "8" gives False, and
    ''' an empty value counts as 0, which is below 1, so it gives True.
    ''' </summary>
    Public Function eD_R40()
        Return NVL(HOURS_MON_FRI) > 24 Or NVL(HOURS_MON_FRI) < 1
    End Function

    ''' <summary>
    ''' Valid Saturday hours are 0 to 24, so an empty value, which counts as 0, passes.
    ''' </summary>
    Public Function eD_R41()
        Return NVL(HOURS_SAT) > 24 Or NVL(HOURS_SAT) < 0
    End Function

    Public Function eD_R42()
        Return NVL(HOURS_SUN) > 24 Or NVL(HOURS_SUN) < 0
    End Function

    ''' <summary>
    ''' Valid register counts are 0 to 99.
    ''' </summary>
    Public Function eD_R44()
        Return NVL(NO_OF_REGISTERS) > 99 Or NVL(NO_OF_REGISTERS) < 0
    End Function

    ''' <summary>
    ''' Valid selling-area values are 0 to 99999.
    ''' </summary>
    Public Function eD_R45()
        Return NVL(SELLING_AREA) > 99999 Or NVL(SELLING_AREA) < 0
    End Function

    ''' <summary>
    ''' Valid internal parking spaces are 0 to 200.
    ''' </summary>
    Public Function eD_R48()
        Return NVL(PARK_SPACES_INTERNAL) > 200 Or NVL(PARK_SPACES_INTERNAL) < 0
    End Function

    ''' <summary>
    ''' Valid open-case values are 0 to 30.
    ''' </summary>
    Public Function eD_R49()
        Return NVL(OPEN_CASE) > 30 Or NVL(OPEN_CASE) < 0

    End Function

    ''' <summary>
    ''' Valid values for each of PRICE_3, PRICE_4 and PRICE_5 are 0 to 999, checked one function per
    ''' price.
    ''' </summary>
    Public Function eD_R51()
        Return NVL(PRICE_3) > 999 Or NVL(PRICE_3) < 0
    End Function

    Public Function eD_R52()
        Return NVL(PRICE_4) > 999 Or NVL(PRICE_4) < 0
    End Function

    Public Function eD_R53()
        Return NVL(PRICE_5) > 999 Or NVL(PRICE_5) < 0
    End Function

    ''' <summary>
    ''' True when P1_BR_NAME is empty or only spaces.
    ''' </summary>
    Public Function eD_R64()
        Return Trim(NVL(P1_BR_NAME)) = ""
    End Function

    Public Function eD_R66()
        ' True when OPERATION_TYPE is below 6 and primary-street traffic is empty or zero.
        Return NVL(OPERATION_TYPE) < 6 And NVL(ADDRESS1_TRAFFIC) < 1
    End Function

    Public Function eD_R67()
        ' Applies only when OPERATION_TYPE is below 6 or empty; it is then True when the hours
        ' expression equals 0.
        Return NVL(OPERATION_TYPE) < 6 And NVL(HOURS_MON_FRI) + NVL(HOURS_SAT) + NVL(HOURS_SUN) = 0
    End Function

    Public Function eD_R69()
        Return NVL(ADDRESS2_TRAFFIC) > 0 And NVL(ADDRESS1_TRAFFIC) = 0
    End Function

    ''' <summary>
    ''' True when OPERATION_TYPE is 6 and P1_VOL is positive.
    ''' </summary>
    Public Function eD_R71()
        Return NVL(OPERATION_TYPE) = 6 And NVL(P1_VOL) > 0
    End Function

    Public Function eD_R89_MAND()
        ' An OPERATION_TYPE of 6 exempts the record. Otherwise it is True when P1_VOL is empty or
        ' below 1 while P1_OFFR_ANS is positive.
        Return NVL(OPERATION_TYPE) <> 6 And NVL(P1_VOL) < 1 And NVL(P1_OFFR_ANS) > 0
    End Function

    Public Function eD_R90_MAND()
        ' True when P1_VOL is positive and P1_OFFR_ANS is anything but 1. For example, P1_VOL
        ' "500" with P1_OFFR_ANS "2" or empty gives True.
        Return NVL(P1_OFFR_ANS) <> 1 And NVL(P1_VOL) > 0
    End Function

    Public Function eG_R1_MAND()
        ' True when OUTL_ID is empty or zero.
        Return NVL(OUTL_ID) = 0
    End Function

    ''' <summary>
    ''' The wD_R functions from here through wD_R26 are True when their single field is empty or
    ''' zero.
    ''' </summary>
    Public Function wD_R18()
        Return NVL(PRICE_3) = 0
    End Function

    Public Function wD_R23()
        Return NVL(ACCESSIBILITY) = 0
    End Function

    Public Function wD_R24()
        Return NVL(EXTERNAL_APPEARANCE) = 0
    End Function

    Public Function wD_R25()
        Return NVL(VISIBILITY) = 0
    End Function

    Public Function wD_R26()
        Return NVL(CLEANNESS) = 0
    End Function

    ''' <summary>
    ''' True only when OPERATION_TYPE is exactly 6.
    ''' </summary>
    Public Function wD_R61_MAND()
        Return NVL(OPERATION_TYPE) = 6
    End Function

    Public Function wD_R68_MAND()
        Return NVL(NEAR_FAR_CORNER = 1) And NVL(ADDRESS2_TRAFFIC) = 0
    End Function

    Public Function wD_R79()
        ' True when the P1_A_OVRD value exceeds 200. LogicChecks_Honduras records this failure
        ' under the field name P1_OVRD_A_SCR.
        Return NVL(P1_A_OVRD) > 200
    End Function

    Public Function wD_R8()
        ' The first clause needs a positive value in BEER or PRICE_2, and the second clause
        ' rejects records where both are positive.
        Return NVL(BEER) + NVL(PRICE_2) > 0 And Not (NVL(BEER) > 0 And NVL(PRICE_2) > 0)
    End Function

    Public Function wD_R80()
        Return NVL(HOURS_MON_FRI) + NVL(HOURS_SAT) + NVL(HOURS_SUN)
    End Function

    Public Function wD_R81()
        ' Any single day above 24 fires this rule, so a Monday-to-Friday value of 25 also fires
        ' eD_R40 and is recorded twice under HOURS_MON_FRI.
        Return NVL(HOURS_MON_FRI) > 24 Or NVL(HOURS_SAT) > 24 Or NVL(HOURS_SUN) > 24
    End Function

    Public Function wG_R4_MAND()
        ' Trim makes an address of only spaces count as missing, the same as an empty or null
        ' value.
        Return Trim(NVL(ADDRESS1)) = ""
    End Function

    Public Function wG_R5_MAND()
        Return Trim(NVL(ADDRESS2)) = ""
    End Function
End Module
