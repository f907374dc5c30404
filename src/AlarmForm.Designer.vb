<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class AlarmForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AlarmForm))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.HAILTextBox = New System.Windows.Forms.TextBox()
        Me.SEVEREHAILTextBox = New System.Windows.Forms.TextBox()
        Me.MESOTextBox = New System.Windows.Forms.TextBox()
        Me.HAILCheckBox = New System.Windows.Forms.CheckBox()
        Me.SEVEREHAILCheckBox = New System.Windows.Forms.CheckBox()
        Me.MESOCheckBox = New System.Windows.Forms.CheckBox()
        Me.TVSCheckBox = New System.Windows.Forms.CheckBox()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.CellActivityCheckBox = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.VoiceListBox = New System.Windows.Forms.ListBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.HAILTextBox)
        Me.GroupBox1.Controls.Add(Me.SEVEREHAILTextBox)
        Me.GroupBox1.Controls.Add(Me.MESOTextBox)
        Me.GroupBox1.Controls.Add(Me.HAILCheckBox)
        Me.GroupBox1.Controls.Add(Me.SEVEREHAILCheckBox)
        Me.GroupBox1.Controls.Add(Me.MESOCheckBox)
        Me.GroupBox1.Controls.Add(Me.TVSCheckBox)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(270, 154)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "ALARM ENABLES"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(137, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(121, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "ALARM THRESHOLDS"
        '
        'HAILTextBox
        '
        Me.HAILTextBox.Location = New System.Drawing.Point(144, 124)
        Me.HAILTextBox.Name = "HAILTextBox"
        Me.HAILTextBox.Size = New System.Drawing.Size(100, 20)
        Me.HAILTextBox.TabIndex = 6
        Me.HAILTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SEVEREHAILTextBox
        '
        Me.SEVEREHAILTextBox.Location = New System.Drawing.Point(144, 98)
        Me.SEVEREHAILTextBox.Name = "SEVEREHAILTextBox"
        Me.SEVEREHAILTextBox.Size = New System.Drawing.Size(100, 20)
        Me.SEVEREHAILTextBox.TabIndex = 5
        Me.SEVEREHAILTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'MESOTextBox
        '
        Me.MESOTextBox.Location = New System.Drawing.Point(144, 72)
        Me.MESOTextBox.Name = "MESOTextBox"
        Me.MESOTextBox.Size = New System.Drawing.Size(100, 20)
        Me.MESOTextBox.TabIndex = 4
        Me.MESOTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'HAILCheckBox
        '
        Me.HAILCheckBox.AutoSize = True
        Me.HAILCheckBox.Location = New System.Drawing.Point(25, 126)
        Me.HAILCheckBox.Name = "HAILCheckBox"
        Me.HAILCheckBox.Size = New System.Drawing.Size(50, 17)
        Me.HAILCheckBox.TabIndex = 3
        Me.HAILCheckBox.Text = "HAIL"
        Me.HAILCheckBox.UseVisualStyleBackColor = True
        '
        'SEVEREHAILCheckBox
        '
        Me.SEVEREHAILCheckBox.AutoSize = True
        Me.SEVEREHAILCheckBox.Location = New System.Drawing.Point(25, 99)
        Me.SEVEREHAILCheckBox.Name = "SEVEREHAILCheckBox"
        Me.SEVEREHAILCheckBox.Size = New System.Drawing.Size(96, 17)
        Me.SEVEREHAILCheckBox.TabIndex = 2
        Me.SEVEREHAILCheckBox.Text = "SEVERE HAIL"
        Me.SEVEREHAILCheckBox.UseVisualStyleBackColor = True
        '
        'MESOCheckBox
        '
        Me.MESOCheckBox.AutoSize = True
        Me.MESOCheckBox.Location = New System.Drawing.Point(25, 74)
        Me.MESOCheckBox.Name = "MESOCheckBox"
        Me.MESOCheckBox.Size = New System.Drawing.Size(87, 17)
        Me.MESOCheckBox.TabIndex = 1
        Me.MESOCheckBox.Text = "MESO (1-25)"
        Me.MESOCheckBox.UseVisualStyleBackColor = True
        '
        'TVSCheckBox
        '
        Me.TVSCheckBox.AutoSize = True
        Me.TVSCheckBox.Location = New System.Drawing.Point(25, 48)
        Me.TVSCheckBox.Name = "TVSCheckBox"
        Me.TVSCheckBox.Size = New System.Drawing.Size(47, 17)
        Me.TVSCheckBox.TabIndex = 0
        Me.TVSCheckBox.Text = "TVS"
        Me.TVSCheckBox.UseVisualStyleBackColor = True
        '
        'SaveButton
        '
        Me.SaveButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.SaveButton.Location = New System.Drawing.Point(182, 455)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(82, 56)
        Me.SaveButton.TabIndex = 11
        Me.SaveButton.Text = "SAVE ALARM SETTINGS"
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.CellActivityCheckBox)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 321)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(270, 65)
        Me.GroupBox3.TabIndex = 12
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "STORM ACTIVITY"
        '
        'CellActivityCheckBox
        '
        Me.CellActivityCheckBox.AutoSize = True
        Me.CellActivityCheckBox.Location = New System.Drawing.Point(16, 30)
        Me.CellActivityCheckBox.Name = "CellActivityCheckBox"
        Me.CellActivityCheckBox.Size = New System.Drawing.Size(236, 17)
        Me.CellActivityCheckBox.TabIndex = 0
        Me.CellActivityCheckBox.Text = "ENABLE ACTIVITY / INACTIVITY ALARMS"
        Me.CellActivityCheckBox.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.VoiceListBox)
        Me.GroupBox2.Location = New System.Drawing.Point(15, 176)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(266, 132)
        Me.GroupBox2.TabIndex = 14
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "VOICES"
        '
        'VoiceListBox
        '
        Me.VoiceListBox.FormattingEnabled = True
        Me.VoiceListBox.Location = New System.Drawing.Point(13, 28)
        Me.VoiceListBox.Name = "VoiceListBox"
        Me.VoiceListBox.Size = New System.Drawing.Size(236, 95)
        Me.VoiceListBox.TabIndex = 14
        '
        'Button1
        '
        Me.Button1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button1.Location = New System.Drawing.Point(25, 455)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(82, 56)
        Me.Button1.TabIndex = 15
        Me.Button1.Text = "TEST ALARM"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TrackBar1
        '
        Me.TrackBar1.AutoSize = False
        Me.TrackBar1.Location = New System.Drawing.Point(25, 402)
        Me.TrackBar1.Maximum = 100
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(239, 31)
        Me.TrackBar1.TabIndex = 16
        '
        'AlarmForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(294, 524)
        Me.Controls.Add(Me.TrackBar1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "AlarmForm"
        Me.Text = "SCIT PRO - ALLARM SETTINGS"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents HAILTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SEVEREHAILTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MESOTextBox As System.Windows.Forms.TextBox
    Friend WithEvents HAILCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SEVEREHAILCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents MESOCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents TVSCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents CellActivityCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents VoiceListBox As System.Windows.Forms.ListBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TrackBar1 As TrackBar
End Class
