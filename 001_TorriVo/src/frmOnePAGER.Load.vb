' Loads and shows one outlet's attributes when the form opens. Callers set the outlet and,
' optionally, a tactic through iniID and set_is_a_Tactic before the form loads, because the Load
' handler reads those fields. The handler picks lookup names by Version1, sets print margins and
' resolves the outlet id. It then fills dr from the outlet or tactic table and dr2 from the outlet
' table before Fill_Form runs. Afterwards it translates control captions and hides a group of
' fields when product 4 is not modeled.
Imports BCGbd.BD
Imports QuabeRo.Utilitarios

Partial Public Class frmOnePAGER
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This takes effect only if called before Load, which branches on the flag and filters
    ''' OUTL_TAC by this id.
    ''' </summary>
    Public Sub set_is_a_Tactic(ByVal tactic_id As Integer)
        IS_THIS_A_TACTIC = True
        myTacticID = tactic_id
    End Sub

    ''' <summary>
    ''' At load, a value of zero or less is replaced by Estacion.
    ''' </summary>
    Public Sub iniID(ByVal ID As Integer)
        myOutlID = ID
    End Sub

    Private Sub ROForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Any Version1 above 1 uses the lookup groups ending in 1; 0 or 1 uses those ending in 2.
        If Version1 > 1 Then
            combobcg1.LookUp = "TYPE_OF_OPERATION1"
            combobcg23.LookUp = "Disposicion_Islas1"
            combobcg14.LookUp = "FORECOURT_LAYOUT1"
        Else
            combobcg1.LookUp = "TYPE_OF_OPERATION2"
            combobcg23.LookUp = "Disposicion_Islas2"
            combobcg14.LookUp = "FORECOURT_LAYOUT2"
        End If


        ' Margins are in hundredths of an inch, so 10 gives a tenth of an inch on each side.
        Dim margin As New System.Drawing.Printing.Margins(10, 10, 10, 10)
        PrintDocument1.DefaultPageSettings.Margins = margin
        PrintDocument1.DefaultPageSettings.Landscape = False
        '----------------------------------------------
        '   Initialization of myOutletId
        If myOutlID <= 0 Then
            If Estacion > 0 Then
                myOutlID = Estacion
            Else
                MsgBox("Store Id missing...")
                Me.Close()
                Exit Sub
            End If
        End If
        Form_Header.Text = "Atributos de la Estación - " & myOutlID

        '----------------------------------------------
        '   Initialization of dr 
        If IS_THIS_A_TACTIC Then
            '   Look for Database version:
            '   There's OUTl and then OUTL_Tac (for tactics)
            '   Version 1 had SomeValues in OUTL_Tac
            '   Version 2 had only OUTl
            '   if this version is 1, L2 will be empty.
            dt = queryDataTable("SELECT * from OUTL_TAC Where OUTL_ID= " & myOutlID & " And Tactic_ID=" & myTacticID & ";")
            ' With TAC_TYPE 2, the outlet row is read, but the tactic table is kept as dt2 when
            ' the outlet has no row; any other type reads the outlet row directly.
            If QueryView("SELECT TAC_TYpe from OUTL_TAC Where OUTL_ID= " & myOutlID & " And Tactic_ID=" & myTacticID & ";").Rows(0)(0) = 2 Then
                '   This is version 2 or NET and...
                '   it's Net add (2) or existing (1) in Version two.
                dt2 = QueryView("SELECT * from OUTL Where OUTL_ID= " & myOutlID & ";")
                If dt2.Rows.Count = 0 Then
                    dt2 = dt
                End If
            Else
                dt2 = QueryView("SELECT * from OUTL Where OUTL_ID= " & myOutlID & ";")
            End If
        Else
            dt = queryDataTable("SELECT * from OUTL Where OUTL_ID= " & myOutlID)
            dt2 = dt
        End If
        ' Both tables must hold at least one row; only the first row is used.
        dr = dt.Rows(0)
        dr2 = dt2.Rows(0)
        '----------------------------------------------
        '   Initialization of combobcg values
        tabComboDORVANEX = QueryView("select BASE_CODE, if(" & Language & " = '',CODE_NAME," & Language & "),LK_GRP_NAME from LK order by BASE_CODE")
        ToolTip1.RemoveAll()
        ToolTip1.Active = True
        '----------------------------------------------
        '   Fill Form
        Fill_Form()
        '---------------------------------------------
        '   Translate text
        Dim octrl
        For Each octrl In Panel1.Controls()
            ' Only labels, buttons and check boxes are translated; a failure on one control is
            ' reported and the loop moves on.
            If TypeName(octrl) = "Label" Or TypeName(octrl) = "Button" Or TypeName(octrl) = "CheckBox" Then
                '---------------------------------------
                '   Translate text
                Try
                    octrl.Text = Translated_Str(octrl.Text)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        Next
        Me.Text = Translated_Str(Me.Text)
        ' Reads the MODELED flag of product 4 from the first row; 0 hides the related inputs and
        ' their labels.
        If QueryView("select MODELED from PRODS where Ref_Prod = 4 ").Rows(0)(0) = 0 Then
            Label18.Visible = False
            TextBox12.Visible = False
            TextBox11.Visible = False
            Label100.Visible = False
            combobcg22.Visible = False
            TextBox66.Visible = False
            ComboDORVANEX15.Visible = False
            Label70.Visible = False
            Label38.Visible = False
            Label35.Visible = False
            TextBox47.Visible = False
            TextBox44.Visible = False
            TextBox46.Visible = False
            TextBox45.Visible = False
            TextBox43.Visible = False
            CheckBox18.Visible = False
            Label22.Visible = False
            TextBox85.Visible = False
            Label101.Visible = False
            combobcg23.Visible = False
            Label99.Visible = False
            TextBox82.Visible = False
            TextBox81.Visible = False
        End If

    End Sub


End Class
