Imports System.Drawing

''' <summary>
''' What needs no serial port: the start without ports, and the windows.
''' </summary>
Public Class WindowTests

    ''' <summary>
    ''' Without ports navpilot does not run, so no COM10 exists, the input port fails to open and
    ''' the start ends in Off.
    ''' </summary>
    <Fact>
    Public Sub StartWithoutPortsShowsTheMainWindowOff()
        Dim state As String = "", status As String = ""
        Using New Harness(start:=False)
            Harness.OnModal(AddressOf Main.Main, Sub(form)
                                                    state = Main.MyFormMain.StatusBar.Panels(0).Text
                                                    status = Main.MyFormMain.StatusBar.Panels(1).Text
                                                    form.Close()
                                                End Sub)
        End Using
        Assert.Equal("Off", state)
        Assert.StartsWith("InputStart Error - ", status)
    End Sub

    <Fact>
    Public Sub OptionsShowApplyAndDefaults()
        Using New Harness
            Dim options As FormOptions = Main.MyFormOptions
            ' Set before the window opens, so the Track tab shows it.
            Main.MyFormMain.m_TrackBoatSpeed = 5
            Main.MyFormMain.MenuItemOptionsTrack.PerformClick()
            Assert.True(options.Visible)
            Assert.Equal("Track", options.TabControl.SelectedTab.Text)
            Assert.Equal("5", options.TextBoxTrackBoatSpeed.Text)
            ' The ports are the system's list and the rates the six that NmeaGetRates returns.
            Assert.Equal(IO.Ports.SerialPort.GetPortNames(), options.ComboBoxInputPort.Items.Cast(Of String)())
            Assert.Equal({4800, 9600, 19200, 38400, 57600, 115200}, options.ComboBoxOutputRate.Items.Cast(Of Integer)())
            ' With boat speed 5 and the other defaults: 0.080 / (5 x sin 1° x 3 / 3600).
            Assert.Equal("1100.0", options.LabelTrackGainXte.Text)

            options.TextBoxTrackBoatSpeed.Text = "6"
            options.TextBoxTrackDamping.Text = "0.5"
            ' Apply copies the boxes into FormMain's fields while the window stays open.
            options.ButtonApply.PerformClick()
            Assert.Equal(6.0, Main.MyFormMain.m_TrackBoatSpeed)
            Assert.Equal(0.5, Main.MyFormMain.m_TrackDamping)

            ' Defaults resets the Track group alone.
            Main.MyFormMain.m_OffsetBearingRangeLimit = 12
            options.ButtonDefaults.PerformClick()
            ' Defaults puts the boat speed back to 7 in both the field and its box.
            Assert.Equal(7.0, Main.MyFormMain.m_TrackBoatSpeed)
            Assert.Equal("7", options.TextBoxTrackBoatSpeed.Text)
            Assert.Equal(12.0, Main.MyFormMain.m_OffsetBearingRangeLimit)

            ' A box that holds no number is named, and nothing is applied; OK keeps the window open.
            Dim message As String = ""
            options.TextBoxManualBearingRange.Text = "15"
            ' The empty damping box is the one that holds no number, while the range box holds a
            ' valid 15.
            options.TextBoxTrackDamping.Text = ""
            ' The message about the empty box is modal, so OnModal answers it; the options window
            ' stays up, and the range limit keeps 12 rather than 15.
            Harness.OnModal(AddressOf options.ButtonOk.PerformClick, Sub(form)
                                                                        message = form.Text
                                                                        form.DialogResult = DialogResult.OK
                                                                    End Sub)
            Assert.Equal("PilotAid - Options", message)
            Assert.True(options.Visible)
            Assert.Equal(12.0, Main.MyFormMain.m_OffsetBearingRangeLimit)

            ' Cancel hides the window and applies nothing, so the boat speed stays at 7 rather
            ' than 9.
            options.TextBoxTrackBoatSpeed.Text = "9"
            options.ButtonCancel.PerformClick()
            Assert.False(options.Visible)
            Assert.Equal(7.0, Main.MyFormMain.m_TrackBoatSpeed)
        End Using
    End Sub

    <Fact>
    Public Sub SimulatorRunMovesOffsetAndBearingAndCloseEndsOff()
        Using New Harness
            Dim simulator As FormSimulator = Main.MyFormSimulator
            ' The simulator's menu item switches to Simulate and runs a simulation at once, so the
            ' asserts below read its result.
            Main.MyFormMain.MenuItemOptionsSimulator.PerformClick()
            With Main.MyFormMain
                Assert.Equal(FormMain.OffsetModes.Simulate, CType(.m_OffsetMode, FormMain.OffsetModes))
                ' The run starts 0.040 nm off the track with no offset: the offset turns against
                ' the XTE, and the boat ends nearer the track.
                Assert.True(.m_OffsetBearing < 0)
                Assert.True(.m_InputXte < 0.04)
                Assert.NotEqual(0.0, .m_OutputBearing)

                ' Start runs it again from the same initial conditions.
                Dim offset As Double = .m_OffsetBearing
                simulator.ButtonStart.PerformClick()
                ' The same offset after a second run shows that each run starts from the same
                ' conditions.
                Assert.Equal(offset, .m_OffsetBearing)
                Assert.Equal("Start", simulator.ButtonStart.Text)

                ' The spinners step by 1.414; the plots tell time and value under the mouse.
                Harness.Raise(simulator.VScrollBarTrackBandwidth, "OnScroll", New ScrollEventArgs(ScrollEventType.SmallDecrement, 0))
                Assert.Equal("141.4", simulator.TextBoxTrackBandwidth.Text)
                Harness.Raise(simulator.VScrollBarTrackDamping, "OnScroll", New ScrollEventArgs(ScrollEventType.SmallIncrement, 0))
                Assert.Equal(".500", simulator.TextBoxTrackDamping.Text)
                Dim panel As Panel = simulator.PanelXte
                ' The point at half the width on the bottom edge is what the tool tip describes.
                Harness.Raise(panel, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, panel.Width \ 2, panel.Height, 0))
                Assert.Equal("Time=150,  Xte=-0.040", simulator.ToolTip.GetToolTip(panel))

                ' Closing during a real-time run ends the run where it is.
                Dim closedXte As Double
                ' The timer fires 500 ms into a 12 second real-time run; its Tick can only run
                ' while the run started below keeps serving the window's events.
                Dim closer As New Timer With {.Interval = 500}
                AddHandler closer.Tick, Sub()
                                            closer.Stop()
                                            simulator.Close()
                                            ' The XTE at the moment of closing, compared below
                                            ' with what remains after ButtonStart returns.
                                            closedXte = Main.MyFormMain.m_InputXte
                                        End Sub
                simulator.TextBoxTime.Text = "12"
                simulator.CheckBoxRealTime.Checked = True
                closer.Start()
                simulator.ButtonStart.PerformClick()
                ' The XTE has not moved since the close, so the run stopped there, and the mode
                ' ends Off.
                Assert.Equal(closedXte, .m_InputXte)
                Assert.Equal("Start", simulator.ButtonStart.Text)
                Assert.False(simulator.Visible)
                Assert.Equal(FormMain.OffsetModes.Off, CType(.m_OffsetMode, FormMain.OffsetModes))
            End With
        End Using
    End Sub

    <Fact>
    Public Sub StatusLogShowsTimeStampedMessagesWhileOpen()
        Using New Harness
            Dim log As FormLog = Main.MyFormLog
            ' Sent while the log is closed, so it is not kept: the log below holds a single item.
            Main.MyFormMain.MessageStatus("Before")
            Main.MyFormMain.MenuItemViewLog.PerformClick()
            Assert.True(log.Visible)
            Main.MyFormMain.MessageStatus("Xte Alarm Limit, 0.020")
            Assert.Equal(1, log.ListBoxLog.Items.Count)
            ' Each item is an hh:mm:ss time stamp, a comma and a space, then the message.
            Assert.Matches("^\d\d:\d\d:\d\d, Xte Alarm Limit, 0\.020$", log.ListBoxLog.Items(0).ToString())

            ' Closing hides and empties it; a click on the status panel opens it again.
            log.Close()
            Assert.False(log.Visible)
            Assert.Equal(0, log.ListBoxLog.Items.Count)
            Dim bar As StatusBar = Main.MyFormMain.StatusBar
            ' The second status panel is clicked through the bar's protected OnPanelClick.
            Harness.Raise(bar, "OnPanelClick", New StatusBarPanelClickEventArgs(bar.Panels(1), MouseButtons.Left, 1, 0, 0))
            Assert.True(log.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub AcquireChecklistGoesInOrder()
        Using New Harness
            Dim acquire As FormAcquire = Main.MyFormAcquire
            Dim boxes() As CheckBox = {acquire.CheckBox1, acquire.CheckBox2, acquire.CheckBox3, acquire.CheckBox4, acquire.CheckBox5}
            Main.MyFormMain.MenuItemHelpAcquire.PerformClick()
            Assert.True(acquire.Visible)
            ' At step i only box i is enabled; checking it moves the step on, and after the fifth
            ' all are disabled.
            For i As Integer = 0 To 4
                For j As Integer = 0 To 4
                    Assert.Equal(j = i, boxes(j).Enabled)
                Next
                boxes(i).Checked = True
            Next
            Assert.All(boxes, Sub(box) Assert.False(box.Enabled))

            ' Closing only hides; the next start begins at step 1 again, all unchecked.
            acquire.Close()
            Assert.False(acquire.Visible)
            Main.MyFormMain.MenuItemHelpAcquire.PerformClick()
            Assert.All(boxes, Sub(box) Assert.False(box.Checked))
            Assert.Equal({True, False, False, False, False}, boxes.Select(Function(box) box.Enabled))
        End Using
    End Sub

    <Fact>
    Public Sub AboutShowsFileVersionAndCopyright()
        Dim description As String = "", copyright As String = ""
        Using New Harness
            Harness.OnModal(AddressOf Main.MyFormMain.MenuItemHelpAbout.PerformClick, Sub(form)
                                                                                          Dim about As FormAbout = CType(form, FormAbout)
                                                                                          description = about.ListBoxDescription.Items(0).ToString()
                                                                                          copyright = about.ListBoxCopyright.Items(0).ToString()
                                                                                          form.Close()
                                                                                      End Sub)
        End Using
        Dim version As FileVersionInfo = FileVersionInfo.GetVersionInfo(GetType(FormAbout).Assembly.Location)
        ' The description shows only the major and minor parts of the file version.
        Assert.Equal("Version " & version.FileMajorPart & "." & version.FileMinorPart, description)
        Assert.Equal("Copyright " & Chr(169) & " 2006", copyright)
    End Sub

    <Fact>
    Public Sub BlockDiagramDrawsItsArrows()
        Dim pixels As New List(Of Color)
        Using New Harness
            Harness.OnModal(AddressOf Main.MyFormMain.MenuItemHelpDiagram.PerformClick, Sub(form)
                                                                                            Dim arrow As Line = CType(form, FormDiagram).Line10
                                                                                            ' The arrow is drawn into a bitmap of its own size,
                                                                                            ' and pixels are sampled on its middle row.
                                                                                            Using picture As New Bitmap(arrow.Width, arrow.Height)
                                                                                                arrow.DrawToBitmap(picture, New Rectangle(0, 0, arrow.Width, arrow.Height))
                                                                                                Dim y As Integer = arrow.Height \ 2
                                                                                                ' The line, then the two strokes of the arrowhead at the right end.
                                                                                                pixels.Add(picture.GetPixel(2, y))
                                                                                                pixels.Add(picture.GetPixel(arrow.Width - 5, y + 3))
                                                                                                pixels.Add(picture.GetPixel(arrow.Width - 5, y - 3))
                                                                                                ' Nothing left of the arrowhead off the line.
                                                                                                pixels.Add(picture.GetPixel(2, y + 3))
                                                                                            End Using
                                                                                            form.Close()
                                                                                        End Sub)
        End Using
        ' The line and both strokes of the arrowhead are black; the point below the line at its
        ' left end is not.
        Assert.Equal({True, True, True, False}, pixels.Select(Function(pixel) pixel.ToArgb() = Color.Black.ToArgb()))
    End Sub

    <Fact>
    Public Sub ViewMenuTogglesOnTopAndTheExclusiveIndicators()
        Using New Harness
            With Main.MyFormMain
                ' After one click the window is no longer on top.
                .MenuItemViewOnTop.PerformClick()
                Assert.False(.TopMost)
                ' The two indicator items exclude each other: checking one unchecks the other.
                .MenuItemViewIndicateAPB.PerformClick()
                .MenuItemViewIndicateBearing.PerformClick()
                Assert.False(.MenuItemViewIndicateAPB.Checked)
                Assert.True(.MenuItemViewIndicateBearing.Checked)
                .MenuItemViewIndicateAPB.PerformClick()
                Assert.True(.MenuItemViewIndicateAPB.Checked)
                Assert.False(.MenuItemViewIndicateBearing.Checked)
            End With
        End Using
    End Sub

End Class
