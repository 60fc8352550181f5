<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormDiagram
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Line2 As PilotAid.Line
    Friend WithEvents Line1 As PilotAid.Line
    Friend WithEvents Line3 As PilotAid.Line
    Friend WithEvents Line4 As PilotAid.Line
    Friend WithEvents Line8 As PilotAid.Line
    Friend WithEvents Line5 As PilotAid.Line
    Friend WithEvents Line6 As PilotAid.Line
    Friend WithEvents Line7 As PilotAid.Line
    Friend WithEvents Line9 As PilotAid.Line
    Friend WithEvents Line10 As PilotAid.Line
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormDiagram))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Line10 = New PilotAid.Line
        Me.Line9 = New PilotAid.Line
        Me.Line4 = New PilotAid.Line
        Me.Line3 = New PilotAid.Line
        Me.Line1 = New PilotAid.Line
        Me.Line2 = New PilotAid.Line
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Line8 = New PilotAid.Line
        Me.Line5 = New PilotAid.Line
        Me.Line6 = New PilotAid.Line
        Me.Line7 = New PilotAid.Line
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Location = New System.Drawing.Point(8, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 64)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Electronic Navigation Program"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Location = New System.Drawing.Point(104, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 32)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Comm Port"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.Label2, "Input Comm Port maybe Hardware or Software Port")
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Line10)
        Me.GroupBox1.Controls.Add(Me.Line9)
        Me.GroupBox1.Controls.Add(Me.Line4)
        Me.GroupBox1.Controls.Add(Me.Line3)
        Me.GroupBox1.Controls.Add(Me.Line1)
        Me.GroupBox1.Controls.Add(Me.Line2)
        Me.GroupBox1.Location = New System.Drawing.Point(168, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(224, 112)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Pilot Aid"
        '
        'Line10
        '
        Me.Line10.ArrowType = PilotAid.Line.ArrowTypes.Right
        Me.Line10.LineType = PilotAid.Line.LineTypes.Horizontal
        Me.Line10.Location = New System.Drawing.Point(1, 32)
        Me.Line10.Name = "Line10"
        Me.Line10.Size = New System.Drawing.Size(15, 24)
        Me.Line10.TabIndex = 43
        '
        'Line9
        '
        Me.Line9.ArrowType = PilotAid.Line.ArrowTypes.None
        Me.Line9.LineType = PilotAid.Line.LineTypes.Horizontal
        Me.Line9.Location = New System.Drawing.Point(208, 32)
        Me.Line9.Name = "Line9"
        Me.Line9.Size = New System.Drawing.Size(14, 24)
        Me.Line9.TabIndex = 42
        '
        'Line4
        '
        Me.Line4.ArrowType = PilotAid.Line.ArrowTypes.Right
        Me.Line4.LineType = PilotAid.Line.LineTypes.Vertical
        Me.Line4.Location = New System.Drawing.Point(120, 56)
        Me.Line4.Name = "Line4"
        Me.Line4.Size = New System.Drawing.Size(16, 16)
        Me.Line4.TabIndex = 41
        '
        'Line3
        '
        Me.Line3.ArrowType = PilotAid.Line.ArrowTypes.Left
        Me.Line3.LineType = PilotAid.Line.LineTypes.Vertical
        Me.Line3.Location = New System.Drawing.Point(88, 56)
        Me.Line3.Name = "Line3"
        Me.Line3.Size = New System.Drawing.Size(16, 16)
        Me.Line3.TabIndex = 40
        '
        'Line1
        '
        Me.Line1.ArrowType = PilotAid.Line.ArrowTypes.Right
        Me.Line1.LineType = PilotAid.Line.LineTypes.Horizontal
        Me.Line1.Location = New System.Drawing.Point(144, 32)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(16, 24)
        Me.Line1.TabIndex = 39
        '
        'Line2
        '
        Me.Line2.ArrowType = PilotAid.Line.ArrowTypes.Right
        Me.Line2.LineType = PilotAid.Line.LineTypes.Horizontal
        Me.Line2.Location = New System.Drawing.Point(64, 32)
        Me.Line2.Name = "Line2"
        Me.Line2.Size = New System.Drawing.Size(16, 24)
        Me.Line2.TabIndex = 38
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Location = New System.Drawing.Point(408, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 32)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Comm Port"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.Label3, "Output Comm Port maybe Hardware or Software Port")
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Location = New System.Drawing.Point(472, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 64)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Auto Pilot"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Line8
        '
        Me.Line8.ArrowType = PilotAid.Line.ArrowTypes.Right
        Me.Line8.LineType = PilotAid.Line.LineTypes.Horizontal
        Me.Line8.Location = New System.Drawing.Point(88, 48)
        Me.Line8.Name = "Line8"
        Me.Line8.Size = New System.Drawing.Size(16, 16)
        Me.Line8.TabIndex = 45
        '
        'Line5
        '
        Me.Line5.ArrowType = PilotAid.Line.ArrowTypes.Right
        Me.Line5.LineType = PilotAid.Line.LineTypes.Horizontal
        Me.Line5.Location = New System.Drawing.Point(456, 48)
        Me.Line5.Name = "Line5"
        Me.Line5.Size = New System.Drawing.Size(16, 16)
        Me.Line5.TabIndex = 46
        '
        'Line6
        '
        Me.Line6.ArrowType = PilotAid.Line.ArrowTypes.Right
        Me.Line6.LineType = PilotAid.Line.LineTypes.Horizontal
        Me.Line6.Location = New System.Drawing.Point(391, 48)
        Me.Line6.Name = "Line6"
        Me.Line6.Size = New System.Drawing.Size(17, 16)
        Me.Line6.TabIndex = 47
        '
        'Line7
        '
        Me.Line7.ArrowType = PilotAid.Line.ArrowTypes.None
        Me.Line7.LineType = PilotAid.Line.LineTypes.Horizontal
        Me.Line7.Location = New System.Drawing.Point(152, 48)
        Me.Line7.Name = "Line7"
        Me.Line7.Size = New System.Drawing.Size(16, 16)
        Me.Line7.TabIndex = 48
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Location = New System.Drawing.Point(16, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 24)
        Me.Label5.TabIndex = 44
        Me.Label5.Text = "Input"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Location = New System.Drawing.Point(80, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 24)
        Me.Label6.TabIndex = 45
        Me.Label6.Text = "Offset"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Location = New System.Drawing.Point(160, 32)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 24)
        Me.Label7.TabIndex = 46
        Me.Label7.Text = "Output"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Location = New System.Drawing.Point(80, 72)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 24)
        Me.Label8.TabIndex = 47
        Me.Label8.Text = "Track"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FormDiagram
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(576, 142)
        Me.Controls.Add(Me.Line6)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Line7)
        Me.Controls.Add(Me.Line5)
        Me.Controls.Add(Me.Line8)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormDiagram"
        Me.Text = "PilotAid - Block Diagram"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
