Imports MySql.Data.MySqlClient

''' <summary>
''' Save-tactic dialog of the outlet records: asks the name and the folder (Level1) and subfolder
''' (Level2) of a new tactic for the outlet given with setOutl, and creates its TACTIC row with the
''' next TACTIC_ID. It hands the result to the record form through the globals it reads:
''' New_Tactic_id, Tactic_File_Name and New_Tactic_File; NB_Cancel_Early stays True when the user
''' leaves without saving, and the record form then writes nothing.
''' </summary>
Public Class Save_Tac_Frm
    Inherits frmParent

    ''' <summary>
    ''' Disposed in Dispose below, after the controls have been added to the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Save_Name_Box As TextBox
    Friend WithEvents cboFolder As ComboBox
    Friend WithEvents cboSubfolder As ComboBox
    Friend WithEvents Save As Button
    Friend WithEvents Exit_btn As Button
    Friend WithEvents DorvanexStyle1 As DORVANEXStyle
    ''' <summary>
    ''' Set by setOutl before the dialog is shown; Load reads it. If setOutl is never called it
    ''' stays 0, so the default name starts with "0".
    ''' </summary>
    Dim outl_id As Integer

    Public Sub New()
        components = New System.ComponentModel.Container
        DorvanexStyle1 = New DORVANEXStyle(components)
        Save_Name_Box = New TextBox With {.Location = New Point(110, 20), .Size = New Size(250, 20)}
        cboFolder = New ComboBox With {.Location = New Point(110, 55), .Size = New Size(250, 21)}
        cboSubfolder = New ComboBox With {.Location = New Point(110, 90), .Size = New Size(250, 21)}
        Save = New Button With {.Text = "Save", .Location = New Point(230, 130), .Size = New Size(62, 28)}
        Exit_btn = New Button With {.Text = "Exit", .Location = New Point(298, 130), .Size = New Size(62, 28)}
        Controls.Add(New Label With {.Text = "Tactic Name", .Location = New Point(15, 23), .AutoSize = True})
        Controls.Add(New Label With {.Text = "Folder", .Location = New Point(15, 58), .AutoSize = True})
        Controls.Add(New Label With {.Text = "Subfolder", .Location = New Point(15, 93), .AutoSize = True})
        Controls.AddRange(New Control() {Save_Name_Box, cboFolder, cboSubfolder, Save, Exit_btn})
        ' This loop runs after AddRange, so all five inputs and buttons and the three labels are
        ' visited.
        For Each c As Control In Controls
            ' Each control is described by its kind: buttons get ButtonType1, labels LabelType1,
            ' and the text box and combos an empty description.
            DorvanexStyle1.SetDescription(c, If(TypeOf c Is Button, "ButtonType1", If(TypeOf c Is Label, "LabelType1", "")))
        Next
        ' Enter goes to Save and Esc to Exit, so the keys run the same handlers as the buttons.
        AcceptButton = Save
        CancelButton = Exit_btn
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(380, 175)
        Text = "Save Tactic"
    End Sub

    ''' <summary>The outlet the tactic is made from; its id and name are the default tactic name.</summary>
    Public Sub setOutl(ByVal id As Integer)
        outl_id = id
    End Sub

    Private Sub Save_Tac_Frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Reset at each load so the caller never reads values left by an earlier dialog; only a
        ' finished Save turns the flag False.
        NB_Cancel_Early = True
        Tactic_File_Name = ""
        Dim outlet As DataTable = BD.QueryView("SELECT OUTL_NAME FROM OUTL WHERE OUTL_ID=" & outl_id)
        ' The default name is the id, a space and the outlet name, e.g. id 42 named Centro gives
        ' "42 Centro"; with no OUTL row it is just "42".
        Save_Name_Box.Text = outl_id & If(outlet.Rows.Count > 0, " " & outlet.Rows(0)(0).ToString, "")
        FillComboBox(cboFolder, BD.QueryView("select distinct Level1, Level1 from TACTIC where TACTIC_ID>0 AND level1 <> '' order by Level1"), True, "")
        endLoadFormShowDialog(Me, DorvanexStyle1, components)
    End Sub

    Private Sub cboFolder_SelectedValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboFolder.SelectedValueChanged
        ' SelectedValue is the whole DataRowView while the list is being bound.
        If TypeOf cboFolder.SelectedValue Is DataRowView Then Exit Sub
        Dim dt As New DataTable
        Using conn As New MySqlConnection(BD.getConnecionString)
            Dim cmd As New MySqlCommand("select distinct Level2, Level2 from TACTIC where TACTIC_ID>0 AND Level1=@folder and level2 <> '' order by Level2", conn)
            ' Convert.ToString gives an empty string for a Nothing selection, so the parameter is
            ' never null.
            cmd.Parameters.AddWithValue("@folder", Convert.ToString(cboFolder.SelectedValue))
            Dim da As New MySqlDataAdapter(cmd)
            da.Fill(dt)
        End Using
        ' The subfolder list is rebuilt on each folder change, so subfolders of the previous
        ' folder are no longer offered.
        FillComboBox(cboSubfolder, dt, True, "")
    End Sub

    Private Sub Save_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Save.Click
        ' Only blank or whitespace text counts as empty; the name is then stored and compared
        ' untrimmed.
        If Save_Name_Box.Text.Trim = "" Then
            MsgBox("tactic name cannot be empty")
            Exit Sub
        End If
        Using conn As New MySqlConnection(BD.getConnecionString)
            conn.Open()
            ' The name must be unique over all TACTIC rows, including those with TACTIC_ID 0 or
            ' below. This check runs on the same open connection as the insert.
            Dim cmd As New MySqlCommand("SELECT count(*) FROM TACTIC WHERE TACTIC_DESC=@name", conn)
            cmd.Parameters.AddWithValue("@name", Save_Name_Box.Text)
            If CInt(cmd.ExecuteScalar()) > 0 Then
                MsgBox("Chosen File Name already exist. Please choose a different name")
                Exit Sub
            End If
            ' The next id is one past the highest positive TACTIC_ID: a max of 57 gives 58. NZ
            ' turns the null max of an empty table into 0, so the first id is 1. The global is set
            ' here, before the insert.
            New_Tactic_id = NZ(BD.QueryView("SELECT max(TACTIC_ID) FROM TACTIC WHERE TACTIC_ID>0").Rows(0)(0), 0) + 1
            cmd = New MySqlCommand("INSERT INTO TACTIC (TACTIC_ID, TACTIC_DESC, UserID, LEVEL1, LEVEL2) VALUES (@id, @name, @user, @folder, @subfolder)", conn)
            cmd.Parameters.AddWithValue("@id", New_Tactic_id)
            cmd.Parameters.AddWithValue("@name", Save_Name_Box.Text)
            cmd.Parameters.AddWithValue("@user", UserID)
            ' Folder and subfolder come from the combo text, so a typed name files the tactic
            ' under a new folder, and empty text leaves it without one.
            cmd.Parameters.AddWithValue("@folder", cboFolder.Text)
            cmd.Parameters.AddWithValue("@subfolder", cboSubfolder.Text)
            cmd.ExecuteNonQuery()
        End Using
        ' These globals change only after ExecuteNonQuery returns; if the insert throws,
        ' NB_Cancel_Early keeps the True set in Load.
        Tactic_File_Name = Save_Name_Box.Text
        New_Tactic_File = True
        NB_Cancel_Early = False
        Close()
    End Sub

    Private Sub Exit_btn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Exit_btn.Click
        ' The globals keep the values Load gave them, which the caller reads as a cancel.
        Close()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Releases the container made in New before the base form is disposed.
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub
End Class
