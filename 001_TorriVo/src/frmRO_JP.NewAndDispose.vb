' Builds the form through its designer initialization, frees its designer components on disposal,
' and declares state that the rest of the partial class shares.
Imports TorriVo.CommonConstants
Imports BCGbd
Imports QuabeRo.CommonBD
Imports System.Data.OleDb
Imports Syncfusion.Windows.Forms.Grid

Partial Public Class frmRO_JP
    Inherits frmParent

    'Required by the Windows Form Designer

    Private NEW_RECORD As Boolean = True

    Public mycomboicon As New ComboIcon
    Dim TA_Button As New Button
    Private IS_THIS_A_TACTIC As Boolean = False

    Private myOutlID As Integer = 0
    Private is_Dirty As Boolean = False
    ''' <summary>
    ''' Shared, so every open instance of this form uses one table.
    ''' </summary>
    Shared dt_ROData As New DataTable

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are freed only on explicit disposal, not finalization, and the container may
        ' be absent.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
