''' <summary>
''' The text and reply rules the jobs rest on: charCut and the two cutters, benneVan_e, versionDif,
''' BTDevice, getStats and indexByName.
''' </summary>
Public Class RuleTests
    <Fact>
    Sub CharCut_trimsTheGivenCharactersFromBothEnds()
        Using unit As New Unit(connect:=False)
            Dim f As Form1 = unit.Form
            ' charCut strips any character of the set, one at a time, from both ends. For the set
            ' """; ", the space, the quote and the semicolon all go from " ""2.1 4""; ", while the
            ' inner space stays.
            Assert.Equal("+OK", f.charCut(vbCr & "+OK" & vbCr, vbCr))
            Assert.Equal("2.1 4", f.charCut(" ""2.1 4""; ", """; "))
            ' A string made only of set characters becomes empty, and Nothing also gives an empty
            ' string.
            Assert.Equal("", f.charCut(""";""", """;"))
            Assert.Equal("", f.charCut(Nothing, " "))
            ' stringVegerolVag(4, …) drops the last four characters, " deg", and
            ' stringElejerolVag(3, …) drops the first three, "N: ", leaving 47.4979937.
            Assert.Equal("47.4979937", f.stringElejerolVag(3, f.stringVegerolVag(4, "N: 47.4979937 deg")))
            ' Cutting as many characters as the string holds (3 from "abc") or more (4) gives an
            ' empty string, not an exception.
            Assert.Equal("", f.stringElejerolVag(3, "abc"))
            Assert.Equal("", f.stringVegerolVag(4, "abc"))
        End Using
    End Sub

    <Fact>
    Sub BenneVanE_comparesTheCommonPrefix()
        Using unit As New Unit(connect:=False)
            Dim f As Form1 = unit.Form
            ' benneVan_e compares only over the shorter length. So "+" matches "+OK", while
            ' "+ERROR" differs at its second character.
            Assert.True(f.benneVan_e("+OK done", "+OK"))
            Assert.True(f.benneVan_e("+", "+OK"))
            Assert.False(f.benneVan_e("+ERROR", "+OK"))
            ' Empty and Nothing replies never count as a match, even though their common prefix
            ' with "+OK" is empty.
            Assert.False(f.benneVan_e("", "+OK"))
            Assert.False(f.benneVan_e(Nothing, "+OK"))
        End Using
    End Sub

    <Fact>
    Sub VersionDif_weighsThePartsFromTheRight()
        Using unit As New Unit(connect:=False)
            ' Parts are weighed from the right by 1, 10 and 100. For 1.2.3 to 1.3.0: (3−2)·10 +
            ' (0−3)·1 = 7. For 2.1.4 to 1.1.4: (1−2)·100 = −100.
            Assert.Equal(7, unit.Form.versionDif("1.2.3", "1.3.0"))
            Assert.Equal(-100, unit.Form.versionDif("2.1.4", "1.1.4"))
            Assert.Equal(-1, unit.Form.versionDif("1.0.0", ""))
        End Using
    End Sub

    <Fact>
    Sub BTDevice_looksForAPartStartingBT()
        Using unit As New Unit(connect:=False)
            Dim f As Form1 = unit.Form
            ' The test expects a colon-separated part starting with "BT" in that exact case. "bt2"
            ' does not count, and with no system.hwrev entry at all the result is false.
            unit.SetConfigs("system.hwrev", "HW21:BT2:GPS1")
            Assert.True(f.BTDevice())
            unit.SetConfigs("system.hwrev", "HW21:BL1:bt2")
            Assert.False(f.BTDevice())
            unit.SetConfigs("time", "0")
            Assert.False(f.BTDevice())
        End Using
    End Sub

    <Fact>
    Sub GetStats_skipsAcknowledgementsOverwritesAndAppends()
        Using unit As New Unit()
            Dim f As Form1 = unit.Form
            ' sats is preset so that the gpsstat reply must overwrite this entry rather than add a
            ' second one.
            unit.SetConfigs("sats", "0")
            f.getStats("get;gpsstat;genstat;dilist")
            Dim configs As Form1.Config_var() = unit.Field("Configs")
            Assert.Equal("7", unit.Config("sats"))
            Assert.Equal("N: 47.4979937 deg", unit.Config("latitude"))
            Assert.Equal("101001", unit.Config("digital_input"))
            ' acc holds the prefix before the dot in a name: empty for latitude, "system" for
            ' system.version.
            Assert.Equal("", configs.First(Function(c) c.name = "latitude").acc)
            Assert.Equal("system", configs.First(Function(c) c.name = "system.version").acc)
            ' Acknowledgement lines such as "+OK" must not become entries.
            Assert.DoesNotContain(configs, Function(c) c.name.StartsWith("+"))
            ' confVarCount must follow the array length after new names are appended.
            Assert.Equal(configs.Length, CInt(unit.Field("confVarCount")))
        End Using
    End Sub

    <Fact>
    Sub IndexByName_givesMinusOneForAMissingName()
        Using unit As New Unit(connect:=False)
            Dim f As Form1 = unit.Form
            unit.SetConfigs("a", "1", "b", "2")
            Dim configs As Form1.Config_var() = unit.Field("Configs")
            ' The index is zero-based, and −1 comes back for a missing name in both Config_var and
            ' Pairs arrays.
            Assert.Equal(1, f.indexByName("b", configs))
            Assert.Equal(-1, f.indexByName("c", configs))
            Assert.Equal(-1, f.indexByName("c", CType(unit.Field("Objects"), Form1.Pairs())))
        End Using
    End Sub
End Class
