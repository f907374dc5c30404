<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ETAForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ETAForm))
        Me.ETAList = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ETAList
        '
        Me.ETAList.FormattingEnabled = True
        Me.ETAList.Location = New System.Drawing.Point(12, 32)
        Me.ETAList.Name = "ETAList"
        Me.ETAList.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.ETAList.Size = New System.Drawing.Size(350, 407)
        Me.ETAList.Sorted = True
        Me.ETAList.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(347, 17)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "---"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ETAForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(371, 450)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ETAList)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "ETAForm"
        Me.Text = "SCIT PRO - ETA LOCATIONS"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ETAList As Windows.Forms.ListBox
    Friend WithEvents Label1 As Windows.Forms.Label
End Class
