' Holds a Windows form's data set, MySQL connection and state flags, builds its controls on
' construction, and frees designer-owned components on disposal.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.ComponentModel
Imports Microsoft.Office.Interop
Imports System.Collections.Generic
Partial Public Class RO_JP
    Inherits System.Windows.Forms.Form

    Dim ds As New DataSet
    Dim con As New MySqlConnection
    Dim NEW_RECORD As Boolean = True
    Public mycomboicon As New ComboIcon
    Dim TA_Button As New Button
    Dim Version As Integer = 2
    Dim IS_THIS_A_TACTIC As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit dispose, not from a finalizer; the container
        ' may be Nothing.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form is disposed in every case.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

End Class
