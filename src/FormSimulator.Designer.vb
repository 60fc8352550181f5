<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSimulator
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents PanelXte As System.Windows.Forms.Panel
    Friend WithEvents PanelBearing As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBoxXteMax As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxXteMin As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxOffsetOffset As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxBearingOffset As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxXteOffset As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxBearingMax As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxBearingMin As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBoxOffsetMax As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxOffsetMin As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonStart As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxGain As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TextBoxTime As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents CheckBoxRealTime As System.Windows.Forms.CheckBox
    Friend WithEvents VScrollBarTrackBandwidth As System.Windows.Forms.VScrollBar
    Friend WithEvents VScrollBarTrackDamping As System.Windows.Forms.VScrollBar
    Friend WithEvents TextBoxTrackBandwidth As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTrackDamping As System.Windows.Forms.TextBox
    Friend WithEvents PanelOffset As System.Windows.Forms.Panel
    Friend WithEvents CheckBoxAcquired As System.Windows.Forms.CheckBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormSimulator))
        Me.PanelXte = New System.Windows.Forms.Panel()
        Me.PanelBearing = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TextBoxTime = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBoxOffsetMax = New System.Windows.Forms.TextBox()
        Me.TextBoxOffsetMin = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBoxBearingMax = New System.Windows.Forms.TextBox()
        Me.TextBoxBearingMin = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBoxXteMax = New System.Windows.Forms.TextBox()
        Me.TextBoxXteMin = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBoxOffsetOffset = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBoxBearingOffset = New System.Windows.Forms.TextBox()
        Me.TextBoxXteOffset = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.CheckBoxRealTime = New System.Windows.Forms.CheckBox()
        Me.ButtonStart = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.CheckBoxAcquired = New System.Windows.Forms.CheckBox()
        Me.TextBoxTrackDamping = New System.Windows.Forms.TextBox()
        Me.TextBoxTrackBandwidth = New System.Windows.Forms.TextBox()
        Me.VScrollBarTrackDamping = New System.Windows.Forms.VScrollBar()
        Me.VScrollBarTrackBandwidth = New System.Windows.Forms.VScrollBar()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBoxGain = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.PanelOffset = New System.Windows.Forms.Panel()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelXte
        '
        Me.PanelXte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelXte.Location = New System.Drawing.Point(8, 96)
        Me.PanelXte.Name = "PanelXte"
        Me.PanelXte.Size = New System.Drawing.Size(712, 72)
        Me.PanelXte.TabIndex = 21
        '
        'PanelBearing
        '
        Me.PanelBearing.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBearing.Location = New System.Drawing.Point(8, 256)
        Me.PanelBearing.Name = "PanelBearing"
        Me.PanelBearing.Size = New System.Drawing.Size(712, 80)
        Me.PanelBearing.TabIndex = 22
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TextBoxTime)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.TextBoxOffsetMax)
        Me.GroupBox1.Controls.Add(Me.TextBoxOffsetMin)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.TextBoxBearingMax)
        Me.GroupBox1.Controls.Add(Me.TextBoxBearingMin)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.TextBoxXteMax)
        Me.GroupBox1.Controls.Add(Me.TextBoxXteMin)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(168, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(248, 80)
        Me.GroupBox1.TabIndex = 32
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Display Range"
        '
        'TextBoxTime
        '
        Me.TextBoxTime.Location = New System.Drawing.Point(200, 56)
        Me.TextBoxTime.Name = "TextBoxTime"
        Me.TextBoxTime.Size = New System.Drawing.Size(40, 20)
        Me.TextBoxTime.TabIndex = 29
        Me.TextBoxTime.Text = "300"
        Me.ToolTip.SetToolTip(Me.TextBoxTime, "Display Time (sec)")
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(200, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 16)
        Me.Label11.TabIndex = 30
        Me.Label11.Text = "Time:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBoxOffsetMax
        '
        Me.TextBoxOffsetMax.Location = New System.Drawing.Point(96, 56)
        Me.TextBoxOffsetMax.Name = "TextBoxOffsetMax"
        Me.TextBoxOffsetMax.Size = New System.Drawing.Size(40, 20)
        Me.TextBoxOffsetMax.TabIndex = 23
        Me.TextBoxOffsetMax.Text = "10"
        Me.ToolTip.SetToolTip(Me.TextBoxOffsetMax, "Display Max Offset (deg)")
        '
        'TextBoxOffsetMin
        '
        Me.TextBoxOffsetMin.Location = New System.Drawing.Point(96, 32)
        Me.TextBoxOffsetMin.Name = "TextBoxOffsetMin"
        Me.TextBoxOffsetMin.Size = New System.Drawing.Size(40, 20)
        Me.TextBoxOffsetMin.TabIndex = 22
        Me.TextBoxOffsetMin.Text = "-10"
        Me.ToolTip.SetToolTip(Me.TextBoxOffsetMin, "Display Min Offset (deg)")
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(96, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 16)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "Offset"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBoxBearingMax
        '
        Me.TextBoxBearingMax.Location = New System.Drawing.Point(144, 56)
        Me.TextBoxBearingMax.Name = "TextBoxBearingMax"
        Me.TextBoxBearingMax.Size = New System.Drawing.Size(40, 20)
        Me.TextBoxBearingMax.TabIndex = 20
        Me.TextBoxBearingMax.Text = "20"
        Me.ToolTip.SetToolTip(Me.TextBoxBearingMax, "Display Max Bearing (deg)")
        '
        'TextBoxBearingMin
        '
        Me.TextBoxBearingMin.Location = New System.Drawing.Point(144, 32)
        Me.TextBoxBearingMin.Name = "TextBoxBearingMin"
        Me.TextBoxBearingMin.Size = New System.Drawing.Size(40, 20)
        Me.TextBoxBearingMin.TabIndex = 19
        Me.TextBoxBearingMin.Text = "-20"
        Me.ToolTip.SetToolTip(Me.TextBoxBearingMin, "Display Min Bearing (deg)")
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(136, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 16)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "Bearing"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxXteMax
        '
        Me.TextBoxXteMax.Location = New System.Drawing.Point(48, 56)
        Me.TextBoxXteMax.Name = "TextBoxXteMax"
        Me.TextBoxXteMax.Size = New System.Drawing.Size(40, 20)
        Me.TextBoxXteMax.TabIndex = 12
        Me.TextBoxXteMax.Text = "0.040"
        Me.ToolTip.SetToolTip(Me.TextBoxXteMax, "Display Max XTE (mn)")
        '
        'TextBoxXteMin
        '
        Me.TextBoxXteMin.Location = New System.Drawing.Point(48, 32)
        Me.TextBoxXteMin.Name = "TextBoxXteMin"
        Me.TextBoxXteMin.Size = New System.Drawing.Size(40, 20)
        Me.TextBoxXteMin.TabIndex = 11
        Me.TextBoxXteMin.Text = "-.040"
        Me.ToolTip.SetToolTip(Me.TextBoxXteMin, "Display Min XTE (mn)")
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 16)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Max:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 16)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Min:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(56, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 16)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Xte"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.TextBoxOffsetOffset)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.TextBoxBearingOffset)
        Me.GroupBox2.Controls.Add(Me.TextBoxXteOffset)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(152, 80)
        Me.GroupBox2.TabIndex = 33
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Initial Conditions"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(56, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 16)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Offset"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBoxOffsetOffset
        '
        Me.TextBoxOffsetOffset.Location = New System.Drawing.Point(56, 40)
        Me.TextBoxOffsetOffset.Name = "TextBoxOffsetOffset"
        Me.TextBoxOffsetOffset.Size = New System.Drawing.Size(40, 20)
        Me.TextBoxOffsetOffset.TabIndex = 12
        Me.TextBoxOffsetOffset.Text = "0"
        Me.ToolTip.SetToolTip(Me.TextBoxOffsetOffset, "Initial Offset (deg), will track to 0")
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(96, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 16)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Bearing"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxBearingOffset
        '
        Me.TextBoxBearingOffset.Location = New System.Drawing.Point(104, 40)
        Me.TextBoxBearingOffset.Name = "TextBoxBearingOffset"
        Me.TextBoxBearingOffset.Size = New System.Drawing.Size(40, 20)
        Me.TextBoxBearingOffset.TabIndex = 10
        Me.TextBoxBearingOffset.Text = "0"
        Me.ToolTip.SetToolTip(Me.TextBoxBearingOffset, "Initial Bearing (deg), will track to 0")
        '
        'TextBoxXteOffset
        '
        Me.TextBoxXteOffset.Location = New System.Drawing.Point(8, 40)
        Me.TextBoxXteOffset.Name = "TextBoxXteOffset"
        Me.TextBoxXteOffset.Size = New System.Drawing.Size(40, 20)
        Me.TextBoxXteOffset.TabIndex = 8
        Me.TextBoxXteOffset.Text = ".040"
        Me.ToolTip.SetToolTip(Me.TextBoxXteOffset, "Initial XTE (nm), will track to 0")
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 16)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Xte"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.CheckBoxRealTime)
        Me.GroupBox3.Controls.Add(Me.ButtonStart)
        Me.GroupBox3.Location = New System.Drawing.Point(632, 8)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(88, 80)
        Me.GroupBox3.TabIndex = 34
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Control"
        '
        'CheckBoxRealTime
        '
        Me.CheckBoxRealTime.Location = New System.Drawing.Point(8, 56)
        Me.CheckBoxRealTime.Name = "CheckBoxRealTime"
        Me.CheckBoxRealTime.Size = New System.Drawing.Size(76, 16)
        Me.CheckBoxRealTime.TabIndex = 22
        Me.CheckBoxRealTime.Text = "Real Time"
        '
        'ButtonStart
        '
        Me.ButtonStart.Location = New System.Drawing.Point(8, 24)
        Me.ButtonStart.Name = "ButtonStart"
        Me.ButtonStart.Size = New System.Drawing.Size(56, 24)
        Me.ButtonStart.TabIndex = 21
        Me.ButtonStart.Text = "Start"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.CheckBoxAcquired)
        Me.GroupBox4.Controls.Add(Me.TextBoxTrackDamping)
        Me.GroupBox4.Controls.Add(Me.TextBoxTrackBandwidth)
        Me.GroupBox4.Controls.Add(Me.VScrollBarTrackDamping)
        Me.GroupBox4.Controls.Add(Me.VScrollBarTrackBandwidth)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.TextBoxGain)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Location = New System.Drawing.Point(424, 8)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(200, 80)
        Me.GroupBox4.TabIndex = 35
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Track Options"
        '
        'CheckBoxAcquired
        '
        Me.CheckBoxAcquired.Location = New System.Drawing.Point(8, 56)
        Me.CheckBoxAcquired.Name = "CheckBoxAcquired"
        Me.CheckBoxAcquired.Size = New System.Drawing.Size(72, 16)
        Me.CheckBoxAcquired.TabIndex = 42
        Me.CheckBoxAcquired.Text = "Acquired"
        Me.ToolTip.SetToolTip(Me.CheckBoxAcquired, "Acquired")
        '
        'TextBoxTrackDamping
        '
        Me.TextBoxTrackDamping.Location = New System.Drawing.Point(80, 32)
        Me.TextBoxTrackDamping.Name = "TextBoxTrackDamping"
        Me.TextBoxTrackDamping.Size = New System.Drawing.Size(40, 20)
        Me.TextBoxTrackDamping.TabIndex = 41
        Me.TextBoxTrackDamping.Text = ".707"
        Me.ToolTip.SetToolTip(Me.TextBoxTrackDamping, "Damping Factor")
        '
        'TextBoxTrackBandwidth
        '
        Me.TextBoxTrackBandwidth.Location = New System.Drawing.Point(80, 16)
        Me.TextBoxTrackBandwidth.Name = "TextBoxTrackBandwidth"
        Me.TextBoxTrackBandwidth.Size = New System.Drawing.Size(40, 20)
        Me.TextBoxTrackBandwidth.TabIndex = 40
        Me.TextBoxTrackBandwidth.Text = "100"
        Me.ToolTip.SetToolTip(Me.TextBoxTrackBandwidth, "Bandwidth (sec)")
        '
        'VScrollBarTrackDamping
        '
        Me.VScrollBarTrackDamping.Location = New System.Drawing.Point(120, 32)
        Me.VScrollBarTrackDamping.Name = "VScrollBarTrackDamping"
        Me.VScrollBarTrackDamping.Size = New System.Drawing.Size(16, 16)
        Me.VScrollBarTrackDamping.TabIndex = 39
        '
        'VScrollBarTrackBandwidth
        '
        Me.VScrollBarTrackBandwidth.Location = New System.Drawing.Point(120, 16)
        Me.VScrollBarTrackBandwidth.Name = "VScrollBarTrackBandwidth"
        Me.VScrollBarTrackBandwidth.Size = New System.Drawing.Size(16, 16)
        Me.VScrollBarTrackBandwidth.TabIndex = 38
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 32)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(64, 16)
        Me.Label10.TabIndex = 35
        Me.Label10.Text = "Damping"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 16)
        Me.Label9.TabIndex = 34
        Me.Label9.Text = "Bandwidth"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBoxGain
        '
        Me.TextBoxGain.Location = New System.Drawing.Point(152, 32)
        Me.TextBoxGain.Name = "TextBoxGain"
        Me.TextBoxGain.Size = New System.Drawing.Size(40, 20)
        Me.TextBoxGain.TabIndex = 31
        Me.TextBoxGain.Text = "1"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(152, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(40, 16)
        Me.Label13.TabIndex = 32
        Me.Label13.Text = "Gain:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelOffset
        '
        Me.PanelOffset.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelOffset.Location = New System.Drawing.Point(8, 176)
        Me.PanelOffset.Name = "PanelOffset"
        Me.PanelOffset.Size = New System.Drawing.Size(712, 72)
        Me.PanelOffset.TabIndex = 36
        '
        'FormSimulator
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(728, 350)
        Me.Controls.Add(Me.PanelOffset)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PanelBearing)
        Me.Controls.Add(Me.PanelXte)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "FormSimulator"
        Me.Text = "PilotAid - Simulator"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
