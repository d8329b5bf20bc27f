' Builds the form through the designer's setup in the constructor and releases its
' designer-created components on disposal, always handing off to the base form's cleanup.
Imports System.Data.SqlClient

Imports System.Math
Imports System.Drawing.Printing

Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic

Imports System.Net.Mail
Imports Microsoft.VisualBasic.FileIO
Imports System.Windows.Forms

Imports TorriVo.EgnyteAPI
Imports TorriVo.SQLServer
Imports TorriVo.globalItems
Imports TorriVo.GlobalSubs

Imports excel = Microsoft.Office.Interop.Excel

Partial Public Class frmOnePAGERPanama
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim dt As New DataTable
    Dim dt2 As New DataTable

    Private Printing_ALL_Originals As Boolean = False
    Private IS_THIS_A_TACTIC As Boolean = False

    Dim myOutlID As Integer = 0

    Dim formEmpty As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run first so the designer's controls exist before anything else on
    ''' the form touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only on an explicit dispose, not from the finalizer,
            ' and only if the designer created any.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, the base cleanup still runs even when disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
