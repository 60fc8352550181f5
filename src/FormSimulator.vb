' Runs a closed-loop simulation through the main form's offset processing and plots three traces
' against time: cross-track error, bearing offset and output bearing. Each trace is drawn into its
' own off-screen bitmap, and the bitmap is then copied onto its panel. Process reads the numeric
' boxes and seeds the main form's fields. On each step it calls OffsetProcess, draws one segment
' per trace, optionally waits in real time, and then integrates the cross-track error from the
' output bearing. m_ProcessRunning is shared between the Start button, the closing handler and the
' wait loop, and it lets a real-time run be stopped between waits. Showing the form starts the
' main form's simulation and draws one pass; closing stops it and hides the form rather than
' destroying it.
Partial Public Class FormSimulator
    Private BitmapBearing As Bitmap
    Private BitmapOffset As Bitmap
    Private BitmapXte As Bitmap
    ''' <summary>
    ''' True only while a Process run started by the Start button is active; clearing it makes the
    ''' real-time wait loop leave the run at its next check.
    ''' </summary>
    Private m_ProcessRunning As Boolean = False

    ''' <summary>
    ''' Acts as a toggle. During a run, a click only clears the flag and relabels the button, and
    ''' the running loop ends itself. Otherwise the boxes are validated first, because Process and
    ''' WindowGet convert them with CType, which throws on text that is not a number.
    ''' </summary>
    Private Sub ButtonStart_Click( _
        ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles ButtonStart.Click

        If m_ProcessRunning Then
            m_ProcessRunning = False
            ButtonStart.Text = "Start"
        ElseIf Not BoxesNumeric() Then
            MsgBox("Each box must hold a number.", MsgBoxStyle.Exclamation, "PilotAid - Simulator")
        Else
            m_ProcessRunning = True
            ButtonStart.Text = "Stop"
            ' Pushes the acquired flag, bandwidth and damping into the main form before Process,
            ' so OffsetProcess uses the values on screen.
            WindowGet()
            MyFormMain.WindowResize()
            Process()
            ' Reached whether the run finished all its steps or was stopped early.
            m_ProcessRunning = False
            ButtonStart.Text = "Start"
        End If

    End Sub

    ''' <summary>
    ''' The step count is TotalTime / m_InputApbInterval, rounded by CType. For example, 600 and 4
    ''' give 150 steps, and step i is drawn at x = Width * i / 150, so the last step lands on the
    ''' right edge.
    ''' </summary>
    Private Sub Process()
        ' A box that holds no number leaves the plots as they are.
        If Not BoxesNumeric() Then Exit Sub
        Dim TotalTime As Integer = CType(TextBoxTime.Text, Integer)
        Dim BearingMin As Double = CType(TextBoxBearingMin.Text, Double)
        Dim BearingMax As Double = CType(TextBoxBearingMax.Text, Double)
        Dim OffsetMin As Double = CType(TextBoxOffsetMin.Text, Double)
        Dim OffsetMax As Double = CType(TextBoxOffsetMax.Text, Double)
        Dim XteMin As Double = CType(TextBoxXteMin.Text, Double)
        Dim XteMax As Double = CType(TextBoxXteMax.Text, Double)
        ' The bitmap is reused when its panel keeps its size. After a resize it is disposed and
        ' rebuilt, so plotted pixels match the panel.
        If IsNothing(BitmapBearing) Then
            BitmapBearing = New Bitmap(PanelBearing.Width, PanelBearing.Height)
        Else
            If BitmapBearing.Width <> PanelBearing.Width Or _
                BitmapBearing.Height <> PanelBearing.Height Then
                BitmapBearing.Dispose()
                BitmapBearing = New Bitmap(PanelBearing.Width, PanelBearing.Height)
            End If
        End If
        Dim GraphicsBearing As Graphics = Graphics.FromImage(BitmapBearing)
        ' The gray line marks half the panel height. It shows zero only when min and max are
        ' symmetric. With a height of 101, 101 / 2 = 50.5 rounds to even, giving 50.
        GraphicsBearing.Clear(Me.BackColor)
        Dim X As Integer = PanelBearing.Width
        Dim Y As Integer = PanelBearing.Height / 2
        GraphicsBearing.DrawLine(Pens.Gray, 0, Y, X, Y)
        ' This panel surface is used to show the bitmap during real-time runs and once at the end,
        ' and is disposed after the loop.
        Dim GraphicsBearingPanel As Graphics = PanelBearing.CreateGraphics

        If IsNothing(BitmapOffset) Then
            BitmapOffset = New Bitmap(PanelOffset.Width, PanelOffset.Height)
        Else
            If BitmapOffset.Width <> PanelOffset.Width Or _
                BitmapOffset.Height <> PanelOffset.Height Then
                BitmapOffset.Dispose()
                BitmapOffset = New Bitmap(PanelOffset.Width, PanelOffset.Height)
            End If
        End If
        Dim GraphicsOffset As Graphics = Graphics.FromImage(BitmapOffset)
        GraphicsOffset.Clear(Me.BackColor)
        X = PanelOffset.Width
        Y = PanelOffset.Height / 2
        GraphicsOffset.DrawLine(Pens.Gray, 0, Y, X, Y)
        Dim GraphicsOffsetPanel As Graphics = PanelOffset.CreateGraphics

        If IsNothing(BitmapXte) Then
            BitmapXte = New Bitmap(PanelXte.Width, PanelXte.Height)
        Else
            If BitmapXte.Width <> PanelXte.Width Or _
                BitmapXte.Height <> PanelXte.Height Then
                BitmapXte.Dispose()
                BitmapXte = New Bitmap(PanelXte.Width, PanelXte.Height)
            End If
        End If
        Dim GraphicsXte As Graphics = Graphics.FromImage(BitmapXte)
        GraphicsXte.Clear(Me.BackColor)
        X = PanelXte.Width
        Y = PanelXte.Height / 2
        GraphicsXte.DrawLine(Pens.Gray, 0, Y, X, Y)
        Dim GraphicsXtePanel As Graphics = PanelXte.CreateGraphics

        Dim Gain As Double = CType(TextBoxGain.Text, Double)

        With MyFormMain
            '' Track inputs
            .m_InputBearing = 0
            ' XTE starts from the XTE offset box, with its last value set equal so the first step
            ' has no jump.
            .m_InputXte = CType(TextBoxXteOffset.Text, Double)
            .m_InputXteLast = .m_InputXte
            '' Locations just before computation
            Dim XtePreviousX As Integer = 0
            ' Value-to-pixel mapping used by every trace: y = H - (v - Min) * H / (Max - Min).
            ' With H 200, range -1 to 1 and v 0.5, y = 200 - 1.5 * 100 = 50. Values outside the
            ' range fall off the bitmap.
            Dim XtePreviousY As Integer = CType(BitmapXte.Height - (.m_InputXte - XteMin) _
                    * BitmapXte.Height / (XteMax - XteMin), Integer)

            '' Track offset
            .m_OffsetBearing = CType(TextBoxOffsetOffset.Text, Double)
            .m_OffsetBearingLast = .m_OffsetBearing
            Dim OffsetPreviousX As Integer = 0
            Dim OffsetPreviousY As Integer = CType(BitmapOffset.Height - (.m_OffsetBearingLast - OffsetMin) _
                                * BitmapOffset.Height / (OffsetMax - OffsetMin), Integer)
            '' Track outputs
            .m_OutputBearing = 0
            ' The bearing offset box sets only the first plotted point and the main form's last
            ' output bearing; m_OutputBearing itself starts at 0.
            .m_OutputBearingLast = CType(TextBoxBearingOffset.Text, Double)
            Dim BearingPreviousX As Integer = 0
            Dim BearingPreviousY As Integer = CType(BitmapBearing.Height - (.m_OutputBearingLast - BearingMin) _
                        * BitmapBearing.Height / (BearingMax - BearingMin), Integer)
            Dim i As Integer

            For i = 1 To CType(TotalTime / .m_InputApbInterval, Integer)
                '' update inputs
                .LabelInputBearing.Text = .FormatBearing(.m_InputBearing)
                .LabelInputXTE.Text = .FormatXTE(.m_InputXte)
                ' Set on every step, right before OffsetProcess reads the main form's input
                ' fields.
                .m_InputProcessed = True
                '' Process offset
                .OffsetProcess()
                '' update Outputs
                .LabelOutputBearing.Text = .FormatBearing(.m_OutputBearing)
                .LabelOutputXTE.Text = .FormatXTE(.m_OutputXte)
                '' Draw graphics
                '' Adjust sign for display
                Dim OutputBearing As Double = .m_OutputBearing
                ' Bearings above 180 are plotted as negative. For example, 350 becomes -10, so
                ' turns to either side sit on opposite sides of zero.
                If OutputBearing > 180 Then
                    OutputBearing -= 360
                End If
                ' Display output bearing
                X = CType(BitmapBearing.Width * i / (TotalTime / .m_InputApbInterval), Integer)
                Y = CType(BitmapBearing.Height - (OutputBearing - BearingMin) _
                        * BitmapBearing.Height / (BearingMax - BearingMin), Integer)
                ' Red segments mark steps where the main form reports the output bearing as
                ' limited. The offset and XTE traces below use their own limited flags the same
                ' way.
                If .m_OutputBearingLimited Then
                    GraphicsBearing.DrawLine(Pens.Red, _
                        BearingPreviousX, BearingPreviousY, X, Y)
                Else
                    GraphicsBearing.DrawLine(Pens.Black, _
                        BearingPreviousX, BearingPreviousY, X, Y)
                End If
                BearingPreviousX = X
                BearingPreviousY = Y

                ' Display offset
                X = CType(BitmapOffset.Width * i / (TotalTime / .m_InputApbInterval), Integer)
                Y = CType(BitmapOffset.Height - (.m_OffsetBearing - OffsetMin) _
                        * BitmapOffset.Height / (OffsetMax - OffsetMin), Integer)
                If .m_OffsetBearingLimited Then
                    GraphicsOffset.DrawLine(Pens.Red, _
                        OffsetPreviousX, OffsetPreviousY, X, Y)
                Else
                    GraphicsOffset.DrawLine(Pens.Black, _
                        OffsetPreviousX, OffsetPreviousY, X, Y)
                End If
                OffsetPreviousX = X
                OffsetPreviousY = Y

                ' Display XTE
                X = CType(BitmapXte.Width * i / (TotalTime / .m_InputApbInterval), Integer)
                ' The plotted XTE is the value fed into this step, before the integration at the
                ' bottom of the loop moves it.
                Y = CType(BitmapXte.Height - (.m_InputXte - XteMin) _
                        * BitmapXte.Height / (XteMax - XteMin), Integer)
                If .m_TrackXteLimited Then
                    GraphicsXte.DrawLine(Pens.Red, _
                        XtePreviousX, XtePreviousY, X, Y)
                Else
                    GraphicsXte.DrawLine(Pens.Black, _
                        XtePreviousX, XtePreviousY, X, Y)
                End If
                XtePreviousX = X
                XtePreviousY = Y

                ' In real time, each step shows the bitmaps and then waits m_InputApbInterval
                ' times 4 × 250 ms, one second per interval unit, ticking the main form each
                ' quarter second. The flag is checked after each second and again after the wait,
                ' so Stop or closing ends the run within about a second. Without real time, the
                ' panels are only updated after the loop.
                If CheckBoxRealTime.Checked Then
                    GraphicsBearingPanel.DrawImage(BitmapBearing, 0, 0)
                    GraphicsOffsetPanel.DrawImage(BitmapOffset, 0, 0)
                    GraphicsXtePanel.DrawImage(BitmapXte, 0, 0)
                    Dim TimeStep As Integer
                    For TimeStep = 1 To .m_InputApbInterval
                        Dim Yield As Integer
                        For Yield = 1 To 4
                            .IndicateTick()
                            SystemLib.Wait(250)
                        Next
                        If Not m_ProcessRunning Then
                            Exit For
                        End If
                    Next
                    If Not m_ProcessRunning Then
                        Exit For
                    End If
                End If

                '' Track inputs
                .m_InputXteLast = .m_InputXte
                ' Dead-reckons XTE from the unadjusted output bearing, which gives the same sine
                ' as its signed form. The divide by 3600 treats the speed as per hour over an
                ' interval in seconds. For example, gain 1, speed 6, interval 1 and bearing 30°
                ' add 6 × 0.5 / 3600 ≈ 0.00083.
                .m_InputXte = .m_InputXte + Gain _
                        * .m_TrackBoatSpeed * .m_InputApbInterval * _
                        Math.Sin(.m_OutputBearing * Math.PI / 180) / 3600

            Next

        End With
        ' The final copy makes non-real-time runs and stopped runs show the completed traces. All
        ' six Graphics objects are then released.
        GraphicsBearingPanel.DrawImage(BitmapBearing, 0, 0)
        GraphicsOffsetPanel.DrawImage(BitmapOffset, 0, 0)
        GraphicsXtePanel.DrawImage(BitmapXte, 0, 0)
        GraphicsBearing.Dispose()
        GraphicsOffset.Dispose()
        GraphicsXte.Dispose()
        GraphicsBearingPanel.Dispose()
        GraphicsOffsetPanel.Dispose()
        GraphicsXtePanel.Dispose()
    End Sub

    ''' <summary>
    ''' Shows the time and XTE under the pointer by inverting the plot mapping: time = TotalTime * x
    ''' / W and value = (H - y) * (Max - Min) / H + Min. With H 200, y 50 and range -1 to 1, this
    ''' gives 150 * 2 / 200 - 1 = 0.5.
    ''' </summary>
    Private Sub PanelXte_MouseMove( _
            ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
            Handles PanelXte.MouseMove
        ' Static locals keep this handler's last pointer position between events, so a repeat at
        ' the same point skips resetting the tooltip. Both start at 0, so a first move to (0,0) is
        ' ignored.
        Static LastX As Integer '' X coordinate
        Static LastY As Integer '' Y coordinate
        '' Window "Mouse Over" operation
        If (e.X = LastX And e.Y = LastY) OrElse Not BoxesNumeric() Then Exit Sub
        Dim Time As Double = CType(TextBoxTime.Text, Double) * e.X / PanelXte.Width
        Dim Xte As Double = (PanelXte.Height - e.Y) * _
                        (CType(TextBoxXteMax.Text, Double) - _
                        CType(TextBoxXteMin.Text, Double)) / _
                        PanelXte.Height + _
                        CType(TextBoxXteMin.Text, Double)
        ToolTip.SetToolTip(PanelXte, "Time=" + Format(Time, "0") + _
                    ",  Xte=" + Format(Xte, "0.000"))
        LastX = e.X
        LastY = e.Y
    End Sub

    ''' <summary>
    ''' Same inversion as the XTE tooltip, using the bearing range and one decimal place.
    ''' </summary>
    Private Sub PanelBearing_MouseMove( _
            ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
            Handles PanelBearing.MouseMove
        Static LastX As Integer '' X coordinate
        Static LastY As Integer '' Y coordinate
        If (e.X = LastX And e.Y = LastY) OrElse Not BoxesNumeric() Then Exit Sub
        Dim Time As Double = CType(TextBoxTime.Text, Double) * e.X / PanelBearing.Width
        Dim Bearing As Double = (PanelBearing.Height - e.Y) * _
                        (CType(TextBoxBearingMax.Text, Double) - _
                            CType(TextBoxBearingMin.Text, Double)) / _
                            PanelBearing.Height + _
                            CType(TextBoxBearingMin.Text, Double)
        ToolTip.SetToolTip(PanelBearing, "Time=" + Format(Time, "0") + _
                        ",  Bearing=" + Format(Bearing, "0.0"))
        LastX = e.X
        LastY = e.Y

    End Sub

    ''' <summary>
    ''' Stops the main form's simulation and clears the flag so a running loop ends. The close is
    ''' then cancelled and the form hidden, so its bitmaps and box values survive until it is shown
    ''' again.
    ''' </summary>
    Private Sub frmSimulator_Closing( _
        ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) _
        Handles MyBase.Closing
        WindowClosing()
        m_ProcessRunning = False
        e.Cancel = True
        Me.Hide()
    End Sub

    Private Sub frmSimulator_VisibleChanged( _
        ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles Me.VisibleChanged
        WindowVisibleChanged()
    End Sub

    ''' <summary>
    ''' Runs only on becoming visible. WindowSet fills the two track boxes before WindowGet converts
    ''' them, so that conversion gets numbers; this round trip also stores the rounded values, for
    ''' example a bandwidth of 2.34 comes back as 2.3. Process then draws one pass, guarded by its
    ''' own numeric check.
    ''' </summary>
    Private Sub WindowVisibleChanged()
        If Me.Visible Then
            With MyFormMain
                .SimulateStart()
                .TextBoxTrackBandwidthAdjust.Text = "0"
            End With
            WindowSet()
            WindowGet()
            Process()
        End If
    End Sub

    ''' <summary>
    ''' Repaints from the last bitmap. Nothing is drawn until the first Process run has created it.
    ''' </summary>
    Private Sub PanelBearing_Paint( _
        ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) _
        Handles PanelBearing.Paint

        If IsNothing(BitmapBearing) Then Exit Sub

        Dim Graph As Graphics = PanelBearing.CreateGraphics
        Graph.DrawImage(BitmapBearing, 0, 0)
        Graph.Dispose()

    End Sub

    Private Sub PanelXte_Paint( _
        ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) _
        Handles PanelXte.Paint

        If IsNothing(BitmapXte) Then Exit Sub
        Dim Graph As Graphics = PanelXte.CreateGraphics
        Graph.DrawImage(BitmapXte, 0, 0)
        Graph.Dispose()

    End Sub

    ''' <summary>
    ''' Bandwidth is shown with one decimal place. Damping is shown with three decimals and no
    ''' leading zero, so 0.7 appears as ".700".
    ''' </summary>
    Private Sub WindowSet()
        With MyFormMain
            TextBoxTrackBandwidth.Text = _
                    Format(.m_TrackBandwidth, "0.0")
            TextBoxTrackDamping.Text = _
                    Format(.m_TrackDamping, ".000")
        End With
    End Sub

    ''' <summary>
    ''' Converts with CType, so callers must make sure both track boxes hold numbers first.
    ''' </summary>
    Private Sub WindowGet()
        With MyFormMain
            .m_TrackAcquired = CheckBoxAcquired.Checked
            .m_TrackBandwidth = CType(TextBoxTrackBandwidth.Text, Double)
            .m_TrackDamping = CType(TextBoxTrackDamping.Text, Double)
        End With
    End Sub

    ''' <summary>
    ''' True when each box that the runs, the spinners and the tooltips convert holds a number.
    ''' </summary>
    Private Function BoxesNumeric() As Boolean
        ' Any box that Process, a tooltip or a scroll handler converts must be listed here;
        ' otherwise text that is not a number in it would throw instead of being refused. The
        ' check returns False at the first failing box.
        For Each Box As TextBox In New TextBox() {TextBoxTime, TextBoxBearingMin, TextBoxBearingMax, _
                TextBoxOffsetMin, TextBoxOffsetMax, TextBoxXteMin, TextBoxXteMax, TextBoxGain, _
                TextBoxXteOffset, TextBoxOffsetOffset, TextBoxBearingOffset, TextBoxTrackBandwidth, TextBoxTrackDamping}
            If Not IsNumeric(Box.Text) Then Return False
        Next
        Return True
    End Function

    Private Sub WindowClosing()
        With MyFormMain
            .SimulateStop()
        End With
    End Sub

    ''' <summary>
    ''' Only the small arrow steps change the value. The down step multiplies by TrackAdjust(1) and
    ''' the up step by TrackAdjust(-1); other scroll types just reformat the box. The new value
    ''' reaches the main form only at the next WindowGet.
    ''' </summary>
    Private Sub VScrollBarTrackBandwidth_Scroll( _
        ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) _
        Handles VScrollBarTrackBandwidth.Scroll

        If Not BoxesNumeric() Then Exit Sub
        Dim TrackBandwidth As Double = CType(TextBoxTrackBandwidth.Text, Double)
        With MyFormMain
            Select Case e.Type
                Case ScrollEventType.SmallDecrement
                    TrackBandwidth *= .TrackAdjust(1)
                Case ScrollEventType.SmallIncrement
                    TrackBandwidth *= .TrackAdjust(-1)
            End Select
        End With
        TextBoxTrackBandwidth.Text = Format(TrackBandwidth, "0.0")

    End Sub

    ''' <summary>
    ''' Same stepping as the bandwidth spinner, applied to damping and formatted with three
    ''' decimals.
    ''' </summary>
    Private Sub VScrollBarTrackDamping_Scroll( _
        ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) _
        Handles VScrollBarTrackDamping.Scroll

        If Not BoxesNumeric() Then Exit Sub
        Dim TrackDamping As Double = CType(TextBoxTrackDamping.Text, Double)
        With MyFormMain
            Select Case e.Type
                Case ScrollEventType.SmallDecrement
                    TrackDamping *= .TrackAdjust(1)
                Case ScrollEventType.SmallIncrement
                    TrackDamping *= .TrackAdjust(-1)
            End Select
        End With
        TextBoxTrackDamping.Text = Format(TrackDamping, ".000")

    End Sub

    Private Sub frmSimulator_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Me.WindowResize()
    End Sub

    ''' <summary>
    ''' Each panel gets a third of the height below the top of PanelXte, less 4 pixels. With a
    ''' client height of 640 and a top of 40, each panel is 196 pixels high, the offset panel starts
    ''' at 240 and the bearing panel at 440. The width leaves a right margin equal to the left one.
    ''' </summary>
    Private Sub WindowResize()
        '' Share the client height among the three panels, 4 pixels apart
        Dim PanelHeight As Integer = (Me.ClientSize.Height - PanelXte.Top) / 3 - 4
        PanelXte.Height = PanelHeight
        PanelXte.Width = Me.ClientSize.Width - 2 * PanelXte.Left

        PanelOffset.Top = PanelXte.Top + PanelXte.Height + 4
        PanelOffset.Height = PanelXte.Height
        PanelOffset.Width = PanelXte.Width

        PanelBearing.Top = PanelOffset.Top + PanelOffset.Height + 4
        PanelBearing.Height = PanelOffset.Height
        PanelBearing.Width = PanelOffset.Width

    End Sub

    ''' <summary>
    ''' Same inversion as the XTE tooltip, using the offset range.
    ''' </summary>
    Private Sub PanelOffset_MouseMove( _
                ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
                Handles PanelOffset.MouseMove
        Static LastX As Integer '' X coordinate
        Static LastY As Integer '' Y coordinate
        If (e.X = LastX And e.Y = LastY) OrElse Not BoxesNumeric() Then Exit Sub
        Dim Time As Double = CType(TextBoxTime.Text, Double) * e.X / PanelOffset.Width
        Dim Offset As Double = (PanelOffset.Height - e.Y) * _
                        (CType(TextBoxOffsetMax.Text, Double) - _
                        CType(TextBoxOffsetMin.Text, Double)) / _
                        PanelOffset.Height + _
                        CType(TextBoxOffsetMin.Text, Double)
        ToolTip.SetToolTip(PanelOffset, "Time=" + Format(Time, "0") + _
                    ",  Offset=" + Format(Offset, "0.0"))
        LastX = e.X
        LastY = e.Y
    End Sub

    ''' <summary>
    ''' Repaints the offset panel from its bitmap once Process has created one.
    ''' </summary>
    Private Sub PanelOffset_Paint( _
                ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) _
                Handles PanelOffset.Paint
        If IsNothing(BitmapOffset) Then Exit Sub

        Dim Graph As Graphics = PanelOffset.CreateGraphics
        Graph.DrawImage(BitmapOffset, 0, 0)
        Graph.Dispose()

    End Sub

End Class
