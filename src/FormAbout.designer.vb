<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormAbout
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LabelTitle As System.Windows.Forms.Label
    Friend WithEvents Line2 As Line
    Friend WithEvents ListBoxCopyright As System.Windows.Forms.ListBox
    Friend WithEvents ListBoxDescription As System.Windows.Forms.ListBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormAbout))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.LabelTitle = New System.Windows.Forms.Label
        Me.Line2 = New Line
        Me.ListBoxCopyright = New System.Windows.Forms.ListBox
        Me.ListBoxDescription = New System.Windows.Forms.ListBox
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(16, 16)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'LabelTitle
        '
        Me.LabelTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTitle.Location = New System.Drawing.Point(64, 16)
        Me.LabelTitle.Name = "LabelTitle"
        Me.LabelTitle.Size = New System.Drawing.Size(184, 24)
        Me.LabelTitle.TabIndex = 1
        Me.LabelTitle.Text = "PilotAid"
        '
        'Line2
        '
        Me.Line2.ArrowType = Line.ArrowTypes.None
        Me.Line2.LineType = Line.LineTypes.Horizontal
        Me.Line2.Location = New System.Drawing.Point(8, 128)
        Me.Line2.Name = "Line2"
        Me.Line2.Size = New System.Drawing.Size(408, 16)
        Me.Line2.TabIndex = 38
        '
        'ListBoxCopyright
        '
        Me.ListBoxCopyright.BackColor = System.Drawing.SystemColors.Control
        Me.ListBoxCopyright.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListBoxCopyright.Items.AddRange(New Object() {"Copyright 2006", "Jane Roe", "S/V Sea Breeze", "jroe@mail.example"})
        Me.ListBoxCopyright.Location = New System.Drawing.Point(64, 144)
        Me.ListBoxCopyright.Name = "ListBoxCopyright"
        Me.ListBoxCopyright.Size = New System.Drawing.Size(240, 52)
        Me.ListBoxCopyright.TabIndex = 39
        '
        'ListBoxDescription
        '
        Me.ListBoxDescription.BackColor = System.Drawing.SystemColors.Control
        Me.ListBoxDescription.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListBoxDescription.Items.AddRange(New Object() {"Version 1.1", "", "1) Interface between Electronic Navigation Software and Auto Pilot", "2) Tracks Magnetic Compass Deviation and Offset", "3) Provides smooth Transistion from Waypoint to Waypoint"})
        Me.ListBoxDescription.Location = New System.Drawing.Point(64, 48)
        Me.ListBoxDescription.Name = "ListBoxDescription"
        Me.ListBoxDescription.Size = New System.Drawing.Size(336, 78)
        Me.ListBoxDescription.TabIndex = 40
        '
        'FormAbout
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(424, 206)
        Me.Controls.Add(Me.ListBoxDescription)
        Me.Controls.Add(Me.ListBoxCopyright)
        Me.Controls.Add(Me.Line2)
        Me.Controls.Add(Me.LabelTitle)
        Me.Controls.Add(Me.PictureBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormAbout"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PilotAid - About"
        Me.ResumeLayout(False)

    End Sub

End Class
