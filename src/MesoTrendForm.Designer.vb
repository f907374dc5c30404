<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MesoTrendForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MesoTrendForm))
        Me.MesoTrendChart = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.SuspendLayout()
        '
        'MesoTrendChart
        '
        Me.MesoTrendChart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MesoTrendChart.Location = New System.Drawing.Point(0, 0)
        Me.MesoTrendChart.Name = "MesoTrendChart"
        Me.MesoTrendChart.Size = New System.Drawing.Size(584, 361)
        Me.MesoTrendChart.TabIndex = 0
        '
        'MesoTrendForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 361)
        Me.Controls.Add(Me.MesoTrendChart)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "MesoTrendForm"
        Me.Text = "SCIT PRO - MESO TREND"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MesoTrendChart As System.Windows.Forms.DataVisualization.Charting.Chart
End Class
