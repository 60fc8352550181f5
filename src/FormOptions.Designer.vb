<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormOptions
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ListBoxInputData As System.Windows.Forms.ListBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents ButtonDefaults As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormOptions))
        Me.ButtonOk = New System.Windows.Forms.Button
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.ButtonApply = New System.Windows.Forms.Button
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.CheckBoxInputShowAll = New System.Windows.Forms.CheckBox
        Me.CheckBoxInputApbInterval = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBoxInputApbInterval = New System.Windows.Forms.TextBox
        Me.ComboBoxInputPort = New System.Windows.Forms.ComboBox
        Me.ComboBoxInputRate = New System.Windows.Forms.ComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ListBoxInputData = New System.Windows.Forms.ListBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.ComboBoxOutputPort = New System.Windows.Forms.ComboBox
        Me.CheckBoxOutputSendId = New System.Windows.Forms.CheckBox
        Me.CheckBoxOutputSendArrival = New System.Windows.Forms.CheckBox
        Me.ComboBoxOutputRate = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.ListBoxOutputData = New System.Windows.Forms.ListBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.ComboBoxManualBearingSource = New System.Windows.Forms.ComboBox
        Me.Line41 = New PilotAid.Line
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Line39 = New PilotAid.Line
        Me.Label33 = New System.Windows.Forms.Label
        Me.TextBoxManualXteAlarm = New System.Windows.Forms.TextBox
        Me.Line40 = New PilotAid.Line
        Me.Label5 = New System.Windows.Forms.Label
        Me.Line36 = New PilotAid.Line
        Me.Line35 = New PilotAid.Line
        Me.Line34 = New PilotAid.Line
        Me.Line33 = New PilotAid.Line
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.TextBoxManualBearingRange = New System.Windows.Forms.TextBox
        Me.TextBoxManualBearingRate = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Line32 = New PilotAid.Line
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.TextBoxTrackInterval = New System.Windows.Forms.TextBox
        Me.TextBoxTrackBoatSpeed = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Line29 = New PilotAid.Line
        Me.Line27 = New PilotAid.Line
        Me.Line23 = New PilotAid.Line
        Me.Line42 = New PilotAid.Line
        Me.ComboBoxTrackBearingSource = New System.Windows.Forms.ComboBox
        Me.Line12 = New PilotAid.Line
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Line37 = New PilotAid.Line
        Me.TextBoxTrackXteLimit = New System.Windows.Forms.TextBox
        Me.Line38 = New PilotAid.Line
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.TextBoxTrackDamping = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.LabelTrackGainOffset = New System.Windows.Forms.Label
        Me.LabelTrackGainXte = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Line31 = New PilotAid.Line
        Me.Line30 = New PilotAid.Line
        Me.Line28 = New PilotAid.Line
        Me.Line26 = New PilotAid.Line
        Me.Line25 = New PilotAid.Line
        Me.Line24 = New PilotAid.Line
        Me.Line21 = New PilotAid.Line
        Me.Line20 = New PilotAid.Line
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.TextBoxTrackBandwidth = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Line22 = New PilotAid.Line
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.TextBoxMiscOpacity = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.CheckBoxMiscOnTop = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CheckBoxMiscIndicateBearing = New System.Windows.Forms.CheckBox
        Me.CheckBoxMiscIndicateAPB = New System.Windows.Forms.CheckBox
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ButtonDefaults = New System.Windows.Forms.Button
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonOk
        '
        Me.ButtonOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonOk.Location = New System.Drawing.Point(216, 256)
        Me.ButtonOk.Name = "ButtonOk"
        Me.ButtonOk.Size = New System.Drawing.Size(48, 24)
        Me.ButtonOk.TabIndex = 0
        Me.ButtonOk.Text = "OK"
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonCancel.Location = New System.Drawing.Point(280, 256)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(48, 24)
        Me.ButtonCancel.TabIndex = 1
        Me.ButtonCancel.Text = "Cancel"
        '
        'ButtonApply
        '
        Me.ButtonApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonApply.Location = New System.Drawing.Point(344, 256)
        Me.ButtonApply.Name = "ButtonApply"
        Me.ButtonApply.Size = New System.Drawing.Size(48, 24)
        Me.ButtonApply.TabIndex = 2
        Me.ButtonApply.Text = "Apply"
        '
        'TabControl
        '
        Me.TabControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage3)
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Controls.Add(Me.TabPage5)
        Me.TabControl.Controls.Add(Me.TabPage6)
        Me.TabControl.Location = New System.Drawing.Point(0, 2)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(408, 246)
        Me.TabControl.TabIndex = 3
        '
        'TabPage1
        '
        Me.TabPage1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage1.Controls.Add(Me.CheckBoxInputShowAll)
        Me.TabPage1.Controls.Add(Me.CheckBoxInputApbInterval)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.TextBoxInputApbInterval)
        Me.TabPage1.Controls.Add(Me.ComboBoxInputPort)
        Me.TabPage1.Controls.Add(Me.ComboBoxInputRate)
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.ListBoxInputData)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(400, 217)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Input"
        '
        'CheckBoxInputShowAll
        '
        Me.CheckBoxInputShowAll.AutoSize = True
        Me.CheckBoxInputShowAll.Location = New System.Drawing.Point(320, 49)
        Me.CheckBoxInputShowAll.Name = "CheckBoxInputShowAll"
        Me.CheckBoxInputShowAll.Size = New System.Drawing.Size(67, 17)
        Me.CheckBoxInputShowAll.TabIndex = 74
        Me.CheckBoxInputShowAll.Text = "Show All"
        Me.ToolTip.SetToolTip(Me.CheckBoxInputShowAll, "Show All Input Data")
        Me.CheckBoxInputShowAll.UseVisualStyleBackColor = True
        '
        'CheckBoxInputApbInterval
        '
        Me.CheckBoxInputApbInterval.Location = New System.Drawing.Point(170, 48)
        Me.CheckBoxInputApbInterval.Name = "CheckBoxInputApbInterval"
        Me.CheckBoxInputApbInterval.Size = New System.Drawing.Size(88, 16)
        Me.CheckBoxInputApbInterval.TabIndex = 73
        Me.CheckBoxInputApbInterval.Text = "Auto Detect"
        Me.ToolTip.SetToolTip(Me.CheckBoxInputApbInterval, "Automatically Detect APB Data Interval")
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 16)
        Me.Label3.TabIndex = 72
        Me.Label3.Text = "APB Data Interval:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBoxInputApbInterval
        '
        Me.TextBoxInputApbInterval.Location = New System.Drawing.Point(112, 48)
        Me.TextBoxInputApbInterval.Name = "TextBoxInputApbInterval"
        Me.TextBoxInputApbInterval.Size = New System.Drawing.Size(32, 20)
        Me.TextBoxInputApbInterval.TabIndex = 71
        Me.TextBoxInputApbInterval.Text = "3"
        Me.ToolTip.SetToolTip(Me.TextBoxInputApbInterval, "APB Data Interval (sec)")
        '
        'ComboBoxInputPort
        '
        Me.ComboBoxInputPort.Location = New System.Drawing.Point(55, 16)
        Me.ComboBoxInputPort.Name = "ComboBoxInputPort"
        Me.ComboBoxInputPort.Size = New System.Drawing.Size(64, 21)
        Me.ComboBoxInputPort.TabIndex = 10
        Me.ComboBoxInputPort.Text = "COM15"
        Me.ToolTip.SetToolTip(Me.ComboBoxInputPort, "Comm Port Port")
        '
        'ComboBoxInputRate
        '
        Me.ComboBoxInputRate.Items.AddRange(New Object() {"Hardware", "Software"})
        Me.ComboBoxInputRate.Location = New System.Drawing.Point(227, 16)
        Me.ComboBoxInputRate.Name = "ComboBoxInputRate"
        Me.ComboBoxInputRate.Size = New System.Drawing.Size(66, 21)
        Me.ComboBoxInputRate.TabIndex = 8
        Me.ComboBoxInputRate.Text = "4800"
        Me.ToolTip.SetToolTip(Me.ComboBoxInputRate, "Comm Port Baudrate")
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(167, 17)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(54, 20)
        Me.Label25.TabIndex = 7
        Me.Label25.Text = "Baudrate:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Port:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ListBoxInputData
        '
        Me.ListBoxInputData.HorizontalScrollbar = True
        Me.ListBoxInputData.Location = New System.Drawing.Point(8, 80)
        Me.ListBoxInputData.Name = "ListBoxInputData"
        Me.ListBoxInputData.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListBoxInputData.Size = New System.Drawing.Size(383, 121)
        Me.ListBoxInputData.TabIndex = 0
        Me.ToolTip.SetToolTip(Me.ListBoxInputData, "Input NMEA Data, Highlighted indicates APB Data")
        '
        'TabPage3
        '
        Me.TabPage3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage3.Controls.Add(Me.ComboBoxOutputPort)
        Me.TabPage3.Controls.Add(Me.CheckBoxOutputSendId)
        Me.TabPage3.Controls.Add(Me.CheckBoxOutputSendArrival)
        Me.TabPage3.Controls.Add(Me.ComboBoxOutputRate)
        Me.TabPage3.Controls.Add(Me.Label23)
        Me.TabPage3.Controls.Add(Me.ListBoxOutputData)
        Me.TabPage3.Controls.Add(Me.Label2)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(400, 217)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Output"
        '
        'ComboBoxOutputPort
        '
        Me.ComboBoxOutputPort.Location = New System.Drawing.Point(51, 15)
        Me.ComboBoxOutputPort.Name = "ComboBoxOutputPort"
        Me.ComboBoxOutputPort.Size = New System.Drawing.Size(64, 21)
        Me.ComboBoxOutputPort.TabIndex = 9
        Me.ComboBoxOutputPort.Text = "COM10"
        Me.ToolTip.SetToolTip(Me.ComboBoxOutputPort, "Comm Port Port")
        '
        'CheckBoxOutputSendId
        '
        Me.CheckBoxOutputSendId.Location = New System.Drawing.Point(171, 48)
        Me.CheckBoxOutputSendId.Name = "CheckBoxOutputSendId"
        Me.CheckBoxOutputSendId.Size = New System.Drawing.Size(152, 16)
        Me.CheckBoxOutputSendId.TabIndex = 8
        Me.CheckBoxOutputSendId.Text = "Send Waypoint Id"
        Me.ToolTip.SetToolTip(Me.CheckBoxOutputSendId, "Send Input's Waypoint Id")
        '
        'CheckBoxOutputSendArrival
        '
        Me.CheckBoxOutputSendArrival.Location = New System.Drawing.Point(16, 48)
        Me.CheckBoxOutputSendArrival.Name = "CheckBoxOutputSendArrival"
        Me.CheckBoxOutputSendArrival.Size = New System.Drawing.Size(152, 16)
        Me.CheckBoxOutputSendArrival.TabIndex = 7
        Me.CheckBoxOutputSendArrival.Text = "Send Waypoint Arrival"
        Me.ToolTip.SetToolTip(Me.CheckBoxOutputSendArrival, "Send Input's Waypoint Arrival , some Auto Pilot's are designed for single waypoin" & _
                "t operation and will go ""Off-Line"" on arriving at the waypoint")
        '
        'ComboBoxOutputRate
        '
        Me.ComboBoxOutputRate.Items.AddRange(New Object() {"Hardware", "Software"})
        Me.ComboBoxOutputRate.Location = New System.Drawing.Point(211, 15)
        Me.ComboBoxOutputRate.Name = "ComboBoxOutputRate"
        Me.ComboBoxOutputRate.Size = New System.Drawing.Size(62, 21)
        Me.ComboBoxOutputRate.TabIndex = 6
        Me.ComboBoxOutputRate.Text = "4800"
        Me.ToolTip.SetToolTip(Me.ComboBoxOutputRate, "Comm Port Baudrate")
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(13, 16)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(32, 16)
        Me.Label23.TabIndex = 5
        Me.Label23.Text = "Port:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ListBoxOutputData
        '
        Me.ListBoxOutputData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListBoxOutputData.Location = New System.Drawing.Point(8, 72)
        Me.ListBoxOutputData.Name = "ListBoxOutputData"
        Me.ListBoxOutputData.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListBoxOutputData.Size = New System.Drawing.Size(379, 134)
        Me.ListBoxOutputData.TabIndex = 4
        Me.ToolTip.SetToolTip(Me.ListBoxOutputData, "Outout NMEA Data, Highlighted indicates APB Data")
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(147, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 18)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Baudrate:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage2
        '
        Me.TabPage2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage2.Controls.Add(Me.ComboBoxManualBearingSource)
        Me.TabPage2.Controls.Add(Me.Line41)
        Me.TabPage2.Controls.Add(Me.Label34)
        Me.TabPage2.Controls.Add(Me.Label24)
        Me.TabPage2.Controls.Add(Me.Line39)
        Me.TabPage2.Controls.Add(Me.Label33)
        Me.TabPage2.Controls.Add(Me.TextBoxManualXteAlarm)
        Me.TabPage2.Controls.Add(Me.Line40)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.Line36)
        Me.TabPage2.Controls.Add(Me.Line35)
        Me.TabPage2.Controls.Add(Me.Line34)
        Me.TabPage2.Controls.Add(Me.Line33)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.Label21)
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.TabPage2.Controls.Add(Me.Label17)
        Me.TabPage2.Controls.Add(Me.Label18)
        Me.TabPage2.Controls.Add(Me.Label19)
        Me.TabPage2.Controls.Add(Me.TextBoxManualBearingRange)
        Me.TabPage2.Controls.Add(Me.TextBoxManualBearingRate)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.Line32)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(400, 217)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Manual"
        '
        'ComboBoxManualBearingSource
        '
        Me.ComboBoxManualBearingSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxManualBearingSource.Items.AddRange(New Object() {"Waypoint Origin to Waypoint", "Current Position to Waypoint", "Heading-to-Steer to Waypoint"})
        Me.ComboBoxManualBearingSource.Location = New System.Drawing.Point(72, 40)
        Me.ComboBoxManualBearingSource.Name = "ComboBoxManualBearingSource"
        Me.ComboBoxManualBearingSource.Size = New System.Drawing.Size(176, 21)
        Me.ComboBoxManualBearingSource.TabIndex = 80
        Me.ToolTip.SetToolTip(Me.ComboBoxManualBearingSource, "APB Bearing Source")
        '
        'Line41
        '
        Me.Line41.ArrowType = PilotAid.Line.ArrowTypes.Right
        Me.Line41.LineType = PilotAid.Line.LineTypes.Horizontal
        Me.Line41.Location = New System.Drawing.Point(56, 32)
        Me.Line41.Name = "Line41"
        Me.Line41.Size = New System.Drawing.Size(16, 32)
        Me.Line41.TabIndex = 81
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(176, 144)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(88, 16)
        Me.Label34.TabIndex = 79
        Me.Label34.Text = "Threshold"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(280, 16)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(72, 16)
        Me.Label24.TabIndex = 78
        Me.Label24.Text = "Rate-of-Turn"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Line39
        '
        Me.Line39.ArrowType = PilotAid.Line.ArrowTypes.Right
        Me.Line39.LineType = PilotAid.Line.LineTypes.Horizontal
        Me.Line39.Location = New System.Drawing.Point(240, 160)
        Me.Line39.Name = "Line39"
        Me.Line39.Size = New System.Drawing.Size(104, 16)
        Me.Line39.TabIndex = 77
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(168, 128)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(104, 16)
        Me.Label33.TabIndex = 75
        Me.Label33.Text = "XTE Alarm"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TextBoxManualXteAlarm
        '
        Me.TextBoxManualXteAlarm.Location = New System.Drawing.Point(208, 160)
        Me.TextBoxManualXteAlarm.Name = "TextBoxManualXteAlarm"
        Me.TextBoxManualXteAlarm.Size = New System.Drawing.Size(32, 20)
        Me.TextBoxManualXteAlarm.TabIndex = 76
        Me.TextBoxManualXteAlarm.Text = "20"
        Me.ToolTip.SetToolTip(Me.TextBoxManualXteAlarm, "Used for XTE Alarm (mn)")
        '
        'Line40
        '
        Me.Line40.ArrowType = PilotAid.Line.ArrowTypes.Right
        Me.Line40.LineType = PilotAid.Line.LineTypes.Horizontal
        Me.Line40.Location = New System.Drawing.Point(56, 160)
        Me.Line40.Name = "Line40"
        Me.Line40.Size = New System.Drawing.Size(152, 16)
        Me.Line40.TabIndex = 74
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(200, 64)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 32)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "Offset Limit"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Line36
        '
        Me.Line36.ArrowType = PilotAid.Line.ArrowTypes.Right
        Me.Line36.LineType = PilotAid.Line.LineTypes.Horizontal
        Me.Line36.Location = New System.Drawing.Point(240, 96)
        Me.Line36.Name = "Line36"
        Me.Line36.Size = New System.Drawing.Size(24, 16)
        Me.Line36.TabIndex = 68
        '
        'Line35
        '
        Me.Line35.ArrowType = PilotAid.Line.ArrowTypes.Right
        Me.Line35.LineType = PilotAid.Line.LineTypes.Horizontal
        Me.Line35.Location = New System.Drawing.Point(184, 96)
        Me.Line35.Name = "Line35"
        Me.Line35.Size = New System.Drawing.Size(24, 16)
        Me.Line35.TabIndex = 67
        '
        'Line34
        '
        Me.Line34.ArrowType = PilotAid.Line.ArrowTypes.Right
        Me.Line34.LineType = PilotAid.Line.LineTypes.Horizontal
        Me.Line34.Location = New System.Drawing.Point(328, 48)
        Me.Line34.Name = "Line34"
        Me.Line34.Size = New System.Drawing.Size(16, 16)
        Me.Line34.TabIndex = 66
        '
        'Line33
        '
        Me.Line33.ArrowType = PilotAid.Line.ArrowTypes.Right
        Me.Line33.LineType = PilotAid.Line.LineTypes.Horizontal
        Me.Line33.Location = New System.Drawing.Point(280, 48)
        Me.Line33.Name = "Line33"
        Me.Line33.Size = New System.Drawing.Size(16, 16)
        Me.Line33.TabIndex = 65
        '
        'Label13
        '
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Location = New System.Drawing.Point(136, 88)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(48, 32)
        Me.Label13.TabIndex = 63
        Me.Label13.Text = "Offset Bearing"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.Location = New System.Drawing.Point(264, 24)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(16, 96)
        Me.Label21.TabIndex = 62
        Me.Label21.Text = "+"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.Location = New System.Drawing.Point(344, 152)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(48, 32)
        Me.Label20.TabIndex = 56
        Me.Label20.Text = "Output XTE"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.Label20, "APB XTE (0.000)")
        '
        'Label17
        '
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Location = New System.Drawing.Point(344, 40)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(48, 32)
        Me.Label17.TabIndex = 55
        Me.Label17.Text = "Output Bearing"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.Label17, "APB Bearing (0.0)")
        '
        'Label18
        '
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Location = New System.Drawing.Point(8, 152)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(48, 32)
        Me.Label18.TabIndex = 54
        Me.Label18.Text = "Input XTE"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.Label18, "APB XTE (0.000)")
        '
        'Label19
        '
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Location = New System.Drawing.Point(8, 32)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(48, 32)
        Me.Label19.TabIndex = 53
        Me.Label19.Text = "Input Bearing"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.Label19, "APB Bearing (0.0)")
        '
        'TextBoxManualBearingRange
        '
        Me.TextBoxManualBearingRange.Location = New System.Drawing.Point(208, 96)
        Me.TextBoxManualBearingRange.Name = "TextBoxManualBearingRange"
        Me.TextBoxManualBearingRange.Size = New System.Drawing.Size(32, 20)
        Me.TextBoxManualBearingRange.TabIndex = 20
        Me.TextBoxManualBearingRange.Text = "20"
        Me.ToolTip.SetToolTip(Me.TextBoxManualBearingRange, "Offset Limit (deg)")
        '
        'TextBoxManualBearingRate
        '
        Me.TextBoxManualBearingRate.Location = New System.Drawing.Point(296, 48)
        Me.TextBoxManualBearingRate.Name = "TextBoxManualBearingRate"
        Me.TextBoxManualBearingRate.Size = New System.Drawing.Size(32, 20)
        Me.TextBoxManualBearingRate.TabIndex = 19
        Me.TextBoxManualBearingRate.Text = "5"
        Me.ToolTip.SetToolTip(Me.TextBoxManualBearingRate, "Used to slow the transition when changing course from one way point to another (d" & _
                "eg/sec)")
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(296, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 16)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Limit"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Line32
        '
        Me.Line32.ArrowType = PilotAid.Line.ArrowTypes.Right
        Me.Line32.LineType = PilotAid.Line.LineTypes.Horizontal
        Me.Line32.Location = New System.Drawing.Point(232, 32)
        Me.Line32.Name = "Line32"
        Me.Line32.Size = New System.Drawing.Size(32, 32)
        Me.Line32.TabIndex = 64
        '
        'TabPage5
        '
        Me.TabPage5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage5.Controls.Add(Me.TextBoxTrackInterval)
        Me.TabPage5.Controls.Add(Me.TextBoxTrackBoatSpeed)
        Me.TabPage5.Controls.Add(Me.Label12)
        Me.TabPage5.Controls.Add(Me.Line29)
        Me.TabPage5.Controls.Add(Me.Line27)
        Me.TabPage5.Controls.Add(Me.Line23)
        Me.TabPage5.Controls.Add(Me.Line42)
        Me.TabPage5.Controls.Add(Me.ComboBoxTrackBearingSource)
        Me.TabPage5.Controls.Add(Me.Line12)
        Me.TabPage5.Controls.Add(Me.Label35)
        Me.TabPage5.Controls.Add(Me.Label31)
        Me.TabPage5.Controls.Add(Me.Label10)
        Me.TabPage5.Controls.Add(Me.Line37)
        Me.TabPage5.Controls.Add(Me.TextBoxTrackXteLimit)
        Me.TabPage5.Controls.Add(Me.Line38)
        Me.TabPage5.Controls.Add(Me.Label28)
        Me.TabPage5.Controls.Add(Me.Label27)
        Me.TabPage5.Controls.Add(Me.Label30)
        Me.TabPage5.Controls.Add(Me.TextBoxTrackDamping)
        Me.TabPage5.Controls.Add(Me.Label29)
        Me.TabPage5.Controls.Add(Me.LabelTrackGainOffset)
        Me.TabPage5.Controls.Add(Me.LabelTrackGainXte)
        Me.TabPage5.Controls.Add(Me.Label26)
        Me.TabPage5.Controls.Add(Me.Label22)
        Me.TabPage5.Controls.Add(Me.Line31)
        Me.TabPage5.Controls.Add(Me.Line30)
        Me.TabPage5.Controls.Add(Me.Line28)
        Me.TabPage5.Controls.Add(Me.Line26)
        Me.TabPage5.Controls.Add(Me.Line25)
        Me.TabPage5.Controls.Add(Me.Line24)
        Me.TabPage5.Controls.Add(Me.Line21)
        Me.TabPage5.Controls.Add(Me.Line20)
        Me.TabPage5.Controls.Add(Me.Label16)
        Me.TabPage5.Controls.Add(Me.Label15)
        Me.TabPage5.Controls.Add(Me.Label9)
        Me.TabPage5.Controls.Add(Me.Label8)
        Me.TabPage5.Controls.Add(Me.Label7)
        Me.TabPage5.Controls.Add(Me.TextBoxTrackBandwidth)
        Me.TabPage5.Controls.Add(Me.Label11)
        Me.TabPage5.Controls.Add(Me.Line22)
        Me.TabPage5.Location = New System.Drawing.Point(4, 25)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(400, 217)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Track"
        '
        'TextBoxTrackInterval
        '
        Me.TextBoxTrackInterval.Enabled = False
        Me.TextBoxTrackInterval.Location = New System.Drawing.Point(240, 192)
        Me.TextBoxTrackInterval.Name = "TextBoxTrackInterval"
        Me.TextBoxTrackInterval.Size = New System.Drawing.Size(32, 20)
        Me.TextBoxTrackInterval.TabIndex = 30
        Me.TextBoxTrackInterval.Text = "3"
        Me.ToolTip.SetToolTip(Me.TextBoxTrackInterval, "APB Interval (sec)")
        '
        'TextBoxTrackBoatSpeed
        '
        Me.TextBoxTrackBoatSpeed.Location = New System.Drawing.Point(240, 168)
        Me.TextBoxTrackBoatSpeed.Name = "TextBoxTrackBoatSpeed"
        Me.TextBoxTrackBoatSpeed.Size = New System.Drawing.Size(32, 20)
        Me.TextBoxTrackBoatSpeed.TabIndex = 68
        Me.TextBoxTrackBoatSpeed.Text = "7"
        Me.ToolTip.SetToolTip(Me.TextBoxTrackBoatSpeed, "Boat Speed (kts)")
        '
        'Label12
        '
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Location = New System.Drawing.Point(224, 104)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(48, 40)
        Me.Label12.TabIndex = 43
        Me.Label12.Text = "Offset"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Line29
        '
        Me.Line29.ArrowType = PilotAid.Line.ArrowTypes.None
        Me.Line29.LineType = PilotAid.Line.LineTypes.Horizontal
        Me.Line29.Location = New System.Drawing.Point(209, 141)
        Me.Line29.Name = "Line29"
        Me.Line29.Size = New System.Drawing.Size(75, 29)
        Me.Line29.TabIndex = 65
        '
        'Line27
        '
        Me.Line27.ArrowType = PilotAid.Line.ArrowTypes.None
        Me.Line27.LineType = PilotAid.Line.LineTypes.Vertical
        Me.Line27.Location = New System.Drawing.Point(136, 81)
        Me.Line27.Name = "Line27"
        Me.Line27.Size = New System.Drawing.Size(16, 31)
        Me.Line27.TabIndex = 63
        '
        'Line23
        '
        Me.Line23.ArrowType = PilotAid.Line.ArrowTypes.Right
        Me.Line23.LineType = PilotAid.Line.LineTypes.Horizontal
        Me.Line23.Location = New System.Drawing.Point(144, 104)
        Me.Line23.Name = "Line23"
        Me.Line23.Size = New System.Drawing.Size(16, 16)
        Me.Line23.TabIndex = 59
        '
        'Line42
        '
        Me.Line42.ArrowType = PilotAid.Line.ArrowTypes.Right
        Me.Line42.LineType = PilotAid.Line.LineTypes.Horizontal
        Me.Line42.Location = New System.Drawing.Point(64, 16)
        Me.Line42.Name = "Line42"
        Me.Line42.Size = New System.Drawing.Size(16, 24)
        Me.Line42.TabIndex = 84
        '
        'ComboBoxTrackBearingSource
        '
        Me.ComboBoxTrackBearingSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxTrackBearingSource.Items.AddRange(New Object() {"Waypoint Origin to Waypoint", "Current Position to Waypoint", "Heading-to-Steer to Waypoint"})
        Me.ComboBoxTrackBearingSource.Location = New System.Drawing.Point(80, 16)
        Me.ComboBoxTrackBearingSource.Name = "ComboBoxTrackBearingSource"
        Me.ComboBoxTrackBearingSource.Size = New System.Drawing.Size(176, 21)
        Me.ComboBoxTrackBearingSource.TabIndex = 83
        Me.ToolTip.SetToolTip(Me.ComboBoxTrackBearingSource, "APB Bearing Source")
        '
        'Line12
        '
        Me.Line12.ArrowType = PilotAid.Line.ArrowTypes.Right
        Me.Line12.LineType = PilotAid.Line.LineTypes.Horizontal
        Me.Line12.Location = New System.Drawing.Point(248, 16)
        Me.Line12.Name = "Line12"
        Me.Line12.Size = New System.Drawing.Size(56, 24)
        Me.Line12.TabIndex = 55
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(120, 40)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(128, 16)
        Me.Label35.TabIndex = 82
        Me.Label35.Text = "XTE Correction"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(144, 56)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(64, 16)
        Me.Label31.TabIndex = 81
        Me.Label31.Text = "Limit"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(160, 88)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 16)
        Me.Label10.TabIndex = 28
        Me.Label10.Text = "Gain"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Line37
        '
        Me.Line37.ArrowType = PilotAid.Line.ArrowTypes.Right
        Me.Line37.LineType = PilotAid.Line.LineTypes.Horizontal
        Me.Line37.Location = New System.Drawing.Point(192, 72)
        Me.Line37.Name = "Line37"
        Me.Line37.Size = New System.Drawing.Size(112, 16)
        Me.Line37.TabIndex = 80
        '
        'TextBoxTrackXteLimit
        '
        Me.TextBoxTrackXteLimit.Location = New System.Drawing.Point(160, 72)
        Me.TextBoxTrackXteLimit.Name = "TextBoxTrackXteLimit"
        Me.TextBoxTrackXteLimit.Size = New System.Drawing.Size(32, 20)
        Me.TextBoxTrackXteLimit.TabIndex = 79
        Me.TextBoxTrackXteLimit.Text = "15"
        Me.ToolTip.SetToolTip(Me.TextBoxTrackXteLimit, "Used to limit the XTE correction for initial acquisition wih large XTE errors (de" & _
                "g)")
        '
        'Line38
        '
        Me.Line38.ArrowType = PilotAid.Line.ArrowTypes.Right
        Me.Line38.LineType = PilotAid.Line.LineTypes.Horizontal
        Me.Line38.Location = New System.Drawing.Point(320, 176)
        Me.Line38.Name = "Line38"
        Me.Line38.Size = New System.Drawing.Size(16, 32)
        Me.Line38.TabIndex = 78
        '
        'Label28
        '
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label28.Location = New System.Drawing.Point(304, 184)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(16, 16)
        Me.Label28.TabIndex = 77
        Me.Label28.Text = "0"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.Label28, "APB Bearing (0.0)")
        '
        'Label27
        '
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label27.Location = New System.Drawing.Point(336, 176)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(48, 32)
        Me.Label27.TabIndex = 76
        Me.Label27.Text = "Output XTE"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.Label27, "APB XTE (0.000)")
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(8, 192)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(56, 16)
        Me.Label30.TabIndex = 75
        Me.Label30.Text = "Damping:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBoxTrackDamping
        '
        Me.TextBoxTrackDamping.Location = New System.Drawing.Point(80, 192)
        Me.TextBoxTrackDamping.Name = "TextBoxTrackDamping"
        Me.TextBoxTrackDamping.Size = New System.Drawing.Size(32, 20)
        Me.TextBoxTrackDamping.TabIndex = 74
        Me.TextBoxTrackDamping.Text = ".707"
        Me.ToolTip.SetToolTip(Me.TextBoxTrackDamping, "Damping Factor")
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(8, 168)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(64, 16)
        Me.Label29.TabIndex = 73
        Me.Label29.Text = "Bandwidth:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelTrackGainOffset
        '
        Me.LabelTrackGainOffset.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelTrackGainOffset.Location = New System.Drawing.Point(160, 104)
        Me.LabelTrackGainOffset.Name = "LabelTrackGainOffset"
        Me.LabelTrackGainOffset.Size = New System.Drawing.Size(40, 16)
        Me.LabelTrackGainOffset.TabIndex = 72
        Me.LabelTrackGainOffset.Text = "400"
        Me.LabelTrackGainOffset.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelTrackGainXte
        '
        Me.LabelTrackGainXte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelTrackGainXte.Location = New System.Drawing.Point(88, 72)
        Me.LabelTrackGainXte.Name = "LabelTrackGainXte"
        Me.LabelTrackGainXte.Size = New System.Drawing.Size(40, 16)
        Me.LabelTrackGainXte.TabIndex = 71
        Me.LabelTrackGainXte.Text = "400"
        Me.LabelTrackGainXte.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(144, 192)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(88, 16)
        Me.Label26.TabIndex = 70
        Me.Label26.Text = "Update Interval:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(144, 168)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(72, 24)
        Me.Label22.TabIndex = 69
        Me.Label22.Text = "Boat Speed:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Line31
        '
        Me.Line31.ArrowType = PilotAid.Line.ArrowTypes.None
        Me.Line31.LineType = PilotAid.Line.LineTypes.Vertical
        Me.Line31.Location = New System.Drawing.Point(204, 129)
        Me.Line31.Name = "Line31"
        Me.Line31.Size = New System.Drawing.Size(8, 27)
        Me.Line31.TabIndex = 67
        '
        'Line30
        '
        Me.Line30.ArrowType = PilotAid.Line.ArrowTypes.None
        Me.Line30.LineType = PilotAid.Line.LineTypes.Vertical
        Me.Line30.Location = New System.Drawing.Point(280, 113)
        Me.Line30.Name = "Line30"
        Me.Line30.Size = New System.Drawing.Size(8, 43)
        Me.Line30.TabIndex = 66
        '
        'Line28
        '
        Me.Line28.ArrowType = PilotAid.Line.ArrowTypes.Right
        Me.Line28.LineType = PilotAid.Line.LineTypes.Horizontal
        Me.Line28.Location = New System.Drawing.Point(208, 120)
        Me.Line28.Name = "Line28"
        Me.Line28.Size = New System.Drawing.Size(16, 16)
        Me.Line28.TabIndex = 64
        '
        'Line26
        '
        Me.Line26.ArrowType = PilotAid.Line.ArrowTypes.Right
        Me.Line26.LineType = PilotAid.Line.LineTypes.Horizontal
        Me.Line26.Location = New System.Drawing.Point(272, 104)
        Me.Line26.Name = "Line26"
        Me.Line26.Size = New System.Drawing.Size(32, 16)
        Me.Line26.TabIndex = 62
        '
        'Line25
        '
        Me.Line25.ArrowType = PilotAid.Line.ArrowTypes.Right
        Me.Line25.LineType = PilotAid.Line.LineTypes.Horizontal
        Me.Line25.Location = New System.Drawing.Point(200, 104)
        Me.Line25.Name = "Line25"
        Me.Line25.Size = New System.Drawing.Size(24, 16)
        Me.Line25.TabIndex = 61
        '
        'Line24
        '
        Me.Line24.ArrowType = PilotAid.Line.ArrowTypes.None
        Me.Line24.LineType = PilotAid.Line.LineTypes.Horizontal
        Me.Line24.Location = New System.Drawing.Point(312, 248)
        Me.Line24.Name = "Line24"
        Me.Line24.Size = New System.Drawing.Size(8, 8)
        Me.Line24.TabIndex = 60
        '
        'Line21
        '
        Me.Line21.ArrowType = PilotAid.Line.ArrowTypes.Right
        Me.Line21.LineType = PilotAid.Line.LineTypes.Horizontal
        Me.Line21.Location = New System.Drawing.Point(64, 72)
        Me.Line21.Name = "Line21"
        Me.Line21.Size = New System.Drawing.Size(24, 16)
        Me.Line21.TabIndex = 57
        '
        'Line20
        '
        Me.Line20.ArrowType = PilotAid.Line.ArrowTypes.Right
        Me.Line20.LineType = PilotAid.Line.LineTypes.Horizontal
        Me.Line20.Location = New System.Drawing.Point(320, 40)
        Me.Line20.Name = "Line20"
        Me.Line20.Size = New System.Drawing.Size(16, 32)
        Me.Line20.TabIndex = 56
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(216, 88)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(72, 16)
        Me.Label16.TabIndex = 53
        Me.Label16.Text = "Accumulator"
        '
        'Label15
        '
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Location = New System.Drawing.Point(336, 40)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(48, 32)
        Me.Label15.TabIndex = 52
        Me.Label15.Text = "Output Bearing"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.Label15, "APB Bearing (0.0)")
        '
        'Label9
        '
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Location = New System.Drawing.Point(304, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(16, 136)
        Me.Label9.TabIndex = 36
        Me.Label9.Text = "+"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Location = New System.Drawing.Point(16, 64)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 32)
        Me.Label8.TabIndex = 35
        Me.Label8.Text = "Input XTE"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.Label8, "APB XTE (0.000)")
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Location = New System.Drawing.Point(16, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 32)
        Me.Label7.TabIndex = 34
        Me.Label7.Text = "Input Bearing"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.Label7, "APB Bearing (0.0)")
        '
        'TextBoxTrackBandwidth
        '
        Me.TextBoxTrackBandwidth.Location = New System.Drawing.Point(80, 168)
        Me.TextBoxTrackBandwidth.Name = "TextBoxTrackBandwidth"
        Me.TextBoxTrackBandwidth.Size = New System.Drawing.Size(32, 20)
        Me.TextBoxTrackBandwidth.TabIndex = 32
        Me.TextBoxTrackBandwidth.Text = "100"
        Me.ToolTip.SetToolTip(Me.TextBoxTrackBandwidth, "Bandwidth (sec)")
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(88, 56)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 16)
        Me.Label11.TabIndex = 29
        Me.Label11.Text = "Gain"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Line22
        '
        Me.Line22.ArrowType = PilotAid.Line.ArrowTypes.Right
        Me.Line22.LineType = PilotAid.Line.LineTypes.Horizontal
        Me.Line22.Location = New System.Drawing.Point(128, 72)
        Me.Line22.Name = "Line22"
        Me.Line22.Size = New System.Drawing.Size(32, 16)
        Me.Line22.TabIndex = 58
        '
        'TabPage6
        '
        Me.TabPage6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage6.Controls.Add(Me.GroupBox2)
        Me.TabPage6.Controls.Add(Me.GroupBox1)
        Me.TabPage6.Location = New System.Drawing.Point(4, 25)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(400, 217)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Misc"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TextBoxMiscOpacity)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Controls.Add(Me.CheckBoxMiscOnTop)
        Me.GroupBox2.Location = New System.Drawing.Point(200, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(152, 88)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Window"
        '
        'TextBoxMiscOpacity
        '
        Me.TextBoxMiscOpacity.Location = New System.Drawing.Point(64, 48)
        Me.TextBoxMiscOpacity.Name = "TextBoxMiscOpacity"
        Me.TextBoxMiscOpacity.Size = New System.Drawing.Size(40, 20)
        Me.TextBoxMiscOpacity.TabIndex = 6
        Me.TextBoxMiscOpacity.Text = "100%"
        Me.ToolTip.SetToolTip(Me.TextBoxMiscOpacity, "Set Opacity of Window (0% is transparent,100% is opague)")
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(8, 48)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(56, 16)
        Me.Label32.TabIndex = 5
        Me.Label32.Text = "Opacity:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBoxMiscOnTop
        '
        Me.CheckBoxMiscOnTop.Location = New System.Drawing.Point(8, 24)
        Me.CheckBoxMiscOnTop.Name = "CheckBoxMiscOnTop"
        Me.CheckBoxMiscOnTop.Size = New System.Drawing.Size(104, 16)
        Me.CheckBoxMiscOnTop.TabIndex = 4
        Me.CheckBoxMiscOnTop.Text = "Keep OnTop"
        Me.ToolTip.SetToolTip(Me.CheckBoxMiscOnTop, "Keep Window Ontop of other windows")
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CheckBoxMiscIndicateBearing)
        Me.GroupBox1.Controls.Add(Me.CheckBoxMiscIndicateAPB)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(168, 88)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "View"
        '
        'CheckBoxMiscIndicateBearing
        '
        Me.CheckBoxMiscIndicateBearing.Location = New System.Drawing.Point(8, 48)
        Me.CheckBoxMiscIndicateBearing.Name = "CheckBoxMiscIndicateBearing"
        Me.CheckBoxMiscIndicateBearing.Size = New System.Drawing.Size(152, 16)
        Me.CheckBoxMiscIndicateBearing.TabIndex = 5
        Me.CheckBoxMiscIndicateBearing.Text = "Indicate Bearing Change"
        Me.ToolTip.SetToolTip(Me.CheckBoxMiscIndicateBearing, "Indicate Bearing Change of more than 1 deg")
        '
        'CheckBoxMiscIndicateAPB
        '
        Me.CheckBoxMiscIndicateAPB.Location = New System.Drawing.Point(8, 24)
        Me.CheckBoxMiscIndicateAPB.Name = "CheckBoxMiscIndicateAPB"
        Me.CheckBoxMiscIndicateAPB.Size = New System.Drawing.Size(152, 16)
        Me.CheckBoxMiscIndicateAPB.TabIndex = 4
        Me.CheckBoxMiscIndicateAPB.Text = "Indicate ABP Change"
        Me.ToolTip.SetToolTip(Me.CheckBoxMiscIndicateAPB, "Indicate Input/Output Changes")
        '
        'ButtonDefaults
        '
        Me.ButtonDefaults.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonDefaults.Location = New System.Drawing.Point(8, 256)
        Me.ButtonDefaults.Name = "ButtonDefaults"
        Me.ButtonDefaults.Size = New System.Drawing.Size(56, 24)
        Me.ButtonDefaults.TabIndex = 4
        Me.ButtonDefaults.Text = "Defaults"
        Me.ToolTip.SetToolTip(Me.ButtonDefaults, "Load Defaults Setting")
        '
        'FormOptions
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(408, 286)
        Me.Controls.Add(Me.ButtonDefaults)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ButtonApply)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonOk)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PilotAid - Options"
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButtonOk As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonApply As System.Windows.Forms.Button
    Friend WithEvents ListBoxOutputData As System.Windows.Forms.ListBox
    Friend WithEvents Line1 As PilotAid.Line
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Line2 As PilotAid.Line
    Friend WithEvents Line3 As PilotAid.Line
    Friend WithEvents Line4 As PilotAid.Line
    Friend WithEvents Line5 As PilotAid.Line
    Friend WithEvents Line6 As PilotAid.Line
    Friend WithEvents Line7 As PilotAid.Line
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Line8 As PilotAid.Line
    Friend WithEvents Line9 As PilotAid.Line
    Friend WithEvents Line10 As PilotAid.Line
    Friend WithEvents Line11 As PilotAid.Line
    Friend WithEvents Line13 As PilotAid.Line
    Friend WithEvents Line14 As PilotAid.Line
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Line15 As PilotAid.Line
    Friend WithEvents Line16 As PilotAid.Line
    Friend WithEvents Line17 As PilotAid.Line
    Friend WithEvents Line18 As PilotAid.Line
    Friend WithEvents Line19 As PilotAid.Line
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxMiscIndicateAPB As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxMiscIndicateBearing As System.Windows.Forms.CheckBox
    Friend WithEvents Line12 As PilotAid.Line
    Friend WithEvents Line20 As PilotAid.Line
    Friend WithEvents Line21 As PilotAid.Line
    Friend WithEvents Line22 As PilotAid.Line
    Friend WithEvents Line23 As PilotAid.Line
    Friend WithEvents Line24 As PilotAid.Line
    Friend WithEvents Line25 As PilotAid.Line
    Friend WithEvents Line26 As PilotAid.Line
    Friend WithEvents Line27 As PilotAid.Line
    Friend WithEvents Line28 As PilotAid.Line
    Friend WithEvents Line29 As PilotAid.Line
    Friend WithEvents Line30 As PilotAid.Line
    Friend WithEvents Line31 As PilotAid.Line
    Friend WithEvents Line32 As PilotAid.Line
    Friend WithEvents Line33 As PilotAid.Line
    Friend WithEvents Line34 As PilotAid.Line
    Friend WithEvents Line35 As PilotAid.Line
    Friend WithEvents Line36 As PilotAid.Line
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxOutputRate As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxInputRate As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TextBoxTrackBoatSpeed As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTrackBandwidth As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTrackInterval As System.Windows.Forms.TextBox
    Friend WithEvents LabelTrackGainXte As System.Windows.Forms.Label
    Friend WithEvents LabelTrackGainOffset As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Line38 As PilotAid.Line
    Friend WithEvents TextBoxTrackDamping As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBoxManualBearingRange As System.Windows.Forms.TextBox
    Friend WithEvents Line40 As PilotAid.Line
    Friend WithEvents TextBoxManualBearingRate As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTrackXteLimit As System.Windows.Forms.TextBox
    Friend WithEvents Line37 As PilotAid.Line
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxMiscOnTop As System.Windows.Forms.CheckBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TextBoxMiscOpacity As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TextBoxManualXteAlarm As System.Windows.Forms.TextBox
    Friend WithEvents Line39 As PilotAid.Line
    Friend WithEvents CheckBoxOutputSendArrival As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxOutputSendId As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBoxOutputPort As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxInputPort As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxManualBearingSource As System.Windows.Forms.ComboBox
    Friend WithEvents Line41 As PilotAid.Line
    Friend WithEvents Line42 As PilotAid.Line
    Friend WithEvents ComboBoxTrackBearingSource As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxInputApbInterval As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxInputShowAll As System.Windows.Forms.CheckBox
    Friend WithEvents TextBoxInputApbInterval As System.Windows.Forms.TextBox
End Class
