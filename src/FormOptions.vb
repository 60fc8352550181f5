' Copies settings between this dialog's controls and public fields of the main form, which it
' reaches through PilotAid.Main.MyFormMain. Each ...Set routine fills one tab's controls from
' those fields, and each ...Get routine writes them back; WindowSet and WindowGet run the full set
' on first load, Apply, OK and Defaults. Apply and OK first check that every converted text box
' holds a number, and a changed port or rate restarts the offset link once all fields are written.
' Closing only hides the form, so the single instance keeps its state and is reopened through Show
' with a tab caption. InputData and OutputData append traffic lines to two rolling list boxes.
Option Strict On
Public Class FormOptions

    ''' <summary>
    ''' Appends Message to the input list, dropping the oldest entry first once the count is past
    ''' 100, so after the first 101 lines the list stays at 101; setting TopIndex keeps the new line
    ''' scrolled into view.
    ''' </summary>
    Public Sub InputData(ByRef Message As String, ByRef Highlight As Boolean)
        Dim Index As Integer

        With Me.ListBoxInputData

            ' remove oldest
            If .Items.Count > 100 Then
                .Items.RemoveAt(0)
            End If

            ' Add miscellaneous to the listbox.
            Index = .Items.Add(Message)

            ' highlight line (unselect current)
            If Highlight Then
                .SelectedIndex = Index
            End If

            ' set position to latest message.
            .TopIndex = Index

        End With

    End Sub

    ''' <summary>
    ''' Same rolling log as InputData, but for the output list box; the two lists share no state.
    ''' </summary>
    Public Sub OutputData(ByRef Message As String, ByRef Highlight As Boolean)
        Dim Index As Integer

        With Me.ListBoxOutputData

            ' remove oldest
            If .Items.Count > 100 Then
                .Items.RemoveAt(0)
            End If

            ' Add miscellaneous to the listbox.
            Index = .Items.Add(Message)

            ' highlight line (unselect current)
            If Highlight Then
                .SelectedIndex = Index
            End If

            ' set position to latest message.
            .TopIndex = Index

        End With

    End Sub

    ''' <summary>
    ''' Because the close is cancelled and the form is hidden, the instance and its control values
    ''' survive, and VisibleChanged still fires.
    ''' </summary>
    Private Sub frmOptions_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        ' Cancel unload (needed this so form is not destroyed)
        e.Cancel = True
        Me.Hide()

    End Sub

    ''' <summary>
    ''' Cancel hides without calling WindowGet, so edits stay in the controls but never reach the
    ''' main form.
    ''' </summary>
    Private Sub ButtonCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Me.Hide()
    End Sub

    ''' <summary>
    ''' SelectedIndex must lie between -1 and the combo's item count minus one, or the assignment
    ''' throws, so m_OffsetBearingSource has to fit the combo's list.
    ''' </summary>
    Private Sub ManualSet()
        With PilotAid.Main.MyFormMain

            ' APB OFFSET
            Me.TextBoxManualBearingRange.Text = CStr(.m_OffsetBearingRangeLimit)
            Me.TextBoxManualBearingRate.Text = CStr(.m_OffsetBearingRateLimit)
            Me.ComboBoxManualBearingSource.SelectedIndex = .m_OffsetBearingSource
            Me.TextBoxManualXteAlarm.Text = CStr(.m_OffsetXteAlarmLimit)

        End With

    End Sub

    ''' <summary>
    ''' Besides copying the track fields, derives two display-only gains. Example: bandwidth 30 over
    ''' interval 3 gives 10, and damping 0.5 makes the divisor 4*0.25+1 = 2. That yields k1 = 0.4/2
    ''' = 0.2 and k2 = 0.4-0.2 = 0.2; in general k2 = k1*4*Damping^2.
    ''' </summary>
    Private Sub TrackSet()
        With PilotAid.Main.MyFormMain
            Dim Bandwidth As Double
            Dim Damping As Double
            Dim k1 As Double
            Dim k2 As Double
            Dim FF As Double

            Me.TextBoxTrackBandwidth.Text = CStr(.m_TrackBandwidth)
            Me.ComboBoxTrackBearingSource.SelectedIndex = .m_TrackBearingSource
            Me.TextBoxTrackBoatSpeed.Text = CStr(.m_TrackBoatSpeed)
            Me.TextBoxTrackDamping.Text = CStr(.m_TrackDamping)
            Me.TextBoxTrackXteLimit.Text = CStr(.m_TrackXteRangeLimit)
            ' The interval box on this tab only displays m_InputApbInterval; TrackGet never reads
            ' it, and the value is edited on the input tab.
            Me.TextBoxTrackInterval.Text = CStr(.m_InputApbInterval)

            ' compute quantities for quick information.
            Bandwidth = .m_TrackBandwidth / .m_InputApbInterval
            Damping = .m_TrackDamping
            k1 = 4 / Bandwidth / (4 * Damping ^ 2 + 1)
            k2 = 4 / Bandwidth - k1
            ' Sideways drift in nautical miles per interval for a 1 degree heading error:
            ' Math.PI / 180 converts 1 degree to radians, and knots times seconds/3600 gives miles.
            ' With the defaults (7 kts, 3 s): 7 * 0.017452 * 3 / 3600 = 0.0001018.
            FF = .m_TrackBoatSpeed * Math.Sin(Math.PI / 180) * .m_InputApbInterval / 3600 ' deplacement per interval

            ' NOTES:
            '       k2/FF   -> XTE Correction Gain                      (APB Gain)
            '       1/k1    -> Offset Bearing Correction Gain           (APB Bearing)

            ' show gains.
            Me.LabelTrackGainOffset.Text = Format(k1, "0.000")
            ' k2 grows with the interval exactly as FF does, so the interval cancels in this
            ' ratio; only bandwidth, damping and boat speed change the shown XTE gain, and a
            ' faster boat lowers it.
            Me.LabelTrackGainXte.Text = Format(k2 / FF, "0.0")

        End With
    End Sub

    Private Sub ManualGet()
        With PilotAid.Main.MyFormMain

            ' CONVERT
            .m_OffsetBearingRangeLimit = CDbl(Me.TextBoxManualBearingRange.Text)
            .m_OffsetBearingRateLimit = CDbl(Me.TextBoxManualBearingRate.Text)
            ' SelectedIndex is -1 when nothing is chosen, and that value is stored as it is.
            .m_OffsetBearingSource = Me.ComboBoxManualBearingSource.SelectedIndex
            .m_OffsetXteAlarmLimit = CDbl(Me.TextBoxManualXteAlarm.Text)

        End With
    End Sub

    Private Sub TrackGet()
        With PilotAid.Main.MyFormMain

            ' CONVERT
            .m_TrackBandwidth = CDbl(Me.TextBoxTrackBandwidth.Text)
            .m_TrackBearingSource = Me.ComboBoxTrackBearingSource.SelectedIndex
            .m_TrackBoatSpeed = CDbl(Me.TextBoxTrackBoatSpeed.Text)
            .m_TrackDamping = CDbl(Me.TextBoxTrackDamping.Text)
            .m_TrackXteRangeLimit = CDbl(Me.TextBoxTrackXteLimit.Text)

        End With
    End Sub

    ''' <summary>
    ''' restartRequired is only ever set True here, never cleared, so WindowGet can pass one flag
    ''' through InputGet and OutputGet and learn whether either changed a port or rate. The interval
    ''' settings never ask for a restart.
    ''' </summary>
    Private Sub InputGet(ByRef restartRequired As Boolean)
        With PilotAid.Main.MyFormMain

            ' convert
            .m_InputApbInterval = CInt(Me.TextBoxInputApbInterval.Text)
            .m_InputApbIntervalAutomatic = Me.CheckBoxInputApbInterval.Checked

            ' communcation
            If Not (.m_InputCommPort = Me.ComboBoxInputPort.Text) Then
                .m_InputCommPort = Me.ComboBoxInputPort.Text
                restartRequired = True
            End If
            If Not (.m_InputCommRate = Me.ComboBoxInputRate.Text) Then
                .m_InputCommRate = Me.ComboBoxInputRate.Text
                restartRequired = True
            End If

        End With
    End Sub

    ''' <summary>
    ''' Same change tracking as InputGet, applied to the output port and rate; the waypoint flags
    ''' never ask for a restart.
    ''' </summary>
    Private Sub OutputGet(ByRef restartRequired As Boolean)
        With PilotAid.Main.MyFormMain

            ' communcation
            If Not (.m_OutputCommPort = Me.ComboBoxOutputPort.Text) Then
                .m_OutputCommPort = Me.ComboBoxOutputPort.Text
                restartRequired = True
            End If
            If Not (.m_OutputCommRate = Me.ComboBoxOutputRate.Text) Then
                .m_OutputCommRate = Me.ComboBoxOutputRate.Text
                restartRequired = True
            End If

            ' get settings
            .m_OutputSendWaypointArrival = CheckBoxOutputSendArrival.Checked
            .m_OutputSendWaypointId = CheckBoxOutputSendId.Checked

        End With
    End Sub

    ''' <summary>
    ''' Enabled is set directly as well as through Checked, because assigning Checked its current
    ''' value raises no CheckedChanged.
    ''' </summary>
    Private Sub InputSet()
        With PilotAid.Main.MyFormMain

            ' INPUT
            CheckBoxInputApbInterval.Checked = .m_InputApbIntervalAutomatic
            TextBoxInputApbInterval.Enabled = Not (.m_InputApbIntervalAutomatic)
            TextBoxInputApbInterval.Text = CStr(.m_InputApbInterval)

            'INPUT PORT
            ComboBoxInputPort.Items.Clear()
            For Each PortItem As String In .GetCommPorts()
                ComboBoxInputPort.Items.Add(PortItem)
            Next
            ComboBoxInputPort.Text = .m_InputCommPort

            'INPUT RATE
            ComboBoxInputRate.Items.Clear()
            For Each RateItem As Integer In .GetCommRates()
                ComboBoxInputRate.Items.Add(RateItem)
            Next
            ComboBoxInputRate.Text = .m_InputCommRate

        End With
    End Sub

    Private Sub OutputSet()
        With PilotAid.Main.MyFormMain

            ' OUTPUT PORT
            ComboBoxOutputPort.Items.Clear()
            For Each PortItem As String In .GetCommPorts()
                ComboBoxOutputPort.Items.Add(PortItem)
            Next
            ComboBoxOutputPort.Text = .m_OutputCommPort

            'OUTPUT RATE
            ComboBoxOutputRate.Items.Clear()
            For Each RateItem As Integer In .GetCommRates()
                ComboBoxOutputRate.Items.Add(RateItem)
            Next
            ComboBoxOutputRate.Text = .m_OutputCommRate

            'OUTPUT
            CheckBoxOutputSendArrival.Checked = .m_OutputSendWaypointArrival
            CheckBoxOutputSendId.Checked = .m_OutputSendWaypointId

        End With
    End Sub

    ''' <summary>
    ''' Writes the menu check states and the main form's window properties directly, so TopMost and
    ''' Opacity take effect at once.
    ''' </summary>
    Private Sub MiscGet()
        With PilotAid.Main.MyFormMain

            ' get
            .MenuItemViewIndicateAPB.Checked = CheckBoxMiscIndicateAPB.Checked
            .MenuItemViewIndicateBearing.Checked = CheckBoxMiscIndicateBearing.Checked
            .MenuItemViewOnTop.Checked = CheckBoxMiscOnTop.Checked
            .TopMost = CheckBoxMiscOnTop.Checked
            ' "80%" or "80" both give 0.8.
            .Opacity = CDbl(TextBoxMiscOpacity.Text.Replace("%", "")) / 100

        End With
    End Sub

    Private Sub MiscSet()
        With PilotAid.Main.MyFormMain

            ' set
            CheckBoxMiscIndicateAPB.Checked = .MenuItemViewIndicateAPB.Checked
            CheckBoxMiscIndicateBearing.Checked = .MenuItemViewIndicateBearing.Checked
            CheckBoxMiscOnTop.Checked = .MenuItemViewOnTop.Checked
            ' The "0%" format multiplies by 100, so an opacity of 0.8 shows as 80%, which MiscGet
            ' turns back into 0.8.
            TextBoxMiscOpacity.Text = Format(.Opacity, "0%")

        End With
    End Sub

    Private Sub WindowSet()
        InputSet()
        ManualSet()
        MiscSet()
        OutputSet()
        TrackSet()
    End Sub

    Private Sub WindowGet()
        Dim restartRequired As Boolean

        ' move over
        restartRequired = False
        ' Each section converts its text boxes in turn; Apply and OK come here only once
        ' BoxesNumeric has found a number in each of them.
        InputGet(restartRequired)
        ManualGet()
        MiscGet()
        OutputGet(restartRequired)
        TrackGet()

        ' check if comm changed
        If restartRequired Then
            With PilotAid.Main.MyFormMain
                ' Off starts Manual, so applying a port or rate change always leaves the link
                ' running.
                If .m_OffsetMode = FormMain.OffsetModes.Off Then
                    .OffsetStart(FormMain.OffsetModes.Manual)
                Else
                    ' Mode is captured before OffsetStop so that the same mode can be started
                    ' again with the new port settings.
                    Dim Mode As Integer
                    Mode = .m_OffsetMode
                    .OffsetStop(False)
                    .OffsetStart(Mode)
                End If
            End With
        End If

    End Sub

    ''' <summary>
    ''' Load fires on the first showing only, since closing hides the form; later Show calls display
    ''' whatever the controls last held.
    ''' </summary>
    Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowSet()
    End Sub

    ''' <summary>
    ''' False, after a message naming the text, when a box that WindowGet converts holds no number.
    ''' </summary>
    Private Function BoxesNumeric() As Boolean
        ' The boxes are checked in this order and the first failure ends the loop, so only one
        ' message appears. Percent signs are stripped from every box, not only the opacity box,
        ' and the port and rate combos are not checked.
        For Each Box As TextBox In New TextBox() {TextBoxInputApbInterval, TextBoxManualBearingRange, _
                TextBoxManualBearingRate, TextBoxManualXteAlarm, TextBoxMiscOpacity, TextBoxTrackBandwidth, _
                TextBoxTrackBoatSpeed, TextBoxTrackDamping, TextBoxTrackXteLimit}
            If Not IsNumeric(Box.Text.Replace("%", "")) Then
                MsgBox("""" & Box.Text & """ is not a number.", MsgBoxStyle.Exclamation, "PilotAid - Options")
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' WindowSet after WindowGet redisplays the computed track gains and reformats the opacity from
    ''' the stored values.
    ''' </summary>
    Private Sub ButtonApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonApply.Click
        If Not BoxesNumeric() Then Exit Sub
        WindowGet()
        WindowSet()
    End Sub

    ''' <summary>
    ''' OK applies the values just as Apply does, but hides the form without redisplaying them.
    ''' </summary>
    Private Sub ButtonOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOk.Click
        If Not BoxesNumeric() Then Exit Sub
        WindowGet()
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Stops the offset, hands Initialize the selected tab's caption, then reloads every tab from
    ''' the main form so that whatever Initialize changed appears.
    ''' </summary>
    Private Sub ButtonDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDefaults.Click
        With PilotAid.Main.MyFormMain
            .OffsetStop(False)
            .Initialize(Me.TabControl.SelectedTab.Text)
            WindowSet()
        End With
    End Sub

    ''' <summary>
    ''' Selects the tab whose caption equals TabName exactly and shows the form; when no caption
    ''' matches, the form is not shown at all.
    ''' </summary>
    Public Overloads Sub Show(ByVal TabName As String)
        Dim i As Integer

        For i = 0 To Me.TabControl.TabPages.Count - 1
            If Me.TabControl.TabPages.Item(i).Text = TabName Then
                Me.TabControl.SelectedIndex = i
                Me.Show()
                Exit Sub
            End If
        Next

    End Sub

    ''' <summary>
    ''' Checking either indicate box unchecks the other; the cleared box's handler then sees False
    ''' and does nothing, so the pair cannot loop.
    ''' </summary>
    Private Sub CheckBoxMiscIndicateAPB_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxMiscIndicateAPB.CheckedChanged

        ' Force other parameter off
        If Me.CheckBoxMiscIndicateAPB.Checked Then
            Me.CheckBoxMiscIndicateBearing.Checked = False
        End If

    End Sub

    Private Sub CheckBoxMiscIndicateBearing_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxMiscIndicateBearing.CheckedChanged

        ' Force other parameter off
        If Me.CheckBoxMiscIndicateBearing.Checked Then
            Me.CheckBoxMiscIndicateAPB.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Keeps the interval box disabled while the automatic interval is checked.
    ''' </summary>
    Private Sub CheckBoxInputApbInterval_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxInputApbInterval.CheckedChanged
        Me.TextBoxInputApbInterval.Enabled = Not (Me.CheckBoxInputApbInterval.Checked)
    End Sub

    ''' <summary>
    ''' Informs the main form on every show and hide, including the hide done by the Closing
    ''' handler.
    ''' </summary>
    Private Sub FormOptions_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        With PilotAid.Main.MyFormMain
            .OptionsVisibleChanged(Me.Visible)
        End With
    End Sub

End Class
