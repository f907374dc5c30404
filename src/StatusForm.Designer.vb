<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StatusForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StatusForm))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.MaxRank = New System.Windows.Forms.Label()
        Me.MaxHail = New System.Windows.Forms.Label()
        Me.MAXDBZ = New System.Windows.Forms.Label()
        Me.MaxTops = New System.Windows.Forms.Label()
        Me.Hail = New System.Windows.Forms.Label()
        Me.SevereHail = New System.Windows.Forms.Label()
        Me.MESO = New System.Windows.Forms.Label()
        Me.TVS = New System.Windows.Forms.Label()
        Me.NumberOfCells = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ReportTime = New System.Windows.Forms.Label()
        Me.ProductAvail = New System.Windows.Forms.Label()
        Me.RPGStatus = New System.Windows.Forms.Label()
        Me.RDAStatus = New System.Windows.Forms.Label()
        Me.RadarUpdateRate = New System.Windows.Forms.Label()
        Me.VCP = New System.Windows.Forms.Label()
        Me.MOP = New System.Windows.Forms.Label()
        Me.City = New System.Windows.Forms.Label()
        Me.ICAO = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.RPGAlarmTextBox = New System.Windows.Forms.TextBox()
        Me.RDAAlarmTextBox = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ElapsedTime = New System.Windows.Forms.Label()
        Me.UpdateRate = New System.Windows.Forms.Label()
        Me.RadarStatusCounter = New System.Windows.Forms.Label()
        Me.StormDataCounter = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.MaxRank)
        Me.GroupBox1.Controls.Add(Me.MaxHail)
        Me.GroupBox1.Controls.Add(Me.MAXDBZ)
        Me.GroupBox1.Controls.Add(Me.MaxTops)
        Me.GroupBox1.Controls.Add(Me.Hail)
        Me.GroupBox1.Controls.Add(Me.SevereHail)
        Me.GroupBox1.Controls.Add(Me.MESO)
        Me.GroupBox1.Controls.Add(Me.TVS)
        Me.GroupBox1.Controls.Add(Me.NumberOfCells)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(3, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(335, 288)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "STORM CELL SUMMARY"
        '
        'MaxRank
        '
        Me.MaxRank.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaxRank.ForeColor = System.Drawing.Color.Green
        Me.MaxRank.Location = New System.Drawing.Point(169, 235)
        Me.MaxRank.Name = "MaxRank"
        Me.MaxRank.Size = New System.Drawing.Size(147, 18)
        Me.MaxRank.TabIndex = 17
        Me.MaxRank.Text = "0"
        Me.MaxRank.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MaxHail
        '
        Me.MaxHail.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaxHail.ForeColor = System.Drawing.Color.Green
        Me.MaxHail.Location = New System.Drawing.Point(172, 210)
        Me.MaxHail.Name = "MaxHail"
        Me.MaxHail.Size = New System.Drawing.Size(144, 18)
        Me.MaxHail.TabIndex = 16
        Me.MaxHail.Text = "0"
        Me.MaxHail.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MAXDBZ
        '
        Me.MAXDBZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MAXDBZ.ForeColor = System.Drawing.Color.Green
        Me.MAXDBZ.Location = New System.Drawing.Point(175, 185)
        Me.MAXDBZ.Name = "MAXDBZ"
        Me.MAXDBZ.Size = New System.Drawing.Size(141, 18)
        Me.MAXDBZ.TabIndex = 15
        Me.MAXDBZ.Text = "0"
        Me.MAXDBZ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MaxTops
        '
        Me.MaxTops.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaxTops.ForeColor = System.Drawing.Color.Green
        Me.MaxTops.Location = New System.Drawing.Point(178, 160)
        Me.MaxTops.Name = "MaxTops"
        Me.MaxTops.Size = New System.Drawing.Size(138, 18)
        Me.MaxTops.TabIndex = 14
        Me.MaxTops.Text = "0"
        Me.MaxTops.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Hail
        '
        Me.Hail.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Hail.ForeColor = System.Drawing.Color.Green
        Me.Hail.Location = New System.Drawing.Point(257, 125)
        Me.Hail.Name = "Hail"
        Me.Hail.Size = New System.Drawing.Size(59, 18)
        Me.Hail.TabIndex = 13
        Me.Hail.Text = "0"
        Me.Hail.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SevereHail
        '
        Me.SevereHail.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SevereHail.ForeColor = System.Drawing.Color.Green
        Me.SevereHail.Location = New System.Drawing.Point(257, 100)
        Me.SevereHail.Name = "SevereHail"
        Me.SevereHail.Size = New System.Drawing.Size(59, 18)
        Me.SevereHail.TabIndex = 12
        Me.SevereHail.Text = "0"
        Me.SevereHail.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MESO
        '
        Me.MESO.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MESO.ForeColor = System.Drawing.Color.Green
        Me.MESO.Location = New System.Drawing.Point(257, 75)
        Me.MESO.Name = "MESO"
        Me.MESO.Size = New System.Drawing.Size(59, 18)
        Me.MESO.TabIndex = 11
        Me.MESO.Text = "0"
        Me.MESO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TVS
        '
        Me.TVS.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TVS.ForeColor = System.Drawing.Color.Green
        Me.TVS.Location = New System.Drawing.Point(257, 50)
        Me.TVS.Name = "TVS"
        Me.TVS.Size = New System.Drawing.Size(59, 18)
        Me.TVS.TabIndex = 10
        Me.TVS.Text = "0"
        Me.TVS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NumberOfCells
        '
        Me.NumberOfCells.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumberOfCells.ForeColor = System.Drawing.Color.Green
        Me.NumberOfCells.Location = New System.Drawing.Point(257, 25)
        Me.NumberOfCells.Name = "NumberOfCells"
        Me.NumberOfCells.Size = New System.Drawing.Size(59, 18)
        Me.NumberOfCells.TabIndex = 9
        Me.NumberOfCells.Text = "0"
        Me.NumberOfCells.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(9, 235)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(154, 18)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Maximum Meso Rank"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(9, 210)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(135, 18)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Maximum Hail Size"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(9, 185)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(107, 18)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Maximum DBZ"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(9, 160)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(111, 18)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Maximum Tops"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(27, 125)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(33, 18)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Hail"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(27, 100)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 18)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Severe Hail"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(27, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(156, 18)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Mesocyclone (MESO)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(27, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(220, 18)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Tornadic Vortex Signature (TVS)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(118, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Number Of Cells"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ReportTime)
        Me.GroupBox2.Controls.Add(Me.ProductAvail)
        Me.GroupBox2.Controls.Add(Me.RPGStatus)
        Me.GroupBox2.Controls.Add(Me.RDAStatus)
        Me.GroupBox2.Controls.Add(Me.RadarUpdateRate)
        Me.GroupBox2.Controls.Add(Me.VCP)
        Me.GroupBox2.Controls.Add(Me.MOP)
        Me.GroupBox2.Controls.Add(Me.City)
        Me.GroupBox2.Controls.Add(Me.ICAO)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.RPGAlarmTextBox)
        Me.GroupBox2.Controls.Add(Me.RDAAlarmTextBox)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(347, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(359, 426)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "RADAR STATUS"
        '
        'ReportTime
        '
        Me.ReportTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReportTime.Location = New System.Drawing.Point(190, 225)
        Me.ReportTime.Name = "ReportTime"
        Me.ReportTime.Size = New System.Drawing.Size(137, 18)
        Me.ReportTime.TabIndex = 26
        Me.ReportTime.Text = "---"
        Me.ReportTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ProductAvail
        '
        Me.ProductAvail.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProductAvail.Location = New System.Drawing.Point(190, 200)
        Me.ProductAvail.Name = "ProductAvail"
        Me.ProductAvail.Size = New System.Drawing.Size(137, 18)
        Me.ProductAvail.TabIndex = 25
        Me.ProductAvail.Text = "---"
        Me.ProductAvail.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'RPGStatus
        '
        Me.RPGStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RPGStatus.Location = New System.Drawing.Point(190, 175)
        Me.RPGStatus.Name = "RPGStatus"
        Me.RPGStatus.Size = New System.Drawing.Size(137, 18)
        Me.RPGStatus.TabIndex = 24
        Me.RPGStatus.Text = "---"
        Me.RPGStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'RDAStatus
        '
        Me.RDAStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RDAStatus.Location = New System.Drawing.Point(190, 150)
        Me.RDAStatus.Name = "RDAStatus"
        Me.RDAStatus.Size = New System.Drawing.Size(137, 18)
        Me.RDAStatus.TabIndex = 23
        Me.RDAStatus.Text = "---"
        Me.RDAStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'RadarUpdateRate
        '
        Me.RadarUpdateRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadarUpdateRate.Location = New System.Drawing.Point(190, 125)
        Me.RadarUpdateRate.Name = "RadarUpdateRate"
        Me.RadarUpdateRate.Size = New System.Drawing.Size(137, 18)
        Me.RadarUpdateRate.TabIndex = 22
        Me.RadarUpdateRate.Text = "---"
        Me.RadarUpdateRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VCP
        '
        Me.VCP.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VCP.Location = New System.Drawing.Point(190, 100)
        Me.VCP.Name = "VCP"
        Me.VCP.Size = New System.Drawing.Size(137, 18)
        Me.VCP.TabIndex = 21
        Me.VCP.Text = "---"
        Me.VCP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MOP
        '
        Me.MOP.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MOP.Location = New System.Drawing.Point(190, 75)
        Me.MOP.Name = "MOP"
        Me.MOP.Size = New System.Drawing.Size(137, 18)
        Me.MOP.TabIndex = 20
        Me.MOP.Text = "---"
        Me.MOP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'City
        '
        Me.City.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.City.Location = New System.Drawing.Point(190, 50)
        Me.City.Name = "City"
        Me.City.Size = New System.Drawing.Size(137, 18)
        Me.City.TabIndex = 19
        Me.City.Text = "---"
        Me.City.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ICAO
        '
        Me.ICAO.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ICAO.Location = New System.Drawing.Point(190, 25)
        Me.ICAO.Name = "ICAO"
        Me.ICAO.Size = New System.Drawing.Size(137, 18)
        Me.ICAO.TabIndex = 18
        Me.ICAO.Text = "---"
        Me.ICAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(46, 266)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(89, 18)
        Me.Label20.TabIndex = 13
        Me.Label20.Text = "RDA Alarms"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(219, 266)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(91, 18)
        Me.Label19.TabIndex = 12
        Me.Label19.Text = "RPG Alarms"
        '
        'RPGAlarmTextBox
        '
        Me.RPGAlarmTextBox.Location = New System.Drawing.Point(190, 294)
        Me.RPGAlarmTextBox.Multiline = True
        Me.RPGAlarmTextBox.Name = "RPGAlarmTextBox"
        Me.RPGAlarmTextBox.Size = New System.Drawing.Size(147, 119)
        Me.RPGAlarmTextBox.TabIndex = 11
        '
        'RDAAlarmTextBox
        '
        Me.RDAAlarmTextBox.Location = New System.Drawing.Point(19, 296)
        Me.RDAAlarmTextBox.Multiline = True
        Me.RDAAlarmTextBox.Name = "RDAAlarmTextBox"
        Me.RDAAlarmTextBox.Size = New System.Drawing.Size(147, 119)
        Me.RDAAlarmTextBox.TabIndex = 10
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(16, 225)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(135, 18)
        Me.Label18.TabIndex = 9
        Me.Label18.Text = "Report Time (UTC)"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(16, 200)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(130, 18)
        Me.Label17.TabIndex = 8
        Me.Label17.Text = "Product Availability"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(16, 175)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(87, 18)
        Me.Label16.TabIndex = 7
        Me.Label16.Text = "RPG Status"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(16, 150)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(85, 18)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "RDA Status"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(16, 125)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(156, 18)
        Me.Label14.TabIndex = 5
        Me.Label14.Text = "Update Rate (Minutes)"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(16, 100)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(80, 18)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "VCP Mode"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(16, 75)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(135, 18)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "Mode Of Operation"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(16, 50)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(71, 18)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "City/State"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(16, 25)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(43, 18)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "ICAO"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ElapsedTime)
        Me.GroupBox3.Controls.Add(Me.UpdateRate)
        Me.GroupBox3.Controls.Add(Me.RadarStatusCounter)
        Me.GroupBox3.Controls.Add(Me.StormDataCounter)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(6, 306)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(335, 132)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "COMMUNICATIONS STATUS"
        '
        'ElapsedTime
        '
        Me.ElapsedTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ElapsedTime.ForeColor = System.Drawing.Color.Teal
        Me.ElapsedTime.Location = New System.Drawing.Point(251, 105)
        Me.ElapsedTime.Name = "ElapsedTime"
        Me.ElapsedTime.Size = New System.Drawing.Size(62, 18)
        Me.ElapsedTime.TabIndex = 21
        Me.ElapsedTime.Text = "0"
        Me.ElapsedTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'UpdateRate
        '
        Me.UpdateRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UpdateRate.ForeColor = System.Drawing.Color.Teal
        Me.UpdateRate.Location = New System.Drawing.Point(251, 77)
        Me.UpdateRate.Name = "UpdateRate"
        Me.UpdateRate.Size = New System.Drawing.Size(62, 18)
        Me.UpdateRate.TabIndex = 20
        Me.UpdateRate.Text = "0"
        Me.UpdateRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'RadarStatusCounter
        '
        Me.RadarStatusCounter.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadarStatusCounter.ForeColor = System.Drawing.Color.Teal
        Me.RadarStatusCounter.Location = New System.Drawing.Point(251, 50)
        Me.RadarStatusCounter.Name = "RadarStatusCounter"
        Me.RadarStatusCounter.Size = New System.Drawing.Size(62, 18)
        Me.RadarStatusCounter.TabIndex = 19
        Me.RadarStatusCounter.Text = "0"
        Me.RadarStatusCounter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'StormDataCounter
        '
        Me.StormDataCounter.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StormDataCounter.ForeColor = System.Drawing.Color.Teal
        Me.StormDataCounter.Location = New System.Drawing.Point(251, 20)
        Me.StormDataCounter.Name = "StormDataCounter"
        Me.StormDataCounter.Size = New System.Drawing.Size(62, 18)
        Me.StormDataCounter.TabIndex = 18
        Me.StormDataCounter.Text = "0"
        Me.StormDataCounter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(9, 105)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(222, 18)
        Me.Label24.TabIndex = 12
        Me.Label24.Text = "Elapsed Time Since Last Update"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(9, 77)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(163, 18)
        Me.Label23.TabIndex = 11
        Me.Label23.Text = "Update Rate (Seconds)"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(9, 50)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(159, 18)
        Me.Label22.TabIndex = 10
        Me.Label22.Text = "Radar Status Received"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(9, 25)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(149, 18)
        Me.Label21.TabIndex = 9
        Me.Label21.Text = "Storm Data Received"
        '
        'StatusForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(709, 441)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "StatusForm"
        Me.Text = "SCIT PRO - PROGRAM AND RADAR STATUS"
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
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents RPGAlarmTextBox As System.Windows.Forms.TextBox
    Friend WithEvents RDAAlarmTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents NumberOfCells As System.Windows.Forms.Label
    Friend WithEvents ICAO As System.Windows.Forms.Label
    Friend WithEvents StormDataCounter As System.Windows.Forms.Label
    Friend WithEvents ElapsedTime As System.Windows.Forms.Label
    Friend WithEvents UpdateRate As System.Windows.Forms.Label
    Friend WithEvents RadarStatusCounter As System.Windows.Forms.Label
    Friend WithEvents MaxRank As System.Windows.Forms.Label
    Friend WithEvents MaxHail As System.Windows.Forms.Label
    Friend WithEvents MAXDBZ As System.Windows.Forms.Label
    Friend WithEvents MaxTops As System.Windows.Forms.Label
    Friend WithEvents Hail As System.Windows.Forms.Label
    Friend WithEvents SevereHail As System.Windows.Forms.Label
    Friend WithEvents MESO As System.Windows.Forms.Label
    Friend WithEvents TVS As System.Windows.Forms.Label
    Friend WithEvents ReportTime As System.Windows.Forms.Label
    Friend WithEvents ProductAvail As System.Windows.Forms.Label
    Friend WithEvents RPGStatus As System.Windows.Forms.Label
    Friend WithEvents RDAStatus As System.Windows.Forms.Label
    Friend WithEvents RadarUpdateRate As System.Windows.Forms.Label
    Friend WithEvents VCP As System.Windows.Forms.Label
    Friend WithEvents MOP As System.Windows.Forms.Label
    Friend WithEvents City As System.Windows.Forms.Label
End Class
