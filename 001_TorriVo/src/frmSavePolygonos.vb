Imports BCGbd
Imports MySql.Data.MySqlClient
''' <summary>
''' Saves the area drawn on the map under a name: the AREAS row is written here, then SavePoly
''' asks the map to send back the polygon's vertices (SavePolygone) and the outlets inside it
''' (SaveMarkerInPolygone) under that AREA_ID.
''' </summary>
Public Class frmSavePolygonos

    Private Sub frmSavePolygonos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' An area loaded for editing keeps its name and its id.
        If Edit_Poly And AREAS_ID <> 0 Then
            txtName.Text = NZ(Exec("select Area_Name from AREAS where AREA_ID=@id", AREAS_ID, ""), "")
        End If
        endLoadFormShowDialog(Me, DorvanexStyle1, components)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If txtName.Text.Trim.Length = 0 Then
            MsgBox(Translated_Str("please enter a name"))
            Exit Sub
        End If
        Dim AreaId As Integer
        If Edit_Poly And AREAS_ID <> 0 Then
            ' The edited polygon replaces the old one: its vertices and outlets come back from the
            ' map.
            AreaId = AREAS_ID
            Exec("delete from AREAS_COORDINATES where Area_ID=@id", AreaId, "")
            Exec("delete from AREAS_OUTL where AREA_ID=@id", AreaId, "")
            Exec("update AREAS set Area_Name=@name where AREA_ID=@id", AreaId, txtName.Text.Trim)
            Edit_Poly = False
        Else
            ' The new AREA_ID is one above the current maximum, as the tactic window numbers its
            ' areas.
            AreaId = NZ(BD.QueryView("select max(AREA_ID) from AREAS").Rows(0)(0), 0) + 1
            Exec("insert into AREAS(AREA_ID, OUTL_ID, Deletable, Color, Area_Name) values (@id, 0, 1, '#7FA8FF', @name)", AreaId, txtName.Text.Trim)
        End If
        Utilities2.webBrowser.Document.InvokeScript("SavePoly", New Object() {AreaId, Nothing})
        DialogResult = DialogResult.OK
        Close()
    End Sub

    ''' <summary>Runs sql with @id and @name; a select gives its first value.</summary>
    Private Function Exec(ByVal sql As String, ByVal id As Integer, ByVal name As String) As Object
        Using cn As New MySqlConnection(BD.getConnecionString()), cmd As New MySqlCommand(sql, cn)
            cmd.Parameters.AddWithValue("@id", id)
            cmd.Parameters.AddWithValue("@name", name)
            cn.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Close()
    End Sub
End Class
