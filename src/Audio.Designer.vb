<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Audio
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Audio))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.rbtnIn1 = New System.Windows.Forms.RadioButton
        Me.rbtnIn2 = New System.Windows.Forms.RadioButton
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.chbxMute = New System.Windows.Forms.CheckBox
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.lblVolume = New System.Windows.Forms.Label
        Me.trbVolume = New System.Windows.Forms.TrackBar
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblBalance = New System.Windows.Forms.Label
        Me.trbBalance = New System.Windows.Forms.TrackBar
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.btnSet = New System.Windows.Forms.Button
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lblTrebel = New System.Windows.Forms.Label
        Me.trbTrebel = New System.Windows.Forms.TrackBar
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.lblMiddel = New System.Windows.Forms.Label
        Me.trbMiddel = New System.Windows.Forms.TrackBar
        Me.chbxLoudness = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblBass = New System.Windows.Forms.Label
        Me.trbBass = New System.Windows.Forms.TrackBar
        Me.lblInfo = New System.Windows.Forms.Label
        Me.btnConnect = New System.Windows.Forms.Button
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.Label3 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        CType(Me.trbVolume, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox10.SuspendLayout()
        CType(Me.trbBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.trbTrebel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.trbMiddel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.trbBass, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox7)
        Me.GroupBox1.Controls.Add(Me.GroupBox8)
        Me.GroupBox1.Controls.Add(Me.GroupBox10)
        Me.GroupBox1.Controls.Add(Me.GroupBox6)
        Me.GroupBox1.Controls.Add(Me.GroupBox5)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 106)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(360, 459)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.rbtnIn1)
        Me.GroupBox7.Controls.Add(Me.rbtnIn2)
        Me.GroupBox7.Location = New System.Drawing.Point(7, 316)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(104, 55)
        Me.GroupBox7.TabIndex = 10
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Input "
        '
        'rbtnIn1
        '
        Me.rbtnIn1.AutoSize = True
        Me.rbtnIn1.Location = New System.Drawing.Point(10, 32)
        Me.rbtnIn1.Name = "rbtnIn1"
        Me.rbtnIn1.Size = New System.Drawing.Size(40, 17)
        Me.rbtnIn1.TabIndex = 1
        Me.rbtnIn1.TabStop = True
        Me.rbtnIn1.Text = "In1"
        Me.rbtnIn1.UseVisualStyleBackColor = True
        '
        'rbtnIn2
        '
        Me.rbtnIn2.AutoSize = True
        Me.rbtnIn2.Location = New System.Drawing.Point(59, 32)
        Me.rbtnIn2.Name = "rbtnIn2"
        Me.rbtnIn2.Size = New System.Drawing.Size(40, 17)
        Me.rbtnIn2.TabIndex = 0
        Me.rbtnIn2.TabStop = True
        Me.rbtnIn2.Text = "In2"
        Me.rbtnIn2.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.chbxMute)
        Me.GroupBox8.Controls.Add(Me.GroupBox9)
        Me.GroupBox8.Location = New System.Drawing.Point(4, 39)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(107, 273)
        Me.GroupBox8.TabIndex = 9
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Volume"
        '
        'chbxMute
        '
        Me.chbxMute.AutoSize = True
        Me.chbxMute.Location = New System.Drawing.Point(13, 250)
        Me.chbxMute.Name = "chbxMute"
        Me.chbxMute.Size = New System.Drawing.Size(50, 17)
        Me.chbxMute.TabIndex = 8
        Me.chbxMute.Text = "Mute"
        Me.chbxMute.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.lblVolume)
        Me.GroupBox9.Controls.Add(Me.trbVolume)
        Me.GroupBox9.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(84, 231)
        Me.GroupBox9.TabIndex = 7
        Me.GroupBox9.TabStop = False
        '
        'lblVolume
        '
        Me.lblVolume.AutoSize = True
        Me.lblVolume.Location = New System.Drawing.Point(33, 201)
        Me.lblVolume.Name = "lblVolume"
        Me.lblVolume.Size = New System.Drawing.Size(13, 13)
        Me.lblVolume.TabIndex = 3
        Me.lblVolume.Text = "0"
        '
        'trbVolume
        '
        Me.trbVolume.Location = New System.Drawing.Point(19, 20)
        Me.trbVolume.Maximum = 15
        Me.trbVolume.Minimum = -80
        Me.trbVolume.Name = "trbVolume"
        Me.trbVolume.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.trbVolume.Size = New System.Drawing.Size(45, 178)
        Me.trbVolume.TabIndex = 2
        Me.trbVolume.TickFrequency = 3
        Me.trbVolume.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label4)
        Me.GroupBox10.Controls.Add(Me.Label1)
        Me.GroupBox10.Controls.Add(Me.lblBalance)
        Me.GroupBox10.Controls.Add(Me.trbBalance)
        Me.GroupBox10.Location = New System.Drawing.Point(7, 383)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(343, 65)
        Me.GroupBox10.TabIndex = 6
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Balance"
        '
        'Label4
        '
        Me.Label4.Image = CType(resources.GetObject("Label4.Image"), System.Drawing.Image)
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label4.Location = New System.Drawing.Point(309, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(18, 27)
        Me.Label4.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.Image = My.Resources.Resources.left_speaker
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(14, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(17, 19)
        Me.Label1.TabIndex = 4
        '
        'lblBalance
        '
        Me.lblBalance.AutoSize = True
        Me.lblBalance.Location = New System.Drawing.Point(162, 46)
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.Size = New System.Drawing.Size(13, 13)
        Me.lblBalance.TabIndex = 3
        Me.lblBalance.Text = "0"
        '
        'trbBalance
        '
        Me.trbBalance.Location = New System.Drawing.Point(24, 17)
        Me.trbBalance.Maximum = 15
        Me.trbBalance.Minimum = -15
        Me.trbBalance.Name = "trbBalance"
        Me.trbBalance.Size = New System.Drawing.Size(288, 45)
        Me.trbBalance.TabIndex = 2
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.btnSet)
        Me.GroupBox6.Location = New System.Drawing.Point(50, 461)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(57, 65)
        Me.GroupBox6.TabIndex = 9
        Me.GroupBox6.TabStop = False
        '
        'btnSet
        '
        Me.btnSet.Location = New System.Drawing.Point(4, 14)
        Me.btnSet.Name = "btnSet"
        Me.btnSet.Size = New System.Drawing.Size(48, 45)
        Me.btnSet.TabIndex = 3
        Me.btnSet.Text = "Set"
        Me.btnSet.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.GroupBox3)
        Me.GroupBox5.Controls.Add(Me.GroupBox4)
        Me.GroupBox5.Controls.Add(Me.chbxLoudness)
        Me.GroupBox5.Controls.Add(Me.GroupBox2)
        Me.GroupBox5.Location = New System.Drawing.Point(117, 38)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(225, 333)
        Me.GroupBox5.TabIndex = 8
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "EQ"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblTrebel)
        Me.GroupBox3.Controls.Add(Me.trbTrebel)
        Me.GroupBox3.Location = New System.Drawing.Point(148, 19)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(60, 270)
        Me.GroupBox3.TabIndex = 6
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Treble"
        '
        'lblTrebel
        '
        Me.lblTrebel.AutoSize = True
        Me.lblTrebel.Location = New System.Drawing.Point(24, 230)
        Me.lblTrebel.Name = "lblTrebel"
        Me.lblTrebel.Size = New System.Drawing.Size(13, 13)
        Me.lblTrebel.TabIndex = 3
        Me.lblTrebel.Text = "0"
        '
        'trbTrebel
        '
        Me.trbTrebel.Location = New System.Drawing.Point(9, 17)
        Me.trbTrebel.Maximum = 15
        Me.trbTrebel.Minimum = -15
        Me.trbTrebel.Name = "trbTrebel"
        Me.trbTrebel.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.trbTrebel.Size = New System.Drawing.Size(45, 210)
        Me.trbTrebel.TabIndex = 2
        Me.trbTrebel.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.lblMiddel)
        Me.GroupBox4.Controls.Add(Me.trbMiddel)
        Me.GroupBox4.Location = New System.Drawing.Point(82, 17)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(60, 272)
        Me.GroupBox4.TabIndex = 6
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Middle"
        '
        'lblMiddel
        '
        Me.lblMiddel.AutoSize = True
        Me.lblMiddel.Location = New System.Drawing.Point(23, 230)
        Me.lblMiddel.Name = "lblMiddel"
        Me.lblMiddel.Size = New System.Drawing.Size(13, 13)
        Me.lblMiddel.TabIndex = 3
        Me.lblMiddel.Text = "0"
        '
        'trbMiddel
        '
        Me.trbMiddel.Location = New System.Drawing.Point(9, 17)
        Me.trbMiddel.Maximum = 15
        Me.trbMiddel.Minimum = -15
        Me.trbMiddel.Name = "trbMiddel"
        Me.trbMiddel.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.trbMiddel.Size = New System.Drawing.Size(45, 210)
        Me.trbMiddel.TabIndex = 2
        Me.trbMiddel.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'chbxLoudness
        '
        Me.chbxLoudness.AutoSize = True
        Me.chbxLoudness.Location = New System.Drawing.Point(19, 310)
        Me.chbxLoudness.Name = "chbxLoudness"
        Me.chbxLoudness.Size = New System.Drawing.Size(124, 17)
        Me.chbxLoudness.TabIndex = 7
        Me.chbxLoudness.Text = "Loudnes Attenuation"
        Me.chbxLoudness.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblBass)
        Me.GroupBox2.Controls.Add(Me.trbBass)
        Me.GroupBox2.Location = New System.Drawing.Point(16, 17)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(60, 272)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Bass"
        '
        'lblBass
        '
        Me.lblBass.AutoSize = True
        Me.lblBass.Location = New System.Drawing.Point(22, 230)
        Me.lblBass.Name = "lblBass"
        Me.lblBass.Size = New System.Drawing.Size(13, 13)
        Me.lblBass.TabIndex = 3
        Me.lblBass.Text = "0"
        '
        'trbBass
        '
        Me.trbBass.Location = New System.Drawing.Point(9, 17)
        Me.trbBass.Maximum = 15
        Me.trbBass.Minimum = -15
        Me.trbBass.Name = "trbBass"
        Me.trbBass.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.trbBass.Size = New System.Drawing.Size(45, 210)
        Me.trbBass.TabIndex = 2
        Me.trbBass.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblInfo.Location = New System.Drawing.Point(12, 40)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(62, 20)
        Me.lblInfo.TabIndex = 13
        Me.lblInfo.Text = "Status"
        '
        'btnConnect
        '
        Me.btnConnect.Location = New System.Drawing.Point(170, 68)
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.Size = New System.Drawing.Size(73, 23)
        Me.btnConnect.TabIndex = 12
        Me.btnConnect.Text = "Connect"
        Me.btnConnect.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(90, 68)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(74, 21)
        Me.ComboBox1.TabIndex = 11
        '
        'SerialPort1
        '
        Me.SerialPort1.Handshake = System.IO.Ports.Handshake.XOnXOff
        Me.SerialPort1.PortName = "COM3"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label3.Location = New System.Drawing.Point(13, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 16)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Com Port :"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(391, 24)
        Me.MenuStrip1.TabIndex = 15
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(92, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'Audio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(391, 578)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.btnConnect)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Audio"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "905 Audio Control "
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        CType(Me.trbVolume, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        CType(Me.trbBalance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.trbTrebel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.trbMiddel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.trbBass, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblBass As System.Windows.Forms.Label
    Friend WithEvents trbBass As System.Windows.Forms.TrackBar
    Friend WithEvents chbxLoudness As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSet As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblTrebel As System.Windows.Forms.Label
    Friend WithEvents trbTrebel As System.Windows.Forms.TrackBar
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents lblMiddel As System.Windows.Forms.Label
    Friend WithEvents trbMiddel As System.Windows.Forms.TrackBar
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents lblBalance As System.Windows.Forms.Label
    Friend WithEvents trbBalance As System.Windows.Forms.TrackBar
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents lblVolume As System.Windows.Forms.Label
    Friend WithEvents trbVolume As System.Windows.Forms.TrackBar
    Friend WithEvents chbxMute As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents btnConnect As System.Windows.Forms.Button
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtnIn1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnIn2 As System.Windows.Forms.RadioButton

End Class
