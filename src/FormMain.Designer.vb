Partial Class FormMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents MainMenu As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents StatusBar As System.Windows.Forms.StatusBar
    Friend WithEvents MenuItemOptionsInput As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemOptionsOutput As System.Windows.Forms.MenuItem
    Friend WithEvents TimerInput As System.Windows.Forms.Timer
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemFileExit As MenuItem
    Friend WithEvents MenuItem2 As MenuItem
    Friend WithEvents MenuItemViewOnTop As MenuItem
    Friend WithEvents MenuItemOptionsManual As MenuItem
    Friend WithEvents MenuItemOptionsTrack As MenuItem
    Friend WithEvents MenuItemViewIndicateAPB As MenuItem
    Friend WithEvents MenuItem9 As MenuItem
    Friend WithEvents MenuItemViewIndicateBearing As MenuItem
    Friend WithEvents MenuItemHelpDiagram As MenuItem
    Friend WithEvents MenuItemHelpAbout As MenuItem
    Friend WithEvents LabelOutputXTE As Label
    Friend WithEvents LabelOffsetBearing As Label
    Friend WithEvents LabelInputXTE As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents LabelInputBearing As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents ButtonDodgeRightRight As Button
    Friend WithEvents ButtonDodgeLeftLeft As Button
    Friend WithEvents ButtonDodgeRight As Button
    Friend WithEvents ButtonDodgeLeft As Button
    Friend WithEvents ButtonDodgeReset As Button
    Friend WithEvents GroupBoxTrack As GroupBox
    Friend WithEvents GroupBoxManual As GroupBox
    Friend WithEvents ButtonOffsetRight As Button
    Friend WithEvents ButtonOffsetLeft As Button
    Friend WithEvents ButtonOffsetReset As Button
    Friend WithEvents TextBoxTrackBandwidthAdjust As TextBox
    Friend WithEvents VScrollBarTrackBandwidthAdjust As VScrollBar
    Friend WithEvents ButtonOffsetRightRight As Button
    Friend WithEvents ButtonOffsetLeftLeft As Button
    Friend WithEvents LabelXTE As Label
    Friend WithEvents MenuItem5 As MenuItem
    Friend WithEvents MenuItem6 As MenuItem
    Friend WithEvents MenuItemOptionsSimulator As MenuItem
    Friend WithEvents GroupBoxData As GroupBox
    Friend WithEvents LabelOutputBearing As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents StatusBarPanel1 As StatusBarPanel
    Friend WithEvents StatusBarPanel2 As StatusBarPanel
    Friend WithEvents MenuItemViewLog As MenuItem
    Friend WithEvents GroupBoxDodge As GroupBox
    Friend WithEvents ToolBar As ToolBar
    Friend WithEvents ToolBarButton1 As ToolBarButton
    Friend WithEvents ToolBarButton2 As ToolBarButton
    Friend WithEvents ToolBarButton3 As ToolBarButton
    Friend WithEvents ToolBarButton4 As ToolBarButton
    Friend WithEvents ToolBarButton5 As ToolBarButton
    Friend WithEvents ToolBarButton6 As ToolBarButton
    Friend WithEvents ToolBarButton7 As ToolBarButton
    Friend WithEvents ImageList As ImageList
    Friend WithEvents ToolBarButton8 As ToolBarButton
    Friend WithEvents ToolBarButton9 As ToolBarButton
    Friend WithEvents ToolBarButton10 As ToolBarButton
    Friend WithEvents ToolBarButton11 As ToolBarButton
    Friend WithEvents ToolBarButton12 As ToolBarButton
    Friend WithEvents CheckBoxTrackBandwidthSlow As CheckBox
    Friend WithEvents CheckBoxTrackBandwidthMedium As CheckBox
    Friend WithEvents CheckBoxTrackBandwidthFast As CheckBox
    Friend WithEvents MenuItemHelpAcquire As MenuItem
    Friend WithEvents MenuItem11 As MenuItem
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormMain))
        Me.MainMenu = New System.Windows.Forms.MainMenu(Me.components)
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItemFileExit = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItemViewOnTop = New System.Windows.Forms.MenuItem()
        Me.MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.MenuItemViewIndicateAPB = New System.Windows.Forms.MenuItem()
        Me.MenuItemViewIndicateBearing = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.MenuItemViewLog = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItemOptionsInput = New System.Windows.Forms.MenuItem()
        Me.MenuItemOptionsOutput = New System.Windows.Forms.MenuItem()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.MenuItemOptionsManual = New System.Windows.Forms.MenuItem()
        Me.MenuItemOptionsTrack = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.MenuItemOptionsSimulator = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuItemHelpAcquire = New System.Windows.Forms.MenuItem()
        Me.MenuItemHelpDiagram = New System.Windows.Forms.MenuItem()
        Me.MenuItem11 = New System.Windows.Forms.MenuItem()
        Me.MenuItemHelpAbout = New System.Windows.Forms.MenuItem()
        Me.StatusBar = New System.Windows.Forms.StatusBar()
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel()
        Me.StatusBarPanel2 = New System.Windows.Forms.StatusBarPanel()
        Me.TimerInput = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.LabelOutputXTE = New System.Windows.Forms.Label()
        Me.LabelOffsetBearing = New System.Windows.Forms.Label()
        Me.LabelInputXTE = New System.Windows.Forms.Label()
        Me.LabelInputBearing = New System.Windows.Forms.Label()
        Me.ButtonDodgeRightRight = New System.Windows.Forms.Button()
        Me.ButtonDodgeLeftLeft = New System.Windows.Forms.Button()
        Me.ButtonDodgeRight = New System.Windows.Forms.Button()
        Me.ButtonDodgeLeft = New System.Windows.Forms.Button()
        Me.ButtonDodgeReset = New System.Windows.Forms.Button()
        Me.TextBoxTrackBandwidthAdjust = New System.Windows.Forms.TextBox()
        Me.ButtonOffsetRight = New System.Windows.Forms.Button()
        Me.ButtonOffsetLeft = New System.Windows.Forms.Button()
        Me.ButtonOffsetReset = New System.Windows.Forms.Button()
        Me.VScrollBarTrackBandwidthAdjust = New System.Windows.Forms.VScrollBar()
        Me.ButtonOffsetRightRight = New System.Windows.Forms.Button()
        Me.ButtonOffsetLeftLeft = New System.Windows.Forms.Button()
        Me.LabelOutputBearing = New System.Windows.Forms.Label()
        Me.CheckBoxTrackBandwidthSlow = New System.Windows.Forms.CheckBox()
        Me.CheckBoxTrackBandwidthMedium = New System.Windows.Forms.CheckBox()
        Me.CheckBoxTrackBandwidthFast = New System.Windows.Forms.CheckBox()
        Me.GroupBoxData = New System.Windows.Forms.GroupBox()
        Me.LabelXTE = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBoxDodge = New System.Windows.Forms.GroupBox()
        Me.GroupBoxTrack = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBoxManual = New System.Windows.Forms.GroupBox()
        Me.ToolBar = New System.Windows.Forms.ToolBar()
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton6 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton7 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton8 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton9 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton10 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton11 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton12 = New System.Windows.Forms.ToolBarButton()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxData.SuspendLayout()
        Me.GroupBoxDodge.SuspendLayout()
        Me.GroupBoxTrack.SuspendLayout()
        Me.GroupBoxManual.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu
        '
        Me.MainMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItem3, Me.MenuItem4})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItemFileExit})
        Me.MenuItem1.Text = "File"
        '
        'MenuItemFileExit
        '
        Me.MenuItemFileExit.Index = 0
        Me.MenuItemFileExit.Text = "Exit"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItemViewOnTop, Me.MenuItem9, Me.MenuItemViewIndicateAPB, Me.MenuItemViewIndicateBearing, Me.MenuItem5, Me.MenuItemViewLog})
        Me.MenuItem2.Text = "View"
        '
        'MenuItemViewOnTop
        '
        Me.MenuItemViewOnTop.Checked = True
        Me.MenuItemViewOnTop.Index = 0
        Me.MenuItemViewOnTop.Text = "Keep Window on Top"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 1
        Me.MenuItem9.Text = "-"
        '
        'MenuItemViewIndicateAPB
        '
        Me.MenuItemViewIndicateAPB.Index = 2
        Me.MenuItemViewIndicateAPB.Text = "Indicate ABP Change"
        '
        'MenuItemViewIndicateBearing
        '
        Me.MenuItemViewIndicateBearing.Index = 3
        Me.MenuItemViewIndicateBearing.Text = "Indicate Bearing Change"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 4
        Me.MenuItem5.Text = "-"
        '
        'MenuItemViewLog
        '
        Me.MenuItemViewLog.Index = 5
        Me.MenuItemViewLog.Text = "Status Log..."
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItemOptionsInput, Me.MenuItemOptionsOutput, Me.MenuItem8, Me.MenuItemOptionsManual, Me.MenuItemOptionsTrack, Me.MenuItem6, Me.MenuItemOptionsSimulator})
        Me.MenuItem3.Text = "Options"
        '
        'MenuItemOptionsInput
        '
        Me.MenuItemOptionsInput.Index = 0
        Me.MenuItemOptionsInput.Text = "NMEA Input..."
        '
        'MenuItemOptionsOutput
        '
        Me.MenuItemOptionsOutput.Index = 1
        Me.MenuItemOptionsOutput.Text = "NMEA Output..."
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 2
        Me.MenuItem8.Text = "-"
        '
        'MenuItemOptionsManual
        '
        Me.MenuItemOptionsManual.Index = 3
        Me.MenuItemOptionsManual.Text = "Manual Offset..."
        '
        'MenuItemOptionsTrack
        '
        Me.MenuItemOptionsTrack.Index = 4
        Me.MenuItemOptionsTrack.Text = "Track Offset..."
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 5
        Me.MenuItem6.Text = "-"
        '
        'MenuItemOptionsSimulator
        '
        Me.MenuItemOptionsSimulator.Index = 6
        Me.MenuItemOptionsSimulator.Text = "Simulator..."
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 3
        Me.MenuItem4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItemHelpAcquire, Me.MenuItemHelpDiagram, Me.MenuItem11, Me.MenuItemHelpAbout})
        Me.MenuItem4.Text = "Help"
        '
        'MenuItemHelpAcquire
        '
        Me.MenuItemHelpAcquire.Index = 0
        Me.MenuItemHelpAcquire.Text = "Acquire Waypoint..."
        '
        'MenuItemHelpDiagram
        '
        Me.MenuItemHelpDiagram.Index = 1
        Me.MenuItemHelpDiagram.Text = "Block Diagram..."
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 2
        Me.MenuItem11.Text = "-"
        '
        'MenuItemHelpAbout
        '
        Me.MenuItemHelpAbout.Index = 3
        Me.MenuItemHelpAbout.Text = "About..."
        '
        'StatusBar
        '
        Me.StatusBar.Location = New System.Drawing.Point(0, 209)
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1, Me.StatusBarPanel2})
        Me.StatusBar.ShowPanels = True
        Me.StatusBar.Size = New System.Drawing.Size(392, 24)
        Me.StatusBar.TabIndex = 1
        Me.StatusBar.Text = "StatusBar1"
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.StatusBarPanel1.MinWidth = 4
        Me.StatusBarPanel1.Name = "StatusBarPanel1"
        Me.StatusBarPanel1.Text = "Track"
        Me.StatusBarPanel1.ToolTipText = "State"
        Me.StatusBarPanel1.Width = 42
        '
        'StatusBarPanel2
        '
        Me.StatusBarPanel2.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarPanel2.Name = "StatusBarPanel2"
        Me.StatusBarPanel2.Text = "Error Code"
        Me.StatusBarPanel2.ToolTipText = "Status"
        Me.StatusBarPanel2.Width = 333
        '
        'TimerInput
        '
        Me.TimerInput.Interval = 250
        '
        'LabelOutputXTE
        '
        Me.LabelOutputXTE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelOutputXTE.Location = New System.Drawing.Point(136, 40)
        Me.LabelOutputXTE.Name = "LabelOutputXTE"
        Me.LabelOutputXTE.Size = New System.Drawing.Size(40, 16)
        Me.LabelOutputXTE.TabIndex = 58
        Me.LabelOutputXTE.Text = "1.000"
        Me.LabelOutputXTE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip.SetToolTip(Me.LabelOutputXTE, "Output XTE (nm)")
        '
        'LabelOffsetBearing
        '
        Me.LabelOffsetBearing.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelOffsetBearing.Location = New System.Drawing.Point(95, 24)
        Me.LabelOffsetBearing.Name = "LabelOffsetBearing"
        Me.LabelOffsetBearing.Size = New System.Drawing.Size(42, 17)
        Me.LabelOffsetBearing.TabIndex = 57
        Me.LabelOffsetBearing.Text = "-99.9"
        Me.LabelOffsetBearing.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip.SetToolTip(Me.LabelOffsetBearing, "Offset Bearing (deg)")
        '
        'LabelInputXTE
        '
        Me.LabelInputXTE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelInputXTE.Location = New System.Drawing.Point(56, 40)
        Me.LabelInputXTE.Name = "LabelInputXTE"
        Me.LabelInputXTE.Size = New System.Drawing.Size(40, 16)
        Me.LabelInputXTE.TabIndex = 56
        Me.LabelInputXTE.Text = "1.000"
        Me.LabelInputXTE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip.SetToolTip(Me.LabelInputXTE, "Input XTE (nm)")
        '
        'LabelInputBearing
        '
        Me.LabelInputBearing.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelInputBearing.Location = New System.Drawing.Point(56, 24)
        Me.LabelInputBearing.Name = "LabelInputBearing"
        Me.LabelInputBearing.Size = New System.Drawing.Size(40, 17)
        Me.LabelInputBearing.TabIndex = 50
        Me.LabelInputBearing.Text = "100.0"
        Me.LabelInputBearing.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip.SetToolTip(Me.LabelInputBearing, "Input Bearing (deg)")
        '
        'ButtonDodgeRightRight
        '
        Me.ButtonDodgeRightRight.Location = New System.Drawing.Point(88, 16)
        Me.ButtonDodgeRightRight.Name = "ButtonDodgeRightRight"
        Me.ButtonDodgeRightRight.Size = New System.Drawing.Size(28, 20)
        Me.ButtonDodgeRightRight.TabIndex = 46
        Me.ButtonDodgeRightRight.Text = ">>"
        Me.ToolTip.SetToolTip(Me.ButtonDodgeRightRight, "Dodge +10")
        '
        'ButtonDodgeLeftLeft
        '
        Me.ButtonDodgeLeftLeft.Location = New System.Drawing.Point(8, 16)
        Me.ButtonDodgeLeftLeft.Name = "ButtonDodgeLeftLeft"
        Me.ButtonDodgeLeftLeft.Size = New System.Drawing.Size(28, 20)
        Me.ButtonDodgeLeftLeft.TabIndex = 45
        Me.ButtonDodgeLeftLeft.Text = "<<"
        Me.ToolTip.SetToolTip(Me.ButtonDodgeLeftLeft, "Dodge -10")
        '
        'ButtonDodgeRight
        '
        Me.ButtonDodgeRight.Location = New System.Drawing.Point(60, 16)
        Me.ButtonDodgeRight.Name = "ButtonDodgeRight"
        Me.ButtonDodgeRight.Size = New System.Drawing.Size(28, 20)
        Me.ButtonDodgeRight.TabIndex = 44
        Me.ButtonDodgeRight.Text = ">"
        Me.ToolTip.SetToolTip(Me.ButtonDodgeRight, "Dodge +1")
        '
        'ButtonDodgeLeft
        '
        Me.ButtonDodgeLeft.Location = New System.Drawing.Point(32, 16)
        Me.ButtonDodgeLeft.Name = "ButtonDodgeLeft"
        Me.ButtonDodgeLeft.Size = New System.Drawing.Size(28, 20)
        Me.ButtonDodgeLeft.TabIndex = 43
        Me.ButtonDodgeLeft.Text = "<"
        Me.ToolTip.SetToolTip(Me.ButtonDodgeLeft, "Dodge -1")
        '
        'ButtonDodgeReset
        '
        Me.ButtonDodgeReset.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonDodgeReset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonDodgeReset.Location = New System.Drawing.Point(124, 16)
        Me.ButtonDodgeReset.Name = "ButtonDodgeReset"
        Me.ButtonDodgeReset.Size = New System.Drawing.Size(54, 20)
        Me.ButtonDodgeReset.TabIndex = 42
        Me.ButtonDodgeReset.Text = "Resume"
        Me.ToolTip.SetToolTip(Me.ButtonDodgeReset, "Cancel Dodge and Resume Course")
        Me.ButtonDodgeReset.UseVisualStyleBackColor = False
        Me.ButtonDodgeReset.Visible = False
        '
        'TextBoxTrackBandwidthAdjust
        '
        Me.TextBoxTrackBandwidthAdjust.Location = New System.Drawing.Point(72, 16)
        Me.TextBoxTrackBandwidthAdjust.Name = "TextBoxTrackBandwidthAdjust"
        Me.TextBoxTrackBandwidthAdjust.Size = New System.Drawing.Size(24, 20)
        Me.TextBoxTrackBandwidthAdjust.TabIndex = 40
        Me.TextBoxTrackBandwidthAdjust.Text = "0"
        Me.ToolTip.SetToolTip(Me.TextBoxTrackBandwidthAdjust, "Sensitivity Adjustment (smaller is slower)")
        '
        'ButtonOffsetRight
        '
        Me.ButtonOffsetRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonOffsetRight.Location = New System.Drawing.Point(60, 16)
        Me.ButtonOffsetRight.Name = "ButtonOffsetRight"
        Me.ButtonOffsetRight.Size = New System.Drawing.Size(28, 20)
        Me.ButtonOffsetRight.TabIndex = 63
        Me.ButtonOffsetRight.Text = ">"
        Me.ToolTip.SetToolTip(Me.ButtonOffsetRight, "Offset +1")
        '
        'ButtonOffsetLeft
        '
        Me.ButtonOffsetLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonOffsetLeft.Location = New System.Drawing.Point(32, 16)
        Me.ButtonOffsetLeft.Name = "ButtonOffsetLeft"
        Me.ButtonOffsetLeft.Size = New System.Drawing.Size(28, 20)
        Me.ButtonOffsetLeft.TabIndex = 62
        Me.ButtonOffsetLeft.Text = "<"
        Me.ToolTip.SetToolTip(Me.ButtonOffsetLeft, "Offset -1")
        '
        'ButtonOffsetReset
        '
        Me.ButtonOffsetReset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonOffsetReset.Location = New System.Drawing.Point(128, 16)
        Me.ButtonOffsetReset.Name = "ButtonOffsetReset"
        Me.ButtonOffsetReset.Size = New System.Drawing.Size(48, 20)
        Me.ButtonOffsetReset.TabIndex = 64
        Me.ButtonOffsetReset.Text = "Reset"
        Me.ToolTip.SetToolTip(Me.ButtonOffsetReset, "Reset Offset")
        '
        'VScrollBarTrackBandwidthAdjust
        '
        Me.VScrollBarTrackBandwidthAdjust.LargeChange = 1
        Me.VScrollBarTrackBandwidthAdjust.Location = New System.Drawing.Point(98, 18)
        Me.VScrollBarTrackBandwidthAdjust.Name = "VScrollBarTrackBandwidthAdjust"
        Me.VScrollBarTrackBandwidthAdjust.Size = New System.Drawing.Size(16, 16)
        Me.VScrollBarTrackBandwidthAdjust.TabIndex = 42
        Me.ToolTip.SetToolTip(Me.VScrollBarTrackBandwidthAdjust, "Sensitivity Adjustment (smaller is slower)")
        '
        'ButtonOffsetRightRight
        '
        Me.ButtonOffsetRightRight.Location = New System.Drawing.Point(88, 16)
        Me.ButtonOffsetRightRight.Name = "ButtonOffsetRightRight"
        Me.ButtonOffsetRightRight.Size = New System.Drawing.Size(28, 20)
        Me.ButtonOffsetRightRight.TabIndex = 65
        Me.ButtonOffsetRightRight.Text = ">>"
        Me.ToolTip.SetToolTip(Me.ButtonOffsetRightRight, "Offset +10")
        '
        'ButtonOffsetLeftLeft
        '
        Me.ButtonOffsetLeftLeft.Location = New System.Drawing.Point(8, 16)
        Me.ButtonOffsetLeftLeft.Name = "ButtonOffsetLeftLeft"
        Me.ButtonOffsetLeftLeft.Size = New System.Drawing.Size(28, 20)
        Me.ButtonOffsetLeftLeft.TabIndex = 66
        Me.ButtonOffsetLeftLeft.Text = "<<"
        Me.ToolTip.SetToolTip(Me.ButtonOffsetLeftLeft, "Offset -10")
        '
        'LabelOutputBearing
        '
        Me.LabelOutputBearing.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelOutputBearing.Location = New System.Drawing.Point(136, 24)
        Me.LabelOutputBearing.Name = "LabelOutputBearing"
        Me.LabelOutputBearing.Size = New System.Drawing.Size(40, 17)
        Me.LabelOutputBearing.TabIndex = 59
        Me.LabelOutputBearing.Text = "110.0"
        Me.LabelOutputBearing.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip.SetToolTip(Me.LabelOutputBearing, "Output Bearing (deg)")
        '
        'CheckBoxTrackBandwidthSlow
        '
        Me.CheckBoxTrackBandwidthSlow.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CheckBoxTrackBandwidthSlow.Location = New System.Drawing.Point(128, 8)
        Me.CheckBoxTrackBandwidthSlow.Name = "CheckBoxTrackBandwidthSlow"
        Me.CheckBoxTrackBandwidthSlow.Size = New System.Drawing.Size(16, 32)
        Me.CheckBoxTrackBandwidthSlow.TabIndex = 44
        Me.CheckBoxTrackBandwidthSlow.Text = "s"
        Me.CheckBoxTrackBandwidthSlow.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip.SetToolTip(Me.CheckBoxTrackBandwidthSlow, "Track Slow")
        '
        'CheckBoxTrackBandwidthMedium
        '
        Me.CheckBoxTrackBandwidthMedium.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CheckBoxTrackBandwidthMedium.Location = New System.Drawing.Point(144, 8)
        Me.CheckBoxTrackBandwidthMedium.Name = "CheckBoxTrackBandwidthMedium"
        Me.CheckBoxTrackBandwidthMedium.Size = New System.Drawing.Size(16, 32)
        Me.CheckBoxTrackBandwidthMedium.TabIndex = 45
        Me.CheckBoxTrackBandwidthMedium.Text = "m"
        Me.CheckBoxTrackBandwidthMedium.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip.SetToolTip(Me.CheckBoxTrackBandwidthMedium, "Track Medium")
        '
        'CheckBoxTrackBandwidthFast
        '
        Me.CheckBoxTrackBandwidthFast.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CheckBoxTrackBandwidthFast.Location = New System.Drawing.Point(160, 8)
        Me.CheckBoxTrackBandwidthFast.Name = "CheckBoxTrackBandwidthFast"
        Me.CheckBoxTrackBandwidthFast.Size = New System.Drawing.Size(16, 32)
        Me.CheckBoxTrackBandwidthFast.TabIndex = 46
        Me.CheckBoxTrackBandwidthFast.Text = "f"
        Me.CheckBoxTrackBandwidthFast.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip.SetToolTip(Me.CheckBoxTrackBandwidthFast, "Track Fast")
        '
        'GroupBoxData
        '
        Me.GroupBoxData.Controls.Add(Me.LabelOffsetBearing)
        Me.GroupBoxData.Controls.Add(Me.LabelOutputBearing)
        Me.GroupBoxData.Controls.Add(Me.LabelInputBearing)
        Me.GroupBoxData.Controls.Add(Me.LabelOutputXTE)
        Me.GroupBoxData.Controls.Add(Me.LabelInputXTE)
        Me.GroupBoxData.Controls.Add(Me.LabelXTE)
        Me.GroupBoxData.Controls.Add(Me.Label6)
        Me.GroupBoxData.Controls.Add(Me.Label3)
        Me.GroupBoxData.Controls.Add(Me.Label1)
        Me.GroupBoxData.Controls.Add(Me.Label5)
        Me.GroupBoxData.Location = New System.Drawing.Point(4, 32)
        Me.GroupBoxData.Name = "GroupBoxData"
        Me.GroupBoxData.Size = New System.Drawing.Size(184, 64)
        Me.GroupBoxData.TabIndex = 50
        Me.GroupBoxData.TabStop = False
        Me.GroupBoxData.Text = "Pilot Data"
        '
        'LabelXTE
        '
        Me.LabelXTE.Location = New System.Drawing.Point(8, 40)
        Me.LabelXTE.Name = "LabelXTE"
        Me.LabelXTE.Size = New System.Drawing.Size(48, 16)
        Me.LabelXTE.TabIndex = 55
        Me.LabelXTE.Text = "XTE"
        Me.LabelXTE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 16)
        Me.Label6.TabIndex = 54
        Me.Label6.Text = "Bearing"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(96, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 16)
        Me.Label3.TabIndex = 51
        Me.Label3.Text = "Offset"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(64, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 16)
        Me.Label1.TabIndex = 49
        Me.Label1.Text = "Input"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(136, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 16)
        Me.Label5.TabIndex = 53
        Me.Label5.Text = "Output"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBoxDodge
        '
        Me.GroupBoxDodge.Controls.Add(Me.ButtonDodgeRightRight)
        Me.GroupBoxDodge.Controls.Add(Me.ButtonDodgeLeftLeft)
        Me.GroupBoxDodge.Controls.Add(Me.ButtonDodgeRight)
        Me.GroupBoxDodge.Controls.Add(Me.ButtonDodgeLeft)
        Me.GroupBoxDodge.Controls.Add(Me.ButtonDodgeReset)
        Me.GroupBoxDodge.Location = New System.Drawing.Point(4, 104)
        Me.GroupBoxDodge.Name = "GroupBoxDodge"
        Me.GroupBoxDodge.Size = New System.Drawing.Size(184, 44)
        Me.GroupBoxDodge.TabIndex = 51
        Me.GroupBoxDodge.TabStop = False
        Me.GroupBoxDodge.Text = "Dodge Adjust"
        '
        'GroupBoxTrack
        '
        Me.GroupBoxTrack.Controls.Add(Me.CheckBoxTrackBandwidthFast)
        Me.GroupBoxTrack.Controls.Add(Me.CheckBoxTrackBandwidthMedium)
        Me.GroupBoxTrack.Controls.Add(Me.CheckBoxTrackBandwidthSlow)
        Me.GroupBoxTrack.Controls.Add(Me.Label2)
        Me.GroupBoxTrack.Controls.Add(Me.VScrollBarTrackBandwidthAdjust)
        Me.GroupBoxTrack.Controls.Add(Me.TextBoxTrackBandwidthAdjust)
        Me.GroupBoxTrack.Location = New System.Drawing.Point(4, 152)
        Me.GroupBoxTrack.Name = "GroupBoxTrack"
        Me.GroupBoxTrack.Size = New System.Drawing.Size(184, 44)
        Me.GroupBoxTrack.TabIndex = 52
        Me.GroupBoxTrack.TabStop = False
        Me.GroupBoxTrack.Text = "Track Adjust"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 16)
        Me.Label2.TabIndex = 43
        Me.Label2.Text = "Sensitivity"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBoxManual
        '
        Me.GroupBoxManual.Controls.Add(Me.ButtonOffsetLeftLeft)
        Me.GroupBoxManual.Controls.Add(Me.ButtonOffsetRightRight)
        Me.GroupBoxManual.Controls.Add(Me.ButtonOffsetReset)
        Me.GroupBoxManual.Controls.Add(Me.ButtonOffsetRight)
        Me.GroupBoxManual.Controls.Add(Me.ButtonOffsetLeft)
        Me.GroupBoxManual.Location = New System.Drawing.Point(200, 104)
        Me.GroupBoxManual.Name = "GroupBoxManual"
        Me.GroupBoxManual.Size = New System.Drawing.Size(184, 44)
        Me.GroupBoxManual.TabIndex = 53
        Me.GroupBoxManual.TabStop = False
        Me.GroupBoxManual.Text = "Manual Offset"
        '
        'ToolBar
        '
        Me.ToolBar.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9, Me.ToolBarButton10, Me.ToolBarButton11, Me.ToolBarButton12})
        Me.ToolBar.DropDownArrows = True
        Me.ToolBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolBar.ImageList = Me.ImageList
        Me.ToolBar.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar.Name = "ToolBar"
        Me.ToolBar.ShowToolTips = True
        Me.ToolBar.Size = New System.Drawing.Size(392, 28)
        Me.ToolBar.TabIndex = 60
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.ImageIndex = 0
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.ToolBarButton1.Tag = ""
        Me.ToolBarButton1.ToolTipText = "Off"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.ImageIndex = 1
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.ToolBarButton2.Tag = ""
        Me.ToolBarButton2.ToolTipText = "Manual Offset"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.ImageIndex = 2
        Me.ToolBarButton3.Name = "ToolBarButton3"
        Me.ToolBarButton3.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.ToolBarButton3.Tag = ""
        Me.ToolBarButton3.ToolTipText = "Track Offset"
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.Name = "ToolBarButton4"
        Me.ToolBarButton4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton5
        '
        Me.ToolBarButton5.ImageIndex = 4
        Me.ToolBarButton5.Name = "ToolBarButton5"
        Me.ToolBarButton5.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.ToolBarButton5.Tag = ""
        Me.ToolBarButton5.ToolTipText = "Audio Alarm"
        '
        'ToolBarButton6
        '
        Me.ToolBarButton6.ImageIndex = 5
        Me.ToolBarButton6.Name = "ToolBarButton6"
        Me.ToolBarButton6.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.ToolBarButton6.Tag = ""
        Me.ToolBarButton6.ToolTipText = "Configure"
        '
        'ToolBarButton7
        '
        Me.ToolBarButton7.Name = "ToolBarButton7"
        Me.ToolBarButton7.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton8
        '
        Me.ToolBarButton8.ImageIndex = 8
        Me.ToolBarButton8.Name = "ToolBarButton8"
        Me.ToolBarButton8.ToolTipText = "Dodge -10"
        '
        'ToolBarButton9
        '
        Me.ToolBarButton9.ImageIndex = 9
        Me.ToolBarButton9.Name = "ToolBarButton9"
        Me.ToolBarButton9.ToolTipText = "Dodge -1"
        '
        'ToolBarButton10
        '
        Me.ToolBarButton10.ImageIndex = 10
        Me.ToolBarButton10.Name = "ToolBarButton10"
        Me.ToolBarButton10.ToolTipText = "Dodge +1"
        '
        'ToolBarButton11
        '
        Me.ToolBarButton11.ImageIndex = 11
        Me.ToolBarButton11.Name = "ToolBarButton11"
        Me.ToolBarButton11.ToolTipText = "Dodge +10"
        '
        'ToolBarButton12
        '
        Me.ToolBarButton12.ImageIndex = 12
        Me.ToolBarButton12.Name = "ToolBarButton12"
        Me.ToolBarButton12.ToolTipText = "Cancel Dodge, Resume Course"
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "")
        Me.ImageList.Images.SetKeyName(1, "")
        Me.ImageList.Images.SetKeyName(2, "")
        Me.ImageList.Images.SetKeyName(3, "")
        Me.ImageList.Images.SetKeyName(4, "")
        Me.ImageList.Images.SetKeyName(5, "")
        Me.ImageList.Images.SetKeyName(6, "")
        Me.ImageList.Images.SetKeyName(7, "")
        Me.ImageList.Images.SetKeyName(8, "")
        Me.ImageList.Images.SetKeyName(9, "")
        Me.ImageList.Images.SetKeyName(10, "")
        Me.ImageList.Images.SetKeyName(11, "")
        Me.ImageList.Images.SetKeyName(12, "")
        '
        'FormMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(392, 233)
        Me.Controls.Add(Me.ToolBar)
        Me.Controls.Add(Me.GroupBoxManual)
        Me.Controls.Add(Me.GroupBoxDodge)
        Me.Controls.Add(Me.GroupBoxData)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.GroupBoxTrack)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Menu = Me.MainMenu
        Me.Name = "FormMain"
        Me.Text = "PilotAid"
        Me.TopMost = True
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxData.ResumeLayout(False)
        Me.GroupBoxDodge.ResumeLayout(False)
        Me.GroupBoxTrack.ResumeLayout(False)
        Me.GroupBoxTrack.PerformLayout()
        Me.GroupBoxManual.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
