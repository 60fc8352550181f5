Imports PilotAid.Tests.Harness

''' <summary>
''' What runs on the serial ports: FormMain with its own Nmea183 ports on navpilot's
''' pseudo-terminals.
''' </summary>
Public Class PortTests

    ''' <summary>
    ''' Indexes into the main window's toolbar Buttons collection, passed to Harness.ClickToolbar,
    ''' which flips a toggle button before raising OnButtonClick on the bar.
    ''' </summary>
    Private Const ToolbarOff As Integer = 0
    Private Const ToolbarManual As Integer = 1
    Private Const ToolbarTrack As Integer = 2
    Private Const ToolbarConfig As Integer = 5
    Private Const ToolbarDodgePos1 As Integer = 9

    ''' <summary>
    ''' With start:=False the forms are left to Main.Main; OnModal's timer finds the modal form
    ''' Main.Main shows and reads the state from it, and closing that form lets Main.Main return
    ''' before the Harness is disposed.
    ''' </summary>
    <Fact>
    Public Sub StartOpensThePortsInManualAndSendsWhatWaits()
        ' Filled inside the answer callback, and checked only after the Using block has disposed
        ' the Harness.
        Dim state As String = "", lines As New List(Of String)
        ' The navigation program is sending before PilotAid starts.
        Dim waiting As String = Apb("0.010,L", "100.0", "GP")
        ' The ten sentences wait in navpilot before Main.Main opens the ports, so the input port
        ' already holds them when reading begins.
        Using h As New Harness(ports:=True, waiting:=String.Join(vbLf, Enumerable.Repeat(waiting, 10)), start:=False)
            Harness.OnModal(AddressOf Main.Main, Sub(form)
                                                    state = Main.MyFormMain.StatusBar.Panels(0).Text
                                                    ' NextLine waits up to 5 seconds for each line, so a
                                                    ' sentence that never comes out adds Nothing to
                                                    ' lines and fails the Assert.All below.
                                                    lines.AddRange(Enumerable.Range(1, 10).Select(Function(i) h.NextLine()))
                                                    form.Close()
                                                End Sub)
        End Using
        Assert.Equal("Manual", state)
        ' Only the talker changes from GP to EC: with no offset, the XTE and bearing pass through
        ' as they came in.
        Assert.All(lines, Sub(line) Assert.Equal(Apb("0.010,L", "100.0"), line))
    End Sub

    <Fact>
    Public Sub ManualOffsetsTheBearingSent()
        ' No profile file, so the defaults stand and the opened ports put the program in Manual.
        Using h As New Harness(ports:=True)
            With Main.MyFormMain
                Assert.Equal("Manual", .StatusBar.Panels(0).Text)
                ' The log records messages only while it is open (see
                ' StatusLogShowsTimeStampedMessagesWhileOpen), so it opens before the sentence
                ' arrives.
                .MenuItemViewLog.PerformClick()
                h.SendApb("0.010,L", "100.0")
                Assert.Equal(Apb("0.010,L", "100.0"), h.NextLine())
                Assert.Equal("100.0", .LabelInputBearing.Text)
                Assert.Equal("0.010", .LabelInputXTE.Text)
                ' Log items hold a time stamp, a comma and a space, then the text, hence the match
                ' on the end alone.
                Assert.Contains(Main.MyFormLog.ListBoxLog.Items.Cast(Of String)(), Function(item) item.EndsWith(", " & Apb("0.010,L", "100.0")))

                ' Each offset goes out at once; the next sentence keeps it.
                .ButtonOffsetRight.PerformClick()
                ' One click adds 1 degree to the offset: 100.0 + 1 = 101.0.
                Assert.Equal(Apb("0.010,L", "101.0"), h.NextLine())
                ' The Right arrow key, raised through OnKeyUp, takes the same 1 degree step: 100.0
                ' + 2 = 102.0.
                Harness.PressKey(Keys.Right)
                Assert.Equal(Apb("0.010,L", "102.0"), h.NextLine())
                h.SendApb("0.010,L", "95.0")
                ' The new input plus the offset of +2: 95.0 + 2 = 97.0.
                Assert.Equal(Apb("0.010,L", "97.0"), h.NextLine())
                ' Escape clears the offset and resends the last input bearing unchanged.
                Harness.PressKey(Keys.Escape)
                Assert.Equal(Apb("0.010,L", "95.0"), h.NextLine())
                Assert.Equal("0.0", .LabelOffsetBearing.Text)
            End With
        End Using
    End Sub

    <Fact>
    Public Sub TrackAcquiresOnXteSignChangeThenCorrects()
        Using h As New Harness(ports:=True)
            With Main.MyFormMain
                h.SendApb("0.008,L", "100.0")
                Assert.Equal(Apb("0.008,L", "100.0"), h.NextLine())
                ' Track begins in Acquire, with the data group hidden from the window.
                Harness.ClickToolbar(ToolbarTrack)
                Assert.Equal("Acquire", .StatusBar.Panels(0).Text)
                Assert.False(.GroupBoxData.Visible)

                ' Same side: still acquiring. The correction b = -(0.008 / 0.000102) x 0.080 =
                ' -6.29 goes out whole; kp x b = -0.25 stays in the offset. XTE goes out as zero.
                h.SendApb("0.008,L", "100.0")
                ' 0.000102 is 7 x sin 1° x 3 / 3600 with the default boat speed of 7; the output
                ' is 100.0 - 6.29 - 0.25 = 93.46, written as 93.5, and the offset label rounds
                ' -0.25 to -0.3.
                Assert.Equal(Apb("0.000,R", "93.5"), h.NextLine())
                Assert.Equal("Acquire", .StatusBar.Panels(0).Text)
                Assert.Equal("-0.3", .LabelOffsetBearing.Text)

                ' Across the track: acquired, and b = +1.57 turns back, the offset now -0.19.
                h.SendApb("0.002,R", "100.0")
                ' 100.0 + 1.57 - 0.19 = 101.38, written as 101.4; the offset grew from -0.25 by kp
                ' x 1.57, about 0.06.
                Assert.Equal(Apb("0.000,R", "101.4"), h.NextLine())
                Assert.Equal("Track", .StatusBar.Panels(0).Text)
                Assert.Equal("-0.2", .LabelOffsetBearing.Text)

                ' Configure shows the full window again.
                Harness.ClickToolbar(ToolbarConfig)
                Assert.True(.GroupBoxData.Visible)
                Assert.True(.GroupBoxTrack.Visible)
            End With
        End Using
    End Sub

    <Fact>
    Public Sub TrackXteCorrectionIsLimitedAndNotAccumulated()
        Using h As New Harness(ports:=True)
            With Main.MyFormMain
                ' Raised from the profile default of 3 before tracking starts.
                .m_OffsetBearingRateLimit = 5
                h.SendApb("0.020,L", "100.0")
                ' The echo is only drained here; its content is checked in the other tests.
                Assert.NotNull(h.NextLine())
                Harness.ClickToolbar(ToolbarTrack)
                ' b = -15.7 is held to the limit of 10 while acquiring.
                h.SendApb("0.020,L", "100.0")
                ' b = -(0.020 / 0.000102) x 0.080 is about -15.7 and is held at -10, so 100.0 - 10
                ' = 90.0, and the offset stays 0.0 because the clipped correction adds nothing to
                ' it.
                Assert.Equal(Apb("0.000,R", "90.0"), h.NextLine())
                Assert.Equal("Xte Correction Limit, 10.0", .StatusBar.Panels(1).Text)
                Assert.Equal(0.0, .m_OffsetBearing)
            End With
        End Using
    End Sub

    <Fact>
    Public Sub DodgeShiftsThenResumeRestoresOffsetAndMode()
        Using h As New Harness(ports:=True)
            With Main.MyFormMain
                h.SendApb("0.000,R", "100.0")
                Assert.Equal(Apb("0.000,R", "100.0"), h.NextLine())
                ' The first dodge button moves 1 degree off the current input, 100.0 + 1 = 101.0,
                ' and switches the mode to Dodge.
                Harness.ClickToolbar(ToolbarDodgePos1)
                Assert.Equal(Apb("0.000,R", "101.0"), h.NextLine())
                Assert.Equal("Dodge", .StatusBar.Panels(0).Text)
                ' In Dodge the Right key steps the dodge offset, 100.0 + 2 = 102.0, and the group
                ' title shows the total.
                Harness.PressKey(Keys.Right)
                Assert.Equal(Apb("0.000,R", "102.0"), h.NextLine())
                Assert.Equal("Dodge Offset +2", .GroupBoxDodge.Text)

                ' The dodge holds its bearing while the input moves.
                h.SendApb("0.000,R", "103.0")
                ' 103.0 in, still 102.0 out.
                Assert.Equal(Apb("0.000,R", "102.0"), h.NextLine())

                ' Escape ends the dodge: the output follows the latest input, 103.0, and the
                ' manual offset it had before, 0, comes back with Manual.
                Harness.PressKey(Keys.Escape)
                Assert.Equal(Apb("0.000,R", "103.0"), h.NextLine())
                Assert.Equal("Manual", .StatusBar.Panels(0).Text)
                Assert.Equal(0.0, .m_OffsetBearing)
            End With
        End Using
    End Sub

    <Fact>
    Public Sub OffClosesThePortsAndManualOpensThemAgain()
        Using h As New Harness(ports:=True)
            With Main.MyFormMain
                ' Off closes the ports, so a sentence sent now never comes back; NextLine(1) waits
                ' only one second for Nothing.
                Harness.ClickToolbar(ToolbarOff)
                Assert.Equal("Off", .StatusBar.Panels(0).Text)
                h.SendApb("0.000,R", "100.0")
                Assert.Null(h.NextLine(1))

                ' Manual opens the ports again and sentences pass once more.
                Harness.ClickToolbar(ToolbarManual)
                h.SendApb("0.000,R", "100.0")
                Assert.Equal(Apb("0.000,R", "100.0"), h.NextLine())
            End With
        End Using
    End Sub

    <Fact>
    Public Sub SteerRightGivesNegativeXteAndBeyondTheLimitAlarms()
        Using h As New Harness(ports:=True)
            With Main.MyFormMain
                ' NmeaProcess negates the XTE for R, so 0.030,R is held as -0.03, while the
                ' sentence goes out as it came.
                h.SendApb("0.030,R", "100.0")
                Assert.Equal(Apb("0.030,R", "100.0"), h.NextLine())
                ' The third argument is the number of decimal places to compare.
                Assert.Equal(-0.03, .m_InputXte, 5)
                Assert.Equal("-0.030", .LabelInputXTE.Text)
                ' 0.030 lies beyond the alarm limit of 0.020.
                Assert.Equal("Xte Alarm Limit, 0.020", .StatusBar.Panels(1).Text)
            End With
        End Using
    End Sub

    <Fact>
    Public Sub OffsetRangeAndRateLimits()
        Using h As New Harness(ports:=True)
            With Main.MyFormMain
                h.SendApb("0.000,R", "100.0")
                Assert.NotNull(h.NextLine())
                ' A 10 degree step is more than the rate limit of 3 a second over 3 seconds.
                .ButtonOffsetRightRight.PerformClick()
                ' 100.0 + 9 = 109.0 rather than 110.0, and the status names the limit of 3.0.
                Assert.Equal(Apb("0.000,R", "109.0"), h.NextLine())
                Assert.Equal("Bearing Change Limit, 3.0", .StatusBar.Panels(1).Text)

                ' The offset stops at the range limit of 25.
                .m_OffsetBearingRateLimit = 10
                .ButtonOffsetRightRight.PerformClick()
                Assert.NotNull(h.NextLine())
                .ButtonOffsetRightRight.PerformClick()
                Assert.Equal(Apb("0.000,R", "125.0"), h.NextLine())
                Assert.Equal("Offset Bearing Limit, 25.0", .StatusBar.Panels(1).Text)
                Assert.Equal("25.0", .LabelOffsetBearing.Text)
            End With
        End Using
    End Sub

    <Fact>
    Public Sub OptionsShowLiveSentencesAndBadOnesChangeNothing()
        Using h As New Harness(ports:=True)
            With Main.MyFormMain
                ' The input list gets each line read and the output list each line sent, with the
                ' latest one selected.
                .MenuItemOptionsInput.PerformClick()
                Dim input As ListBox = Main.MyFormOptions.ListBoxInputData
                h.SendApb("0.000,R", "100.0")
                Assert.Equal(Apb("0.000,R", "100.0"), h.NextLine())
                Assert.Equal(Apb("0.000,R", "100.0", "GP"), input.SelectedItem)
                Assert.Equal(Apb("0.000,R", "100.0"), Main.MyFormOptions.ListBoxOutputData.SelectedItem)

                ' Its checksum field does not match the sentence, so NmeaProcess raises NmeaError,
                ' which the input list shows between << and >>.
                h.Send("$GPAPB,A,A,0.000,R,N,V,V,120.0,M,W1,120.0,M,120.0,M*00")
                Assert.True(Harness.WaitFor(Function() input.Items.Count = 2))
                Assert.Equal("<< Checksum Error - $GPAPB,A,A,0.000,R,N,V,V,120.0,M,W1,120.0,M,120.0,M*00 >>", input.Items(1))
                ' The checksum is correct here, so the failure comes from the APB decoding
                ' instead: "far" cannot be parsed as a Single, and the Catch reports an APB Error.
                h.Send(Harness.WithChecksum("$GPAPB,A,A,far,R"))
                Assert.True(Harness.WaitFor(Function() input.Items.Count = 3))
                Assert.StartsWith("<< APB Error - ", input.Items(2).ToString())
                ' Neither bad line sends anything or changes the bearing shown.
                Assert.Null(h.NextLine(1))
                Assert.Equal("100.0", .LabelInputBearing.Text)
            End With
        End Using
    End Sub

    <Fact>
    Public Sub OptionsApplyRestartsThePortsOnlyWhenAPortChanged()
        Using h As New Harness(ports:=True)
            With Main.MyFormOptions
                Main.MyFormMain.MenuItemOptionsInput.PerformClick()
                h.SendApb("0.000,R", "100.0")
                Assert.NotNull(h.NextLine())
                ' Apply with no port changed keeps the input list's line, so the ports were not
                ' restarted.
                .ButtonApply.PerformClick()
                Assert.Equal(1, .ListBoxInputData.Items.Count)

                ' Navpilot made only COM10 and COM11 in the folder, so opening COM12 fails, the
                ' mode falls to Off and the status shows the error.
                .ComboBoxInputPort.Text = "COM12"
                .ButtonApply.PerformClick()
                Assert.Equal(0, .ListBoxInputData.Items.Count)
                Assert.Equal("Off", Main.MyFormMain.StatusBar.Panels(0).Text)
                Assert.StartsWith("InputStart Error - ", Main.MyFormMain.StatusBar.Panels(1).Text)
            End With
        End Using
    End Sub

    <Fact>
    Public Sub AutopilotIntervalSkipsSentencesAndCompassWrapsBearings()
        Using h As New Harness(ports:=True)
            ' Off closes the program's ports (see OffClosesThePortsAndManualOpensThemAgain), so
            ' this test's own Nmea183 reads COM10 alone.
            Main.MyFormMain.OffsetStop(False)
            ' NmeaAutopilot is raised on the reading thread, hence the concurrent queue.
            Dim headings As New Concurrent.ConcurrentQueue(Of Single)
            Dim port As New Nmea183
            AddHandler port.NmeaAutopilot, Sub(name, xte, circle, perpendicular, origin, position, heading) headings.Enqueue(heading)
            ' With an interval of 1 second, 370.0 wraps to 370 Mod 360 = 10, the 5.0 that follows
            ' within the second is dropped, and after the 1.5 second pause -20.0 wraps to -20 +
            ' 360 = 340.
            port.NmeaSetAutopilot(True, 1)
            port.NmeaSetUnits(Nmea183.NmeaUnitsBearing.Compass)
            port.NmeaOpen("COM10", "4800")
            h.SendApb("0.000,R", "370.0")
            h.SendApb("0.000,R", "5.0")
            ' The condition is never true, so this only serves the window's events for 1.5
            ' seconds, longer than the interval.
            Harness.WaitFor(Function() False, 1.5)
            h.SendApb("0.000,R", "-20.0")
            Harness.WaitFor(Function() headings.Count = 2)
            ' Application.DoEvents keeps the test's thread serving messages while NmeaClose waits
            ' for the reading thread to end.
            port.NmeaClose(AddressOf Application.DoEvents)
            Assert.Equal({10.0F, 340.0F}, headings)
        End Using
    End Sub

    <Fact>
    Public Sub ClosingWhileTrackingAsksAndNoKeepsTracking()
        Dim question As String = ""
        Using h As New Harness(ports:=True)
            With Main.MyFormMain
                ' Closing while tracking asks first; the answer No leaves the window open in
                ' Acquire with the ports still sending.
                Harness.ClickToolbar(ToolbarTrack)
                Harness.OnModal(AddressOf .Close, Sub(form)
                                                      question = form.Text
                                                      form.DialogResult = DialogResult.No
                                                  End Sub)
                Assert.Equal("PilotAid - Closing", question)
                Assert.True(.Visible)
                Assert.Equal("Acquire", .StatusBar.Panels(0).Text)
                h.SendApb("0.000,R", "100.0")
                Assert.NotNull(h.NextLine())
            End With
        End Using
    End Sub

End Class
