<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ScitForm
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ScitForm))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.CONFIGURATIONToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EMAILToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FILTERSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CELLATTRIBUTESToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ALARMSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.STATUSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LOGToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ABOUTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FTPStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.StormTableGrid = New System.Windows.Forms.DataGridView()
        Me.FILTER = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AZRNG = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DIRSPD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TVS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MESO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.POSH = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.POH = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HAIL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VIL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DBZ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TOPS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DBZHGT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ESTGUST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RANK = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ETAList = New System.Windows.Forms.ListBox()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.StormTableGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CONFIGURATIONToolStripMenuItem, Me.FTPStripMenuItem1, Me.EMAILToolStripMenuItem, Me.FILTERSToolStripMenuItem, Me.CELLATTRIBUTESToolStripMenuItem, Me.ALARMSToolStripMenuItem, Me.STATUSToolStripMenuItem, Me.LOGToolStripMenuItem, Me.ABOUTToolStripMenuItem, Me.TestToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(642, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'CONFIGURATIONToolStripMenuItem
        '
        Me.CONFIGURATIONToolStripMenuItem.Name = "CONFIGURATIONToolStripMenuItem"
        Me.CONFIGURATIONToolStripMenuItem.Size = New System.Drawing.Size(111, 20)
        Me.CONFIGURATIONToolStripMenuItem.Text = "CONFIGURATION"
        '
        'EMAILToolStripMenuItem
        '
        Me.EMAILToolStripMenuItem.Name = "EMAILToolStripMenuItem"
        Me.EMAILToolStripMenuItem.Size = New System.Drawing.Size(53, 20)
        Me.EMAILToolStripMenuItem.Text = "EMAIL"
        '
        'FILTERSToolStripMenuItem
        '
        Me.FILTERSToolStripMenuItem.Name = "FILTERSToolStripMenuItem"
        Me.FILTERSToolStripMenuItem.Size = New System.Drawing.Size(58, 20)
        Me.FILTERSToolStripMenuItem.Text = "FILTERS"
        '
        'CELLATTRIBUTESToolStripMenuItem
        '
        Me.CELLATTRIBUTESToolStripMenuItem.Name = "CELLATTRIBUTESToolStripMenuItem"
        Me.CELLATTRIBUTESToolStripMenuItem.Size = New System.Drawing.Size(110, 20)
        Me.CELLATTRIBUTESToolStripMenuItem.Text = "CELL ATTRIBUTES"
        '
        'ALARMSToolStripMenuItem
        '
        Me.ALARMSToolStripMenuItem.Name = "ALARMSToolStripMenuItem"
        Me.ALARMSToolStripMenuItem.Size = New System.Drawing.Size(65, 20)
        Me.ALARMSToolStripMenuItem.Text = "ALARMS"
        '
        'STATUSToolStripMenuItem
        '
        Me.STATUSToolStripMenuItem.Name = "STATUSToolStripMenuItem"
        Me.STATUSToolStripMenuItem.Size = New System.Drawing.Size(57, 20)
        Me.STATUSToolStripMenuItem.Text = "STATUS"
        '
        'LOGToolStripMenuItem
        '
        Me.LOGToolStripMenuItem.Name = "LOGToolStripMenuItem"
        Me.LOGToolStripMenuItem.Size = New System.Drawing.Size(42, 20)
        Me.LOGToolStripMenuItem.Text = "LOG"
        '
        'ABOUTToolStripMenuItem
        '
        Me.ABOUTToolStripMenuItem.Name = "ABOUTToolStripMenuItem"
        Me.ABOUTToolStripMenuItem.Size = New System.Drawing.Size(57, 20)
        Me.ABOUTToolStripMenuItem.Text = "ABOUT"
        '
        'TestToolStripMenuItem
        '
        Me.TestToolStripMenuItem.Name = "TestToolStripMenuItem"
        Me.TestToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.TestToolStripMenuItem.Text = "TEST"
        Me.TestToolStripMenuItem.Visible = False
        '
        'FTPStripMenuItem1
        '
        Me.FTPStripMenuItem1.Name = "FTPStripMenuItem1"
        Me.FTPStripMenuItem1.Size = New System.Drawing.Size(38, 20)
        Me.FTPStripMenuItem1.Text = "FTP"
        '
        'StormTableGrid
        '
        Me.StormTableGrid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.StormTableGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.StormTableGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.StormTableGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.StormTableGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.StormTableGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FILTER, Me.ID, Me.AZRNG, Me.DIRSPD, Me.TVS, Me.MESO, Me.POSH, Me.POH, Me.HAIL, Me.VIL, Me.DBZ, Me.TOPS, Me.DBZHGT, Me.ESTGUST, Me.RANK})
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.StormTableGrid.DefaultCellStyle = DataGridViewCellStyle9
        Me.StormTableGrid.Location = New System.Drawing.Point(12, 60)
        Me.StormTableGrid.Name = "StormTableGrid"
        Me.StormTableGrid.ReadOnly = True
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.StormTableGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.StormTableGrid.RowHeadersVisible = False
        Me.StormTableGrid.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.White
        Me.StormTableGrid.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.StormTableGrid.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.StormTableGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.StormTableGrid.ShowEditingIcon = False
        Me.StormTableGrid.Size = New System.Drawing.Size(624, 43)
        Me.StormTableGrid.TabIndex = 1
        '
        'FILTER
        '
        Me.FILTER.HeaderText = "FILTER"
        Me.FILTER.Name = "FILTER"
        Me.FILTER.ReadOnly = True
        Me.FILTER.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FILTER.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.FILTER.ToolTipText = "Cell passed filter check when check mark appears."
        Me.FILTER.Width = 60
        '
        'ID
        '
        Me.ID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ID.ToolTipText = "Storm Cell ID, Color denotes cell longevity: Green:  <=30 minutes, Yellow: <=60 " & _
    "minutes, Red : <= 90 minutes, Magenta: > 90 minutes"
        Me.ID.Width = 24
        '
        'AZRNG
        '
        Me.AZRNG.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.AZRNG.HeaderText = "AZ/RNG"
        Me.AZRNG.Name = "AZRNG"
        Me.AZRNG.ReadOnly = True
        Me.AZRNG.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AZRNG.ToolTipText = "Bearing and Range to the storm cell from reference location"
        Me.AZRNG.Width = 56
        '
        'DIRSPD
        '
        Me.DIRSPD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DIRSPD.HeaderText = "DIR/SPD"
        Me.DIRSPD.Name = "DIRSPD"
        Me.DIRSPD.ReadOnly = True
        Me.DIRSPD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DIRSPD.ToolTipText = "Direction (from) and speed of storm cell"
        Me.DIRSPD.Width = 59
        '
        'TVS
        '
        Me.TVS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.TVS.HeaderText = "TVS"
        Me.TVS.Name = "TVS"
        Me.TVS.ReadOnly = True
        Me.TVS.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TVS.ToolTipText = resources.GetString("TVS.ToolTipText")
        Me.TVS.Width = 34
        '
        'MESO
        '
        Me.MESO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.MESO.HeaderText = "MESO"
        Me.MESO.Name = "MESO"
        Me.MESO.ReadOnly = True
        Me.MESO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.MESO.ToolTipText = resources.GetString("MESO.ToolTipText")
        Me.MESO.Width = 44
        '
        'POSH
        '
        Me.POSH.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.POSH.HeaderText = "POSH"
        Me.POSH.Name = "POSH"
        Me.POSH.ReadOnly = True
        Me.POSH.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.POSH.ToolTipText = "Probability of Severe Hail"
        Me.POSH.Width = 43
        '
        'POH
        '
        Me.POH.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.POH.HeaderText = "POH"
        Me.POH.Name = "POH"
        Me.POH.ReadOnly = True
        Me.POH.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.POH.ToolTipText = "Probability of Hail"
        Me.POH.Width = 36
        '
        'HAIL
        '
        Me.HAIL.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.HAIL.HeaderText = "HAIL"
        Me.HAIL.Name = "HAIL"
        Me.HAIL.ReadOnly = True
        Me.HAIL.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.HAIL.ToolTipText = "This is an estimate of the maximum size of hail associated with the identified ce" & _
    "ll. The estimate is produced from an algorithm and is reported in inches"
        Me.HAIL.Width = 37
        '
        'VIL
        '
        Me.VIL.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.VIL.HeaderText = "VIL"
        Me.VIL.Name = "VIL"
        Me.VIL.ReadOnly = True
        Me.VIL.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.VIL.ToolTipText = resources.GetString("VIL.ToolTipText")
        Me.VIL.Width = 29
        '
        'DBZ
        '
        Me.DBZ.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DBZ.HeaderText = "DBZ"
        Me.DBZ.Name = "DBZ"
        Me.DBZ.ReadOnly = True
        Me.DBZ.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DBZ.ToolTipText = "This is the maximum amount of reflected radar energy present within the cell from " & _
    "any elevation"
        Me.DBZ.Width = 35
        '
        'TOPS
        '
        Me.TOPS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.TOPS.HeaderText = "TOPS"
        Me.TOPS.Name = "TOPS"
        Me.TOPS.ReadOnly = True
        Me.TOPS.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TOPS.ToolTipText = "This is the echo tops value of the cell determined by radar. Tops are reported in " & _
    "feet"
        Me.TOPS.Width = 42
        '
        'DBZHGT
        '
        Me.DBZHGT.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DBZHGT.HeaderText = "HEIGHT"
        Me.DBZHGT.Name = "DBZHGT"
        Me.DBZHGT.ReadOnly = True
        Me.DBZHGT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DBZHGT.ToolTipText = "This is the height that the maximum dBZ occurred. This height is reported in feet"
        Me.DBZHGT.Width = 54
        '
        'ESTGUST
        '
        Me.ESTGUST.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ESTGUST.HeaderText = "EST GUST"
        Me.ESTGUST.Name = "ESTGUST"
        Me.ESTGUST.ReadOnly = True
        Me.ESTGUST.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ESTGUST.ToolTipText = "This is the esimated potential wind gust based on DBZ, VIL, and Echo Top readings"
        Me.ESTGUST.Width = 67
        '
        'RANK
        '
        Me.RANK.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.RANK.HeaderText = "RANK"
        Me.RANK.Name = "RANK"
        Me.RANK.ReadOnly = True
        Me.RANK.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.RANK.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel4, Me.ToolStripStatusLabel5})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 338)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(642, 22)
        Me.StatusStrip1.TabIndex = 2
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ToolStripStatusLabel1.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel1.ForeColor = System.Drawing.Color.Black
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(4, 17)
        Me.ToolStripStatusLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ToolStripStatusLabel2.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel2.ForeColor = System.Drawing.Color.Black
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(304, 17)
        Me.ToolStripStatusLabel2.Spring = True
        Me.ToolStripStatusLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ToolStripStatusLabel3.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel3.ForeColor = System.Drawing.Color.Green
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(304, 17)
        Me.ToolStripStatusLabel3.Spring = True
        Me.ToolStripStatusLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ToolStripStatusLabel4.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel4.ForeColor = System.Drawing.Color.Red
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(304, 17)
        Me.ToolStripStatusLabel4.Spring = True
        Me.ToolStripStatusLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ToolStripStatusLabel5.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel5.ForeColor = System.Drawing.Color.Black
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(304, 17)
        Me.ToolStripStatusLabel5.Spring = True
        Me.ToolStripStatusLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(620, 33)
        Me.Label1.TabIndex = 3
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ETAList
        '
        Me.ETAList.FormattingEnabled = True
        Me.ETAList.Location = New System.Drawing.Point(587, 35)
        Me.ETAList.Name = "ETAList"
        Me.ETAList.Size = New System.Drawing.Size(45, 17)
        Me.ETAList.Sorted = True
        Me.ETAList.TabIndex = 4
        Me.ETAList.Visible = False
        '
        'ScitForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(642, 360)
        Me.Controls.Add(Me.ETAList)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.StormTableGrid)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "ScitForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SCIT PRO"
        Me.TopMost = True
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.StormTableGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents CONFIGURATIONToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EMAILToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FILTERSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CELLATTRIBUTESToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ALARMSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents STATUSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LOGToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ABOUTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StormTableGrid As System.Windows.Forms.DataGridView
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ETAList As System.Windows.Forms.ListBox
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents FILTER As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AZRNG As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DIRSPD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TVS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MESO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents POSH As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents POH As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HAIL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VIL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DBZ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TOPS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DBZHGT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ESTGUST As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RANK As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TestToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FTPStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem

End Class
