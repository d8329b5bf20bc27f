Imports BCGbd
Imports System.IO
''' <summary>
''' Themes > Layers: the KML/KMZ files of the market's folder (SETTINGS.KML_DIR); the checked
''' ones are laid over the map.
''' </summary>
Public Class frmKMLlayers1
    ''' <summary>
    ''' Set on Load and reused by Button1_Click to turn the listed file names back into full paths.
    ''' </summary>
    Private kmlDir As String = ""

    ''' <summary>
    ''' Only the first SETTINGS row is read. A missing row, an empty value or a folder that does not
    ''' exist leaves the list empty. Files are matched on .kml or .kmz in any letter case, and only
    ''' their names are listed.
    ''' </summary>
    Private Sub frmKMLlayers1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim tb As DataTable = BD.QueryView("select KML_DIR from SETTINGS")
        If tb.Rows.Count > 0 Then kmlDir = NZ(tb.Rows(0)(0), "")
        If kmlDir <> "" AndAlso Directory.Exists(kmlDir) Then
            For Each f As String In Directory.GetFiles(kmlDir)
                If f.ToLower.EndsWith(".kml") Or f.ToLower.EndsWith(".kmz") Then CheckedListBox1.Items.Add(Path.GetFileName(f))
            Next
        End If
        endLoadFormShowDialog(Me, DorvanexStyle1, components)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If CheckedListBox1.CheckedItems.Count = 0 Then
            MsgBox(Translated_Str("please select at least one"))
            Exit Sub
        End If
        ' Layers are laid in list order, each from its full path.
        For Each f As Object In CheckedListBox1.CheckedItems
            Utilities2.webBrowser.Document.InvokeScript("LoadKML", New Object() {Path.Combine(kmlDir, CStr(f))})
        Next
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Asks the map page's clearOverlayKML script to remove the laid layers.
        Utilities2.webBrowser.Document.InvokeScript("clearOverlayKML")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Close()
    End Sub
End Class
