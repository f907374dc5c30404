<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EmailForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EmailForm))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.serverurl = New System.Windows.Forms.TextBox()
        Me.emailrecipients = New System.Windows.Forms.TextBox()
        Me.emailpassword = New System.Windows.Forms.TextBox()
        Me.emailaddress = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.serverport = New System.Windows.Forms.TextBox()
        Me.SecureCheckBox = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.StormActivityCheckBox = New System.Windows.Forms.CheckBox()
        Me.NEXRADCheckBox = New System.Windows.Forms.CheckBox()
        Me.CellCheckBox = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.serverurl)
        Me.GroupBox1.Controls.Add(Me.emailrecipients)
        Me.GroupBox1.Controls.Add(Me.emailpassword)
        Me.GroupBox1.Controls.Add(Me.emailaddress)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 24)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(426, 239)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "SETTINGS"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(21, 126)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(135, 16)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "( CR after each entry )"
        '
        'serverurl
        '
        Me.serverurl.Location = New System.Drawing.Point(207, 200)
        Me.serverurl.Name = "serverurl"
        Me.serverurl.Size = New System.Drawing.Size(194, 22)
        Me.serverurl.TabIndex = 9
        '
        'emailrecipients
        '
        Me.emailrecipients.Location = New System.Drawing.Point(207, 99)
        Me.emailrecipients.Multiline = True
        Me.emailrecipients.Name = "emailrecipients"
        Me.emailrecipients.Size = New System.Drawing.Size(194, 88)
        Me.emailrecipients.TabIndex = 8
        '
        'emailpassword
        '
        Me.emailpassword.Location = New System.Drawing.Point(207, 65)
        Me.emailpassword.Name = "emailpassword"
        Me.emailpassword.Size = New System.Drawing.Size(194, 22)
        Me.emailpassword.TabIndex = 7
        Me.emailpassword.UseSystemPasswordChar = True
        '
        'emailaddress
        '
        Me.emailaddress.Location = New System.Drawing.Point(207, 34)
        Me.emailaddress.Name = "emailaddress"
        Me.emailaddress.Size = New System.Drawing.Size(194, 22)
        Me.emailaddress.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(21, 200)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(105, 16)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "SMTP SERVER"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(21, 99)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(130, 16)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "EMAIL RECIPIENTS"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(21, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(129, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "EMAIL PASSWORD"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(21, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(158, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "YOUR EMAIL ADDRESS"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.serverport)
        Me.GroupBox2.Controls.Add(Me.SecureCheckBox)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(14, 269)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(426, 72)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "SECURITY / AUTHENTICATION"
        '
        'serverport
        '
        Me.serverport.Location = New System.Drawing.Point(309, 31)
        Me.serverport.Name = "serverport"
        Me.serverport.Size = New System.Drawing.Size(90, 22)
        Me.serverport.TabIndex = 10
        '
        'SecureCheckBox
        '
        Me.SecureCheckBox.AutoSize = True
        Me.SecureCheckBox.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.SecureCheckBox.Location = New System.Drawing.Point(22, 36)
        Me.SecureCheckBox.Name = "SecureCheckBox"
        Me.SecureCheckBox.Size = New System.Drawing.Size(81, 20)
        Me.SecureCheckBox.TabIndex = 3
        Me.SecureCheckBox.Text = "SSL/TLS"
        Me.SecureCheckBox.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(173, 34)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(108, 16)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "PORT NUMBER"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(36, 449)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(146, 23)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "SEND TEST MESSAGE"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(267, 449)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(146, 23)
        Me.Button2.TabIndex = 7
        Me.Button2.Text = "SAVE SETTINGS"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.StormActivityCheckBox)
        Me.GroupBox3.Controls.Add(Me.NEXRADCheckBox)
        Me.GroupBox3.Controls.Add(Me.CellCheckBox)
        Me.GroupBox3.Location = New System.Drawing.Point(14, 343)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(424, 97)
        Me.GroupBox3.TabIndex = 8
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "EMAIL ALERTS"
        '
        'StormActivityCheckBox
        '
        Me.StormActivityCheckBox.AutoSize = True
        Me.StormActivityCheckBox.Location = New System.Drawing.Point(22, 31)
        Me.StormActivityCheckBox.Name = "StormActivityCheckBox"
        Me.StormActivityCheckBox.Size = New System.Drawing.Size(194, 17)
        Me.StormActivityCheckBox.TabIndex = 2
        Me.StormActivityCheckBox.Text = "SEND STORM ACTIVITY ALERTS"
        Me.StormActivityCheckBox.UseVisualStyleBackColor = True
        '
        'NEXRADCheckBox
        '
        Me.NEXRADCheckBox.AutoSize = True
        Me.NEXRADCheckBox.Location = New System.Drawing.Point(22, 63)
        Me.NEXRADCheckBox.Name = "NEXRADCheckBox"
        Me.NEXRADCheckBox.Size = New System.Drawing.Size(191, 17)
        Me.NEXRADCheckBox.TabIndex = 1
        Me.NEXRADCheckBox.Text = "SEND NEXRAD RADAR STATUS"
        Me.NEXRADCheckBox.UseVisualStyleBackColor = True
        '
        'CellCheckBox
        '
        Me.CellCheckBox.AutoSize = True
        Me.CellCheckBox.Location = New System.Drawing.Point(227, 31)
        Me.CellCheckBox.Name = "CellCheckBox"
        Me.CellCheckBox.Size = New System.Drawing.Size(172, 17)
        Me.CellCheckBox.TabIndex = 0
        Me.CellCheckBox.Text = "SEND STORM CELL ALERTS"
        Me.CellCheckBox.UseVisualStyleBackColor = True
        '
        'EmailForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(451, 487)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "EmailForm"
        Me.Text = "SCIT PRO - EMAIL PROPERTIES"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents serverurl As System.Windows.Forms.TextBox
    Friend WithEvents emailrecipients As System.Windows.Forms.TextBox
    Friend WithEvents emailpassword As System.Windows.Forms.TextBox
    Friend WithEvents emailaddress As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents NEXRADCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents CellCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents StormActivityCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents serverport As System.Windows.Forms.TextBox
    Friend WithEvents SecureCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
