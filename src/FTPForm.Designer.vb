<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FTPForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FTPForm))
        Me.EnableFTPCheckBox = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ftpserver = New System.Windows.Forms.TextBox()
        Me.ftpfolder = New System.Windows.Forms.TextBox()
        Me.ftpuser = New System.Windows.Forms.TextBox()
        Me.ftppassword = New System.Windows.Forms.TextBox()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'EnableFTPCheckBox
        '
        Me.EnableFTPCheckBox.Location = New System.Drawing.Point(12, 12)
        Me.EnableFTPCheckBox.Name = "EnableFTPCheckBox"
        Me.EnableFTPCheckBox.Size = New System.Drawing.Size(330, 20)
        Me.EnableFTPCheckBox.TabIndex = 0
        Me.EnableFTPCheckBox.Text = "UPLOAD THE STORM TABLE IMAGE AFTER EACH REPORT"
        Me.EnableFTPCheckBox.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "SERVER"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 20)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "FOLDER"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 98)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 20)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "USER NAME"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 126)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 20)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "PASSWORD"
        '
        'ftpserver
        '
        Me.ftpserver.Location = New System.Drawing.Point(108, 40)
        Me.ftpserver.Name = "ftpserver"
        Me.ftpserver.Size = New System.Drawing.Size(234, 20)
        Me.ftpserver.TabIndex = 2
        '
        'ftpfolder
        '
        Me.ftpfolder.Location = New System.Drawing.Point(108, 68)
        Me.ftpfolder.Name = "ftpfolder"
        Me.ftpfolder.Size = New System.Drawing.Size(234, 20)
        Me.ftpfolder.TabIndex = 4
        '
        'ftpuser
        '
        Me.ftpuser.Location = New System.Drawing.Point(108, 96)
        Me.ftpuser.Name = "ftpuser"
        Me.ftpuser.Size = New System.Drawing.Size(234, 20)
        Me.ftpuser.TabIndex = 6
        '
        'ftppassword
        '
        Me.ftppassword.Location = New System.Drawing.Point(108, 124)
        Me.ftppassword.Name = "ftppassword"
        Me.ftppassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.ftppassword.Size = New System.Drawing.Size(234, 20)
        Me.ftppassword.TabIndex = 8
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(267, 156)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(75, 23)
        Me.SaveButton.TabIndex = 9
        Me.SaveButton.Text = "SAVE"
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'FTPForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(354, 191)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.ftppassword)
        Me.Controls.Add(Me.ftpuser)
        Me.Controls.Add(Me.ftpfolder)
        Me.Controls.Add(Me.ftpserver)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.EnableFTPCheckBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FTPForm"
        Me.Text = "SCIT PRO - FTP UPLOAD"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents EnableFTPCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ftpserver As System.Windows.Forms.TextBox
    Friend WithEvents ftpfolder As System.Windows.Forms.TextBox
    Friend WithEvents ftpuser As System.Windows.Forms.TextBox
    Friend WithEvents ftppassword As System.Windows.Forms.TextBox
    Friend WithEvents SaveButton As System.Windows.Forms.Button
End Class
