' A form that shows the attributes of one OUTL record, either loaded from the database or blank
' for a new one. The caller first calls INI, and iniID for an existing record, and then shows the
' form. The Load handler then fills the brand combo, loads the row into the shared dt and dr
' fields, copies it into the controls through Fill_Form, and translates the visible captions.
' FillComboBox turns any query result into an ID/Display source, with an optional blank first row.
Imports System.Data.OleDb
Imports System.Math
Imports BCGbd
Imports System.Drawing.Printing

Partial Public Class frmOnePAGERHondurasEdit
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents GroupBox25 As System.Windows.Forms.GroupBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents CheckBox51 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox26 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox52 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox57 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox58 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox59 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox60 As System.Windows.Forms.CheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents TextBox46 As System.Windows.Forms.TextBox
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents TextBox45 As System.Windows.Forms.TextBox
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents TextBox44 As System.Windows.Forms.TextBox
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox51 As System.Windows.Forms.TextBox
    Friend WithEvents Label142 As System.Windows.Forms.Label
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ComboDORVANEX2 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboDORVANEX1 As TorriVo.ComboDORVANEX
    Friend WithEvents Label2 As System.Windows.Forms.Label

    ''' <summary>
    ''' Must run before the form is shown, because the Load handler reads NEW_RECORD to choose
    ''' between clearing the form and loading a row; the coordinates are only stored here.
    ''' </summary>
    Public Sub INI(newR As Boolean, lat As Single, lon As Single)
        NEW_RECORD = newR
        newLatitud = lat
        newLongitud = lon
    End Sub

    ''' <summary>
    ''' Sets the key that Load puts in the window title and in the OUTL query, so for an existing
    ''' record it must be called before Load.
    ''' </summary>
    Public Sub iniID(ID As Integer)
        myOutlID = ID
    End Sub

    Private Sub ROForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Margins are in hundredths of an inch, so 10 on each side gives a tenth-inch border on
        ' the printed page.
        Dim m As New Drawing.Printing.Margins(10, 10, 10, 10)

        PrintDocument1.DefaultPageSettings.Margins = m
        PrintDocument1.DefaultPageSettings.Landscape = False

        Me.Text = "Atributos de la Estación - " + myOutlID.ToString

        tabComboDORVANEX = BCGbd.BD.QueryView("select BASE_CODE, if(" + Language + " = '',CODE_NAME," + Language + "),LK_GRP_NAME from LK order by BASE_CODE")
        ' Both selected columns are the brand name, so each combo item's value and its text are
        ' the same string, with a blank entry at the top.
        FillComboBox(cboCVSBrand, BCGbd.BD.QueryView("select distinct P1_BR_NAME,P1_BR_NAME from OUTL where P1_BR_NAME is not null order by P1_BR_NAME"), True)

        Language = "Spanish"
        ToolTip1.RemoveAll()
        ToolTip1.Active = True
        If NEW_RECORD Then

            Clear_Form()

            Me.Text = "Atributos: New"
            NEW_RECORD = True
            txtOUTL_ID.Text = ""

        Else

            ' myOutlID is concatenated straight into the SQL; if no row matches, Rows(0) throws
            ' and the form does not load.
            dt = BD.QueryView("SELECT * from OUTL Where OUTL_ID= " & myOutlID & ";")
            dr = dt.Rows(0)

            Fill_Form()

            Set_Error_Mesages()

        End If
        '' Translate Interface
        Dim i As Integer
        ' Only controls placed directly on a tab page, or inside a group box on a tab page, are
        ' visited; anything nested deeper keeps its design-time caption.
        For i = 0 To tabControl1.TabPages.Count - 1
            For Each c In tabControl1.TabPages(i).Controls
                If TypeName(c) = "GroupBox" Then
                    For Each k In (c.Controls)
                        ' TypeName gives the exact runtime class name, so controls of classes
                        ' derived from Label, Button or CheckBox are skipped.
                        If TypeName(k) = "Label" Or TypeName(k) = "Button" Or TypeName(k) = "CheckBox" Then
                            Try
                                k.Text = Utilitarios.Translated_Str(k.Text)
                            Catch ex As Exception
                                MsgBox(ex.Message)
                            End Try
                        End If
                    Next
                Else
                    If TypeName(c) = "Label" Or TypeName(c) = "Button" Or TypeName(c) = "CheckBox" Then
                        Try
                            c.Text = Utilitarios.Translated_Str(c.Text)
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End If
                End If
            Next
        Next
        ' Runs after the title has been set by either branch above, so whichever title was chosen
        ' gets translated.
        Me.Text = Utilitarios.Translated_Str(Me.Text)

    End Sub

    ''' <summary>
    ''' Uses the same one-level walk over tab pages and group boxes as the translation loop, handing
    ''' each control to getData; dr must already hold the loaded row.
    ''' </summary>
    Private Sub Fill_Form()
        Dim i As Integer
        For i = 0 To tabControl1.TabPages.Count - 1
            For Each c In tabControl1.TabPages(i).Controls
                If TypeName(c) = "GroupBox" Then
                    For Each k In (c.Controls)
                        getData(k)
                    Next
                Else
                    getData(c)
                End If
            Next
        Next
        ' Overwrites the ID-only title that Load set, adding the record's name from the loaded
        ' row.
        Me.Text = "Atributos OUTL: " & dr("OUTL_ID") & " / " & dr("Outl_Name")
    End Sub


    ''' <summary>
    ''' The data source is always a new two-column string table, so the combo's values are strings
    ''' even when the source column is numeric.
    ''' </summary>
    Public Sub FillComboBox(Combo As ComboBox, tb As DataTable, ByVal FirstEmpty As Boolean, Optional ByVal Text As String = "")
        'Aqui Vamos a crear una tabla.. que va a ser los que valla a llenar el combo.. 
        'y la fila vacia..  como tambien el display..
        Dim localTable As New DataTable
        Dim dc As New DataColumn
        ' This local dr hides the form-level row field, so filling a combo never disturbs the
        ' loaded record.
        Dim dr As DataRow

        dc.DataType = Type.GetType("System.String")
        dc.ColumnName = "ID"
        localTable.Columns.Add(dc)
        dc = New DataColumn()
        dc.DataType = Type.GetType("System.String")
        dc.ColumnName = "Display"
        localTable.Columns.Add(dc)

        If FirstEmpty Then
            dr = localTable.NewRow
            ' The ID column is a String, so the blank row's value is stored as "0".
            dr.Item(0) = 0
            If Text = "" Then
                dr.Item(1) = ""
            Else
                dr.Item(1) = Text
            End If
            localTable.Rows.Add(dr)
            dr = Nothing
        End If

        Dim i As Integer = 0
        Try
            While i < tb.Rows.Count
                dr = localTable.NewRow
                ' Only the first two columns of the source are read; column 0 becomes the value
                ' and column 1 the text.
                dr.Item(0) = tb.Rows(i).Item(0)
                dr.Item(1) = tb.Rows(i).Item(1)
                localTable.Rows.Add(dr)
                dr = Nothing
                i = i + 1
            End While
            Combo.DataSource = localTable
            Combo.ValueMember = "ID"
            Combo.DisplayMember = "Display"
        Catch ex As Exception
            MsgBox("Failure to insert ComboBox")
        End Try
    End Sub

End Class
