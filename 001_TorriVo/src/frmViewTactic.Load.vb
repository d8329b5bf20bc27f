' On load, the form sets up its controls from the current Model and from whether it was opened by
' tactic processing. It shows the daily volume control for one model only, and fills the product
' and tactic combos from database queries. When opened from tactic processing, it titles the form
' with the source file and preselects a tactic. It then sets up tooltips and hands off to
' endLoadFormShowDialog.
#Region "Imports"

Imports BCGbd.Tablas
Imports QuabeRo
Imports QuabeRo.Utilitarios
Imports QuabeRo.Utilidades
Imports BCGbd.BD
Imports BCGbd.ConfigBD
Imports System.Windows.Forms
Imports Microsoft.VisualBasic.PowerPacks
Imports Microsoft.Office.Interop

#End Region


Partial Public Class frmViewTactic
    Inherits frmParent

#Region "Windows Form Designer generated code "
#End Region

    ''' <summary>
    ''' Returns False with no side effects.
    ''' </summary>
    Public Function MycallBack() As Boolean
        Return False
    End Function

#Region "Form"
    Public Sub Tactica_frm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        If Model = "JPCST" Then
            Daily_Vol.Visible = True
        Else
            Daily_Vol.Visible = False
        End If

        If Model = "LAGAS" Or Model = "NAGAS" Then
            ' The union adds one extra row, value 5, that offers gasoline and diesel together next
            ' to the modeled products.
            FillComboBox(cboProduct, queryDataTable("Select Ref_Prod, Abreviacion From PRODS Where modeled=1 union select 5,'GASOLINE & DIESEL'"), False, "")
        Else
            FillComboBox(cboProduct, queryDataTable("Select Ref_Prod, Abreviacion From PRODS Where modeled=1 "), False, "")
        End If

        ' FillComboBox keeps the values as text, and Mono matches a value only of the same type.
        cboProduct.SelectedValue = "1"

        Dim dt As DataTable
        ' Each label is Level1/Level2/TACTIC_DESC when Level1 is non-empty, and the bare
        ' description otherwise. For example, "A", "B", "C" gives "A/B/C". Rows with TACTIC_ID of
        ' 0 or less are left out.
        dt = queryDataTable("Select TACTIC_ID, if(Level1 <> '', cast(concat(Level1,'/',Level2,'/',TACTIC_DESC) as char),TACTIC_DESC ) as TACTIC_DESC FROM TACTIC WHERE TACTIC_ID>0 order by Level1, Level2, TACTIC_DESC")
        FillComboBox(cboTactic, dt, False, "")
        If Called_From_ProcessTactic = True Then
            Me.Text = "Tactic Results: " & Archivo_Source
            cboTactic.SelectedValue = "1"
        End If

        ToolTip1.ShowAlways = True
        ' Tooltips appear after about 100 ms, move between controls after 10 ms, and show even
        ' when the form is inactive.
        ToolTip1.AutomaticDelay = 100
        ToolTip1.ReshowDelay = 10

        ToolTip1.SetToolTip(Button1, "Refresh Report")
        ToolTip1.SetToolTip(Button2, "Copy to Clipboard")

        ' Called last, so it runs after the combos, title and tooltips are set.
        endLoadFormShowDialog(Me, DorvanexStyle1, components)

    End Sub

#End Region


End Class
