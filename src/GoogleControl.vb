' Shows an interactive map by loading an HTML page from the project resources into a WebBrowser
' and calling JavaScript functions on that page. The constructor sets up the browser and stores
' the starting zoom, centre and layer. When the page finishes loading, the page's Initialize
' function receives those stored values, and its return value sets the initialized flag.
' setPosition re-runs initialization first if the flag is still false. addMarker calls into the
' page without checking the flag, and every script call swallows its own exceptions.
Imports System.Runtime.InteropServices

<ComVisibleAttribute(True)> _
Public Class GoogleControl
    Inherits UserControl

    Public Enum GoogleMapType 'used to determine which map layer is visible when the control is initially loaded
        None = 0
        RoadMap = 1
        Terrain = 2
        Hybrid = 3
        Satellite = 4
    End Enum

    Public initialized As Boolean = False
    Private WebBrowser1 As WebBrowser
    Private InitialZoom As Integer
    Private InitialLatitude As Double 'latitude of center of map when control is initially loaded
    Private InitialLongitude As Double 'longitude of center of map when control is initially loaded
    Private InitialMapType As GoogleMapType 'map layer visible when control is initially loaded

    Public Sub New(zoom As Integer, lat As Double, lon As Double)
        WebBrowser1 = New WebBrowser
        WebBrowser1.Dock = DockStyle.Fill
        WebBrowser1.AllowWebBrowserDrop = False
        WebBrowser1.IsWebBrowserContextMenuEnabled = False
        WebBrowser1.WebBrowserShortcutsEnabled = False
        WebBrowser1.ScrollBarsEnabled = False

        ' The WebBrowser accepts an object for scripting only if its class is COM-visible, which
        ' is why the class attribute is needed. Once set, script on the page can reach this
        ' control's public members through window.external.
        WebBrowser1.ObjectForScripting = Me
        WebBrowser1.ScriptErrorsSuppressed = False
        ' Setting DocumentText loads the page asynchronously, so the map's Initialize function can
        ' only be called from DocumentCompleted or later.
        WebBrowser1.DocumentText = My.Resources.Google_Maps
        AddHandler WebBrowser1.DocumentCompleted, AddressOf WebBrowser1_DocumentCompleted

        Me.Controls.Add(WebBrowser1)

        InitialZoom = zoom
        InitialLatitude = lat
        InitialLongitude = lon
        InitialMapType = GoogleMapType.Satellite
    End Sub

    Private Sub WebBrowser1_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs)
        ' Passes False because reloading here would raise DocumentCompleted again and repeat
        ' without end.
        initializing(False)
    End Sub

    Sub initializing(Optional reload As Boolean = True)
        ' With a reload, the new page raises DocumentCompleted, and that handler calls this method
        ' again without reloading.
        If (reload) Then WebBrowser1.DocumentText = My.Resources.Google_Maps

        Try
            ' Only a return value of 0 counts as success. Any other value clears the flag, and an
            ' exception leaves the flag as it was because the Catch is empty.
            If WebBrowser1.Document.InvokeScript("Initialize", New Object() {InitialZoom, InitialLatitude, InitialLongitude, InitialMapType}) = 0 Then
                initialized = True
            Else
                initialized = False
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' setLat and setLon change only the stored centre. The visible map moves only at the next
    ''' Initialize call.
    ''' </summary>
    Sub setLat(lat_ As Double)
        InitialLatitude = lat_
    End Sub
    Sub setLon(lon_ As Double)
        InitialLongitude = lon_
    End Sub

    Function getLat() As Double
        Return InitialLatitude
    End Function

    Function getLon() As Double
        Return InitialLongitude
    End Function

    Sub setPosition(lat As Double, lon As Double)
        ' This call moves the map but does not change InitialLatitude or InitialLongitude, so a
        ' later reload re-centres the map on the stored values.
        If Not initialized Then initializing()
        Try
            WebBrowser1.Document.InvokeScript("SetPosition", New Object() {lat, lon})
        Catch
        End Try


    End Sub

    Sub addMarker(lat As Double, lon As Double)
        Try
            WebBrowser1.Document.InvokeScript("AddMarker", New Object() {lat, lon})
        Catch

        End Try
    End Sub

    Sub Map_Idle()
    End Sub


    Private Sub InitializeComponent()
        Me.SuspendLayout()
        'GoogleControl
        Me.Name = "GoogleControl"
        Me.ResumeLayout(False)

    End Sub

    Private Sub GoogleControl_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
End Class
