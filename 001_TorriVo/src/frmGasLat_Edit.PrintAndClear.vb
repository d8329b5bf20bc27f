' Supplies localized option lists for the form's drop-downs, prints an image of TabPage1, and
' resets the form's input controls. Clear_Form walks every tab page, going one level into group
' boxes, and hands each control to clear. clear refills combo boxes either from the lookup table
' tabComboDORVANEX or from DLookup_Array, using the combo's Tag as the list name. It also empties
' text boxes, check boxes and radio buttons. The print menu items share PrintDocument1: page setup
' changes its default page settings, and its page handler draws TabPage1 as one bitmap per job.
Partial Public Class frmGasLat_Edit
    Inherits System.Windows.Forms.Form

#Region "Funções"
    ''' <summary>
    ''' Returns the display strings for the option group named by Nombre_Array, in the language held
    ''' in Language. clear passes the result straight into a combo box's Items, so each entry's
    ''' position is the index the combo selects. All three languages recognise the same set of
    ''' names.
    ''' </summary>
    Private Function DLookup_Array(ByVal Nombre_Array As String) As Array

        ' Fallback result: four blank entries followed by "Mall". It is returned whenever Language
        ' is none of the three handled values, or when the name matches no Case in the chosen
        ' language. For example, Language "French" with "LOTFRONT" returns this array.
        DLookup_Array = New String() {"", "", "", "", "Mall"}

        ' Language is matched against three exact values; any other value, including an empty one,
        ' leaves the fallback above as the result.
        Select Case Language

            Case "English"
                ' In English each Case builds only its own list. Index 0 is "None" in every
                ' English list, so clear's reset to SelectedIndex 0 shows "None".
                Select Case Nombre_Array

                    ' Seven location types. The Spanish and Portuguese lists give the same
                    ' locations in the same order after their index 0.
                    Case "TYPE_LOCATION"
                        'Case 1 To 8
                        Dim DLookup_Array_1(6) As String
                        DLookup_Array_1(0) = "None"
                        DLookup_Array_1(1) = "CBD"
                        DLookup_Array_1(2) = "City Street"
                        DLookup_Array_1(3) = "Rural Rd."
                        DLookup_Array_1(4) = "Mall"
                        DLookup_Array_1(5) = "HiperMarket"
                        DLookup_Array_1(6) = "Highway"

                        DLookup_Array = DLookup_Array_1

                    ' Five names share one six-step rating scale: index 0 is "None", and 1 to 5
                    ' run from "Inferior" to "Superior". VISIBILITY_RATING, CST_PED_RATE and
                    ' CST_INSIDE_APPEARANCE build the same six strings in their own Cases.
                    Case "DSL_ACCESS_RATE", "CNG_ACCESS_RATE", "GNV_Accesibilidad", "APPEARANCE_RATING", "ACCESSIBILITY_RATING"
                        'Case 9 To 13
                        Dim DLookup_Array_2(5) As String
                        DLookup_Array_2(0) = "None"
                        DLookup_Array_2(1) = "Inferior"
                        DLookup_Array_2(2) = "< Avg"
                        DLookup_Array_2(3) = "Avg"
                        DLookup_Array_2(4) = "> Avg"
                        DLookup_Array_2(5) = "Superior"

                        DLookup_Array = DLookup_Array_2

                    Case "VISIBILITY_RATING"
                        'Case 14 To 15
                        Dim DLookup_Array_3(5) As String
                        DLookup_Array_3(0) = "None"
                        DLookup_Array_3(1) = "Inferior"
                        DLookup_Array_3(2) = "< Avg"
                        DLookup_Array_3(3) = "Avg"
                        DLookup_Array_3(4) = "> Avg"
                        DLookup_Array_3(5) = "Superior"

                        DLookup_Array = DLookup_Array_3

                    Case "CST_PED_RATE"
                        'Case 17 To 18
                        Dim DLookup_Array_4(5) As String
                        DLookup_Array_4(0) = "None"
                        DLookup_Array_4(1) = "Inferior"
                        DLookup_Array_4(2) = "< Avg"
                        DLookup_Array_4(3) = "Avg"
                        DLookup_Array_4(4) = "> Avg"
                        DLookup_Array_4(5) = "Superior"

                        DLookup_Array = DLookup_Array_4

                    ' Six hypermarket types, with index 5 as the catch-all "Other".
                    Case "HYPERMARKET_TYPE"
                        Dim DLookup_Array_5(5) As String
                        DLookup_Array_5(0) = "None"
                        DLookup_Array_5(1) = "Grande"
                        DLookup_Array_5(2) = "Pequeno"
                        DLookup_Array_5(3) = "Atacadista"
                        DLookup_Array_5(4) = "Especialista"
                        DLookup_Array_5(5) = "Other"

                        DLookup_Array = DLookup_Array_5

                    Case "SITE_LOCATION"
                        'Case 20 To 21
                        Dim DLookup_Array_6(6) As String
                        DLookup_Array_6(0) = "None"
                        DLookup_Array_6(1) = "Inside"
                        DLookup_Array_6(2) = "Corner"
                        DLookup_Array_6(3) = "T-Intersection"
                        DLookup_Array_6(4) = "At Location"
                        DLookup_Array_6(5) = "Off Streeet"
                        DLookup_Array_6(6) = "Especify"

                        DLookup_Array = DLookup_Array_6

                    ' The English operation list has seven entries (indices 0 to 6) and does not
                    ' depend on Version, unlike the Spanish one.
                    Case "TYPE_OF_OPERATION"
                        ' Each Case is its own block scope, so reusing the local name
                        ' DLookup_Array_4 from the CST_PED_RATE Case declares a separate array.
                        Dim DLookup_Array_4(6) As String
                        DLookup_Array_4(0) = "None"
                        DLookup_Array_4(1) = "Arrendatario"
                        DLookup_Array_4(2) = "Compania"
                        DLookup_Array_4(3) = "Distribuidor"
                        DLookup_Array_4(4) = "Other"
                        DLookup_Array_4(5) = "Closed"
                        DLookup_Array_4(6) = "U. Const."

                        DLookup_Array = DLookup_Array_4

                    Case "CST_INSIDE_APPEARANCE"
                        'Case 22 To 34
                        Dim DLookup_Array_7(5) As String
                        DLookup_Array_7(0) = "None"
                        DLookup_Array_7(1) = "Inferior"
                        DLookup_Array_7(2) = "< Avg"
                        DLookup_Array_7(3) = "Avg"
                        DLookup_Array_7(4) = "> Avg"
                        DLookup_Array_7(5) = "Superior"

                        DLookup_Array = DLookup_Array_7

                    ' Both barrier names share one three-entry list.
                    Case "ADDRESS1_BARRIER", "ADDRESS2_BARRIER"
                        Dim DLookup_Array_9(2) As String
                        DLookup_Array_9(0) = "None"
                        DLookup_Array_9(1) = "Total"
                        DLookup_Array_9(2) = "Partial"

                        DLookup_Array = DLookup_Array_9

                    Case "NEAR_FAR_CORNER"
                        Dim DLookup_Array_14(2) As String
                        DLookup_Array_14(0) = "None"
                        DLookup_Array_14(1) = "NEAR"
                        DLookup_Array_14(2) = "FAR"

                        DLookup_Array = DLookup_Array_14

                    ' Forecourt and CNG layouts share one six-entry list in English, with no
                    ' Version switch.
                    Case "FORECOURT_LAYOUT", "CNG_LAYOUT"
                        Dim DLookup_Array_16(5) As String
                        DLookup_Array_16(0) = "None"
                        DLookup_Array_16(1) = "Paralelo"
                        DLookup_Array_16(2) = "Four Square"
                        DLookup_Array_16(3) = "SG Fila Unica"
                        DLookup_Array_16(4) = "SG Multiplas Filas"
                        DLookup_Array_16(5) = "Outros"

                        DLookup_Array = DLookup_Array_16

                    Case "PAYMENT_LOCATION"
                        Dim DLookup_Array_12(2) As String
                        DLookup_Array_12(0) = "None"
                        DLookup_Array_12(1) = "Pump Island"
                        DLookup_Array_12(2) = "Sales Office"

                        DLookup_Array = DLookup_Array_12

                    ' Lot front and lot depth share one seven-entry band list: index 1 is 20 m or
                    ' less and index 6 is over 100 m.
                    Case "LOTFRONT", "LOTDEPTH"
                        Dim DLookup_Array_15(6) As String
                        DLookup_Array_15(0) = "None"
                        DLookup_Array_15(1) = "20M or Less"
                        DLookup_Array_15(2) = "21-30M"
                        DLookup_Array_15(3) = "31-40M"
                        DLookup_Array_15(4) = "41-60M"
                        DLookup_Array_15(5) = "61-100M"
                        DLookup_Array_15(6) = "More than 100M"

                        DLookup_Array = DLookup_Array_15

                    Case "CST_SELLING_AREA"
                        Dim DLookup_Array_2(5) As String
                        DLookup_Array_2(0) = "None"
                        DLookup_Array_2(1) = "Less than 40"
                        DLookup_Array_2(2) = "40-80"
                        DLookup_Array_2(3) = "81-120M"
                        DLookup_Array_2(4) = "121-160"
                        DLookup_Array_2(5) = "More than 160"

                        DLookup_Array = DLookup_Array_2

                    Case "CST_STORE_TYPE"
                        Dim DLookup_Array_13(3) As String
                        DLookup_Array_13(0) = "None"
                        DLookup_Array_13(1) = "C. Store"
                        DLookup_Array_13(2) = "Snack Shop"
                        DLookup_Array_13(3) = "Stand-Alone"

                        DLookup_Array = DLookup_Array_13

                    Case "CST_GONDOLAS_SIZE"
                        Dim DLookup_Array_17(3) As String
                        DLookup_Array_17(0) = "None"
                        DLookup_Array_17(1) = "Small"
                        DLookup_Array_17(2) = "Medium"
                        DLookup_Array_17(3) = "Large"

                        DLookup_Array = DLookup_Array_17

                    Case "WSH_FAC_TYPE"
                        Dim DLookup_Array_20(2) As String
                        DLookup_Array_20(0) = "None"
                        DLookup_Array_20(1) = "Manual"
                        DLookup_Array_20(2) = "Automatic"

                        DLookup_Array = DLookup_Array_20

                End Select

            Case "Spanish"

                ' Spanish builds its six-entry rating scale before matching the name. The rating
                ' Cases below return this array instead of building their own. It is allocated
                ' anew on every call, so changing a returned list does not affect later calls.
                Dim DLookup_Array_3(5) As String
                DLookup_Array_3(0) = "N/A"
                DLookup_Array_3(1) = "Inferior"
                DLookup_Array_3(2) = "Debajo Prom"
                DLookup_Array_3(3) = "Promedio"
                DLookup_Array_3(4) = "Mejor Prom"
                DLookup_Array_3(5) = "Superior"

                Select Case Nombre_Array

                    Case "TYPE_OF_OPERATION"
                        'Case 1 To 8
                        Dim DLookup_Array_1(7) As String
                        DLookup_Array_1(0) = "N/A"
                        DLookup_Array_1(1) = "OPT"
                        DLookup_Array_1(2) = "OPD"
                        DLookup_Array_1(3) = "Afiliada"
                        DLookup_Array_1(4) = "Otro"
                        DLookup_Array_1(5) = "Cerrada"
                        DLookup_Array_1(6) = "Em Const."
                        DLookup_Array_1(7) = "Proyecto"
                        Dim DLookup_Array_1_V2(5) As String
                        DLookup_Array_1_V2(0) = "CODO"
                        DLookup_Array_1_V2(1) = "COCO"
                        DLookup_Array_1_V2(2) = "DODO"
                        DLookup_Array_1_V2(3) = "OTHER"
                        DLookup_Array_1_V2(4) = "CLOSED"
                        DLookup_Array_1_V2(5) = "U Const"
                        Dim total_types(3) As String
                        ' When Version is greater than 1 the result is the eight-entry list
                        ' starting with "N/A". Otherwise it is the six-entry code list, whose
                        ' index 0 is "CODO" rather than a blank choice, so a reset combo shows
                        ' "CODO". For example, Version 2 gives 8 items and Version 1 gives 6.
                        If Version > 1 Then
                            total_types = DLookup_Array_1
                        Else
                            total_types = DLookup_Array_1_V2
                        End If

                        DLookup_Array = total_types

                    ' Each rating name from here on gets the scale built before the Select. The
                    ' six-slot array declared in the Case is replaced by a reference to that
                    ' scale, so all these names return identical contents.
                    Case "DSL_ACCESS_RATE"
                        'Case 9 To 13
                        Dim DLookup_Array_2(5) As String
                        DLookup_Array_2 = DLookup_Array_3

                        DLookup_Array = DLookup_Array_2

                    Case "CNG_ACCESS_RATE"
                        Dim DLookup_Array_12(5) As String
                        DLookup_Array_12 = DLookup_Array_3

                        DLookup_Array = DLookup_Array_12

                    Case "GNV_Accesibilidad"
                        Dim DLookup_Array_GNV_Accesibilidad(5) As String
                        DLookup_Array_GNV_Accesibilidad = DLookup_Array_3

                        DLookup_Array = DLookup_Array_GNV_Accesibilidad

                    Case "VISIBILITY_RATING"
                        'Case 14 To 15
                        Dim DLookup_Array_4(5) As String
                        DLookup_Array_4 = DLookup_Array_3

                        DLookup_Array = DLookup_Array_4

                    Case "CST_PED_RATE"
                        'Case 17 To 18
                        Dim DLookup_Array_5(5) As String
                        DLookup_Array_5 = DLookup_Array_3

                        DLookup_Array = DLookup_Array_5

                    Case "TYPE_LOCATION"
                        'Case 21 To 22
                        Dim DLookup_Array_6(6) As String
                        DLookup_Array_6(0) = "N/A"
                        DLookup_Array_6(1) = "Centro"
                        DLookup_Array_6(2) = "C. Urbana"
                        DLookup_Array_6(3) = "C. Rural"
                        DLookup_Array_6(4) = "Centro Comercial"
                        DLookup_Array_6(5) = "HiperMercado"
                        DLookup_Array_6(6) = "Carretera"

                        DLookup_Array = DLookup_Array_6

                    Case "HYPERMARKET_TYPE"
                        'Case 21 To 22
                        Dim DLookup_Array_7(5) As String
                        DLookup_Array_7(0) = "N/A"
                        DLookup_Array_7(1) = "Grande"
                        DLookup_Array_7(2) = "Pequeño"
                        DLookup_Array_7(3) = "Mayorista"
                        DLookup_Array_7(4) = "Especialista"
                        DLookup_Array_7(5) = "Otro"

                        DLookup_Array = DLookup_Array_7

                    ' The Spanish site list keeps seven slots with an empty last entry, so index 6
                    ' shows a blank choice.
                    Case "SITE_LOCATION"
                        Dim DLookup_Array_8(6) As String
                        DLookup_Array_8(0) = "N/A"
                        DLookup_Array_8(1) = "Medianera"
                        DLookup_Array_8(2) = "Esquinera"
                        DLookup_Array_8(3) = "Interseccion-T"
                        DLookup_Array_8(4) = "Esq. con 1 Acceso"
                        DLookup_Array_8(5) = "Otro"
                        DLookup_Array_8(6) = ""
                        DLookup_Array = DLookup_Array_8

                    Case "APPEARANCE_RATING"
                        'Case 23 To 24
                        Dim DLookup_Array_Appearance(5) As String
                        DLookup_Array_Appearance = DLookup_Array_3

                        DLookup_Array = DLookup_Array_Appearance

                    Case "CST_INSIDE_APPEARANCE"
                        'Case 23 To 24
                        Dim DLookup_Array_Cst_inside(5) As String
                        DLookup_Array_Cst_inside = DLookup_Array_3

                        DLookup_Array = DLookup_Array_Cst_inside

                    ' Spanish barrier lists have no blank entry: index 0 is "Sin", so a reset
                    ' selects "Sin".
                    Case "ADDRESS1_BARRIER"
                        Dim DLookup_Array_9(2) As String
                        DLookup_Array_9(0) = "Sin"
                        DLookup_Array_9(1) = "Total"
                        DLookup_Array_9(2) = "Parcial"

                        DLookup_Array = DLookup_Array_9

                    Case "ADDRESS2_BARRIER"
                        Dim DLookup_Array_10(2) As String
                        DLookup_Array_10(0) = "Sin"
                        DLookup_Array_10(1) = "Total"
                        DLookup_Array_10(2) = "Parcial"

                        DLookup_Array = DLookup_Array_10

                    Case "NEAR_FAR_CORNER"
                        Dim DLookup_Array_14(2) As String
                        DLookup_Array_14(0) = "N/A"
                        DLookup_Array_14(1) = "Cercana"
                        DLookup_Array_14(2) = "Lejana"
                        DLookup_Array = DLookup_Array_14

                    ' Two forecourt lists are built and Version picks one. Above 1 gives the
                    ' four-entry list (N/A, Otro, Four Square, Peaje); otherwise the six-entry
                    ' list is used. Entries at the same index differ between the two, e.g. index 1
                    ' is "Otro" in one and "Paralelo" in the other, so the same index names
                    ' different layouts depending on Version.
                    Case "FORECOURT_LAYOUT"
                        Dim DLookup_Array_FORECOURT_LAYOUT_Coco0(3), DLookup_Array_FORECOURT_LAYOUT_Version_1(5) As String
                        DLookup_Array_FORECOURT_LAYOUT_Coco0(0) = "N/A"
                        DLookup_Array_FORECOURT_LAYOUT_Coco0(1) = "Otro"
                        DLookup_Array_FORECOURT_LAYOUT_Coco0(2) = "Four Square"
                        DLookup_Array_FORECOURT_LAYOUT_Coco0(3) = "Peaje"

                        DLookup_Array_FORECOURT_LAYOUT_Version_1(0) = "N/A"
                        DLookup_Array_FORECOURT_LAYOUT_Version_1(1) = "Paralelo"
                        DLookup_Array_FORECOURT_LAYOUT_Version_1(2) = "Four Square"
                        DLookup_Array_FORECOURT_LAYOUT_Version_1(3) = "SS SG"
                        DLookup_Array_FORECOURT_LAYOUT_Version_1(4) = "DS SG"
                        DLookup_Array_FORECOURT_LAYOUT_Version_1(5) = "Otro"

                        Dim total_layouts(3) As String
                        If Version > 1 Then
                            total_layouts = DLookup_Array_FORECOURT_LAYOUT_Coco0
                        Else
                            ReDim total_layouts(5)
                            total_layouts = DLookup_Array_FORECOURT_LAYOUT_Version_1
                        End If

                        DLookup_Array = total_layouts

                    ' CNG_LAYOUT repeats the forecourt choice with identical lists and the same
                    ' Version rule.
                    Case "CNG_LAYOUT"
                        Dim DLookup_Array_CNG_LAYOUT_Coco0(3), DLookup_Array_CNG_LAYOUT_Version_1(5) As String
                        DLookup_Array_CNG_LAYOUT_Coco0(0) = "N/A"
                        DLookup_Array_CNG_LAYOUT_Coco0(1) = "Otro"
                        DLookup_Array_CNG_LAYOUT_Coco0(2) = "Four Square"
                        DLookup_Array_CNG_LAYOUT_Coco0(3) = "Peaje"

                        DLookup_Array_CNG_LAYOUT_Version_1(0) = "N/A"
                        DLookup_Array_CNG_LAYOUT_Version_1(1) = "Paralelo"
                        DLookup_Array_CNG_LAYOUT_Version_1(2) = "Four Square"
                        DLookup_Array_CNG_LAYOUT_Version_1(3) = "SS SG"
                        DLookup_Array_CNG_LAYOUT_Version_1(4) = "DS SG"
                        DLookup_Array_CNG_LAYOUT_Version_1(5) = "Otro"

                        Dim total_layouts(3) As String
                        If Version > 1 Then
                            total_layouts = DLookup_Array_CNG_LAYOUT_Coco0
                        Else
                            ReDim total_layouts(5)
                            total_layouts = DLookup_Array_CNG_LAYOUT_Version_1
                        End If

                        DLookup_Array = total_layouts

                    Case "PAYMENT_LOCATION"
                        'Case 20 To 21
                        Dim DLookup_Array_7(3) As String
                        ' Index 0 here is a single space, so a reset shows a blank-looking choice.
                        ' The list has four entries, one more than the English payment list.
                        DLookup_Array_7(0) = " "
                        DLookup_Array_7(1) = "Isla"
                        DLookup_Array_7(2) = "T-C"
                        DLookup_Array_7(3) = "Caseta"

                        DLookup_Array = DLookup_Array_7

                    Case "LOTFRONT"
                        'Case 22 To 34
                        Dim DLookup_Array_15(6) As String
                        DLookup_Array_15(0) = "Nenhum"
                        DLookup_Array_15(1) = "< 20M"
                        DLookup_Array_15(2) = "21-30M"
                        DLookup_Array_15(3) = "31-40M"
                        DLookup_Array_15(4) = "41-60M"
                        DLookup_Array_15(5) = "61-100M"
                        DLookup_Array_15(6) = "> 100M"

                        DLookup_Array = DLookup_Array_15

                    ' Unlike English, LOTFRONT and LOTDEPTH have separate Cases in Spanish; the
                    ' bands are the same and only the wording of index 0 differs.
                    Case "LOTDEPTH"
                        'Case 22 To 34
                        Dim DLookup_Array_11(6) As String
                        DLookup_Array_11(0) = "Ningun"
                        DLookup_Array_11(1) = "< 20M"
                        DLookup_Array_11(2) = "21-30M"
                        DLookup_Array_11(3) = "31-40M"
                        DLookup_Array_11(4) = "41-60M"
                        DLookup_Array_11(5) = "61-100M"
                        DLookup_Array_11(6) = "> 100M"

                        DLookup_Array = DLookup_Array_11

                    Case "ACCESSIBILITY_RATING"
                        'Case 22 To 34
                        DLookup_Array = DLookup_Array_3

                    ' Selling-area bands: index 1 is under 40 and index 5 is above 160.
                    Case "CST_SELLING_AREA"
                        Dim DLookup_Array_CST_SELLING_AREA(5) As String
                        DLookup_Array_CST_SELLING_AREA(0) = "N/A"
                        DLookup_Array_CST_SELLING_AREA(1) = "< 40"
                        DLookup_Array_CST_SELLING_AREA(2) = "41-80"
                        DLookup_Array_CST_SELLING_AREA(3) = "81-120M"
                        DLookup_Array_CST_SELLING_AREA(4) = "121-160"
                        DLookup_Array_CST_SELLING_AREA(5) = "> 160"

                        DLookup_Array = DLookup_Array_CST_SELLING_AREA

                    Case "CST_STORE_TYPE"
                        Dim DLookup_Array_17(3) As String
                        DLookup_Array_17(0) = "N/A"
                        DLookup_Array_17(1) = "Tienda Conv."
                        DLookup_Array_17(2) = "Tienda Pequeña"
                        DLookup_Array_17(3) = "Stand-Alone"

                        DLookup_Array = DLookup_Array_17

                    Case "CST_GONDOLAS_SIZE"
                        'Case 17 To 18
                        Dim DLookup_Array_14(3) As String
                        DLookup_Array_14(0) = "N/A"
                        DLookup_Array_14(1) = "Pequeña"
                        DLookup_Array_14(2) = "Mediana"
                        DLookup_Array_14(3) = "Grande"

                        DLookup_Array = DLookup_Array_14

                    Case "WSH_FAC_TYPE"
                        Dim DLookup_Array_13(2) As String
                        DLookup_Array_13(0) = " "
                        DLookup_Array_13(1) = "Manual"
                        DLookup_Array_13(2) = "Automatico"

                        DLookup_Array = DLookup_Array_13

                End Select

            ' Portuguese builds every one of its fourteen lists on each call and only then picks
            ' one by name, so all of them are allocated whatever name is asked for.
            Case "Portuguese"

                'Case 20 To 21
                Dim DLookup_Array_6(6) As String
                DLookup_Array_6(0) = " "
                DLookup_Array_6(1) = "Centro"
                DLookup_Array_6(2) = "C. Urbana"
                DLookup_Array_6(3) = "C. Rural"
                DLookup_Array_6(4) = "Centro Comercial"
                DLookup_Array_6(5) = "HiperMercado"
                DLookup_Array_6(6) = "Carretera"

                'Case 21 To 22
                Dim DLookup_Array_5(5) As String
                DLookup_Array_5(0) = " "
                DLookup_Array_5(1) = "Grande"
                DLookup_Array_5(2) = "Pequeno"
                DLookup_Array_5(3) = "Atacadista"
                DLookup_Array_5(4) = "Especialista"
                DLookup_Array_5(5) = "Outro"

                ' Portuguese site list: seven entries, with index 0 a single space.
                Dim DLookup_Array_9(6) As String
                DLookup_Array_9(0) = " "
                DLookup_Array_9(1) = "Mitad de Cuadra"
                DLookup_Array_9(2) = "Esquina"
                DLookup_Array_9(3) = "Interseccion-T"
                DLookup_Array_9(4) = "Esq. con 1 Acceso"
                DLookup_Array_9(5) = "Lejos de Calle"
                DLookup_Array_9(6) = "Especifique"

                Dim DLookup_Array_7(6) As String
                DLookup_Array_7(0) = "Nenhum"
                DLookup_Array_7(1) = "Arrendatario"
                DLookup_Array_7(2) = "Compania"
                DLookup_Array_7(3) = "Distribuidor"
                DLookup_Array_7(4) = "Outro"
                DLookup_Array_7(5) = "Fechado"
                DLookup_Array_7(6) = "Em Const."

                'Case 22 To 24
                Dim DLookup_Array_0(5) As String
                ' One rating scale serves all eight rating names in the Select below; index 0 is
                ' "Nenhuma".
                DLookup_Array_0(0) = "Nenhuma"
                DLookup_Array_0(1) = "Inferior"
                DLookup_Array_0(2) = "< Media"
                DLookup_Array_0(3) = "Media"
                DLookup_Array_0(4) = "> Media"
                DLookup_Array_0(5) = "Superior"

                'Case 25 To 26
                Dim DLookup_Array_10(2) As String
                DLookup_Array_10(0) = "Sem"
                DLookup_Array_10(1) = "Total"
                DLookup_Array_10(2) = "Parcial"

                'Case 27
                Dim DLookup_Array_4(2) As String
                DLookup_Array_4(0) = " "
                DLookup_Array_4(1) = "NEAR"
                DLookup_Array_4(2) = "FAR"

                'Case 28
                Dim DLookup_Array_16(5) As String
                DLookup_Array_16(0) = " "
                DLookup_Array_16(1) = "Paralelo"
                DLookup_Array_16(2) = "Four Square"
                DLookup_Array_16(3) = "SG Fila Unica"
                DLookup_Array_16(4) = "SG Multiplas Filas"
                DLookup_Array_16(5) = "Outros"

                'Case 29
                Dim DLookup_Array_14(2) As String
                DLookup_Array_14(0) = " "
                DLookup_Array_14(1) = "Ilha de Bombas"
                DLookup_Array_14(2) = "Loja"

                'Case 30
                Dim DLookup_Array_15(6) As String
                DLookup_Array_15(0) = "Nenhum"
                DLookup_Array_15(1) = "20M o Menos"
                DLookup_Array_15(2) = "21-30M"
                DLookup_Array_15(3) = "31-40M"
                DLookup_Array_15(4) = "41-60M"
                DLookup_Array_15(5) = "61-100M"
                DLookup_Array_15(6) = "Mas de 100M"

                'Case 36
                Dim DLookup_Array_17(5) As String
                DLookup_Array_17(0) = " "
                DLookup_Array_17(1) = "Menos de 40"
                DLookup_Array_17(2) = "40-80"
                DLookup_Array_17(3) = "81-120M"
                DLookup_Array_17(4) = "121-160"
                DLookup_Array_17(5) = "Mais que 160"

                'Case 37
                Dim DLookup_Array_18(3) As String
                DLookup_Array_18(0) = " "
                DLookup_Array_18(1) = "Loja Conv."
                DLookup_Array_18(2) = "Snack Shop"
                DLookup_Array_18(3) = "Stand-Alone"

                'Case 38
                Dim DLookup_Array_19(3) As String
                DLookup_Array_19(0) = " "
                DLookup_Array_19(1) = "Pequeno"
                DLookup_Array_19(2) = "Medio"
                DLookup_Array_19(3) = "Grande"

                'Case 39
                Dim DLookup_Array_20(2) As String
                DLookup_Array_20(0) = "Nenhum"
                DLookup_Array_20(1) = "Manual"
                DLookup_Array_20(2) = "Automatica"

                ' Names not matched here keep the fallback array set at the top of the function.
                Select Case Nombre_Array
                    Case "TYPE_OF_OPERATION"
                        DLookup_Array = DLookup_Array_7
                    Case "TYPE_LOCATION"
                        DLookup_Array = DLookup_Array_6
                    Case "HYPERMARKET_TYPE"
                        DLookup_Array = DLookup_Array_5
                    Case "SITE_LOCATION"
                        DLookup_Array = DLookup_Array_9
                    Case "DSL_ACCESS_RATE", "CNG_ACCESS_RATE", "GNV_Accesibilidad", "VISIBILITY_RATING", "CST_PED_RATE", "APPEARANCE_RATING", "CST_INSIDE_APPEARANCE", "ACCESSIBILITY_RATING"
                        DLookup_Array = DLookup_Array_0
                    Case "ADDRESS1_BARRIER", "ADDRESS2_BARRIER"
                        DLookup_Array = DLookup_Array_10
                    Case "NEAR_FAR_CORNER"
                        DLookup_Array = DLookup_Array_4
                    Case "FORECOURT_LAYOUT", "CNG_LAYOUT"
                        DLookup_Array = DLookup_Array_16
                    Case "PAYMENT_LOCATION"
                        DLookup_Array = DLookup_Array_14
                    Case "LOTFRONT", "LOTDEPTH"
                        DLookup_Array = DLookup_Array_15
                    Case "CST_SELLING_AREA"
                        DLookup_Array = DLookup_Array_17
                    Case "CST_STORE_TYPE"
                        DLookup_Array = DLookup_Array_18
                    Case "CST_GONDOLAS_SIZE"
                        DLookup_Array = DLookup_Array_19
                    Case "WSH_FAC_TYPE"
                        DLookup_Array = DLookup_Array_20
                End Select

        End Select

    End Function

    ''' <summary>
    ''' Runs for each page PrintDocument1 produces. HasMorePages is never set, so it stays false and
    ''' every job is a single page holding an image of TabPage1.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' The form background is white during the capture and WhiteSmoke afterwards, regardless of
        ' its colour before printing.
        Me.BackColor = Color.White 'Optional; I don't like the blue screen ;)
        ' The bitmap is sized to TabPage1's client area so the whole visible tab page fits in the
        ' capture.
        Dim bmp As New Bitmap(TabPage1.ClientRectangle.Width, TabPage1.ClientRectangle.Height)

        ' DrawToBitmap paints the tab page and its child controls into the bitmap, giving the
        ' printout the on-screen layout.
        TabPage1.DrawToBitmap(bmp, TabPage1.ClientRectangle)
        ' The capture is drawn 20 units in from the page's top-left corner. No scaling to the page
        ' is applied, so a tab page larger than the printable area is cut off at the edge.
        e.Graphics.DrawImage(bmp, 20, 20)
        ' The bitmap is needed only for the DrawImage call, so it is disposed right after it.
        bmp.Dispose()
        Me.BackColor = Color.WhiteSmoke
    End Sub
    Private Sub PrintPreviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPreviewToolStripMenuItem.Click
        Try
            ' Exceptions raised while the preview dialog is open are shown in a message box
            ' instead of propagating.
            PrintPreviewDialog1.ShowDialog()
        Catch oExad As Exception
            MessageBox.Show(oExad.Message)
        End Try
    End Sub
    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        ' Printing starts only when the user confirms the print dialog. Unlike preview and page
        ' setup there is no Try here, so print errors propagate to the caller.
        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub
    Private Sub PageSetupToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageSetupToolStripMenuItem.Click
        With PageSetupDialog1
            ' The dialog starts from the document's current defaults, so each setup builds on the
            ' last choice.
            .PageSettings = PrintDocument1.DefaultPageSettings
        End With
        Try
            ' Only OK writes the dialog's settings back to PrintDocument1, where later print jobs
            ' pick them up.
            If PageSetupDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
            End If
        Catch oEx As Exception
            MessageBox.Show(oEx.Message)
        End Try
    End Sub

#End Region
    ''' <summary>
    ''' Handles FormClosing but does nothing, so closing proceeds without any check.
    ''' </summary>
    Private Sub OnePAGER_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    ''' <summary>
    ''' Resets one control to its empty state by type: lookup combos are refilled from
    ''' tabComboDORVANEX, tagged combos from DLookup_Array, text boxes get "0" or "", and check
    ''' boxes and radio buttons are cleared. Controls of any other type are left untouched.
    ''' </summary>
    Public Sub clear(ByVal cntl As Object)

        ' This is tested before the plain ComboBox branch, so a ComboDORVANEX that is also a
        ' ComboBox is refilled from the lookup table and never from DLookup_Array.
        If TypeOf cntl Is ComboDORVANEX Then
            ' combo, comboBox_, myCheckbox and myRadioButton are not declared in this method; each
            ' branch stores the control in one of them before working on it.
            combo = cntl
            ' DataSource is Object, so Clear is called late-bound on whatever source the combo
            ' holds; with a DataTable source this removes its rows before the refill. A combo with
            ' no source skips this step.
            If combo.DataSource Is Nothing Then
            Else
                combo.DataSource.Clear()
            End If

            ' tabComboDORVANEX must be loaded before any lookup combo is cleared, or this line
            ' throws. The filter keeps only the rows whose LK_GRP_NAME equals the combo's LookUp
            ' group.
            Dim view As DataView = tabComboDORVANEX.DefaultView.Table.DefaultView
            ' For a combo whose LookUp is "BRAND", the filter becomes [LK_GRP_NAME] = 'BRAND'. The
            ' filter is set on the table's default view and stays there after return, so the next
            ' lookup combo cleared overwrites it.
            view.RowFilter = "[LK_GRP_NAME] = " & "'" & combo.LookUp & "'"

            ' When no row has this group, the combo keeps its emptied source and its selection is
            ' not touched.
            If view.Count > 0 Then
                FillComboBox(combo, view.ToTable, False, "")
                ' A tagged lookup combo is left with no selection. An untagged one (Tag Nothing or
                ' empty, which compare equal to "" here) keeps whatever selection FillComboBox
                ' left.
                If combo.Tag <> "" Then combo.SelectedIndex = -1
            End If
            Exit Sub

        ElseIf TypeOf cntl Is ComboBox Then

            comboBox_ = cntl
            ' A "#" tag carries the list name after the marker: Tag "#LOTFRONT" loads
            ' DLookup_Array("LOTFRONT"). Items are cleared first so repeated resets do not stack
            ' lists.
            If Microsoft.VisualBasic.Left(cntl.Tag, 1) = "#" Then
                comboBox_.Items.Clear()

                'Pega Array na Funcao
                comboBox_.Items.AddRange(DLookup_Array(Microsoft.VisualBasic.Right(cntl.Tag, Len(cntl.Tag) - 1)))

            ElseIf Microsoft.VisualBasic.Left(cntl.Tag, 1) = "%" Then

            Else
                ' Any other tag, including none, is used whole as the list name. A name
                ' DLookup_Array does not know returns its five-entry fallback, so the reset shows
                ' its blank first entry.
                comboBox_ = cntl
                comboBox_.Items.Clear()

                'Pega Array na Funcao
                comboBox_.Items.AddRange(DLookup_Array(comboBox_.Tag))

            End If
            ' Every plain-combo branch ends on the first entry, including the "%" tag, which keeps
            ' its current items. The combo must hold at least one item, since setting index 0 on
            ' an empty list throws.
            comboBox_.SelectedIndex = 0

            Exit Sub

        ElseIf TypeOf cntl Is TextBox Then

            ' A "#" tag marks a numeric box, which is reset to "0" (the number is converted to
            ' text); any other box is emptied.
            If Microsoft.VisualBasic.Left(cntl.Tag, 1) = "#" Then
                cntl.Text = 0
            Else
                cntl.Text = ""
            End If

            Exit Sub

        ElseIf TypeOf cntl Is CheckBox Then

            myCheckbox = cntl
            myCheckbox.CheckState = CheckState.Unchecked
            Exit Sub

        ElseIf TypeOf cntl Is RadioButton Then

            ' Only this button is unchecked; the rest of its group keep their state, so a reset
            ' group can end with no button selected.
            myRadioButton = cntl
            myRadioButton.Checked = False
            Exit Sub

        End If
    End Sub

    ''' <summary>
    ''' Resets every input on every tab page through clear. If any lookup combo is present,
    ''' tabComboDORVANEX must be loaded before this runs.
    ''' </summary>
    Private Sub Clear_Form()

        Dim v As Object
        For u As Integer = 0 To TabControl1.TabPages.Count - 1
            ' Only each tab page's direct children are visited, plus one level inside group boxes.
            ' Controls inside panels, or inside a group box within a group box, reach clear only
            ' through their container, which clear leaves untouched.
            For Each cntl In TabControl1.TabPages(u).Controls
                ' The test is on the exact type name, so a control derived from GroupBox has
                ' another TypeName. It is passed to clear itself, and its children are not reset.
                If TypeName(cntl) = "GroupBox" Then 'Fields that contain Yellow background
                    For Each v In cntl.Controls
                        clear(v)
                    Next
                Else
                    clear(cntl)
                End If
            Next
        Next
    End Sub

End Class
