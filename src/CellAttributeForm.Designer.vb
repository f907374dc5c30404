<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CellAttributeForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CellAttributeForm))
        Me.AttributeGrid = New System.Windows.Forms.DataGridView()
        Me.ATTRIBUTE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LOW = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MIDDLE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HIGH = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SaveButton = New System.Windows.Forms.Button()
        CType(Me.AttributeGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AttributeGrid
        '
        Me.AttributeGrid.AllowUserToAddRows = False
        Me.AttributeGrid.AllowUserToDeleteRows = False
        Me.AttributeGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.AttributeGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ATTRIBUTE, Me.LOW, Me.MIDDLE, Me.HIGH})
        Me.AttributeGrid.Location = New System.Drawing.Point(12, 12)
        Me.AttributeGrid.Name = "AttributeGrid"
        Me.AttributeGrid.RowHeadersVisible = False
        Me.AttributeGrid.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.AttributeGrid.Size = New System.Drawing.Size(322, 232)
        Me.AttributeGrid.TabIndex = 0
        '
        'ATTRIBUTE
        '
        Me.ATTRIBUTE.HeaderText = "ATTRIBUTE"
        Me.ATTRIBUTE.Name = "ATTRIBUTE"
        Me.ATTRIBUTE.ReadOnly = True
        Me.ATTRIBUTE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ATTRIBUTE.Width = 85
        '
        'LOW
        '
        Me.LOW.HeaderText = "LOW"
        Me.LOW.Name = "LOW"
        Me.LOW.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.LOW.ToolTipText = "Values up to this one are green"
        Me.LOW.Width = 75
        '
        'MIDDLE
        '
        Me.MIDDLE.HeaderText = "MIDDLE"
        Me.MIDDLE.Name = "MIDDLE"
        Me.MIDDLE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.MIDDLE.ToolTipText = "Values up to this one are yellow"
        Me.MIDDLE.Width = 75
        '
        'HIGH
        '
        Me.HIGH.HeaderText = "HIGH"
        Me.HIGH.Name = "HIGH"
        Me.HIGH.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.HIGH.ToolTipText = "Values up to this one are red, higher ones magenta"
        Me.HIGH.Width = 75
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(259, 252)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(75, 23)
        Me.SaveButton.TabIndex = 1
        Me.SaveButton.Text = "SAVE"
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'CellAttributeForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(346, 285)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.AttributeGrid)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "CellAttributeForm"
        Me.Text = "SCIT PRO - CELL ATTRIBUTES"
        Me.TopMost = True
        CType(Me.AttributeGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AttributeGrid As System.Windows.Forms.DataGridView
    Friend WithEvents ATTRIBUTE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LOW As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MIDDLE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HIGH As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SaveButton As System.Windows.Forms.Button
End Class
