Imports System.IO

''' <summary>
''' The profile, PilotAid.ini beside the program: written on close, read at the next start.
''' </summary>
Public Class ProfileTests

    <Fact>
    Public Sub SettingsChangedAreWrittenOnCloseAndReadAtTheNextStart()
        ' No file at start; OK applies the range of 15, and disposing the Harness closes the main
        ' window, which writes the profile.
        Using New Harness
            ' No file: the defaults stand.
            Assert.Equal(25.0, Main.MyFormMain.m_OffsetBearingRangeLimit)
            Main.MyFormMain.MenuItemOptionsManual.PerformClick()
            Main.MyFormOptions.TextBoxManualBearingRange.Text = "15"
            Main.MyFormOptions.ButtonOk.PerformClick()
        End Using

        Dim profile As String = File.ReadAllText(Harness.ProfileFile)
        ' The counts of '[' and '=' give four sections and 17 keys, so writing a setting more or
        ' less changes them.
        Assert.Equal(4, profile.Split("["c).Length - 1)
        Assert.Equal(17, profile.Split("="c).Length - 1)
        Assert.Contains("[Offset]" & vbLf & "BearingRateLimit=3" & vbLf & "BearingRangeLimit=15" & vbLf, profile)

        ' The second Harness writes the saved text back before the forms are made.
        Using New Harness(profile:=profile)
            Assert.Equal(15.0, Main.MyFormMain.m_OffsetBearingRangeLimit)
            Main.MyFormMain.MenuItemOptionsManual.PerformClick()
            Assert.Equal("15", Main.MyFormOptions.TextBoxManualBearingRange.Text)
        End Using
    End Sub

    <Fact>
    Public Sub HandEditedValuesAreRead()
        ' The file has a ';' comment line, a lower-case section name, spaces around the key and
        ' the value, and CR LF endings, and each value is still read.
        Using New Harness(profile:="; edited by hand" & vbCrLf & "[track]" & vbCrLf & " bandwidth adjust = 2 " & vbCrLf & "BoatSpeed=5.5" & vbCrLf)
            With Main.MyFormMain
                Assert.Equal(2, .m_TrackBandwidthAdjust)
                ' A bandwidth adjust of 2 is shown as the Fast box checked.
                Assert.True(.CheckBoxTrackBandwidthFast.Checked)
                Assert.Equal(5.5, .m_TrackBoatSpeed)
                Assert.Equal(100.0, .m_TrackBandwidth)
            End With
        End Using
    End Sub

End Class
