' Sets up the main form that hosts a map web page. The constructor builds the browser control,
' points it at the Webpage folder beside the executable and exposes the form to page script.
' License state comes from a per-user registry key named after ApplicationName with spaces
' replaced by underscores: verify prompts with the license dialog when needed, and verify2
' re-checks without prompting. An inactivity timer handler asks for the password again and closes
' the form on cancel or mismatch.
Imports System.ServiceModel
Imports TorriVo.MISAVEL.WebControlInWinforms
Imports System.Windows.Forms.DataVisualization.Charting
Imports TorriVo.ESRI.ArcGIS.esriSystem

Partial Public Class DORVANEXBrowser
    Inherits System.Windows.Forms.Form
    Implements IMapControlInteractable

    Private P1_Vol_Label = "P1_Vol", P2_Vol_Label = "P2_Vol", P3_Vol_Label = "P3_Vol", P4_Vol_Label = "P4_Vol", P5_Vol_Label = "P5_Vol", P6_Vol_Label As String = "P6_Vol"
    ''' <summary>
    ''' Starts as unregistered; only a key accepted by License.IsGoodKey in verify or verify2 sets
    ''' it to False.
    ''' </summary>
    Private VersionUnregister As Boolean = True
    Public Is_It_Loading As Boolean = False
    Private KML_DIR As String = ""
    ''' <summary>
    ''' Abort delegate for Image.GetThumbnailImage; MycallBack always returns False, so thumbnail
    ''' generation is never aborted.
    ''' </summary>
    Private CallBack As Image.GetThumbnailImageAbort = AddressOf MycallBack
    Private all_STORES As Boolean = True
    Private timeElapsedWrongPwd As Boolean = False
    Private fromWhereLabel As String = ""
    Private entro As Integer = 0
    Private FirstTraffic As Boolean = False
    Private labelFlag As Boolean = True
    Private flag As Boolean = False
    Private flagLabel As Boolean = False
    Private CenterZoom As Integer = 10
    Private saved As Boolean = False
    Private size_perimeter As Single = 1
    Private tabZONES_COORDINATES As New DataTable
    Private notCenterOUTL As Boolean = False
    Private flagPoly As Boolean = False
    Private i_address As Integer = 0
    Private pathSavePic As String = ""
    Private tbAutoComplete As New DataTable
    Private newPhotoNivel As Integer = 14


    Public Sub New()

        ' Created before InitializeComponent so the instance already exists when
        ' designer-generated setup runs.
        webBrowser = New MapBrowser()
        ' This call is required by the designer.
        InitializeComponent()
        webBrowser.ScriptErrorsSuppressed = True

        ' Add any initialization after the InitializeComponent() call.
        path1 = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Webpage")
        InitializewebBrowser()
        ' Lets script in the loaded page call public members of this form through window.external.
        webBrowser.ObjectForScripting = Me
        webBrowser.ScriptErrorsSuppressed = True

    End Sub

    Public Function MycallBack() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Zero selects every store and leaves STORE unchanged; any other value, for example ini(7),
    ''' clears all_STORES and puts 7 in STORE.
    ''' </summary>
    Public Sub ini(ByVal ID As Integer)
        If ID = 0 Then
            all_STORES = True
        Else
            all_STORES = False
            STORE = ID
        End If
    End Sub

    Private Sub TimeElapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs)
        ' Stops the timer first so no further Elapsed event fires while the password prompt is
        ' open; it is re-enabled only after a correct password.
        inactivityMonitor.Enabled = False
        Dim response As String = InputBox("There has been inactivity for a long period of time, Please type in your password for security reasons.", "Inactivity Period")
        ' InputBox returns an empty string on Cancel, which closes the form like a wrong password
        ' but without the message.
        If response <> "" Then
            If response = ApplicationUserPassword Then
                inactivityMonitor.Enabled = True
            Else
                ' Records that the close was caused by the failed password check before Close is
                ' called.
                timeElapsedWrongPwd = True
                MsgBox("Wrong password, the program will close.")
                Me.Close()
            End If
        Else
            timeElapsedWrongPwd = True
            Me.Close()
        End If
    End Sub

    Public Sub verify2()
        ' If either the Username or the Key value is missing the program stays unregistered;
        ' otherwise the pair is validated.
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & ApplicationName.Replace(" ", "_"), "Username", Nothing) Is Nothing Or My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & ApplicationName.Replace(" ", "_"), "Key", Nothing) Is Nothing Then
            VersionUnregister = True
        Else
            Dim UserItem As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & ApplicationName.Replace(" ", "_"), "Username", Nothing)
            Dim KeyFromRegistry As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & ApplicationName.Replace(" ", "_"), "Key", Nothing)
            Dim License1 As New License
            If License1.IsGoodKey(ApplicationName, UserItem, KeyFromRegistry, "&&&&&&&&&&&&&&&&", "0123456789ABCDEFGHJKLMNPQRSTUVWXYZ") = True Then
                VersionUnregister = False
            Else
                VersionUnregister = True
            End If
        End If
    End Sub

    Public Sub verify()
        ' Shows frmLicense when a value is missing or the stored key fails validation, then
        ' re-reads the registry once through verify2; a second failure leaves VersionUnregister
        ' True without prompting again.
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & ApplicationName.Replace(" ", "_"), "Username", Nothing) Is Nothing Or My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & ApplicationName.Replace(" ", "_"), "Key", Nothing) Is Nothing Then
            Dim form As New frmLicense
            form.ShowDialog()
            verify2()
        Else
            Dim UserItem As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & ApplicationName.Replace(" ", "_"), "Username", Nothing)
            Dim KeyFromRegistry As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & ApplicationName.Replace(" ", "_"), "Key", Nothing)
            Dim License1 As New License
            If License1.IsGoodKey(ApplicationName, UserItem, KeyFromRegistry, "&&&&&&&&&&&&&&&&", "0123456789ABCDEFGHJKLMNPQRSTUVWXYZ") = True Then
                VersionUnregister = False
            Else
                Dim form As New frmLicense
                form.ShowDialog()
                verify2()
            End If
        End If
    End Sub

    Public Sub ShowMarkersTactic(ByVal tactic_ID As Integer) Implements TorriVo.MISAVEL.WebControlInWinforms.IMapControlInteractable.ShowMarkersTactic
        ' LoadOUTL runs first so the tactic's outline is loaded before createMarkers is called.
        LoadOUTL(tactic_ID)
        createMarkers()
    End Sub

End Class
