<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConfigurationForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ConfigurationForm))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ConfirmExitCheckBox = New System.Windows.Forms.CheckBox()
        Me.OnTopCheckBox = New System.Windows.Forms.CheckBox()
        Me.SoundCheckBox = New System.Windows.Forms.CheckBox()
        Me.AutoSizeDataWindowCheckBox = New System.Windows.Forms.CheckBox()
        Me.LoggingCheckBox = New System.Windows.Forms.CheckBox()
        Me.ETAWindowCheckBox = New System.Windows.Forms.CheckBox()
        Me.AutoUpdateLocationCheckBox = New System.Windows.Forms.CheckBox()
        Me.StartMinimizedCheckBox = New System.Windows.Forms.CheckBox()
        Me.AutostartCheckBox = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ImageSavePathTextBox = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ShowRangeRingCheckBox = New System.Windows.Forms.CheckBox()
        Me.LeaderDotsCheckbox = New System.Windows.Forms.CheckBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.LineLabel = New System.Windows.Forms.Label()
        Me.ArcLabel = New System.Windows.Forms.Label()
        Me.ShadingScrollBar = New System.Windows.Forms.HScrollBar()
        Me.LineWidthScrollBar = New System.Windows.Forms.HScrollBar()
        Me.TransparencyScrollBar = New System.Windows.Forms.HScrollBar()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ARCScrollBar = New System.Windows.Forms.HScrollBar()
        Me.UseDefaultColorsCheckBox = New System.Windows.Forms.CheckBox()
        Me.ShowIconsCheckBox = New System.Windows.Forms.CheckBox()
        Me.ShowInfoPopupCheckBox = New System.Windows.Forms.CheckBox()
        Me.ShowDirectionCheckBox = New System.Windows.Forms.CheckBox()
        Me.ShowConeCheckBox = New System.Windows.Forms.CheckBox()
        Me.CellIDCheckBox = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.UseAltRefPointCheckBox = New System.Windows.Forms.CheckBox()
        Me.AltRefLongitudeTextBox = New System.Windows.Forms.TextBox()
        Me.AltRefLatitudeTextBox = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.NEXRADGridView = New System.Windows.Forms.DataGridView()
        Me.ICAO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.STATE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CITY = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ElevationLabel = New System.Windows.Forms.Label()
        Me.LatLongLabel = New System.Windows.Forms.Label()
        Me.CityLabel = New System.Windows.Forms.Label()
        Me.ICAOLabel = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.NEXRADGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ConfirmExitCheckBox)
        Me.GroupBox1.Controls.Add(Me.OnTopCheckBox)
        Me.GroupBox1.Controls.Add(Me.SoundCheckBox)
        Me.GroupBox1.Controls.Add(Me.AutoSizeDataWindowCheckBox)
        Me.GroupBox1.Controls.Add(Me.LoggingCheckBox)
        Me.GroupBox1.Controls.Add(Me.ETAWindowCheckBox)
        Me.GroupBox1.Controls.Add(Me.AutoUpdateLocationCheckBox)
        Me.GroupBox1.Controls.Add(Me.StartMinimizedCheckBox)
        Me.GroupBox1.Controls.Add(Me.AutostartCheckBox)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(10, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(382, 152)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GENERAL SETTINGS"
        '
        'ConfirmExitCheckBox
        '
        Me.ConfirmExitCheckBox.AutoSize = True
        Me.ConfirmExitCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConfirmExitCheckBox.Location = New System.Drawing.Point(16, 125)
        Me.ConfirmExitCheckBox.Name = "ConfirmExitCheckBox"
        Me.ConfirmExitCheckBox.Size = New System.Drawing.Size(121, 17)
        Me.ConfirmExitCheckBox.TabIndex = 9
        Me.ConfirmExitCheckBox.Text = "CONFIRM ON EXIT"
        Me.ConfirmExitCheckBox.UseVisualStyleBackColor = True
        '
        'OnTopCheckBox
        '
        Me.OnTopCheckBox.AutoSize = True
        Me.OnTopCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OnTopCheckBox.Location = New System.Drawing.Point(186, 102)
        Me.OnTopCheckBox.Name = "OnTopCheckBox"
        Me.OnTopCheckBox.Size = New System.Drawing.Size(108, 17)
        Me.OnTopCheckBox.TabIndex = 8
        Me.OnTopCheckBox.Text = "KEEP IN FRONT"
        Me.OnTopCheckBox.UseVisualStyleBackColor = True
        '
        'SoundCheckBox
        '
        Me.SoundCheckBox.AutoSize = True
        Me.SoundCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SoundCheckBox.Location = New System.Drawing.Point(16, 102)
        Me.SoundCheckBox.Name = "SoundCheckBox"
        Me.SoundCheckBox.Size = New System.Drawing.Size(110, 17)
        Me.SoundCheckBox.TabIndex = 7
        Me.SoundCheckBox.Text = "ENABLE SOUND"
        Me.SoundCheckBox.UseVisualStyleBackColor = True
        '
        'AutoSizeDataWindowCheckBox
        '
        Me.AutoSizeDataWindowCheckBox.AutoSize = True
        Me.AutoSizeDataWindowCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AutoSizeDataWindowCheckBox.Location = New System.Drawing.Point(16, 56)
        Me.AutoSizeDataWindowCheckBox.Name = "AutoSizeDataWindowCheckBox"
        Me.AutoSizeDataWindowCheckBox.Size = New System.Drawing.Size(164, 17)
        Me.AutoSizeDataWindowCheckBox.TabIndex = 6
        Me.AutoSizeDataWindowCheckBox.Text = "AUTOSIZE DATA WINDOW"
        Me.AutoSizeDataWindowCheckBox.UseVisualStyleBackColor = True
        '
        'LoggingCheckBox
        '
        Me.LoggingCheckBox.AutoSize = True
        Me.LoggingCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LoggingCheckBox.Location = New System.Drawing.Point(186, 79)
        Me.LoggingCheckBox.Name = "LoggingCheckBox"
        Me.LoggingCheckBox.Size = New System.Drawing.Size(120, 17)
        Me.LoggingCheckBox.TabIndex = 5
        Me.LoggingCheckBox.Text = "ENABLE LOGGING"
        Me.LoggingCheckBox.UseVisualStyleBackColor = True
        '
        'ETAWindowCheckBox
        '
        Me.ETAWindowCheckBox.AutoSize = True
        Me.ETAWindowCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ETAWindowCheckBox.Location = New System.Drawing.Point(186, 56)
        Me.ETAWindowCheckBox.Name = "ETAWindowCheckBox"
        Me.ETAWindowCheckBox.Size = New System.Drawing.Size(147, 17)
        Me.ETAWindowCheckBox.TabIndex = 4
        Me.ETAWindowCheckBox.Text = "DISPLAY ETA WINDOW"
        Me.ETAWindowCheckBox.UseVisualStyleBackColor = True
        '
        'AutoUpdateLocationCheckBox
        '
        Me.AutoUpdateLocationCheckBox.AutoSize = True
        Me.AutoUpdateLocationCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AutoUpdateLocationCheckBox.Location = New System.Drawing.Point(16, 79)
        Me.AutoUpdateLocationCheckBox.Name = "AutoUpdateLocationCheckBox"
        Me.AutoUpdateLocationCheckBox.Size = New System.Drawing.Size(160, 17)
        Me.AutoUpdateLocationCheckBox.TabIndex = 2
        Me.AutoUpdateLocationCheckBox.Text = "AUTO UPDATE LOCATION"
        Me.AutoUpdateLocationCheckBox.UseVisualStyleBackColor = True
        '
        'StartMinimizedCheckBox
        '
        Me.StartMinimizedCheckBox.AutoSize = True
        Me.StartMinimizedCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartMinimizedCheckBox.Location = New System.Drawing.Point(186, 33)
        Me.StartMinimizedCheckBox.Name = "StartMinimizedCheckBox"
        Me.StartMinimizedCheckBox.Size = New System.Drawing.Size(122, 17)
        Me.StartMinimizedCheckBox.TabIndex = 1
        Me.StartMinimizedCheckBox.Text = "START MINIMIZED"
        Me.StartMinimizedCheckBox.UseVisualStyleBackColor = True
        '
        'AutostartCheckBox
        '
        Me.AutostartCheckBox.AutoSize = True
        Me.AutostartCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AutostartCheckBox.Location = New System.Drawing.Point(17, 33)
        Me.AutostartCheckBox.Name = "AutostartCheckBox"
        Me.AutostartCheckBox.Size = New System.Drawing.Size(92, 17)
        Me.AutostartCheckBox.TabIndex = 0
        Me.AutostartCheckBox.Text = "AUTOSTART"
        Me.AutostartCheckBox.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ImageSavePathTextBox)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.ShowRangeRingCheckBox)
        Me.GroupBox2.Controls.Add(Me.LeaderDotsCheckbox)
        Me.GroupBox2.Controls.Add(Me.Button4)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.UseDefaultColorsCheckBox)
        Me.GroupBox2.Controls.Add(Me.ShowIconsCheckBox)
        Me.GroupBox2.Controls.Add(Me.ShowInfoPopupCheckBox)
        Me.GroupBox2.Controls.Add(Me.ShowDirectionCheckBox)
        Me.GroupBox2.Controls.Add(Me.ShowConeCheckBox)
        Me.GroupBox2.Controls.Add(Me.CellIDCheckBox)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 160)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(380, 543)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "DISPLAY OPTIONS"
        '
        'ImageSavePathTextBox
        '
        Me.ImageSavePathTextBox.Location = New System.Drawing.Point(150, 204)
        Me.ImageSavePathTextBox.Name = "ImageSavePathTextBox"
        Me.ImageSavePathTextBox.ReadOnly = True
        Me.ImageSavePathTextBox.Size = New System.Drawing.Size(208, 22)
        Me.ImageSavePathTextBox.TabIndex = 15
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(15, 209)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 13)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "SAVE IMAGE PATH"
        '
        'ShowRangeRingCheckBox
        '
        Me.ShowRangeRingCheckBox.AutoSize = True
        Me.ShowRangeRingCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ShowRangeRingCheckBox.Location = New System.Drawing.Point(18, 170)
        Me.ShowRangeRingCheckBox.Name = "ShowRangeRingCheckBox"
        Me.ShowRangeRingCheckBox.Size = New System.Drawing.Size(131, 17)
        Me.ShowRangeRingCheckBox.TabIndex = 13
        Me.ShowRangeRingCheckBox.Text = "SHOW RANGE RING"
        Me.ShowRangeRingCheckBox.UseVisualStyleBackColor = True
        '
        'LeaderDotsCheckbox
        '
        Me.LeaderDotsCheckbox.AutoSize = True
        Me.LeaderDotsCheckbox.Location = New System.Drawing.Point(193, 73)
        Me.LeaderDotsCheckbox.Name = "LeaderDotsCheckbox"
        Me.LeaderDotsCheckbox.Size = New System.Drawing.Size(177, 20)
        Me.LeaderDotsCheckbox.TabIndex = 12
        Me.LeaderDotsCheckbox.Text = "Markers (15 min Intervals)"
        Me.LeaderDotsCheckbox.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(193, 21)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(165, 25)
        Me.Button4.TabIndex = 11
        Me.Button4.Text = "CHANGE FONT"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Button2)
        Me.GroupBox3.Controls.Add(Me.LineLabel)
        Me.GroupBox3.Controls.Add(Me.ArcLabel)
        Me.GroupBox3.Controls.Add(Me.ShadingScrollBar)
        Me.GroupBox3.Controls.Add(Me.LineWidthScrollBar)
        Me.GroupBox3.Controls.Add(Me.TransparencyScrollBar)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.ARCScrollBar)
        Me.GroupBox3.Location = New System.Drawing.Point(15, 247)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(343, 275)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "CONE / WEDGE PARAMETERS"
        '
        'Button2
        '
        Me.Button2.AutoSize = True
        Me.Button2.Location = New System.Drawing.Point(75, 235)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(178, 26)
        Me.Button2.TabIndex = 10
        Me.Button2.Text = "CHANGE WEDGE COLOR"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'LineLabel
        '
        Me.LineLabel.AutoSize = True
        Me.LineLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LineLabel.Location = New System.Drawing.Point(317, 134)
        Me.LineLabel.Name = "LineLabel"
        Me.LineLabel.Size = New System.Drawing.Size(13, 13)
        Me.LineLabel.TabIndex = 9
        Me.LineLabel.Text = "0"
        '
        'ArcLabel
        '
        Me.ArcLabel.AutoSize = True
        Me.ArcLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ArcLabel.Location = New System.Drawing.Point(317, 35)
        Me.ArcLabel.Name = "ArcLabel"
        Me.ArcLabel.Size = New System.Drawing.Size(13, 13)
        Me.ArcLabel.TabIndex = 8
        Me.ArcLabel.Text = "0"
        '
        'ShadingScrollBar
        '
        Me.ShadingScrollBar.Location = New System.Drawing.Point(21, 179)
        Me.ShadingScrollBar.Name = "ShadingScrollBar"
        Me.ShadingScrollBar.Size = New System.Drawing.Size(281, 15)
        Me.ShadingScrollBar.TabIndex = 7
        '
        'LineWidthScrollBar
        '
        Me.LineWidthScrollBar.LargeChange = 1
        Me.LineWidthScrollBar.Location = New System.Drawing.Point(21, 129)
        Me.LineWidthScrollBar.Maximum = 8
        Me.LineWidthScrollBar.Name = "LineWidthScrollBar"
        Me.LineWidthScrollBar.Size = New System.Drawing.Size(281, 15)
        Me.LineWidthScrollBar.TabIndex = 6
        '
        'TransparencyScrollBar
        '
        Me.TransparencyScrollBar.Location = New System.Drawing.Point(21, 80)
        Me.TransparencyScrollBar.Maximum = 255
        Me.TransparencyScrollBar.Name = "TransparencyScrollBar"
        Me.TransparencyScrollBar.Size = New System.Drawing.Size(281, 15)
        Me.TransparencyScrollBar.TabIndex = 5
        Me.TransparencyScrollBar.Value = 255
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(131, 200)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "SHADING"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(97, 149)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(132, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "LINE WIDTH OF WEDGE"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(116, 101)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "TRANSPARENCY"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(116, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "WIDTH OF ARC"
        '
        'ARCScrollBar
        '
        Me.ARCScrollBar.Location = New System.Drawing.Point(21, 35)
        Me.ARCScrollBar.Maximum = 90
        Me.ARCScrollBar.Name = "ARCScrollBar"
        Me.ARCScrollBar.Size = New System.Drawing.Size(281, 15)
        Me.ARCScrollBar.TabIndex = 0
        '
        'UseDefaultColorsCheckBox
        '
        Me.UseDefaultColorsCheckBox.AutoSize = True
        Me.UseDefaultColorsCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UseDefaultColorsCheckBox.Location = New System.Drawing.Point(18, 144)
        Me.UseDefaultColorsCheckBox.Name = "UseDefaultColorsCheckBox"
        Me.UseDefaultColorsCheckBox.Size = New System.Drawing.Size(232, 17)
        Me.UseDefaultColorsCheckBox.TabIndex = 6
        Me.UseDefaultColorsCheckBox.Text = "USE DEFAULT CONE / WEDGE COLORS"
        Me.UseDefaultColorsCheckBox.UseVisualStyleBackColor = True
        '
        'ShowIconsCheckBox
        '
        Me.ShowIconsCheckBox.AutoSize = True
        Me.ShowIconsCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ShowIconsCheckBox.Location = New System.Drawing.Point(18, 121)
        Me.ShowIconsCheckBox.Name = "ShowIconsCheckBox"
        Me.ShowIconsCheckBox.Size = New System.Drawing.Size(229, 17)
        Me.ShowIconsCheckBox.TabIndex = 5
        Me.ShowIconsCheckBox.Text = "SHOW STORM ICONS (TVS,MESO,HAIL)"
        Me.ShowIconsCheckBox.UseVisualStyleBackColor = True
        '
        'ShowInfoPopupCheckBox
        '
        Me.ShowInfoPopupCheckBox.AutoSize = True
        Me.ShowInfoPopupCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ShowInfoPopupCheckBox.Location = New System.Drawing.Point(18, 98)
        Me.ShowInfoPopupCheckBox.Name = "ShowInfoPopupCheckBox"
        Me.ShowInfoPopupCheckBox.Size = New System.Drawing.Size(157, 17)
        Me.ShowInfoPopupCheckBox.TabIndex = 4
        Me.ShowInfoPopupCheckBox.Text = "SHOW CELL INFO POPUP"
        Me.ShowInfoPopupCheckBox.UseVisualStyleBackColor = True
        '
        'ShowDirectionCheckBox
        '
        Me.ShowDirectionCheckBox.AutoSize = True
        Me.ShowDirectionCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ShowDirectionCheckBox.Location = New System.Drawing.Point(18, 75)
        Me.ShowDirectionCheckBox.Name = "ShowDirectionCheckBox"
        Me.ShowDirectionCheckBox.Size = New System.Drawing.Size(168, 17)
        Me.ShowDirectionCheckBox.TabIndex = 3
        Me.ShowDirectionCheckBox.Text = "SHOW DIRECTION LEADER"
        Me.ShowDirectionCheckBox.UseVisualStyleBackColor = True
        '
        'ShowConeCheckBox
        '
        Me.ShowConeCheckBox.AutoSize = True
        Me.ShowConeCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ShowConeCheckBox.Location = New System.Drawing.Point(18, 52)
        Me.ShowConeCheckBox.Name = "ShowConeCheckBox"
        Me.ShowConeCheckBox.Size = New System.Drawing.Size(145, 17)
        Me.ShowConeCheckBox.TabIndex = 2
        Me.ShowConeCheckBox.Text = "SHOW CONE / WEDGE"
        Me.ShowConeCheckBox.UseVisualStyleBackColor = True
        '
        'CellIDCheckBox
        '
        Me.CellIDCheckBox.AutoSize = True
        Me.CellIDCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CellIDCheckBox.Location = New System.Drawing.Point(18, 29)
        Me.CellIDCheckBox.Name = "CellIDCheckBox"
        Me.CellIDCheckBox.Size = New System.Drawing.Size(151, 17)
        Me.CellIDCheckBox.TabIndex = 1
        Me.CellIDCheckBox.Text = "ALWAYS SHOW CELL ID"
        Me.CellIDCheckBox.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Button3)
        Me.GroupBox4.Controls.Add(Me.GroupBox7)
        Me.GroupBox4.Controls.Add(Me.NEXRADGridView)
        Me.GroupBox4.Controls.Add(Me.GroupBox6)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(402, 12)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(364, 691)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "NEXRAD LOCATION SETTINGS"
        '
        'Button3
        '
        Me.Button3.AutoSize = True
        Me.Button3.Location = New System.Drawing.Point(103, 651)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(162, 26)
        Me.Button3.TabIndex = 4
        Me.Button3.Text = "DEACTIVATE LICENSE"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.UseAltRefPointCheckBox)
        Me.GroupBox7.Controls.Add(Me.AltRefLongitudeTextBox)
        Me.GroupBox7.Controls.Add(Me.AltRefLatitudeTextBox)
        Me.GroupBox7.Controls.Add(Me.Label11)
        Me.GroupBox7.Controls.Add(Me.Label10)
        Me.GroupBox7.Location = New System.Drawing.Point(12, 510)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(339, 133)
        Me.GroupBox7.TabIndex = 3
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "ALTERNATE REFERENCE LOCATION"
        '
        'UseAltRefPointCheckBox
        '
        Me.UseAltRefPointCheckBox.AutoSize = True
        Me.UseAltRefPointCheckBox.Location = New System.Drawing.Point(43, 103)
        Me.UseAltRefPointCheckBox.Name = "UseAltRefPointCheckBox"
        Me.UseAltRefPointCheckBox.Size = New System.Drawing.Size(268, 20)
        Me.UseAltRefPointCheckBox.TabIndex = 11
        Me.UseAltRefPointCheckBox.Text = "USE ALTERNATE REFERENCE POINT"
        Me.UseAltRefPointCheckBox.UseVisualStyleBackColor = True
        '
        'AltRefLongitudeTextBox
        '
        Me.AltRefLongitudeTextBox.Location = New System.Drawing.Point(230, 58)
        Me.AltRefLongitudeTextBox.Name = "AltRefLongitudeTextBox"
        Me.AltRefLongitudeTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AltRefLongitudeTextBox.TabIndex = 12
        Me.AltRefLongitudeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'AltRefLatitudeTextBox
        '
        Me.AltRefLatitudeTextBox.Location = New System.Drawing.Point(230, 30)
        Me.AltRefLatitudeTextBox.Name = "AltRefLatitudeTextBox"
        Me.AltRefLatitudeTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AltRefLatitudeTextBox.TabIndex = 11
        Me.AltRefLatitudeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(17, 63)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(70, 13)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "LONGITUDE"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(17, 35)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(60, 13)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "LATITUDE"
        '
        'NEXRADGridView
        '
        Me.NEXRADGridView.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.NEXRADGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.NEXRADGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ICAO, Me.STATE, Me.CITY})
        Me.NEXRADGridView.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.NEXRADGridView.Location = New System.Drawing.Point(12, 25)
        Me.NEXRADGridView.MultiSelect = False
        Me.NEXRADGridView.Name = "NEXRADGridView"
        Me.NEXRADGridView.ReadOnly = True
        Me.NEXRADGridView.RowHeadersVisible = False
        Me.NEXRADGridView.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.NEXRADGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.NEXRADGridView.Size = New System.Drawing.Size(339, 310)
        Me.NEXRADGridView.TabIndex = 3
        '
        'ICAO
        '
        Me.ICAO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ICAO.HeaderText = "ICAO"
        Me.ICAO.Name = "ICAO"
        Me.ICAO.ReadOnly = True
        Me.ICAO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.ICAO.Width = 63
        '
        'STATE
        '
        Me.STATE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.STATE.HeaderText = "STATE"
        Me.STATE.MinimumWidth = 75
        Me.STATE.Name = "STATE"
        Me.STATE.ReadOnly = True
        Me.STATE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.STATE.Width = 77
        '
        'CITY
        '
        Me.CITY.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.CITY.HeaderText = "CITY"
        Me.CITY.MinimumWidth = 78
        Me.CITY.Name = "CITY"
        Me.CITY.ReadOnly = True
        Me.CITY.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.CITY.Width = 78
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Button1)
        Me.GroupBox6.Controls.Add(Me.ElevationLabel)
        Me.GroupBox6.Controls.Add(Me.LatLongLabel)
        Me.GroupBox6.Controls.Add(Me.CityLabel)
        Me.GroupBox6.Controls.Add(Me.ICAOLabel)
        Me.GroupBox6.Controls.Add(Me.Label9)
        Me.GroupBox6.Controls.Add(Me.Label8)
        Me.GroupBox6.Controls.Add(Me.Label7)
        Me.GroupBox6.Controls.Add(Me.Label6)
        Me.GroupBox6.Location = New System.Drawing.Point(12, 352)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(339, 152)
        Me.GroupBox6.TabIndex = 2
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "NEXRAD SITE INFORMATION"
        '
        'Button1
        '
        Me.Button1.AutoSize = True
        Me.Button1.Location = New System.Drawing.Point(125, 119)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(115, 26)
        Me.Button1.TabIndex = 13
        Me.Button1.Text = "SET LOCATION"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ElevationLabel
        '
        Me.ElevationLabel.Location = New System.Drawing.Point(226, 90)
        Me.ElevationLabel.Name = "ElevationLabel"
        Me.ElevationLabel.Size = New System.Drawing.Size(97, 13)
        Me.ElevationLabel.TabIndex = 12
        Me.ElevationLabel.Text = "---"
        Me.ElevationLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LatLongLabel
        '
        Me.LatLongLabel.Location = New System.Drawing.Point(155, 70)
        Me.LatLongLabel.Name = "LatLongLabel"
        Me.LatLongLabel.Size = New System.Drawing.Size(168, 13)
        Me.LatLongLabel.TabIndex = 11
        Me.LatLongLabel.Text = "---"
        Me.LatLongLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CityLabel
        '
        Me.CityLabel.Location = New System.Drawing.Point(152, 50)
        Me.CityLabel.Name = "CityLabel"
        Me.CityLabel.Size = New System.Drawing.Size(171, 13)
        Me.CityLabel.TabIndex = 10
        Me.CityLabel.Text = "---"
        Me.CityLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ICAOLabel
        '
        Me.ICAOLabel.Location = New System.Drawing.Point(149, 30)
        Me.ICAOLabel.Name = "ICAOLabel"
        Me.ICAOLabel.Size = New System.Drawing.Size(174, 13)
        Me.ICAOLabel.TabIndex = 9
        Me.ICAOLabel.Text = "---"
        Me.ICAOLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(15, 90)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(67, 13)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "ELEVATION"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(15, 70)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(134, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "LATITUDE / LONGITUDE"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(15, 50)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "CITY / STATE"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(15, 30)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "ICAO"
        '
        'ConfigurationForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(778, 711)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "ConfigurationForm"
        Me.Text = "SCIT PRO - CONFIGURATION / PROGRAM SETTINGS"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.NEXRADGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ETAWindowCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents AutoUpdateLocationCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents StartMinimizedCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents AutostartCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ShowIconsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ShowInfoPopupCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ShowDirectionCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ShowConeCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents CellIDCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents UseDefaultColorsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents LoggingCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ShadingScrollBar As System.Windows.Forms.HScrollBar
    Friend WithEvents LineWidthScrollBar As System.Windows.Forms.HScrollBar
    Friend WithEvents TransparencyScrollBar As System.Windows.Forms.HScrollBar
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ARCScrollBar As System.Windows.Forms.HScrollBar
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ElevationLabel As System.Windows.Forms.Label
    Friend WithEvents LatLongLabel As System.Windows.Forms.Label
    Friend WithEvents CityLabel As System.Windows.Forms.Label
    Friend WithEvents ICAOLabel As System.Windows.Forms.Label
    Friend WithEvents NEXRADGridView As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents LineLabel As System.Windows.Forms.Label
    Friend WithEvents ArcLabel As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents UseAltRefPointCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents AltRefLongitudeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AltRefLatitudeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents AutoSizeDataWindowCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents ICAO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents STATE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CITY As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents LeaderDotsCheckbox As System.Windows.Forms.CheckBox
    Friend WithEvents ShowRangeRingCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SoundCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents OnTopCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ConfirmExitCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ImageSavePathTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
End Class
