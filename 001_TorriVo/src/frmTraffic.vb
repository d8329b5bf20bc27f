' A form that creates or edits one FLUJOS row of traffic counts linked to up to three OUTL sites.
' Before showing it, the caller picks a mode: setLatLon for a new row at a coordinate, or
' editFlujo for an existing row ID. The Load handler fills the site combos and, in edit mode, the
' fields from the stored row, then translates the visible captions. Saving validates the input,
' builds an UPDATE or INSERT by string concatenation and closes the form.
Imports BCGbd
Imports QuabeRo

Public Class frmTraffic

    ''' <summary>
    ''' Coordinates from setLatLon, written only by the INSERT as LongX and LatiY.
    ''' </summary>
    Dim lat As Single
    Dim lon As Single
    ''' <summary>
    ''' Defaults to False, so a form shown without either setup call behaves as a new row at 0,0.
    ''' </summary>
    Dim edit As Boolean
    Dim FlujoID As Integer
    ''' <summary>
    ''' Parallel lookup arrays indexed like the site combos: slot 0 is the blank entry, and slot i+1
    ''' holds the i-th OUTL row.
    ''' </summary>
    Dim OUTL() As Integer
    Dim Outl_name() As String


    ''' <summary>
    ''' Clears edit mode, so calling this after editFlujo turns the form back into a new-row form.
    ''' </summary>
    Public Sub setLatLon(lat1 As Single, lon1 As Single)
        Me.lat = lat1
        Me.lon = lon1
        edit = False
    End Sub

    ''' <summary>
    ''' Must run before Load, because Load reads edit and FlujoID once to decide whether to fill the
    ''' fields.
    ''' </summary>
    Public Sub editFlujo(ID As Object)
        edit = True
        FlujoID = CInt(ID)
    End Sub

    Sub Informes_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Uses the column named by Language for each caption, falling back to CODE_NAME when that
        ' column is empty.
        FillComboBox(ComboDORVANEX1, BD.QueryView("select BASE_CODE ,if(" & Language & " = '',CODE_NAME," & Language & ") from LK where LK_GRP_NAME like 'TYPE_OF_COUNT' order by BASE_CODE"), False, "")
        Me.Text = "Traffic"
        Dim Outls As DataTable = BD.QueryView("select OUTL_ID,OUTL_NAME,P1_BR_Name   from OUTL")
        ' ReDim takes an upper bound, so three OUTL rows give slots 0 to 3, matching the combo's
        ' blank item plus three sites.
        ReDim OUTL(Outls.Rows.Count())
        ReDim Outl_name(Outls.Rows.Count())
        Dim dr As DataRow
        With cboSite1
            Dim i As Integer
            .ImageList = photoList
            .Items.Clear()
            .Items.Add(New ComboBoxIconItem("", Key_Num("")))
            Outl_name(0) = ""
            OUTL(0) = 0
            For i = 0 To Outls.Rows.Count - 1
                dr = Outls.Rows.Item(i)
                .Items.Add(New ComboBoxIconItem(dr.Item("OUTL_ID") & " / " & NZ(dr.Item("OUTL_NAME"), ""),
                                              Key_Num(NZ(dr.Item("P1_BR_Name"), ""))))
                Outl_name(i + 1) = NZ(dr.Item("OUTL_NAME"), "")
                OUTL(i + 1) = dr.Item("OUTL_ID")
            Next
            ' Leaves no site selected, so Save's check on cboSite1 fails until the user picks one.
            .SelectedIndex = -1
            .DropDownWidth = 62
            .DropDownHeight = 200
        End With
        ' Filled in the same row order as cboSite1, so one OUTL array maps the indexes of all
        ' three site combos.
        With cboSite2
            Dim i As Integer
            .ImageList = photoList
            .Items.Clear()
            .Items.Add(New ComboBoxIconItem("", Key_Num("")))
            For i = 0 To Outls.Rows.Count - 1
                dr = Outls.Rows.Item(i)
                .Items.Add(New ComboBoxIconItem(dr.Item("OUTL_ID") & " / " & NZ(dr.Item("OUTL_NAME"), ""),
                                              Key_Num(NZ(dr.Item("P1_BR_Name"), ""))))
            Next
            .SelectedIndex = -1
            .DropDownWidth = 62
            .DropDownHeight = 200
        End With

        With cboSite3
            Dim i As Integer
            .ImageList = photoList
            .Items.Clear()
            .Items.Add(New ComboBoxIconItem("", Key_Num("")))
            For i = 0 To Outls.Rows.Count - 1
                dr = Outls.Rows.Item(i)
                .Items.Add(New ComboBoxIconItem(dr.Item("OUTL_ID") & " / " & NZ(dr.Item("OUTL_NAME"), ""),
                                              Key_Num(NZ(dr.Item("P1_BR_Name"), ""))))
            Next
            .SelectedIndex = -1
            .DropDownWidth = 62
            .DropDownHeight = 200
        End With

        If edit Then
            Button1.Visible = True
            ' The two left joins fetch the names of sites 2 and 3; site 1's name comes from the
            ' row's own Nombre_OUTL.
            Dim dt As DataTable = BD.QueryView("select FLUJOS.*, o.OUTL_NAME as SiteName2, o2.OUTL_NAME as SiteName3 from FLUJOS left join OUTL as o on (FLUJOS.SiteID_2=o.OUTL_ID) left join OUTL as o2 on (FLUJOS.SiteID_3=o2.OUTL_ID)  where FLUJOS.ID=" & FlujoID)
            ' TYPE_OF_COUNT holds the combo index saved by butsave, not a BASE_CODE, so it is
            ' restored directly as an index.
            ComboDORVANEX1.SelectedIndex = NZ(dt.Rows(0)("TYPE_OF_COUNT"), 0)
            cboSite1.Text = dt.Rows(0)("SiteID_1") & " / " & NZ(dt.Rows(0)("Nombre_OUTL"), "")
            ' PrimSec values are stored 1-based; a stored 2 selects index 1, and NULL becomes 0 -
            ' 1 = -1, meaning no selection.
            cboPrimSec1.SelectedIndex = NZ(dt.Rows(0)("PrimSec_1"), 0) - 1
            cboPrimSec2.SelectedIndex = NZ(dt.Rows(0)("PrimSec_2"), 0) - 1
            cboPrimSec3.SelectedIndex = NZ(dt.Rows(0)("PrimSec_3"), 0) - 1
            txtStreet.Text = NZ(dt.Rows(0)("StreetName"), "")
            txtTerritorio.Text = NZ(dt.Rows(0)("TC_TERRITORY"), 0)
            txtOrder.Text = NZ(dt.Rows(0)("TC_ORDER"), 0)
            ' Sites 2 and 3 are filled only when a nonzero ID is stored, leaving the combo blank
            ' otherwise.
            If NZ(dt.Rows(0)("SiteID_2"), 0) <> 0 Then cboSite2.Text = dt.Rows(0)("SiteID_2") & " / " & NZ(dt.Rows(0)("SiteName2"), "")
            If NZ(dt.Rows(0)("SiteID_3"), 0) <> 0 Then cboSite3.Text = dt.Rows(0)("SiteID_3") & " / " & NZ(dt.Rows(0)("SiteName3"), "")

            txtGas.Text = dt.Rows(0)("GASOLINE_TRAFFIC")
            txtGNV.Text = NZ(dt.Rows(0)("GNV_TRAFFIC"), 0)
            txtDSL.Text = dt.Rows(0)("DIESEL_TRAFFIC")
            ' Previous-period values are only shown; butsave never writes the *_PREV columns.
            gasOld.Text = NZ(dt.Rows(0)("GASOLINE_TRAFFIC_PREV"), 0)
            GNVOld.Text = NZ(dt.Rows(0)("GNV_TRAFFIC_PREV"), 0)
            DSLOLD.Text = NZ(dt.Rows(0)("DIESEL_TRAFFIC_PREV"), 0)
        Else
            Button1.Visible = False
        End If


        ' Walks top-level controls and the direct children of each GroupBox, translating Label,
        ' Button and CheckBox captions; a failing caption shows its message and the loop goes on.
        For Each ctl In Me.Controls
            If TypeName(ctl) = "GroupBox" Then
                For Each child In ctl.Controls
                    If TypeName(child) = "Label" Or TypeName(child) = "Button" Or TypeName(child) = "CheckBox" Then
                        Try
                            child.Text = Translated_Str(child.Text)
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End If
                Next
            ElseIf TypeName(ctl) = "Label" Or TypeName(ctl) = "Button" Or TypeName(ctl) = "CheckBox" Then
                Try
                    ctl.Text = Translated_Str(ctl.Text)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        Next
        Me.Text = Translated_Str(Me.Text)
        endLoadFormShowDialog(Me, DorvanexStyle1, components)
    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Escapes backslashes before quotes for a single-quoted SQL literal, e.g. O'Hara\A becomes
    ''' O''Hara\\A.
    ''' </summary>
    Private Function SqlText(value As String) As String
        Return value.Replace("\", "\\").Replace("'", "''")
    End Function

    Private Sub butsave_Click(sender As Object, e As EventArgs) Handles butsave.Click
        Try
            ' Only the main site, its prim/sec choice and the type are required; sites 2 and 3 may
            ' stay empty.
            If cboSite1.SelectedIndex = -1 Then
                MsgBox("please select the main site") : Exit Sub
            ElseIf cboPrimSec1.SelectedIndex = -1 Then
                MsgBox("please select the prim or sec of the main site") : Exit Sub
            ElseIf ComboDORVANEX1.SelectedIndex = -1 Then
                MsgBox("please select the type") : Exit Sub
            End If
            ' Blank numeric boxes are set to 0 before the parse check, so they pass it and are
            ' saved as 0.
            If txtOrder.Text.Trim.Length = 0 Then txtOrder.Text = 0
            If txtGas.Text.Trim.Length = 0 Then txtGas.Text = 0
            If txtDSL.Text.Trim.Length = 0 Then txtDSL.Text = 0
            If txtGNV.Text.Trim.Length = 0 Then txtGNV.Text = 0
            If txtTerritorio.Text.Trim.Length = 0 Then txtTerritorio.Text = 0

            Dim parsedNum As Double
            For Each numBox As TextBox In {txtOrder, txtGas, txtDSL, txtGNV, txtTerritorio}
                ' Parses with the invariant culture, so 1.5 passes and 1,5 is rejected; the text
                ' itself, not parsedNum, goes into the SQL.
                If Not Double.TryParse(numBox.Text, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, parsedNum) Then MsgBox("please enter a number") : Exit Sub
            Next

            Dim SiteID2, SiteID3, PrimSec2, PrimSec3 As String

            ' An unselected combo becomes the literal NULL; otherwise the index is stored 1-based,
            ' e.g. index 0 is saved as 1.
            If cboPrimSec2.SelectedIndex = -1 Then
                PrimSec2 = " NULL "
            Else
                PrimSec2 = cboPrimSec2.SelectedIndex + 1
            End If

            If cboPrimSec3.SelectedIndex = -1 Then
                PrimSec3 = " NULL "
            Else
                PrimSec3 = cboPrimSec3.SelectedIndex + 1
            End If

            ' Index 0 is the blank item, and OUTL(0) is 0, so choosing it saves 0 rather than
            ' NULL.
            If cboSite2.SelectedIndex = -1 Then
                SiteID2 = " NULL "
            Else
                SiteID2 = OUTL(cboSite2.SelectedIndex)
            End If


            If cboSite3.SelectedIndex = -1 Then
                SiteID3 = " NULL "
            Else
                SiteID3 = OUTL(cboSite3.SelectedIndex)
            End If


            ' Rewrites every editable column of the row with Id = FlujoID; coordinates and
            ' previous values are left unchanged.
            If edit Then
                BD.QueryUpdate("update FLUJOS set Nombre_OUTL='" & SqlText(Outl_name(cboSite1.SelectedIndex)) & "',StreetName='" & SqlText(txtStreet.Text) & "',SiteID_1=" & OUTL(cboSite1.SelectedIndex) &
                               ", PrimSec_1 = " & cboPrimSec1.SelectedIndex + 1 &
                               ",SiteID_2 = " & SiteID2 &
                               ",PrimSec_2 = " & PrimSec2 &
                               ",SiteID_3 = " & SiteID3 &
                               ",PrimSec_3 = " & PrimSec3 &
                               ",TC_Territory = " & txtTerritorio.Text &
                               ",TC_Order = " & txtOrder.Text &
                               ",TYPE_OF_COUNT = " & ComboDORVANEX1.SelectedIndex &
                               ",GASOLINE_TRAFFIC = " & txtGas.Text &
                               ",GNV_TRAFFIC = " & txtGNV.Text &
                               ",DIESEL_TRAFFIC = " & txtDSL.Text &
                               " where Id=" & FlujoID)

            Else

                ' Both keys are the current maximum plus one; on an empty table NZ turns the NULL
                ' maximum into 0, giving 1.
                Dim ID As Integer = NZ(BD.QueryView("select max(ID) from FLUJOS").Rows(0)(0), 0) + 1
                Dim TrafficID As Integer = NZ(BD.QueryView("select max(TrafficID) from FLUJOS").Rows(0)(0), 0) + 1

                ' Nombre_OUTL takes the name of the main site from Outl_name, using the same index
                ' as its ID.
                BD.QueryInsert("insert into FLUJOS(ID,TrafficID, Nombre_OUTL,LongX,LatiY,StreetName,SiteID_1,PrimSec_1,SiteID_2,PrimSec_2,SiteID_3,PrimSec_3, GASOLINE_TRAFFIC, GNV_TRAFFIC, DIESEL_TRAFFIC,TYPE_OF_COUNT,TC_Territory,TC_Order) values (" & ID & "," & TrafficID & ", '" & SqlText(Outl_name(cboSite1.SelectedIndex)) & "'," & lon & "," & lat & ",'" & SqlText(txtStreet.Text) & "'," & OUTL(cboSite1.SelectedIndex) & "," & cboPrimSec1.SelectedIndex + 1 & "," & SiteID2 & "," & PrimSec2 & "," & SiteID3 & "," & PrimSec3 & "," & txtGas.Text & "," & txtGNV.Text & "," & txtDSL.Text & "," & ComboDORVANEX1.SelectedIndex & "," & txtTerritorio.Text & "," & txtOrder.Text & ")")
            End If

            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Deletes the row whose ID was passed to editFlujo; if that was never called, FlujoID is
        ' 0.
        BD.QueryDelete("delete from FLUJOS where Id=" & FlujoID)
        MsgBox("DELETE IT!")
        Me.Close()
    End Sub

End Class
