'-- PilotAid
'
' Reads autopilot (APB) sentences from the navigation program, applies a manual,
' track or dodge offset to the bearing and sends the adjusted APB sentence to the
' autopilot.  COM10 is the default input port, COM11 the default output port.

Public Class FormMain

    ''' <summary>
    ''' Selects which of the three APB bearings InputGetBearing returns. The value is kept as an
    ''' Integer in m_OffsetBearingSource and m_TrackBearingSource and saved to the profile as a
    ''' number, so reordering the members changes what saved profiles mean.
    ''' </summary>
    Public Enum BearingSources
        WaypointOrigin
        CurrentPosition
        HeadingToSteer
    End Enum
    ''' <summary>
    ''' Delegate shapes passed to Me.Invoke by the comm event handlers. They make InputProcess,
    ''' InputStatus and OutputError run on the form's thread, where they may touch controls.
    ''' </summary>
    Public Delegate Sub CallBoolean(ByVal bool As Boolean)
    Public Delegate Sub CallNothing()
    Public Delegate Sub CallString(ByVal str As String)
    Public Delegate Sub CallStringBoolean(ByVal str As String, ByVal bool As Boolean)
    ''' <summary>
    ''' Held in m_OffsetMode as an Integer. OffsetProcess, WindowResize and the key and toolbar
    ''' handlers branch on it. Off means the ports are closed, and Simulate runs the offset
    ''' calculation without writing output.
    ''' </summary>
    Public Enum OffsetModes
        Off
        Manual
        Track
        Dodge
        Simulate
    End Enum
    ''' <summary>
    ''' Members are positions in ToolBar.Buttons, read through IndexOf in ToolBar_ButtonClick and
    ''' used as indexes elsewhere, so they must follow the designer's button order. Positions 3 and
    ''' 6 have no member.
    ''' </summary>
    Private Enum ToolbarButtons
        Off
        Manual
        Track
        Audio = 4
        Config
        DodgeNeg10 = 7
        DodgeNeg1
        DodgePos1
        DodgePos10
        DodgeReset
        DodgeRest
    End Enum

    ''' <summary>
    ''' Dodge snapshot taken by OffsetStart(Dodge): the input bearing last folded into the offset,
    ''' the offset before dodging, and the mode DodgeReset returns to.
    ''' </summary>
    Private m_DodgeInputBearing As Double
    Private m_DodgeOffsetBearing As Double
    Private m_DodgeOffsetMode As Integer
    ''' <summary>
    ''' Seconds between APB sentences. It scales both the track gain and the per-sentence rate
    ''' limit, and InputProcess measures it while the automatic flag is set.
    ''' </summary>
    Public m_InputApbInterval As Integer
    Public m_InputApbIntervalAutomatic As Boolean
    ''' <summary>
    ''' Time of the last APB, or of the last no-data warning, and whether it came from a real
    ''' sentence. An interval is only measured between two valid sentences.
    ''' </summary>
    Private m_InputApbLastTime As Date
    Private m_InputApbLastValid As Boolean
    ''' <summary>
    ''' Arrival, perpendicular and waypoint fields copied from the last input APB. OutputProcess
    ''' echoes them in the output sentence unless its settings replace them.
    ''' </summary>
    Private m_InputArrivalCircle As String
    Public m_InputBearing As Double
    ''' <summary>
    ''' Bearings from the last APB, one per BearingSources member, picked by InputGetBearing.
    ''' </summary>
    Private m_InputBearingOrigin As Double
    Private m_InputBearingPosition As Double
    Private m_InputBearingToSteer As Double
    ''' <summary>
    ''' Declared WithEvents so NmeaAutopilot, NmeaDebug and NmeaError reach the handlers in the
    ''' InputComm region.
    ''' </summary>
    Private WithEvents m_InputComm As New Nmea183
    Public m_InputCommPort As String
    Public m_InputCommRate As String
    Private m_InputPerpendicularPassed As String
    Public m_InputProcessed As Boolean
    Private m_InputWaypointId As String
    Public m_InputXte As Double
    ''' <summary>
    ''' XTE of the previous sentence, kept so Track mode can see the boat cross the track by a
    ''' change of sign.
    ''' </summary>
    Public m_InputXteLast As Double
    Public m_OffsetBearing As Double
    ''' <summary>
    ''' Offset after the previous OffsetProcess run. Track and Simulate revert to it when the output
    ''' rate limit trips.
    ''' </summary>
    Public m_OffsetBearingLast As Double
    Public m_OffsetBearingLimited As Boolean
    ''' <summary>
    ''' Degrees per second. Multiplied by m_InputApbInterval, it gives the largest output bearing
    ''' change allowed per sentence.
    ''' </summary>
    Public m_OffsetBearingRateLimit As Double
    ''' <summary>
    ''' Largest magnitude in degrees that OffsetBearingLimit lets the offset reach.
    ''' </summary>
    Public m_OffsetBearingRangeLimit As Double
    Public m_OffsetBearingSource As Integer
    Public m_OffsetMode As Integer
    ''' <summary>
    ''' XTE alarm result of the latest OffsetProcess run, which IndicateTickOffset turns into a red
    ''' flash.
    ''' </summary>
    Private m_OffsetXteAlarmed As Boolean
    Public m_OffsetXteAlarmLimit As Double
    Public m_OutputBearing As Double
    ''' <summary>
    ''' Set when the rounded output bearing changes. IndicateTickOutput clears it when it starts a
    ''' flash.
    ''' </summary>
    Private m_OutputBearingChanged As Boolean
    ''' <summary>
    ''' Output bearing from the previous sentence, or -1 after OffsetInitialize to mark that none
    ''' has been computed yet.
    ''' </summary>
    Public m_OutputBearingLast As Double
    Public m_OutputBearingLimited As Boolean
    Private m_OutputBuffer(256) As Byte
    ''' <summary>
    ''' Opened only when the output port name differs from the input port; otherwise output is
    ''' written through m_InputComm.
    ''' </summary>
    Private WithEvents m_OutputComm As New Nmea183
    Public m_OutputCommPort As String
    Public m_OutputCommRate As String
    Public m_OutputProcessed As Boolean
    Public m_OutputSendWaypointArrival As Boolean
    Public m_OutputSendWaypointId As Boolean
    Public m_OutputXte As Double
    Private m_ProfileFilename As String
    ''' <summary>
    ''' False until XTE changes sign or reaches zero in Track mode. It selects both the bearing
    ''' source and the XTE correction limit.
    ''' </summary>
    Public m_TrackAcquired As Boolean
    Public m_TrackBandwidth As Double
    ''' <summary>
    ''' Integer step applied as a power of 1.414 by TrackAdjust. The Fast, Medium and Slow fields
    ''' are preset steps that TextBoxTrackBandwidthAdjust_TextChanged matches against.
    ''' </summary>
    Public m_TrackBandwidthAdjust As Integer
    Public m_TrackBandwidthAdjustFast As Integer
    Public m_TrackBandwidthAdjustMedium As Integer
    Public m_TrackBandwidthAdjustSlow As Integer
    Public m_TrackBearingSource As Integer
    ''' <summary>
    ''' Used as distance per hour; OffsetProcess turns it into distance per sentence interval by
    ''' multiplying by seconds over 3600.
    ''' </summary>
    Public m_TrackBoatSpeed As Double
    ''' <summary>
    ''' Damping factor of the track loop, 0.707 by default, used in the kp and ki split.
    ''' </summary>
    Public m_TrackDamping As Double
    Public m_TrackXteLimited As Boolean
    ''' <summary>
    ''' Largest bearing correction in degrees that the XTE term may add before the track is
    ''' acquired.
    ''' </summary>
    Public m_TrackXteRangeLimit As Double

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub
    ''' <summary>
    ''' Only a start of Manual from Off initializes state and opens the ports; from any other mode,
    ''' Manual just switches the mode. Track and Dodge open no ports, so they rely on ports opened
    ''' by Manual. If either port fails, OffsetStop beeps, closes both ports and leaves the form in
    ''' Off.
    ''' </summary>
    Public Sub OffsetStart(ByVal mode As Integer)
        'Start the offset calculations

        Select Case mode
            Case OffsetModes.Manual
                If m_OffsetMode = OffsetModes.Off Then
                    OffsetInitialize()
                    ' Input opens first; if output then fails, OffsetStop closes the input port
                    ' again.
                    If InputStart() Then
                        If OutputStart() Then
                        Else
                            OffsetStop(True)
                            Exit Sub
                        End If
                    Else
                        OffsetStop(True)
                        Exit Sub
                    End If
                End If

            ' Acquisition restarts each time Track is entered, so OffsetProcess uses the narrower
            ' XTE limit until the next XTE sign change.
            Case OffsetModes.Track
                m_TrackAcquired = False

            ' The snapshot is taken before m_OffsetMode is overwritten below, so m_DodgeOffsetMode
            ' holds the mode that DodgeReset returns to.
            Case OffsetModes.Dodge
                m_DodgeInputBearing = m_InputBearing
                m_DodgeOffsetBearing = m_OffsetBearing
                m_DodgeOffsetMode = m_OffsetMode

        End Select

        'Start the mode

        m_OffsetMode = mode
        ' The layout depends on the new mode, so this must follow the assignment.
        WindowResize()
    End Sub
    ''' <summary>
    ''' Clears labels, flags and offset so a fresh session starts from zero offset with no pending
    ''' flashes.
    ''' </summary>
    Private Sub OffsetInitialize()
        'Initialize the offsets at start

        LabelInputBearing.BackColor = BackColor
        LabelInputBearing.Text = ""
        LabelInputXTE.BackColor = BackColor
        LabelInputXTE.Text = ""
        m_InputProcessed = False

        ' Puts the Track and Config button images back to the ones WindowResize and the Finish
        ' step of IndicateTickOffset treat as normal.
        ToolBar.Buttons(ToolbarButtons.Track).ImageIndex = 2
        ToolBar.Buttons(ToolbarButtons.Config).ImageIndex = 5
        m_OffsetBearing = 0
        m_OffsetBearingLast = 0
        m_OffsetBearingLimited = False
        LabelOffsetBearing.BackColor = BackColor
        LabelOffsetBearing.Text = FormatBearing(m_OffsetBearing)
        m_OffsetXteAlarmed = False
        m_OutputBearingChanged = False
        ' The -1 sentinel tells OffsetProcess to take the first output bearing as its own previous
        ' value, which makes the first change zero.
        m_OutputBearingLast = -1
        m_OutputBearingLimited = False
        m_OutputProcessed = False
        LabelOutputBearing.BackColor = BackColor
        LabelOutputBearing.Text = ""
        LabelOutputXTE.BackColor = BackColor
        LabelOutputXTE.Text = ""
        m_TrackAcquired = False
        m_TrackXteLimited = False
    End Sub
    ''' <summary>
    ''' Called for a user stop, start failures and comm errors; beepEnabled sounds an alert on the
    ''' error paths. The mode is set to Off and the window resized before the ports close.
    ''' </summary>
    Public Sub OffsetStop(ByVal beepEnabled As Boolean)
        'Stops offset calculaations

        If beepEnabled Then Beep()

        m_OffsetMode = OffsetModes.Off
        WindowResize()

        LabelInputBearing.Text = ""
        LabelInputXTE.Text = ""
        LabelOffsetBearing.Text = ""
        LabelOutputBearing.Text = ""
        LabelOutputXTE.Text = ""

        ' InputStop also disables TimerInput, which ends the no-data check and the indicator
        ' flashes.
        InputStop()
        OutputStop()
    End Sub
    ''' <summary>
    ''' Clears the options input list, reopens the input port with the current settings and arms the
    ''' no-data timer. It returns False, with the error shown on the status bar, if any comm call
    ''' throws.
    ''' </summary>
    Private Function InputStart() As Boolean
        'Starts the input listening

        Main.MyFormOptions.ListBoxInputData.Items.Clear()

        Try
            ' Closing an open port first lets a restart pick up changed port or rate settings.
            If m_InputComm.IsOpen Then m_InputComm.NmeaClose(AddressOf Application.DoEvents)
            m_InputComm.NmeaSetAutopilot(True, 0)
            m_InputComm.NmeaSetUnits(Nmea183.NmeaUnitsBearing.Compass)
            m_InputComm.NmeaOpen(m_InputCommPort, m_InputCommRate)
        Catch ex As Exception
            MessageStatus("InputStart Error - " & ex.Message)
            Return False
        End Try

        ' Starting the clock now gives the device until the InputTimerTick timeout before the
        ' no-data warning. Clearing the valid flag keeps the first sentence from being measured as
        ' an interval.
        m_InputApbLastTime = Now
        m_InputApbLastValid = False


        TimerInput.Enabled = True

        Return True
    End Function
    ''' <summary>
    ''' When input and output name the same port, no second port is opened, and OutputProcess writes
    ''' back through m_InputComm.
    ''' </summary>
    Private Function OutputStart() As Boolean
        'Starts the output feeder

        Main.MyFormOptions.ListBoxOutputData.Items.Clear()

        Try
            If m_OutputComm.IsOpen Then m_OutputComm.NmeaClose(AddressOf Application.DoEvents)
            If m_InputCommPort <> m_OutputCommPort Then
                m_OutputComm.NmeaOpen(m_OutputCommPort, m_OutputCommRate)
            End If
        Catch ex As Exception
            MessageStatus("OutputStart Error - " & ex.Message)
            Return False
        End Try

        Return True
    End Function
    Private Sub InputStop()
        'Stops the input listening 

        TimerInput.Enabled = False

        If m_InputComm.IsOpen Then m_InputComm.NmeaClose(AddressOf Application.DoEvents)

    End Sub
    Private Sub OutputStop()
        'Stops the output feed

        If m_OutputComm.IsOpen Then m_OutputComm.NmeaClose(AddressOf Application.DoEvents)
    End Sub
    ''' <summary>
    ''' Panel 0 holds the mode name; panel 1 holds the status text written by MessageStatus.
    ''' </summary>
    Private Sub MessageState(ByVal text As String)
        'Prints the message text to the state field
        StatusBar.Panels(0).Text = text

    End Sub
    ''' <summary>
    ''' Status text is also copied to the log form while that form is shown.
    ''' </summary>
    Public Sub MessageStatus(ByVal text As String)
        'Prints the message text to the status field

        StatusBar.Panels(1).Text = text
        If Main.MyFormLog.Visible Then Main.MyFormLog.Message(text)
    End Sub
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowLoad()
    End Sub
    ''' <summary>
    ''' Defaults are set first so keys missing from the profile keep them. The profile must be read
    ''' before OffsetStart opens ports with the saved names.
    ''' </summary>
    Private Sub WindowLoad()
        'Initializes the window and profile

        Initialize("All")
        ProfileRecall(m_ProfileFilename)
        OffsetStart(OffsetModes.Manual)

    End Sub
    ''' <summary>
    ''' Resets the settings of one section, or of every section with "All". Port names and rates are
    ''' reset only for "All", so resetting a single section keeps the chosen ports. An unknown
    ''' section name changes nothing.
    ''' </summary>
    Public Sub Initialize(ByVal section As String)
        'Initializes the work varaiables.

        If section = "Input" Or section = "All" Then
            If section = "All" Then
                m_InputCommPort = "COM10"
                m_InputCommRate = "4800"
            End If
            m_InputApbInterval = 3
            m_InputApbIntervalAutomatic = True
        End If

        If section = "Manual" Or section = "All" Then
            m_OffsetBearingRateLimit = 3
            m_OffsetBearingRangeLimit = 25
            m_OffsetBearingSource = BearingSources.HeadingToSteer
            m_OffsetMode = OffsetModes.Off
            m_OffsetXteAlarmLimit = 0.02
        End If


        If section = "Output" Or section = "All" Then
            If section = "All" Then
                m_OutputCommPort = "COM11"
                m_OutputCommRate = "4800"
            End If
            m_OutputSendWaypointArrival = False
            m_OutputSendWaypointId = True
        End If

        If section = "Track" Or section = "All" Then
            m_TrackBandwidth = 100
            m_TrackBandwidthAdjust = 0
            m_TrackBandwidthAdjustFast = 2
            m_TrackBandwidthAdjustMedium = 0
            m_TrackBandwidthAdjustSlow = -2
            ' Setting the text box fires TextBoxTrackBandwidthAdjust_TextChanged, which writes
            ' m_TrackBandwidthAdjust again and ticks the matching preset.
            TextBoxTrackBandwidthAdjust.Text = CStr(m_TrackBandwidthAdjust)
            m_TrackBearingSource = BearingSources.WaypointOrigin
            m_TrackBoatSpeed = 7
            m_TrackDamping = 0.707
            m_TrackXteRangeLimit = 10
        End If

        If section = "All" Then
            ' Replaces the last three characters of the executable path with "ini", so
            ' PilotAid.exe keeps its profile as PilotAid.ini beside it.
            m_ProfileFilename = Application.ExecutablePath.Substring(0, Application.ExecutablePath.Length - 3) & "ini"
        End If

    End Sub
    Private Sub MenuItemOptionsInput_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemOptionsInput.Click
        'Displays the Nmea options

        Main.MyFormOptions.Show("Input")
    End Sub
    Private Sub MenuItemOptionsManual_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemOptionsManual.Click
        'Displays the Manual Offset options

        Main.MyFormOptions.Show("Manual")
    End Sub

    Private Sub MenuItemOptionsOutput_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemOptionsOutput.Click
        'Displays the output options
        Main.MyFormOptions.Show("Output")
    End Sub
    Private Sub TimerInput_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerInput.Tick
        'Handles the input time out timer

        InputTimerTick()
    End Sub
    ''' <summary>
    ''' Runs on every TimerInput tick. It warns when no APB has arrived for more than 10 seconds,
    ''' then advances the label flash state machines.
    ''' </summary>
    Private Sub InputTimerTick()
        Dim secondsLate As Integer

        ' CInt rounds the elapsed seconds, so the warning needs roughly 10.5 seconds without a
        ' sentence.
        secondsLate = CInt(Now.Subtract(m_InputApbLastTime).TotalSeconds)

        If secondsLate > 10 Then
            MessageStatus("No Input APB Data")
            ' Restarting the clock repeats the warning about every 10 seconds rather than on every
            ' tick. Clearing the valid flag keeps the gap from being measured as an APB interval.
            m_InputApbLastTime = Now
            m_InputApbLastValid = False
        End If

        IndicateTick()
    End Sub
    Public Sub IndicateTick()
        IndicateTickInput()
        IndicateTickOutput()
        IndicateTickOffset()
    End Sub
    ''' <summary>
    ''' Flash state machine kept in Static locals: -1 waits for a processed APB, 0 colours the
    ''' labels, 1 holds, 2 restores the form colour, and 3 rests one tick before returning to -1. A
    ''' flash therefore spans two ticks, with at least one plain tick between flashes.
    ''' </summary>
    Private Sub IndicateTickInput()
        Static indicator As Integer = -1

        Static inputBearingColor As Color
        Static inputXteUsed As Boolean

        ' m_InputProcessed is only consumed when a flash can start. Sentences that arrive during a
        ' flash, or while the menu item is unchecked, are merged into the next flash.
        If indicator = -1 And MenuItemViewIndicateAPB.Checked Then
            If m_InputProcessed Then
                inputBearingColor = Color.Gray      'Set bearing icon color ...
                indicator = 0                       'Start icon
                inputXteUsed = True                 '...and XTE icon color
                m_InputProcessed = False            'Clear input data has beeen processed flag
            End If
        End If

        Select Case indicator
            Case 0      'Start
                LabelInputBearing.BackColor = inputBearingColor
                If inputXteUsed Then LabelInputXTE.BackColor = inputBearingColor
                indicator += 1
            Case 1      'Pause
                indicator += 1
            Case 2      'Finish
                LabelInputBearing.BackColor = BackColor
                If inputXteUsed Then LabelInputXTE.BackColor = BackColor
                indicator += 1
            Case 3      'Idle
                indicator = -1
        End Select

    End Sub
    ''' <summary>
    ''' Same four-step flash as IndicateTickInput, driven by the offset flags: red with config image
    ''' 6 for an XTE alarm, otherwise yellow with image 7 for an offset or track XTE limit. No new
    ''' flash starts in Dodge mode.
    ''' </summary>
    Private Sub IndicateTickOffset()
        Static indicator As Integer = -1

        Static offsetBearingColor As Color
        Static configButtonImage As Integer

        If indicator = -1 Then
            If m_OffsetMode <> OffsetModes.Dodge Then
                If m_OffsetXteAlarmed Then
                    offsetBearingColor = Color.Red
                    indicator = 0
                    configButtonImage = 6
                    ' The audio alert sounds only in Track and Simulate while the Audio button is
                    ' pushed, once per flash cycle for as long as the alarm lasts.
                    If m_OffsetMode = OffsetModes.Track Or m_OffsetMode = OffsetModes.Simulate Then
                        If ToolBar.Buttons(ToolbarButtons.Audio).Pushed Then
                            Beep()
                        End If
                    End If
                ElseIf m_OffsetBearingLimited Or m_TrackXteLimited Then
                    offsetBearingColor = Color.Yellow
                    indicator = 0
                    configButtonImage = 7
                End If
            End If
        End If

        Select Case indicator
            Case 0      'Start
                LabelOffsetBearing.BackColor = offsetBearingColor
                If m_OffsetMode = OffsetModes.Track Or m_OffsetMode = OffsetModes.Simulate Then
                    ' The Config image is only changed while the panels are hidden, but the Finish
                    ' step restores image 5 in every mode.
                    If ToolBar.Buttons(ToolbarButtons.Config).Pushed = False Then
                        ToolBar.Buttons(ToolbarButtons.Config).ImageIndex = configButtonImage
                    End If
                End If
                indicator += 1
            Case 1      'Pause
                indicator += 1
            Case 2      'Finish
                LabelOffsetBearing.BackColor = BackColor
                ToolBar.Buttons(ToolbarButtons.Config).ImageIndex = 5
                indicator += 1
            Case 3      'Idle
                indicator = -1
        End Select

    End Sub
    ''' <summary>
    ''' Same flash cycle for the output labels. Start triggers are checked in this order: a sent APB
    ''' with "Indicate APB" checked, a rounded bearing change with "Indicate Bearing" checked, then
    ''' the rate limit. The limit flag is not cleared here, so a limited output flashes yellow every
    ''' cycle.
    ''' </summary>
    Private Sub IndicateTickOutput()
        Static indicator As Integer = -1

        Static outputBearingColor As Color
        Static outputXteUsed As Boolean

        If indicator = -1 And MenuItemViewIndicateAPB.Checked Then
            If m_OutputProcessed Then
                outputBearingColor = Color.Gray
                indicator = 0
                outputXteUsed = True
                m_OutputProcessed = False
            End If
        End If
        If indicator = -1 And MenuItemViewIndicateBearing.Checked Then
            If m_OutputBearingChanged Then
                outputBearingColor = Color.Gray
                indicator = 0
                outputXteUsed = True
                m_OutputBearingChanged = False
            End If
        End If
        If indicator = -1 And m_OutputBearingLimited Then
            outputBearingColor = Color.Yellow
            indicator = 0
            outputXteUsed = True
        End If
        Select Case indicator
            Case 0      'Start
                LabelOutputBearing.BackColor = outputBearingColor
                If outputXteUsed Then LabelOutputXTE.BackColor = outputBearingColor
                indicator += 1
            Case 1      'Pause
                indicator += 1
            Case 2      'Finish
                LabelOutputBearing.BackColor = BackColor
                If outputXteUsed Then LabelOutputXTE.BackColor = BackColor
                indicator += 1
            Case 3      'Idle
                indicator = -1
        End Select

    End Sub
    ''' <summary>
    ''' Runs on the form's thread for each APB. It picks the bearing to follow, updates the input
    ''' labels and measures the sentence interval, then hands off to OffsetProcess, which sends the
    ''' output.
    ''' </summary>
    Private Sub InputProcess()
        'Process the inbound NMEA data

        Select Case m_OffsetMode
            Case OffsetModes.Manual, OffsetModes.Dodge
                m_InputBearing = InputGetBearing(m_OffsetBearingSource)
            Case Else
                If m_TrackAcquired Then
                    m_InputBearing = InputGetBearing(m_TrackBearingSource)
                Else
                    m_InputBearing = InputGetBearing(m_OffsetBearingSource)
                End If
        End Select

        LabelInputBearing.Text = FormatBearing(m_InputBearing)
        LabelInputXTE.Text = FormatXTE(m_InputXte)

        ' The rounded seconds between two valid sentences replace m_InputApbInterval when they lie
        ' from 1 to 5. For example, sentences 2 s apart set it to 2, while a 7 s gap is ignored
        ' and the old value kept.
        If m_InputApbIntervalAutomatic Then
            If m_InputApbLastValid Then
                Dim inputApbInterval As Integer = CInt(Now.Subtract(m_InputApbLastTime).TotalSeconds)
                If inputApbInterval >= 1 And inputApbInterval <= 5 Then
                    If inputApbInterval <> m_InputApbInterval Then
                        m_InputApbInterval = inputApbInterval
                        ' The option text boxes are only refreshed while the options form is
                        ' shown.
                        If Main.MyFormOptions.Visible Then
                            Main.MyFormOptions.TextBoxInputApbInterval.Text = CStr(m_InputApbInterval)
                            Main.MyFormOptions.TextBoxTrackInterval.Text = CStr(m_InputApbInterval)
                        End If
                    End If
                End If
            End If
        End If
        ' Stamped after measuring, so the next sentence is measured from this one.
        m_InputApbLastTime = Now
        m_InputApbLastValid = True

        m_InputProcessed = True
        OffsetProcess()
    End Sub
    ''' <summary>
    ''' Source values outside BearingSources, such as a bad profile number, give 0.
    ''' </summary>
    Private Function InputGetBearing(ByVal source As Integer) As Double
        'Gets the appropriate bearing

        Select Case source
            Case BearingSources.WaypointOrigin
                Return m_InputBearingOrigin
            Case BearingSources.CurrentPosition
                Return m_InputBearingPosition
            Case BearingSources.HeadingToSteer
                Return m_InputBearingToSteer
            Case Else
                Return 0
        End Select

    End Function
    ''' <summary>
    ''' Debug text reaches the options window only while that window is visible. Unless "show all"
    ''' is checked, only highlighted messages are shown.
    ''' </summary>
    Private Sub InputStatus(ByVal message As String, ByVal textHighlight As Boolean)
        'Checks high light rule and

        With Main.MyFormOptions
            If .Visible Then
                If .CheckBoxInputShowAll.Checked Then
                    .InputData(message, textHighlight)
                ElseIf textHighlight Then
                    .InputData(message, textHighlight)
                End If
            End If
        End With

    End Sub
    Private Sub OutputStatus(ByVal Message As String, ByVal TextHighlight As Boolean)
        'Outputs the info on the options debug window

        With Main.MyFormOptions
            If .Visible Then
                .OutputData(Message, TextHighlight)
            End If
        End With

    End Sub
    ''' <summary>
    ''' Builds an APB sentence whose three bearing fields all carry the adjusted output bearing. It
    ''' appends a checksum from m_InputComm, logs the sentence and writes it with CR LF. A write
    ''' failure stops all offsets with a beep.
    ''' </summary>
    Private Sub OutputProcess()
        'Perform the output XTE and bearing functions

        Dim bearing As String
        Dim outApb As String
        Dim xte As String
        Dim xteLR As String

        bearing = FormatBearing(m_OutputBearing)
        LabelOutputBearing.Text = bearing
        LabelOutputXTE.Text = FormatXTE(m_OutputXte)


        xte = FormatXTE(Math.Abs(m_OutputXte))
        ' Positive XTE is sent as L, and zero or negative XTE as R, with only the magnitude in the
        ' field. For example, -0.015 becomes "0.015" and "R".
        If m_OutputXte > 0 Then
            xteLR = "L"
        Else
            xteLR = "R"
        End If

        ' With arrival sending off, both arrival fields go out as V, the APB "not arrived" status.
        ' These overwrite the input fields, which the next APB refreshes.
        If m_OutputSendWaypointArrival = False Then
            m_InputArrivalCircle = "V"
            m_InputPerpendicularPassed = "V"
        End If
        ' With waypoint id sending off, the fixed name PILOT replaces the navigation program's
        ' waypoint name.
        If m_OutputSendWaypointId = False Then
            m_InputWaypointId = "PILOT"
        End If

        ' Field order: two status fields, XTE magnitude, steer direction, units N, arrival circle,
        ' perpendicular passed, origin-to-destination bearing, waypoint id, present-position
        ' bearing and heading to steer. Each bearing is marked M.
        outApb = "$ECAPB,A,A," & xte & "," & xteLR & ",N," & _
                 m_InputArrivalCircle & "," & _
                 m_InputPerpendicularPassed & "," & _
                 bearing & ",M," & _
                 m_InputWaypointId & "," & _
                 bearing & ",M," & _
                 bearing & ",M"
        ' The checksum covers the sentence as built so far and follows the "*".
        outApb = outApb & "*" & m_InputComm.NmeaGetChecksum(outApb)

        MessageLog(outApb)
        OutputStatus(outApb, True)
        Try
            ' Same port names mean OutputStart opened nothing, so the sentence goes out through
            ' the input port.
            If m_InputCommPort = m_OutputCommPort Then
                m_InputComm.Write(outApb & vbCrLf)
            Else
                m_OutputComm.Write(outApb & vbCrLf)
            End If
        Catch ex As Exception
            MessageStatus("Output Comm Write Error - " & ex.Message)
            OffsetStop(True)
        End Try

        m_OutputProcessed = True

    End Sub
    ''' <summary>
    ''' Runs for each APB and for each manual or dodge shift. It derives a raw output bearing for
    ''' the mode, wraps it into 0 to 360 and limits its change per sentence. It then updates the
    ''' labels and title and, except in Simulate, sends the APB. The alarm and limit flags it sets
    ''' drive the flash handlers.
    ''' </summary>
    Public Sub OffsetProcess()
        'Perform the offset XTE and bearing functions

        Dim newFormat As String

        Select Case m_OffsetMode
            ' Manual adds the clamped offset to the input bearing and passes the input XTE through
            ' unchanged.
            Case OffsetModes.Manual
                MessageStatus("")
                m_OffsetXteAlarmed = OffsetXteAlarmLimit(m_InputXte)
                m_TrackXteLimited = False
                ' OffsetBearingLimit clamps m_OffsetBearing itself through ByRef; an offset
                ' shifted to 30 becomes 25 with the default limit.
                m_OffsetBearingLimited = OffsetBearingLimit(m_OffsetBearing)
                m_OutputBearing = m_InputBearing + m_OffsetBearing
                m_OutputXte = m_InputXte

            Case OffsetModes.Track, OffsetModes.Simulate
                'See equations in "Optimizing Track Gains" created April 09

                m_OffsetXteAlarmed = OffsetXteAlarmLimit(m_InputXte)


                ' kb shrinks as the bandwidth adjust rises. With the defaults (bandwidth 100,
                ' adjust 0, interval 3), kb = 1 * 100 / 3 = 33.3. Adjust +2 gives 1.414^-2 = 0.5,
                ' so kb = 16.7.
                Dim kb As Double = TrackAdjust(-m_TrackBandwidthAdjust) * m_TrackBandwidth / (m_InputApbInterval)
                Dim kd As Double = m_TrackDamping
                Dim xteCorrectLimit As Double = m_TrackXteRangeLimit

                ' Once acquired, the correction limit is widened to 45 degrees; before that it is
                ' m_TrackXteRangeLimit, 10 by default.
                If m_TrackAcquired Then
                    'Piggish range to provide better acquisition
                    xteCorrectLimit = 45
                Else
                    xteCorrectLimit = m_TrackXteRangeLimit
                    ' The track counts as acquired when XTE changes sign or reaches zero between
                    ' sentences: last 0.010 and now -0.002 give a negative product. WindowResize
                    ' then shows Track instead of Acquire.
                    If (m_InputXte * m_InputXteLast) <= 0 Then
                        m_TrackAcquired = True
                        WindowResize()
                    End If
                End If

                ' With kd 0.707, 4*kd^2 + 1 is about 3.0, so kp is about a third of 4/kb and ki
                ' about two thirds. For kb 33.3, 4/kb = 0.12, kp = 0.040 and ki = 0.080.
                Dim kp As Double = (4 / kb) / ((4 * kd ^ 2) + 1)
                Dim ki As Double = (4 / kb) - kp

                'B ... bearing correction
                'Xte ... current XTE
                'Xbp ... boat speed in nm per check period

                ' KI =    (4/KB) - KP

                Dim xbp As Double = (m_TrackBoatSpeed * Math.Sin(Math.PI / 180) * m_InputApbInterval / 3600)
                ' xbp is the sideways distance covered per sentence for each degree of heading:
                ' speed * sin(1°) * interval / 3600. For speed 7 and 3 s that is about 0.000102,
                ' so XTE 0.01 gives b = -(0.01 / 0.000102) * 0.08, about -7.9 degrees.
                Dim b As Double = -(m_InputXte / xbp) * ki


                ' Past the limit, b is clamped and the offset is not integrated. A large XTE then
                ' steers with the capped correction while the stored offset stays where it was.
                If Math.Abs(b) > xteCorrectLimit Then
                    m_TrackXteLimited = True
                    MessageStatus("Xte Correction Limit, " & Format(xteCorrectLimit, "0.0"))
                    If b > 0 Then
                        b = xteCorrectLimit
                    Else
                        b = -xteCorrectLimit
                    End If

                Else
                    m_TrackXteLimited = False
                    ' Within the limit, the offset accumulates kp * b as an integral term: b of
                    ' -7.86 with kp 0.040 moves it by about -0.31 degrees per sentence. The result
                    ' is then clamped to the range limit.
                    m_OffsetBearing = m_OffsetBearing + kp * b
                    m_OffsetBearingLimited = OffsetBearingLimit(m_OffsetBearing)
                End If

                ' The output adds both the accumulated offset and the immediate correction. XTE is
                ' sent as 0 because it is already folded into the bearing.
                m_OutputBearing = m_InputBearing + m_OffsetBearing + b
                m_OutputXte = 0

                If (m_TrackXteLimited = False) And (m_OffsetBearingLimited = False) Then
                    MessageStatus("Xte= " & Format(b, "0.00") & _
                    ", Offset=" & Format(m_OffsetBearing, "0.00"))
                End If

            Case OffsetModes.Dodge
                MessageStatus("")
                ' Dodge holds the output heading fixed by subtracting any input bearing change
                ' from the offset. Input 90 with offset 5 gives 95; if the input becomes 100, the
                ' offset drops to -5 and the output stays 95.
                If m_InputBearing <> m_DodgeInputBearing Then
                    m_OffsetBearing = m_OffsetBearing - (m_InputBearing - m_DodgeInputBearing)
                    m_DodgeInputBearing = m_InputBearing
                End If
                m_OutputBearing = m_DodgeInputBearing + m_OffsetBearing
                m_OutputXte = 0

        End Select

        ' A single wrap into 0 to 360: 365 becomes 5 and -3 becomes 357.
        If m_OutputBearing >= 360 Then
            m_OutputBearing -= 360
        ElseIf m_OutputBearing < 0 Then
            m_OutputBearing += 360
        End If
        ' After OffsetInitialize, the -1 sentinel makes the first change zero.
        If m_OutputBearingLast = -1 Then m_OutputBearingLast = m_OutputBearing
        ' The difference is folded into -180 to 180 so that crossing north counts as a small turn:
        ' last 355 and now 5 give -350, corrected to +10.
        Dim outputBearingChange As Double = m_OutputBearing - m_OutputBearingLast
        If outputBearingChange > 180 Then
            outputBearingChange -= 360
        ElseIf outputBearingChange < -180 Then
            outputBearingChange += 360
        End If

        'compensate ouput bearing for the limit
        Dim limitAdjust As Double = m_OffsetBearingRateLimit * m_InputApbInterval
        ' The allowed change per sentence is rate limit times interval, 3 * 3 = 9 degrees by
        ' default. The +10 turn above therefore becomes 355 + 9 = 364, wrapped to 4.
        If Math.Abs(outputBearingChange) > limitAdjust Then
            MessageStatus("Bearing Change Limit, " & Format(m_OffsetBearingRateLimit, "0.0"))
            m_OutputBearingLimited = True
            If outputBearingChange > 0 Then
                m_OutputBearing = m_OutputBearingLast + limitAdjust
            Else
                m_OutputBearing = m_OutputBearingLast - limitAdjust
            End If
            If m_OutputBearing >= 360 Then
                m_OutputBearing -= 360
            ElseIf m_OutputBearing < 0 Then
                m_OutputBearing += 360
            End If

            ' In Track and Simulate the offset is rolled back to its previous value, so the
            ' integral does not keep growing while the output is held back.
            Select Case m_OffsetMode
                Case OffsetModes.Track, OffsetModes.Simulate
                    m_OffsetBearing = m_OffsetBearingLast
            End Select

        Else
            m_OutputBearingLimited = False
        End If
        ' Comparing rounded values flags only changes visible in whole degrees; 10.4 to 10.6 still
        ' counts because they round to 10 and 11.
        If CInt(m_OutputBearing) <> CInt(m_OutputBearingLast) Then
            m_OutputBearingChanged = True
        End If

        ' Both "last" values are stored only after limiting, so the next sentence is measured from
        ' what was actually produced.
        m_OffsetBearingLast = m_OffsetBearing

        LabelOffsetBearing.Text = FormatBearing(m_OffsetBearing)

        m_OutputBearingLast = m_OutputBearing

        ' The title shows the output bearing as three digits, so 4.6 reads "Brg 005". The offset
        ' or dodge text is only added while the Config panels are hidden.
        newFormat = "PilotAid - Brg " & Format(m_OutputBearing, "000")
        If ToolBar.Buttons(ToolbarButtons.Config).Pushed = False Then

            Select Case m_OffsetMode
                Case OffsetModes.Track, OffsetModes.Simulate
                    newFormat = newFormat & " - Offset " & FormatBearing(m_OffsetBearing)
                Case OffsetModes.Dodge
                    newFormat = newFormat & " - Dodge " & DodgeShiftGetText()
            End Select

        End If

        Me.Text = newFormat


        ' Simulate computes and displays but does not write to a port.
        If m_OffsetMode <> OffsetModes.Simulate Then OutputProcess()


        If Main.MyFormLog.Visible Then Main.MyFormLog.Message("Brg=" & FormatBearing(m_InputBearing) & _
                                                ", Xte=" & FormatXTE(m_InputXte) & _
                                                ", Offset=" & FormatBearing(m_OffsetBearing) & _
                                                ", Brg=" & FormatBearing(m_OutputBearing))
    End Sub
    ''' <summary>
    ''' Clamps the passed offset in place to plus or minus m_OffsetBearingRangeLimit, and reports on
    ''' the status bar when it had to.
    ''' </summary>
    Private Function OffsetBearingLimit(ByRef bearing As Double) As Boolean
        'Check to see if the offset value is greater than range limit

        Dim limited As Boolean = False

        If bearing > m_OffsetBearingRangeLimit Then
            limited = True
            bearing = m_OffsetBearingRangeLimit
        ElseIf bearing < -m_OffsetBearingRangeLimit Then
            limited = True
            bearing = -m_OffsetBearingRangeLimit
        End If

        If limited Then
            MessageStatus("Offset Bearing Limit, " & Format(m_OffsetBearingRangeLimit, "0.0"))
        End If

        Return limited

    End Function

    ''' <summary>
    ''' True when the XTE magnitude exceeds the alarm limit. With the default 0.02, -0.025 alarms
    ''' and 0.02 does not.
    ''' </summary>
    Private Function OffsetXteAlarmLimit(ByVal xte As Double) As Boolean
        'Check to see if the xte value is greater than the alarm value

        Dim alarmed As Boolean = False

        If xte > m_OffsetXteAlarmLimit Then
            alarmed = True
        ElseIf xte < -m_OffsetXteAlarmLimit Then
            alarmed = True
        End If

        If alarmed Then
            MessageStatus("Xte Alarm Limit, " & Format(m_OffsetXteAlarmLimit, "0.000"))
        End If
        Return alarmed
    End Function

    Private Sub ButtonOffsetLeft_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonOffsetLeft.Click
        'Decreases the bearing offset

        OffsetShift(-1)
    End Sub
    ''' <summary>
    ''' Enters Dodge first if needed, so the snapshot in OffsetStart is taken before the shift is
    ''' applied. The group box then shows the shift relative to that snapshot.
    ''' </summary>
    Private Sub DodgeShift(ByVal direction As Integer)
        'Shift the Dodge mode

        If m_OffsetMode <> OffsetModes.Dodge Then OffsetStart(OffsetModes.Dodge)
        OffsetShift(direction)
        GroupBoxDodge.Text = "Dodge Offset " & DodgeShiftGetText()
    End Sub
    ''' <summary>
    ''' Returns the difference between the current offset and the pre-dodge offset: 15 against 5
    ''' gives "+10", a negative difference keeps its minus sign, and zero is padded to "  0".
    ''' </summary>
    Private Function DodgeShiftGetText() As String
        'Return the text fo a Dodge shift

        Dim scratch As Double
        Dim text As String

        scratch = m_OffsetBearing - m_DodgeOffsetBearing

        If scratch > 0 Then
            text = Format(scratch, "+0")
        ElseIf scratch < 0 Then
            text = Format(scratch, "0")
        Else
            text = "  0"
        End If

        Return text

    End Function
    ''' <summary>
    ''' Adds whole degrees to the offset and recomputes at once, so output is sent without waiting
    ''' for the next APB.
    ''' </summary>
    Private Sub OffsetShift(ByVal direction As Integer)
        'Shift the offset

        m_OffsetBearing += direction
        OffsetProcess()

    End Sub
    Private Sub ButtonOffsetRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonOffsetRight.Click
        'Increase the bearing offset

        OffsetShift(1)
    End Sub
    ''' <summary>
    ''' Restores the pre-dodge offset and its "last" copy, then returns to the saved mode. Returning
    ''' to Track restarts acquisition; returning to Manual reopens no ports because the mode is no
    ''' longer Off.
    ''' </summary>
    Private Sub DodgeReset()
        'Resets the offset to the value before the t offset

        m_OffsetBearing = m_DodgeOffsetBearing
        m_OffsetBearingLast = m_DodgeOffsetBearing
        OffsetStart(m_DodgeOffsetMode)
        OffsetProcess()
    End Sub
    Public Function FormatBearing(ByVal bearing As Double) As String
        'Formats a bearing for output

        Return Format(bearing, "0.0")
    End Function
    ''' <summary>
    ''' Three decimals, matching the XTE field written into the output sentence.
    ''' </summary>
    Public Function FormatXTE(ByVal xte As Double) As String
        'Formats and XTE value for output

        Return Format(xte, "0.000")
    End Function
    ''' <summary>
    ''' Setting e.Cancel keeps the form open when WindowClose declines.
    ''' </summary>
    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        e.Cancel = Not WindowClose()
    End Sub
    ''' <summary>
    ''' In Track or Dodge the user must confirm, and "No" keeps the program running. Otherwise the
    ''' ports are closed without a beep and the settings saved to the profile.
    ''' </summary>
    Private Function WindowClose() As Boolean
        'Validate stop tracking

        Select Case m_OffsetMode
            Case OffsetModes.Track, OffsetModes.Dodge
                If MsgBox("PilotAid is current tracking offset." & vbCr & vbCr & _
                 "Do you wish to stop tracking?", MsgBoxStyle.YesNo Or MsgBoxStyle.Information, "PilotAid - Closing") = MsgBoxResult.No _
                Then Return False

        End Select
        OffsetStop(False)
        ProfileSave(m_ProfileFilename)

        Return True

    End Function
    ''' <summary>
    ''' 1.414 is about the square root of 2, so every two steps roughly double or halve the result:
    ''' 2 gives about 2.0, -2 about 0.5, and 0 gives 1.
    ''' </summary>
    Public Function TrackAdjust(ByVal value As Integer) As Double
        'Return the multipler based on the adjust value


        Return Math.Pow(1.414, value)


    End Function
    ''' <summary>
    ''' Arranges the controls and sizes the window for the current mode. Each size adds the content
    ''' size to the frame overhead (Height minus ClientSize.Height), so the client area fits the
    ''' stacked group boxes.
    ''' </summary>
    Public Sub WindowResize()
        'Resize window for mode 

        Dim scratch As Integer
        Dim buttonRectangle As Rectangle

        Select Case m_OffsetMode
            Case OffsetModes.Off
                'Size for no manual or dodge
                'Show toolbar and configure
                'Hide track and dodge
                WindowSetForm(True)

                'Reset toolbar off
                ToolBar.Buttons(ToolbarButtons.Off).Pushed = True
                ToolBar.Buttons(ToolbarButtons.Manual).Pushed = False
                ToolBar.Buttons(ToolbarButtons.Track).Pushed = False
                ToolBar.Buttons(ToolbarButtons.Track).Enabled = False
                ToolBar.Buttons(ToolbarButtons.Audio).Enabled = False
                ToolBar.Buttons(ToolbarButtons.Config).Enabled = False

                'Set text fields
                Me.Text = "PilotAid"
                MessageState("Off")


                'Gather bands within client area
                GroupBoxData.Visible = True
                ' In Off the manual panel is shown but disabled, so its offset buttons cannot act
                ' before a start.
                GroupBoxManual.Enabled = False
                GroupBoxManual.Visible = True
                GroupBoxDodge.Visible = False
                ButtonDodgeReset.Visible = False
                GroupBoxTrack.Visible = False

                'Stack bands 
                GroupBoxManual.Left = GroupBoxData.Left
                GroupBoxManual.Top = GroupBoxData.Top + GroupBoxData.Height + 4

                'Set control heights
                scratch = GroupBoxManual.Top + GroupBoxManual.Height + 4
                StatusBar.Visible = True
                ' Example: a frame overhead of 40, content of 200 and a status bar of 22 give a
                ' window Height of 262.
                Me.Height = Me.Height - Me.ClientSize.Height + StatusBar.Height + scratch

                'Set control widths
                scratch = GroupBoxData.Width + (GroupBoxData.Left * 2)
                Dim statusBarWidth As Integer
                Dim statusBarPanel2Size As SizeF

                'Determine scratch width to fit all frames and status text if any
                With StatusBar.CreateGraphics
                    statusBarPanel2Size = .MeasureString(StatusBar.Panels(1).Text, StatusBar.Font)
                    .Dispose()
                    statusBarWidth = CInt(StatusBar.Panels(0).Width + statusBarPanel2Size.Width + 8)
                End With
                ' In Off, the window is widened when the status text is longer than the data
                ' panels.
                If statusBarWidth > scratch Then scratch = statusBarWidth
                Me.Width = Me.Width - Me.ClientSize.Width + scratch - 1

            Case OffsetModes.Manual
                'Size for manual
                'Show toolbar and configure.
                'Hide track and dodge
                WindowSetForm(True)

                'Reset toolbar off
                ToolBar.Buttons(ToolbarButtons.Off).Pushed = False
                ToolBar.Buttons(ToolbarButtons.Manual).Pushed = True
                ToolBar.Buttons(ToolbarButtons.Track).Pushed = False
                ToolBar.Buttons(ToolbarButtons.Track).Enabled = True
                ToolBar.Buttons(ToolbarButtons.Audio).Enabled = False
                ToolBar.Buttons(ToolbarButtons.Track).ImageIndex = 2
                ToolBar.Buttons(ToolbarButtons.Track).ToolTipText = "Track Offset"
                ToolBar.Buttons(ToolbarButtons.Config).Enabled = False

                'Set text fields
                MessageState("Manual")
                MessageStatus("")

                'Gather bands within client area
                GroupBoxData.Visible = True
                GroupBoxManual.Enabled = True
                GroupBoxManual.Visible = True
                GroupBoxDodge.Visible = False
                ButtonDodgeReset.Visible = False
                GroupBoxTrack.Visible = False

                'Stack bands 
                GroupBoxManual.Left = GroupBoxData.Left
                GroupBoxManual.Top = GroupBoxData.Top + GroupBoxData.Height + 4

                'Set control heights
                scratch = GroupBoxManual.Top + GroupBoxManual.Height + 4
                StatusBar.Visible = True
                Me.Height = Me.Height - Me.ClientSize.Height + StatusBar.Height + scratch

                'Set control widths
                Me.Width = Me.Width - Me.ClientSize.Width + GroupBoxData.Width + (GroupBoxData.Left * 2) - 1


            Case OffsetModes.Track, OffsetModes.Simulate
                'Size for track.  Will include dodge if configure shows
                'Reset toolbar on
                ToolBar.Buttons(ToolbarButtons.Off).Pushed = False
                ToolBar.Buttons(ToolbarButtons.Manual).Pushed = False
                ToolBar.Buttons(ToolbarButtons.Track).Pushed = True
                ToolBar.Buttons(ToolbarButtons.Track).Enabled = True
                ToolBar.Buttons(ToolbarButtons.Audio).Enabled = True
                ToolBar.Buttons(ToolbarButtons.Config).Enabled = True

                'Set text fields
                If m_TrackAcquired Then
                    MessageState("Track")
                    ToolBar.Buttons(ToolbarButtons.Track).ImageIndex = 2
                    ToolBar.Buttons(ToolbarButtons.Track).ToolTipText = "Track Offset"
                Else
                    MessageState("Acquire")
                    ToolBar.Buttons(ToolbarButtons.Track).ToolTipText = "Acquire Offset"
                    ToolBar.Buttons(ToolbarButtons.Track).ImageIndex = 3
                End If
                MessageStatus("")

                'Gather bands within client area
                GroupBoxManual.Visible = False
                GroupBoxDodge.Visible = True
                GroupBoxDodge.Text = "Dodge Adjust"
                ButtonDodgeReset.Visible = False

                ' With Config pushed, the menus and the data, dodge and track panels are shown,
                ' stacked in that order. Otherwise the window is compact, with only the toolbar
                ' and its dodge buttons.
                If ToolBar.Buttons(ToolbarButtons.Config).Pushed Then
                    'Show frames

                    WindowSetForm(True)

                    GroupBoxData.Visible = True

                    'Stack bands

                    GroupBoxDodge.Left = GroupBoxData.Left
                    GroupBoxDodge.Top = GroupBoxData.Top + GroupBoxData.Height + 4

                    GroupBoxTrack.Enabled = True
                    GroupBoxTrack.Visible = True
                    GroupBoxTrack.Left = GroupBoxDodge.Left
                    GroupBoxTrack.Top = GroupBoxDodge.Top + GroupBoxDodge.Height + 4

                    'Size window.  Will include dodge if configure shows
                    'Set control heights
                    scratch = GroupBoxTrack.Top + GroupBoxTrack.Height + 4
                    StatusBar.Visible = True
                    Me.Height = Me.Height - Me.ClientSize.Height + StatusBar.Height + scratch

                    'Set control widths
                    Me.Width = Me.Width - Me.ClientSize.Width + GroupBoxData.Width + (GroupBoxData.Left * 2) - 1

                Else
                    'Hide Frames
                    If Me.Width < 280 Then Me.Width = 280
                    ' Compact form hides the menus and shows the toolbar dodge buttons. The width
                    ' is then cut to end at the DodgePos10 button.
                    WindowSetForm(False)
                    GroupBoxData.Visible = False
                    GroupBoxDodge.Visible = False
                    GroupBoxTrack.Visible = False

                    scratch = ToolBar.Height
                    StatusBar.Visible = False
                    Me.Height = Me.Height - Me.ClientSize.Height + scratch - 1
                    buttonRectangle = ToolBar.Buttons(ToolbarButtons.DodgePos10).Rectangle
                    Me.Width = Me.Width - Me.ClientSize.Width + buttonRectangle.Left + buttonRectangle.Width

                End If

            ' Dodge only adjusts the current layout. Track and Config are disabled so the layout
            ' cannot change until reset or stop. In compact form, the toolbar reset button is
            ' shown and the width extended to reach it.
            Case OffsetModes.Dodge
                ToolBar.Buttons(ToolbarButtons.Track).Enabled = False
                ToolBar.Buttons(ToolbarButtons.Config).Enabled = False

                ButtonDodgeReset.Visible = True
                MessageState("Dodge")
                MessageStatus("")

                GroupBoxManual.Enabled = False
                GroupBoxTrack.Enabled = False
                If ToolBar.Buttons(ToolbarButtons.Config).Pushed = False Then
                    If Me.Width < 280 Then Me.Width = 280

                    ToolBar.Buttons(ToolbarButtons.DodgeReset).Visible = True

                    'Set control widths
                    buttonRectangle = ToolBar.Buttons(ToolbarButtons.DodgeReset).Rectangle
                    Me.Width = Me.Width - Me.ClientSize.Width + buttonRectangle.Left + buttonRectangle.Width + 1

                End If

        End Select

    End Sub
    ''' <summary>
    ''' The menus and the toolbar dodge buttons swap: full shows the menus, compact shows the four
    ''' dodge buttons. The toolbar reset button is always hidden here; only the Dodge layout shows
    ''' it again.
    ''' </summary>
    Private Sub WindowSetForm(ByVal full As Boolean)
        'Shows or hides windows fields

        Dim i As Integer

        For i = 0 To MainMenu.MenuItems.Count - 1
            MainMenu.MenuItems(i).Visible = full
        Next

        ToolBar.Buttons(ToolbarButtons.DodgeNeg10).Visible = Not full
        ToolBar.Buttons(ToolbarButtons.DodgeNeg1).Visible = Not full
        ToolBar.Buttons(ToolbarButtons.DodgePos1).Visible = Not full
        ToolBar.Buttons(ToolbarButtons.DodgePos10).Visible = Not full
        ToolBar.Buttons(ToolbarButtons.DodgeReset).Visible = False

    End Sub
    ''' <summary>
    ''' Writes each setting as text under its section in the INI profile. Keys and sections must
    ''' match ProfileRecall, including the space in "Bandwidth Adjust". Booleans are written with
    ''' CStr and read back with CBool.
    ''' </summary>
    Private Sub ProfileSave(ByVal Filename As String)
        'Saves the current work variables

        Dim Key As String
        Dim Section As String
        Dim Value As String

        Section = "Input"
        Key = "ApbInterval"
        Value = CStr(m_InputApbInterval)
        SystemLib.WritePrivateProfileString(Section, Key, Value, Filename)

        Section = "Input"
        Key = "ApbIntervalAutomatic"
        Value = CStr(m_InputApbIntervalAutomatic)
        SystemLib.WritePrivateProfileString(Section, Key, Value, Filename)

        Section = "Input"
        Key = "CommPort"
        SystemLib.WritePrivateProfileString(Section, Key, m_InputCommPort, Filename)

        Section = "Input"
        Key = "CommRate"
        SystemLib.WritePrivateProfileString(Section, Key, m_InputCommRate, Filename)

        Section = "Offset"
        Key = "BearingRateLimit"
        Value = CStr(m_OffsetBearingRateLimit)
        SystemLib.WritePrivateProfileString(Section, Key, Value, Filename)

        Section = "Offset"
        Key = "BearingRangeLimit"
        Value = CStr(m_OffsetBearingRangeLimit)
        SystemLib.WritePrivateProfileString(Section, Key, Value, Filename)

        Section = "Offset"
        Key = "BearingSource"
        Value = CStr(m_OffsetBearingSource)
        SystemLib.WritePrivateProfileString(Section, Key, Value, Filename)

        Section = "Output"
        Key = "CommPort"
        SystemLib.WritePrivateProfileString(Section, Key, m_OutputCommPort, Filename)

        Section = "Output"
        Key = "CommRate"
        SystemLib.WritePrivateProfileString(Section, Key, m_OutputCommRate, Filename)

        Section = "Output"
        Key = "SendWaypointArrival"
        Value = CStr(m_OutputSendWaypointArrival)
        SystemLib.WritePrivateProfileString(Section, Key, Value, Filename)

        Section = "Output"
        Key = "SendWaypointId"
        Value = CStr(m_OutputSendWaypointId)
        SystemLib.WritePrivateProfileString(Section, Key, Value, Filename)

        Section = "Track"
        Key = "Bandwidth"
        Value = CStr(m_TrackBandwidth)
        SystemLib.WritePrivateProfileString(Section, Key, Value, Filename)

        Section = "Track"
        Key = "Bandwidth Adjust"
        Value = CStr(m_TrackBandwidthAdjust)
        SystemLib.WritePrivateProfileString(Section, Key, Value, Filename)

        Section = "Track"
        Key = "BearingSource"
        Value = CStr(m_TrackBearingSource)
        SystemLib.WritePrivateProfileString(Section, Key, Value, Filename)

        Section = "Track"
        Key = "BoatSpeed"
        Value = CStr(m_TrackBoatSpeed)
        SystemLib.WritePrivateProfileString(Section, Key, Value, Filename)

        Section = "Track"
        Key = "Damping"
        Value = CStr(m_TrackDamping)
        SystemLib.WritePrivateProfileString(Section, Key, Value, Filename)

        Section = "Track"
        Key = "XteRangeLimit"
        Value = CStr(m_TrackXteRangeLimit)
        SystemLib.WritePrivateProfileString(Section, Key, Value, Filename)

    End Sub
    ''' <summary>
    ''' Overwrites the defaults only for keys present in the profile. The bandwidth adjust text box
    ''' is refreshed right after its key so the preset check boxes match it.
    ''' </summary>
    Private Sub ProfileRecall(ByVal FileName As String)

        ProfileRecallData("Input", "ApbInterval", m_InputApbInterval, FileName)
        ProfileRecallData("Input", "ApbIntervalAutomatic", m_InputApbIntervalAutomatic, FileName)
        ProfileRecallData("Input", "CommPort", m_InputCommPort, FileName)
        ProfileRecallData("Input", "CommRate", m_InputCommRate, FileName)

        ProfileRecallData("Offset", "BearingRateLimit", m_OffsetBearingRateLimit, FileName)
        ProfileRecallData("Offset", "BearingRangeLimit", m_OffsetBearingRangeLimit, FileName)
        ProfileRecallData("Offset", "BearingSource", m_OffsetBearingSource, FileName)

        ProfileRecallData("Output", "CommPort", m_OutputCommPort, FileName)
        ProfileRecallData("Output", "CommRate", m_OutputCommRate, FileName)
        ProfileRecallData("Output", "SendWaypointArrival", m_OutputSendWaypointArrival, FileName)
        ProfileRecallData("Output", "SendWaypointId", m_OutputSendWaypointId, FileName)

        ProfileRecallData("Track", "Bandwidth", m_TrackBandwidth, FileName)
        ProfileRecallData("Track", "Bandwidth Adjust", m_TrackBandwidthAdjust, FileName)
        TextBoxTrackBandwidthAdjust.Text = CStr(m_TrackBandwidthAdjust)
        ProfileRecallData("Track", "BearingSource", m_TrackBearingSource, FileName)
        ProfileRecallData("Track", "BoatSpeed", m_TrackBoatSpeed, FileName)
        ProfileRecallData("Track", "Damping", m_TrackDamping, FileName)
        ProfileRecallData("Track", "XteRangeLimit", m_TrackXteRangeLimit, FileName)

    End Sub
    ''' <summary>
    ''' Each typed overload reads the key as text and converts it only when it is non-empty, so a
    ''' missing key leaves the current value. Text that CInt, CBool or CDbl cannot convert raises an
    ''' exception.
    ''' </summary>
    Private Sub ProfileRecallData(ByVal AppName As String, ByVal KeyName As String, ByRef Value As Integer, ByVal FileName As String)

        Dim returnText As String = ""

        ProfileRecallData(AppName, KeyName, returnText, FileName)
        If returnText <> "" Then Value = CInt(returnText)

    End Sub
    Private Sub ProfileRecallData(ByVal AppName As String, ByVal KeyName As String, ByRef Value As Boolean, ByVal FileName As String)

        Dim returnText As String = ""

        ProfileRecallData(AppName, KeyName, returnText, FileName)
        If returnText <> "" Then Value = CBool(returnText)

    End Sub
    Private Sub ProfileRecallData(ByVal AppName As String, ByVal KeyName As String, ByRef Value As Double, ByVal FileName As String)

        Dim returnText As String = ""

        ProfileRecallData(AppName, KeyName, returnText, FileName)
        If returnText <> "" Then Value = CDbl(returnText)

    End Sub
    ''' <summary>
    ''' GetPrivateProfileString copies into a 128-character buffer and returns the number of
    ''' characters copied, 0 for a missing key because the default is empty. Value is only replaced
    ''' when that count is above 0.
    ''' </summary>
    Private Sub ProfileRecallData(ByVal AppName As String, ByVal KeyName As String, ByRef Value As String, ByVal FileName As String)
        Dim Buffer As String
        Dim Success As Integer

        Buffer = New String(" "c, 128)
        Success = SystemLib.GetPrivateProfileString(AppName, KeyName, "", Buffer, Len(Buffer), FileName)
        If Success > 0 Then Value = Buffer.Substring(0, Success)

    End Sub

    ''' <summary>
    ''' The up arrow (SmallDecrement) raises the adjust by one and the down arrow lowers it; other
    ''' scroll types leave the text as it is. The new text reaches m_TrackBandwidthAdjust through
    ''' TextChanged.
    ''' </summary>
    Private Sub VScrollBarTrackBandwidthAdjust_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VScrollBarTrackBandwidthAdjust.Scroll
        'Handles adjustment of track responsiveness

        Dim scratch As String

        With TextBoxTrackBandwidthAdjust
            scratch = .Text
            Select Case e.Type
                Case ScrollEventType.SmallDecrement
                    scratch = Format(CInt(scratch) + 1, "0")
                Case ScrollEventType.SmallIncrement
                    scratch = Format(CInt(scratch) - 1, "0")
            End Select
            .Text = scratch
        End With

    End Sub

    Private Sub MenuItemOptionsTrack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemOptionsTrack.Click
        'Displays the Track Offset options

        Main.MyFormOptions.Show("Track")
    End Sub

    Private Sub MenuItemFileExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemFileExit.Click
        Me.Close()
    End Sub

    Private Sub MenuItemViewOnTop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemViewOnTop.Click
        With MenuItemViewOnTop
            .Checked = Not .Checked
            Me.TopMost = .Checked
        End With
    End Sub

    ''' <summary>
    ''' APB and Bearing indication exclude each other: checking one unchecks the other.
    ''' </summary>
    Private Sub MenuItemViewIndicateAPB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemViewIndicateAPB.Click
        If MenuItemViewIndicateAPB.Checked Then
            MenuItemViewIndicateAPB.Checked = False
        Else
            MenuItemViewIndicateAPB.Checked = True
            MenuItemViewIndicateBearing.Checked = False
        End If
    End Sub
    Private Sub ButtonDodgeLeftLeft_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonDodgeLeftLeft.Click
        'Left 10 dodge

        DodgeShift(-10)
    End Sub
    Private Sub ButtonDodgeRightRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonDodgeRightRight.Click
        'Right 10 dodge

        DodgeShift(10)
    End Sub
    Private Sub ButtonOffsetReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonOffsetReset.Click
        'Reset bearing offset

        OffsetReset()
    End Sub
    Private Sub ButtonDodgeReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonDodgeReset.Click
        'Reset the dodge to the values before shifting

        DodgeReset()
    End Sub
    ''' <summary>
    ''' CInt parses the text into m_TrackBandwidthAdjust and throws on a non-number. At most one
    ''' preset box is checked: the first of Fast, Medium and Slow that equals the value.
    ''' </summary>
    Private Sub TextBoxTrackBandwidthAdjust_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxTrackBandwidthAdjust.TextChanged
        'Display current adust value and check off the preset that matches

        m_TrackBandwidthAdjust = CInt(TextBoxTrackBandwidthAdjust.Text)
        CheckBoxTrackBandwidthFast.Checked = False
        CheckBoxTrackBandwidthMedium.Checked = False
        CheckBoxTrackBandwidthSlow.Checked = False
        Select Case m_TrackBandwidthAdjust
            Case m_TrackBandwidthAdjustFast
                CheckBoxTrackBandwidthFast.Checked = True
            Case m_TrackBandwidthAdjustMedium
                CheckBoxTrackBandwidthMedium.Checked = True
            Case m_TrackBandwidthAdjustSlow
                CheckBoxTrackBandwidthSlow.Checked = True
        End Select

    End Sub
    Private Sub MenuItemViewIndicateBearing_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemViewIndicateBearing.Click
        If MenuItemViewIndicateBearing.Checked Then
            MenuItemViewIndicateBearing.Checked = False
        Else
            MenuItemViewIndicateBearing.Checked = True
            MenuItemViewIndicateAPB.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Escape resets the offset in Manual or the dodge in Dodge. The arrow keys shift the offset by
    ''' one degree in Manual, and in Track or Dodge start or continue a dodge.
    ''' </summary>
    Private Sub frmMain_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        'Handle key strokes

        Select Case e.KeyCode

            Case Keys.Escape
                Select Case m_OffsetMode
                    Case OffsetModes.Manual
                        OffsetReset()
                        e.Handled = True
                    Case OffsetModes.Dodge
                        DodgeReset()
                        e.Handled = True
                End Select


            Case Keys.Left
                Select Case m_OffsetMode
                    Case OffsetModes.Manual
                        OffsetShift(-1)
                        e.Handled = True

                    Case OffsetModes.Track, OffsetModes.Dodge
                        DodgeShift(-1)
                        e.Handled = True

                End Select

            Case Keys.Right
                Select Case m_OffsetMode
                    Case OffsetModes.Manual
                        OffsetShift(1)
                        e.Handled = True

                    Case OffsetModes.Track, OffsetModes.Dodge
                        DodgeShift(1)
                        e.Handled = True

                End Select


        End Select

    End Sub

    Private Sub MenuItemHelpDiagram_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemHelpDiagram.Click
        'Display block diagram

        Dim myFormDiagram As New FormDiagram

        myFormDiagram.ShowDialog()
        myFormDiagram.Dispose()

    End Sub

    Private Sub MenuItemHelpAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemHelpAbout.Click
        'Displays the Authors information

        Dim myFormAbout As New FormAbout
        myFormAbout.ShowDialog()
        myFormAbout.Dispose()
    End Sub

    Private Sub ButtonDodgeRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonDodgeRight.Click
        'Right 1 dodge

        DodgeShift(1)
    End Sub

    Private Sub ButtonDodgeLeft_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonDodgeLeft.Click
        'Left 1 dodge

        DodgeShift(-1)
    End Sub
    ''' <summary>
    ''' Zeroing both the offset and its "last" value keeps the Track rate-limit rollback from
    ''' restoring the old offset.
    ''' </summary>
    Private Sub OffsetReset()
        'Resets the offset to zero

        m_OffsetBearing = 0
        m_OffsetBearingLast = 0
        OffsetProcess()

    End Sub

    Private Sub ButtonOffsetRightRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonOffsetRightRight.Click
        'Right 10 offset

        OffsetShift(10)
    End Sub

    Private Sub ButtonOffsetLeftLeft_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonOffsetLeftLeft.Click
        'Left 10 offset

        OffsetShift(-10)
    End Sub

    Private Sub MenuItemOptionsSimulator_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemOptionsSimulator.Click
        'Show simulator form

        Main.MyFormSimulator.Show()

    End Sub
    ''' <summary>
    ''' Closes the ports through OffsetStop without a beep before switching, so in Simulate no APB
    ''' is read from or written to a port.
    ''' </summary>
    Public Sub SimulateStart()
        'Start the Simulate function

        OffsetStop(False)
        m_OffsetMode = OffsetModes.Simulate
        WindowResize()
    End Sub
    ''' <summary>
    ''' Changes only the mode and layout; the ports were already closed by SimulateStart.
    ''' </summary>
    Public Sub SimulateStop()
        'Stop the Simulate function

        m_OffsetMode = OffsetModes.Off
        WindowResize()
    End Sub

    Private Sub MessageLog(ByVal text As String)
        'Prints the sent sentence to the status log

        If Main.MyFormLog.Visible Then Main.MyFormLog.Message(text)
    End Sub

    ''' <summary>
    ''' Panels are told apart by their tooltip text; only the one tagged "Status" opens the log.
    ''' </summary>
    Private Sub StatusBar_PanelClick(ByVal sender As Object, ByVal e As System.Windows.Forms.StatusBarPanelClickEventArgs) Handles StatusBar.PanelClick
        'Handle click on message fields

        Dim bandField As String
        bandField = e.StatusBarPanel.ToolTipText

        Select Case bandField
            Case "Status"
                Main.MyFormLog.Show()
        End Select

    End Sub

    Private Sub MenuItemViewLog_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemViewLog.Click
        'View log

        Main.MyFormLog.Show()


    End Sub

    ''' <summary>
    ''' The Track button only starts tracking from Manual, where the ports are already open. Config
    ''' only triggers a relayout, and WindowResize reads its pushed state.
    ''' </summary>
    Private Sub ToolBar_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar.ButtonClick
        'Handle button click

        Select Case ToolBar.Buttons.IndexOf(e.Button)

            Case ToolbarButtons.Off
                OffsetStop(False)
            Case ToolbarButtons.Manual
                OffsetStart(OffsetModes.Manual)
            Case ToolbarButtons.Track
                If m_OffsetMode = OffsetModes.Manual Then OffsetStart(OffsetModes.Track)
            Case ToolbarButtons.Config
                WindowResize()
            Case ToolbarButtons.DodgeNeg10
                DodgeShift(-10)
            Case ToolbarButtons.DodgeNeg1
                DodgeShift(-1)
            Case ToolbarButtons.DodgePos1
                DodgeShift(1)
            Case ToolbarButtons.DodgePos10
                DodgeShift(10)
            Case ToolbarButtons.DodgeReset
                DodgeReset()


        End Select

    End Sub

    ''' <summary>
    ''' Acts only when the click leaves the box checked; unchecking a preset leaves the adjust value
    ''' unchanged.
    ''' </summary>
    Private Sub CheckBoxTrackBandwidthSlow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxTrackBandwidthSlow.Click
        'Set responsiveness option if clicked only

        If CheckBoxTrackBandwidthSlow.Checked Then
            TextBoxTrackBandwidthAdjust.Text = CStr(m_TrackBandwidthAdjustSlow)
        End If

    End Sub

    Private Sub CheckBoxTrackBandwidthMedium_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxTrackBandwidthMedium.Click
        'Set responsiveness option if clicked only

        If CheckBoxTrackBandwidthMedium.Checked Then
            TextBoxTrackBandwidthAdjust.Text = CStr(m_TrackBandwidthAdjustMedium)
        End If

    End Sub

    Private Sub CheckBoxTrackBandwidthFast_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxTrackBandwidthFast.Click
        'Set responsiveness option if clicked only

        If CheckBoxTrackBandwidthFast.Checked Then
            TextBoxTrackBandwidthAdjust.Text = CStr(m_TrackBandwidthAdjustFast)
        End If

    End Sub

    Private Sub MenuItemHelpAcquire_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemHelpAcquire.Click

        Main.MyFormAcquire.Start()

    End Sub

#Region "InputComm"

    ''' <summary>
    ''' Copies the APB fields into the form's state, moving the previous XTE into m_InputXteLast for
    ''' acquisition. It then runs InputProcess on the form's thread through Invoke, which returns
    ''' only after InputProcess and OffsetProcess have finished.
    ''' </summary>
    Private Sub m_InputComm_NmeaAutopilot(ByVal name As String, ByVal xte As Single, ByVal statusArrivedCircle As String, ByVal statusArrivedPerpendicular As String, ByVal bearingOriginDestination As Single, ByVal bearingPositionDestination As Single, ByVal headingDestination As Single) Handles m_InputComm.NmeaAutopilot

        m_InputBearingOrigin = bearingOriginDestination
        m_InputBearingPosition = bearingPositionDestination
        m_InputBearingToSteer = headingDestination
        m_InputXteLast = m_InputXte
        m_InputXte = xte
        m_InputWaypointId = name
        m_InputArrivalCircle = statusArrivedCircle
        m_InputPerpendicularPassed = statusArrivedPerpendicular

        Me.Invoke(New CallNothing(AddressOf InputProcess), New Object() {})

    End Sub
    ''' <summary>
    ''' Debug lines pass on with their highlight flag, and InputStatus decides whether to show them.
    ''' </summary>
    Private Sub m_InputComm_NmeaDebug(ByVal message As String, ByVal highlight As Boolean) Handles m_InputComm.NmeaDebug
        'Receives messages from com debug event

        Me.Invoke(New CallStringBoolean(AddressOf InputStatus), message, highlight)

    End Sub

    Private Sub m_InputComm_NmeaError(ByVal message As String) Handles m_InputComm.NmeaError

        ' Errors are wrapped in << >> and always highlighted, so they appear even when "show all"
        ' is off.
        Me.Invoke(New CallStringBoolean(AddressOf InputStatus), "<< " & message & " >>", True)

    End Sub

#End Region

#Region "OutputComm"
    Private Sub m_OutputComm_NmeaError(ByVal message As String) Handles m_OutputComm.NmeaError

        Me.Invoke(New CallString(AddressOf OutputError), message)

    End Sub
    ''' <summary>
    ''' Any output port error is reported on the status bar, echoed to the options output list, and
    ''' stops all offsets with a beep.
    ''' </summary>
    Private Sub OutputError(ByVal message As String)
        MessageStatus("OutputComm Error - " & message)
        OutputStatus("<< " & message & " >>", True)
        OffsetStop(True)
    End Sub
#End Region

    Public Function GetCommPorts() As String()
        Return m_InputComm.NmeaGetPorts()
    End Function
    Public Function GetCommRates() As Integer()
        Return m_InputComm.NmeaGetRates()
    End Function
    ''' <summary>
    ''' Debug output is enabled on both ports only while the options window is visible, matching
    ''' InputStatus and OutputStatus, which only forward while it is shown.
    ''' </summary>
    Public Sub OptionsVisibleChanged(ByVal visible As Boolean)
        m_InputComm.NmeaSetDebug(visible)
        m_OutputComm.NmeaSetDebug(visible)
    End Sub

End Class
