Imports System.Globalization
Imports System.Threading

''' <summary>
''' GPS refresh, the map, the Google Maps link, Feedback and About; then the rules of the GPS
''' position (getLatLon, latLonToDouble).
''' </summary>
Public Class OtherTests
    ''' <summary>
    ''' Button6 on TabPage5 triggers the GPS read, and the unit's reply is expected to give these
    ''' coordinates. The tab is selected first, as a user would do.
    ''' </summary>
    <Fact>
    Sub GpsRefresh_readsThePositionAndShowsIt()
        Using unit As New Unit()
            unit.Form.Tab_control.SelectedTab = unit.Form.TabPage5
            unit.Form.Button6.PerformClick()
            ' lat and lon are private fields read through Unit.Field. CDbl turns whatever type
            ' they hold into a number, so the check compares values rather than text.
            Assert.Equal(47.4979937, CDbl(unit.Field("lat")))
            Assert.Equal(19.0402351, CDbl(unit.Field("lon")))
            ' Label66 shows the latitude wrapped as "N: " … " deg", the same shape that getLatLon
            ' later cuts back to a number.
            Assert.Equal("N: 47.4979937 deg", unit.Form.Label66.Text)
            Assert.True(unit.Form.Button6.Visible)
        End Using
    End Sub

    <Fact>
    Sub Map_isAddedOnceAndGetsTheUnitsPosition()
        Using unit As New Unit()
            Dim map As GoogleControl = unit.Field("GoogleControl1")
            ' Before any refresh, Panel1 holds exactly one child, the map kept in the
            ' GoogleControl1 field.
            Assert.Equal({map}, unit.Form.Panel1.Controls.Cast(Of Control))
            unit.Form.ConfigToolStripMenuItem.PerformClick()
            unit.Form.Tab_control.SelectedTab = unit.Form.TabPage5
            unit.Form.Button6.PerformClick()
            ' A config refresh followed by a GPS refresh must still leave a single map, so
            ' repeated refreshes never stack extra controls.
            Assert.Equal(1, unit.Form.Panel1.Controls.Count)
            Assert.Equal(47.4979937, map.getLat())
            Assert.Equal(19.0402351, map.getLon())
        End Using
    End Sub

    <Fact>
    Sub GoogleMapsLink_opensThePositionWithDotsInAnyCulture()
        ' The thread culture is saved here and restored in Finally, so later tests on this thread
        ' keep their own culture.
        Dim culture As CultureInfo = Thread.CurrentThread.CurrentCulture
        Try
            Using unit As New Unit()
                unit.Form.Tab_control.SelectedTab = unit.Form.TabPage5
                Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
                ' Before any GPS read, the link carries 0+0 as the position.
                Assert.Equal("https://www.google.com/maps?T=m&q=0+0", Unit.Opened(Sub() unit.Form.Button5.PerformClick()))
                ' hu-HU writes decimals with a comma, so this checks that the link still uses
                ' dots, e.g. 47.4979937 and not 47,4979937.
                Thread.CurrentThread.CurrentCulture = New CultureInfo("hu-HU")
                unit.Form.Button6.PerformClick()
                Assert.Equal("https://www.google.com/maps?T=m&q=47.4979937+19.0402351", Unit.Opened(Sub() unit.Form.Button5.PerformClick()))
            End Using
        Finally
            Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    <Fact>
    Sub Feedback_opensTheMailLink()
        Using unit As New Unit(connect:=False)
            Assert.Equal("mailto:support@vendor.example?subject=Feedback", Unit.Opened(Sub() unit.Form.SendAMailToolStripMenuItem.PerformClick()))
        End Using
    End Sub

    <Fact>
    Sub About_showsTheBuildDetails()
        Using unit As New Unit(connect:=False)
            ' The About box is modal. The queued OK closes it, and Said records its message text.
            unit.Answer("OK")
            unit.Form.AboutToolStripMenuItem.PerformClick()
            Assert.Equal({"Revision: 466" & vbCrLf & "Commit date: 2014/03/18 15:14:57" & vbCrLf & "Build date: 2014/03/31 16:56:29" & vbCrLf & "Local mod flag: Unchanged "}, unit.Said)
        End Using
    End Sub

    <Fact>
    Sub GetLatLon_cutsTheTextAndKeepsTheSign()
        Using unit As New Unit(connect:=False)
            ' Configs is replaced so that getLatLon sees only this entry. The test expects the "S:
            ' " and " deg" to be cut off and the minus sign kept.
            unit.SetConfigs("latitude", "S: -33.8688197 deg")
            Assert.Equal(-33.8688197, unit.Form.getLatLon("latitude"))
            ' A name with no entry gives 0.0 rather than an error.
            Assert.Equal(0.0, unit.Form.getLatLon("longitude"))
        End Using
    End Sub
End Class
