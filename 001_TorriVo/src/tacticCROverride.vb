Imports MySql.Data.MySqlClient

''' <summary>
''' Distance Override of the tactic window: the CR pairs of one tactic (the distance between two
''' outlets that the run computed) in a grid, where the user types an override distance and a
''' description. Save writes them to OVR_CR and OVR_Description of the pair in both directions.
''' The closure model reads OVR_CR in place of CONV_RATE where it is set, and a new run keeps these
''' rows; an emptied override goes back to NULL, that is no override.
''' </summary>
Public Class tacticCROverride
    Inherits frmParent

    Private components As System.ComponentModel.IContainer
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents MainMenu1 As MenuStrip
    Friend WithEvents mnuSave As ToolStripMenuItem
    Friend WithEvents SaveOverrideToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DorvanexStyle1 As DORVANEXStyle
    Dim tactic_id As Integer

    Public Sub New()
        components = New System.ComponentModel.Container
        DorvanexStyle1 = New DORVANEXStyle(components)
        DataGridView1 = New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False,
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
        SaveOverrideToolStripMenuItem = New ToolStripMenuItem("Save")
        mnuSave = New ToolStripMenuItem("Save Override")
        mnuSave.DropDownItems.Add(SaveOverrideToolStripMenuItem)
        MainMenu1 = New MenuStrip
        MainMenu1.Items.Add(mnuSave)
        DorvanexStyle1.SetDescription(DataGridView1, "DataGridViewType1")
        Controls.Add(DataGridView1)
        Controls.Add(MainMenu1)
        MainMenuStrip = MainMenu1
        ClientSize = New Size(560, 420)
    End Sub

    ''' <summary>Call before showing: the grid is loaded for this tactic.</summary>
    Public Sub Ini_(ByVal id As Integer, ByVal name As String)
        tactic_id = id
        Text = "Distance Override - " & name
    End Sub

    Private Sub tacticCROverride_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim dt As New DataTable
        Using conn As New MySqlConnection(BD.getConnecionString)
            Dim cmd As New MySqlCommand("SELECT FR_OUTL_ID AS DORVANEX_ID, TO_OUTL_ID AS `TO`, CONV_RATE AS Dist, OVR_CR AS Override, " &
                                        " OVR_Description AS Descrip FROM CR WHERE TACTIC_ID=@tactic AND CONV_RATE>0 ORDER BY FR_OUTL_ID, TO_OUTL_ID", conn)
            cmd.Parameters.AddWithValue("@tactic", tactic_id)
            Dim da As New MySqlDataAdapter(cmd)
            da.Fill(dt)
        End Using
        DataGridView1.DataSource = dt
        DataGridView1.Columns("DORVANEX_ID").ReadOnly = True
        DataGridView1.Columns("TO").ReadOnly = True
        DataGridView1.Columns("Dist").ReadOnly = True
        endLoadFormShowDialog(Me, DorvanexStyle1, components)
    End Sub

    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        ' Only rows tagged "Change" are written on save.
        DataGridView1.Rows(e.RowIndex).Tag = "Change"
    End Sub

    Private Sub SaveOverrideToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveOverrideToolStripMenuItem.Click
        DataGridView1.EndEdit()
        Using conn As New MySqlConnection(BD.getConnecionString)
            conn.Open()
            For Each row As DataGridViewRow In DataGridView1.Rows
                If row.Tag = "Change" Then
                    Dim cmd As New MySqlCommand("UPDATE CR SET OVR_CR=@ovr, OVR_Description=@descrip WHERE TACTIC_ID=@tactic AND " &
                                                " ((FR_OUTL_ID=@fr AND TO_OUTL_ID=@to) OR (FR_OUTL_ID=@to AND TO_OUTL_ID=@fr))", conn)
                    Dim ovr As Object = row.Cells("Override").Value
                    cmd.Parameters.AddWithValue("@ovr", If(ovr Is Nothing OrElse IsDBNull(ovr) OrElse ovr.ToString = "", DBNull.Value, ovr))
                    cmd.Parameters.AddWithValue("@descrip", If(row.Cells("Descrip").Value, DBNull.Value))
                    cmd.Parameters.AddWithValue("@tactic", tactic_id)
                    cmd.Parameters.AddWithValue("@fr", row.Cells("DORVANEX_ID").Value)
                    cmd.Parameters.AddWithValue("@to", row.Cells("TO").Value)
                    cmd.ExecuteNonQuery()
                    row.Tag = ""
                End If
            Next
        End Using
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub
End Class
