<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FilterForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FilterForm))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.MaxRangeTextBox = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.CPATextBox = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.CPACheckBox = New System.Windows.Forms.CheckBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Declutter32RadioButton = New System.Windows.Forms.RadioButton
        Me.Declutter15RadioButton = New System.Windows.Forms.RadioButton
        Me.Declutter10RadioButton = New System.Windows.Forms.RadioButton
        Me.Declutter5RadioButton = New System.Windows.Forms.RadioButton
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.ORRadioButton = New System.Windows.Forms.RadioButton
        Me.AndRadioButton = New System.Windows.Forms.RadioButton
        Me.GUSTCheck = New System.Windows.Forms.CheckBox
        Me.MESOCheck = New System.Windows.Forms.CheckBox
        Me.POSHCheck = New System.Windows.Forms.CheckBox
        Me.POHCheck = New System.Windows.Forms.CheckBox
        Me.HAILCheck = New System.Windows.Forms.CheckBox
        Me.VILCheck = New System.Windows.Forms.CheckBox
        Me.DBZCheck = New System.Windows.Forms.CheckBox
        Me.TOPSCheck = New System.Windows.Forms.CheckBox
        Me.DBZHEIGHTCheck = New System.Windows.Forms.CheckBox
        Me.TVSCheck = New System.Windows.Forms.CheckBox
        Me.FilterValuesGUSTText = New System.Windows.Forms.TextBox
        Me.FilterValuesDBZHEIGHTText = New System.Windows.Forms.TextBox
        Me.FilterValuesTOPSText = New System.Windows.Forms.TextBox
        Me.FilterValuesDBZText = New System.Windows.Forms.TextBox
        Me.FilterValuesVILText = New System.Windows.Forms.TextBox
        Me.FilterValuesHAILText = New System.Windows.Forms.TextBox
        Me.FilterValuesPOHText = New System.Windows.Forms.TextBox
        Me.FilterValuesPOSHText = New System.Windows.Forms.TextBox
        Me.FilterValuesMESOText = New System.Windows.Forms.TextBox
        Me.TVSOnlyButton = New System.Windows.Forms.Button
        Me.MESOOnlyButton = New System.Windows.Forms.Button
        Me.HAILOnlyButton = New System.Windows.Forms.Button
        Me.SELECTALLButton = New System.Windows.Forms.Button
        Me.CLEARALLButton = New System.Windows.Forms.Button
        Me.SEVEREButton = New System.Windows.Forms.Button
        Me.SaveButton = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.Button2 = New System.Windows.Forms.Button
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.CellIDCheckBox = New System.Windows.Forms.CheckBox
        Me.CellIDTextBox = New System.Windows.Forms.TextBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.MaxRangeTextBox)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 90)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(411, 68)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "SECTOR SETTINGS"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(359, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 15)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Miles"
        '
        'MaxRangeTextBox
        '
        Me.MaxRangeTextBox.Location = New System.Drawing.Point(281, 26)
        Me.MaxRangeTextBox.Name = "MaxRangeTextBox"
        Me.MaxRangeTextBox.Size = New System.Drawing.Size(61, 20)
        Me.MaxRangeTextBox.TabIndex = 3
        Me.MaxRangeTextBox.Text = "128"
        Me.MaxRangeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(210, 15)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Maximum Tracking Range Of Storms"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CPATextBox)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.CPACheckBox)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 164)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(411, 73)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "CLOSEST POINT OF APPROACH (CPA)"
        '
        'CPATextBox
        '
        Me.CPATextBox.Location = New System.Drawing.Point(281, 33)
        Me.CPATextBox.Name = "CPATextBox"
        Me.CPATextBox.Size = New System.Drawing.Size(61, 20)
        Me.CPATextBox.TabIndex = 5
        Me.CPATextBox.Text = "0"
        Me.CPATextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(359, 33)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 15)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Miles"
        '
        'CPACheckBox
        '
        Me.CPACheckBox.AutoSize = True
        Me.CPACheckBox.Location = New System.Drawing.Point(15, 33)
        Me.CPACheckBox.Name = "CPACheckBox"
        Me.CPACheckBox.Size = New System.Drawing.Size(236, 17)
        Me.CPACheckBox.TabIndex = 3
        Me.CPACheckBox.Text = "Check For Cells Moving Towards Site Within"
        Me.CPACheckBox.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Declutter32RadioButton)
        Me.GroupBox3.Controls.Add(Me.Declutter15RadioButton)
        Me.GroupBox3.Controls.Add(Me.Declutter10RadioButton)
        Me.GroupBox3.Controls.Add(Me.Declutter5RadioButton)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 243)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(411, 73)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "DECLUTTER FILTER"
        '
        'Declutter32RadioButton
        '
        Me.Declutter32RadioButton.Location = New System.Drawing.Point(294, 34)
        Me.Declutter32RadioButton.Name = "Declutter32RadioButton"
        Me.Declutter32RadioButton.Size = New System.Drawing.Size(61, 17)
        Me.Declutter32RadioButton.TabIndex = 3
        Me.Declutter32RadioButton.TabStop = True
        Me.Declutter32RadioButton.Text = "All Cells"
        Me.Declutter32RadioButton.UseVisualStyleBackColor = True
        '
        'Declutter15RadioButton
        '
        Me.Declutter15RadioButton.Location = New System.Drawing.Point(201, 34)
        Me.Declutter15RadioButton.Name = "Declutter15RadioButton"
        Me.Declutter15RadioButton.Size = New System.Drawing.Size(84, 17)
        Me.Declutter15RadioButton.TabIndex = 2
        Me.Declutter15RadioButton.TabStop = True
        Me.Declutter15RadioButton.Text = "Top 15 Cells"
        Me.Declutter15RadioButton.UseVisualStyleBackColor = True
        '
        'Declutter10RadioButton
        '
        Me.Declutter10RadioButton.AutoSize = True
        Me.Declutter10RadioButton.Location = New System.Drawing.Point(108, 34)
        Me.Declutter10RadioButton.Name = "Declutter10RadioButton"
        Me.Declutter10RadioButton.Size = New System.Drawing.Size(84, 17)
        Me.Declutter10RadioButton.TabIndex = 1
        Me.Declutter10RadioButton.TabStop = True
        Me.Declutter10RadioButton.Text = "Top 10 Cells"
        Me.Declutter10RadioButton.UseVisualStyleBackColor = True
        '
        'Declutter5RadioButton
        '
        Me.Declutter5RadioButton.AutoSize = True
        Me.Declutter5RadioButton.Location = New System.Drawing.Point(15, 34)
        Me.Declutter5RadioButton.Name = "Declutter5RadioButton"
        Me.Declutter5RadioButton.Size = New System.Drawing.Size(78, 17)
        Me.Declutter5RadioButton.TabIndex = 0
        Me.Declutter5RadioButton.TabStop = True
        Me.Declutter5RadioButton.Text = "Top 5 Cells"
        Me.Declutter5RadioButton.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.GroupBox5)
        Me.GroupBox4.Controls.Add(Me.GUSTCheck)
        Me.GroupBox4.Controls.Add(Me.MESOCheck)
        Me.GroupBox4.Controls.Add(Me.POSHCheck)
        Me.GroupBox4.Controls.Add(Me.POHCheck)
        Me.GroupBox4.Controls.Add(Me.HAILCheck)
        Me.GroupBox4.Controls.Add(Me.VILCheck)
        Me.GroupBox4.Controls.Add(Me.DBZCheck)
        Me.GroupBox4.Controls.Add(Me.TOPSCheck)
        Me.GroupBox4.Controls.Add(Me.DBZHEIGHTCheck)
        Me.GroupBox4.Controls.Add(Me.TVSCheck)
        Me.GroupBox4.Controls.Add(Me.FilterValuesGUSTText)
        Me.GroupBox4.Controls.Add(Me.FilterValuesDBZHEIGHTText)
        Me.GroupBox4.Controls.Add(Me.FilterValuesTOPSText)
        Me.GroupBox4.Controls.Add(Me.FilterValuesDBZText)
        Me.GroupBox4.Controls.Add(Me.FilterValuesVILText)
        Me.GroupBox4.Controls.Add(Me.FilterValuesHAILText)
        Me.GroupBox4.Controls.Add(Me.FilterValuesPOHText)
        Me.GroupBox4.Controls.Add(Me.FilterValuesPOSHText)
        Me.GroupBox4.Controls.Add(Me.FilterValuesMESOText)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 322)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(411, 318)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "FILTER SETTINGS"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.ORRadioButton)
        Me.GroupBox5.Controls.Add(Me.AndRadioButton)
        Me.GroupBox5.Location = New System.Drawing.Point(258, 18)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(138, 51)
        Me.GroupBox5.TabIndex = 33
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "OPERATION TYPE"
        '
        'ORRadioButton
        '
        Me.ORRadioButton.AutoSize = True
        Me.ORRadioButton.Location = New System.Drawing.Point(77, 22)
        Me.ORRadioButton.Name = "ORRadioButton"
        Me.ORRadioButton.Size = New System.Drawing.Size(41, 17)
        Me.ORRadioButton.TabIndex = 1
        Me.ORRadioButton.TabStop = True
        Me.ORRadioButton.Text = "OR"
        Me.ORRadioButton.UseVisualStyleBackColor = True
        '
        'AndRadioButton
        '
        Me.AndRadioButton.AutoSize = True
        Me.AndRadioButton.Location = New System.Drawing.Point(23, 22)
        Me.AndRadioButton.Name = "AndRadioButton"
        Me.AndRadioButton.Size = New System.Drawing.Size(48, 17)
        Me.AndRadioButton.TabIndex = 0
        Me.AndRadioButton.TabStop = True
        Me.AndRadioButton.Text = "AND"
        Me.AndRadioButton.UseVisualStyleBackColor = True
        '
        'GUSTCheck
        '
        Me.GUSTCheck.AutoSize = True
        Me.GUSTCheck.Location = New System.Drawing.Point(14, 289)
        Me.GUSTCheck.Name = "GUSTCheck"
        Me.GUSTCheck.Size = New System.Drawing.Size(169, 17)
        Me.GUSTCheck.TabIndex = 32
        Me.GUSTCheck.Text = "MAX POTENTIAL GUST (Kts)"
        Me.GUSTCheck.UseVisualStyleBackColor = True
        '
        'MESOCheck
        '
        Me.MESOCheck.AutoSize = True
        Me.MESOCheck.Location = New System.Drawing.Point(16, 81)
        Me.MESOCheck.Name = "MESOCheck"
        Me.MESOCheck.Size = New System.Drawing.Size(99, 17)
        Me.MESOCheck.TabIndex = 31
        Me.MESOCheck.Text = "MESO (1 to 25)"
        Me.MESOCheck.UseVisualStyleBackColor = True
        '
        'POSHCheck
        '
        Me.POSHCheck.AutoSize = True
        Me.POSHCheck.Location = New System.Drawing.Point(16, 107)
        Me.POSHCheck.Name = "POSHCheck"
        Me.POSHCheck.Size = New System.Drawing.Size(198, 17)
        Me.POSHCheck.TabIndex = 30
        Me.POSHCheck.Text = "POSSIBILITY OF SEVERE HAIL (%)"
        Me.POSHCheck.UseVisualStyleBackColor = True
        '
        'POHCheck
        '
        Me.POHCheck.AutoSize = True
        Me.POHCheck.Location = New System.Drawing.Point(15, 133)
        Me.POHCheck.Name = "POHCheck"
        Me.POHCheck.Size = New System.Drawing.Size(152, 17)
        Me.POHCheck.TabIndex = 29
        Me.POHCheck.Text = "POSSIBILITY OF HAIL (%)"
        Me.POHCheck.UseVisualStyleBackColor = True
        '
        'HAILCheck
        '
        Me.HAILCheck.AutoSize = True
        Me.HAILCheck.Location = New System.Drawing.Point(16, 159)
        Me.HAILCheck.Name = "HAILCheck"
        Me.HAILCheck.Size = New System.Drawing.Size(118, 17)
        Me.HAILCheck.TabIndex = 28
        Me.HAILCheck.Text = "HAIL SIZE (Inches)"
        Me.HAILCheck.UseVisualStyleBackColor = True
        '
        'VILCheck
        '
        Me.VILCheck.AutoSize = True
        Me.VILCheck.Location = New System.Drawing.Point(16, 185)
        Me.VILCheck.Name = "VILCheck"
        Me.VILCheck.Size = New System.Drawing.Size(228, 17)
        Me.VILCheck.TabIndex = 27
        Me.VILCheck.Text = "VERTICALLY INTEGRATED LIQUID (VIL)"
        Me.VILCheck.UseVisualStyleBackColor = True
        '
        'DBZCheck
        '
        Me.DBZCheck.AutoSize = True
        Me.DBZCheck.Location = New System.Drawing.Point(16, 211)
        Me.DBZCheck.Name = "DBZCheck"
        Me.DBZCheck.Size = New System.Drawing.Size(48, 17)
        Me.DBZCheck.TabIndex = 26
        Me.DBZCheck.Text = "DBZ"
        Me.DBZCheck.UseVisualStyleBackColor = True
        '
        'TOPSCheck
        '
        Me.TOPSCheck.AutoSize = True
        Me.TOPSCheck.Location = New System.Drawing.Point(15, 237)
        Me.TOPSCheck.Name = "TOPSCheck"
        Me.TOPSCheck.Size = New System.Drawing.Size(106, 17)
        Me.TOPSCheck.TabIndex = 25
        Me.TOPSCheck.Text = "ECHO TOPS (Ft)"
        Me.TOPSCheck.UseVisualStyleBackColor = True
        '
        'DBZHEIGHTCheck
        '
        Me.DBZHEIGHTCheck.AutoSize = True
        Me.DBZHEIGHTCheck.Location = New System.Drawing.Point(14, 263)
        Me.DBZHEIGHTCheck.Name = "DBZHEIGHTCheck"
        Me.DBZHEIGHTCheck.Size = New System.Drawing.Size(136, 17)
        Me.DBZHEIGHTCheck.TabIndex = 24
        Me.DBZHEIGHTCheck.Text = "MAX DBZ HEIGHT (Ft)"
        Me.DBZHEIGHTCheck.UseVisualStyleBackColor = True
        '
        'TVSCheck
        '
        Me.TVSCheck.AutoSize = True
        Me.TVSCheck.Location = New System.Drawing.Point(16, 54)
        Me.TVSCheck.Name = "TVSCheck"
        Me.TVSCheck.Size = New System.Drawing.Size(47, 17)
        Me.TVSCheck.TabIndex = 23
        Me.TVSCheck.Text = "TVS"
        Me.TVSCheck.UseVisualStyleBackColor = True
        '
        'FilterValuesGUSTText
        '
        Me.FilterValuesGUSTText.Location = New System.Drawing.Point(325, 287)
        Me.FilterValuesGUSTText.Name = "FilterValuesGUSTText"
        Me.FilterValuesGUSTText.Size = New System.Drawing.Size(71, 20)
        Me.FilterValuesGUSTText.TabIndex = 22
        Me.FilterValuesGUSTText.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FilterValuesDBZHEIGHTText
        '
        Me.FilterValuesDBZHEIGHTText.Location = New System.Drawing.Point(325, 261)
        Me.FilterValuesDBZHEIGHTText.Name = "FilterValuesDBZHEIGHTText"
        Me.FilterValuesDBZHEIGHTText.Size = New System.Drawing.Size(71, 20)
        Me.FilterValuesDBZHEIGHTText.TabIndex = 20
        Me.FilterValuesDBZHEIGHTText.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FilterValuesTOPSText
        '
        Me.FilterValuesTOPSText.Location = New System.Drawing.Point(325, 235)
        Me.FilterValuesTOPSText.Name = "FilterValuesTOPSText"
        Me.FilterValuesTOPSText.Size = New System.Drawing.Size(71, 20)
        Me.FilterValuesTOPSText.TabIndex = 19
        Me.FilterValuesTOPSText.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FilterValuesDBZText
        '
        Me.FilterValuesDBZText.Location = New System.Drawing.Point(325, 209)
        Me.FilterValuesDBZText.Name = "FilterValuesDBZText"
        Me.FilterValuesDBZText.Size = New System.Drawing.Size(71, 20)
        Me.FilterValuesDBZText.TabIndex = 18
        Me.FilterValuesDBZText.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FilterValuesVILText
        '
        Me.FilterValuesVILText.Location = New System.Drawing.Point(325, 183)
        Me.FilterValuesVILText.Name = "FilterValuesVILText"
        Me.FilterValuesVILText.Size = New System.Drawing.Size(71, 20)
        Me.FilterValuesVILText.TabIndex = 17
        Me.FilterValuesVILText.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FilterValuesHAILText
        '
        Me.FilterValuesHAILText.Location = New System.Drawing.Point(325, 157)
        Me.FilterValuesHAILText.Name = "FilterValuesHAILText"
        Me.FilterValuesHAILText.Size = New System.Drawing.Size(71, 20)
        Me.FilterValuesHAILText.TabIndex = 16
        Me.FilterValuesHAILText.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FilterValuesPOHText
        '
        Me.FilterValuesPOHText.Location = New System.Drawing.Point(325, 131)
        Me.FilterValuesPOHText.Name = "FilterValuesPOHText"
        Me.FilterValuesPOHText.Size = New System.Drawing.Size(71, 20)
        Me.FilterValuesPOHText.TabIndex = 15
        Me.FilterValuesPOHText.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FilterValuesPOSHText
        '
        Me.FilterValuesPOSHText.Location = New System.Drawing.Point(325, 105)
        Me.FilterValuesPOSHText.Name = "FilterValuesPOSHText"
        Me.FilterValuesPOSHText.Size = New System.Drawing.Size(71, 20)
        Me.FilterValuesPOSHText.TabIndex = 14
        Me.FilterValuesPOSHText.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FilterValuesMESOText
        '
        Me.FilterValuesMESOText.Location = New System.Drawing.Point(325, 79)
        Me.FilterValuesMESOText.Name = "FilterValuesMESOText"
        Me.FilterValuesMESOText.Size = New System.Drawing.Size(71, 20)
        Me.FilterValuesMESOText.TabIndex = 13
        Me.FilterValuesMESOText.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TVSOnlyButton
        '
        Me.TVSOnlyButton.Location = New System.Drawing.Point(439, 12)
        Me.TVSOnlyButton.Name = "TVSOnlyButton"
        Me.TVSOnlyButton.Size = New System.Drawing.Size(81, 23)
        Me.TVSOnlyButton.TabIndex = 4
        Me.TVSOnlyButton.Text = "TVS ONLY"
        Me.TVSOnlyButton.UseVisualStyleBackColor = True
        '
        'MESOOnlyButton
        '
        Me.MESOOnlyButton.Location = New System.Drawing.Point(440, 50)
        Me.MESOOnlyButton.Name = "MESOOnlyButton"
        Me.MESOOnlyButton.Size = New System.Drawing.Size(81, 23)
        Me.MESOOnlyButton.TabIndex = 5
        Me.MESOOnlyButton.Text = "MESO ONLY"
        Me.MESOOnlyButton.UseVisualStyleBackColor = True
        '
        'HAILOnlyButton
        '
        Me.HAILOnlyButton.Location = New System.Drawing.Point(439, 89)
        Me.HAILOnlyButton.Name = "HAILOnlyButton"
        Me.HAILOnlyButton.Size = New System.Drawing.Size(81, 23)
        Me.HAILOnlyButton.TabIndex = 6
        Me.HAILOnlyButton.Text = "HAIL ONLY"
        Me.HAILOnlyButton.UseVisualStyleBackColor = True
        '
        'SELECTALLButton
        '
        Me.SELECTALLButton.Location = New System.Drawing.Point(439, 129)
        Me.SELECTALLButton.Name = "SELECTALLButton"
        Me.SELECTALLButton.Size = New System.Drawing.Size(81, 23)
        Me.SELECTALLButton.TabIndex = 7
        Me.SELECTALLButton.Text = "SELECT ALL"
        Me.SELECTALLButton.UseVisualStyleBackColor = True
        '
        'CLEARALLButton
        '
        Me.CLEARALLButton.Location = New System.Drawing.Point(439, 172)
        Me.CLEARALLButton.Name = "CLEARALLButton"
        Me.CLEARALLButton.Size = New System.Drawing.Size(81, 23)
        Me.CLEARALLButton.TabIndex = 8
        Me.CLEARALLButton.Text = "CLEAR ALL"
        Me.CLEARALLButton.UseVisualStyleBackColor = True
        '
        'SEVEREButton
        '
        Me.SEVEREButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.SEVEREButton.Location = New System.Drawing.Point(439, 305)
        Me.SEVEREButton.Name = "SEVEREButton"
        Me.SEVEREButton.Size = New System.Drawing.Size(82, 56)
        Me.SEVEREButton.TabIndex = 9
        Me.SEVEREButton.Text = "DEFAULT TO SEVERE WEATHER"
        Me.SEVEREButton.UseVisualStyleBackColor = True
        '
        'SaveButton
        '
        Me.SaveButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.SaveButton.Location = New System.Drawing.Point(439, 498)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(82, 56)
        Me.SaveButton.TabIndex = 10
        Me.SaveButton.Text = "SAVE FILTER SETTINGS"
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button1.Location = New System.Drawing.Point(440, 436)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(82, 56)
        Me.Button1.TabIndex = 11
        Me.Button1.Text = "RESTORE FROM SETTINGS"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Button2
        '
        Me.Button2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button2.Location = New System.Drawing.Point(439, 370)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(82, 56)
        Me.Button2.TabIndex = 12
        Me.Button2.Text = "APPLY FILTER"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.CellIDCheckBox)
        Me.GroupBox6.Controls.Add(Me.CellIDTextBox)
        Me.GroupBox6.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(411, 68)
        Me.GroupBox6.TabIndex = 13
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "CELL ID"
        '
        'CellIDCheckBox
        '
        Me.CellIDCheckBox.AutoSize = True
        Me.CellIDCheckBox.Location = New System.Drawing.Point(14, 29)
        Me.CellIDCheckBox.Name = "CellIDCheckBox"
        Me.CellIDCheckBox.Size = New System.Drawing.Size(99, 17)
        Me.CellIDCheckBox.TabIndex = 4
        Me.CellIDCheckBox.Text = "Filter On Cell ID"
        Me.CellIDCheckBox.UseVisualStyleBackColor = True
        '
        'CellIDTextBox
        '
        Me.CellIDTextBox.Location = New System.Drawing.Point(281, 26)
        Me.CellIDTextBox.Name = "CellIDTextBox"
        Me.CellIDTextBox.Size = New System.Drawing.Size(61, 20)
        Me.CellIDTextBox.TabIndex = 3
        Me.CellIDTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FilterForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(539, 652)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.SEVEREButton)
        Me.Controls.Add(Me.CLEARALLButton)
        Me.Controls.Add(Me.SELECTALLButton)
        Me.Controls.Add(Me.HAILOnlyButton)
        Me.Controls.Add(Me.MESOOnlyButton)
        Me.Controls.Add(Me.TVSOnlyButton)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FilterForm"
        Me.Text = "SCIT PRO - FILTER SETTINGS"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents MaxRangeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CPACheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Declutter32RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents Declutter15RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents Declutter10RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents Declutter5RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents CPATextBox As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents FilterValuesMESOText As System.Windows.Forms.TextBox
    Friend WithEvents FilterValuesDBZHEIGHTText As System.Windows.Forms.TextBox
    Friend WithEvents FilterValuesTOPSText As System.Windows.Forms.TextBox
    Friend WithEvents FilterValuesDBZText As System.Windows.Forms.TextBox
    Friend WithEvents FilterValuesVILText As System.Windows.Forms.TextBox
    Friend WithEvents FilterValuesHAILText As System.Windows.Forms.TextBox
    Friend WithEvents FilterValuesPOHText As System.Windows.Forms.TextBox
    Friend WithEvents FilterValuesPOSHText As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents ORRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents AndRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents GUSTCheck As System.Windows.Forms.CheckBox
    Friend WithEvents MESOCheck As System.Windows.Forms.CheckBox
    Friend WithEvents POSHCheck As System.Windows.Forms.CheckBox
    Friend WithEvents POHCheck As System.Windows.Forms.CheckBox
    Friend WithEvents HAILCheck As System.Windows.Forms.CheckBox
    Friend WithEvents VILCheck As System.Windows.Forms.CheckBox
    Friend WithEvents DBZCheck As System.Windows.Forms.CheckBox
    Friend WithEvents TOPSCheck As System.Windows.Forms.CheckBox
    Friend WithEvents DBZHEIGHTCheck As System.Windows.Forms.CheckBox
    Friend WithEvents TVSCheck As System.Windows.Forms.CheckBox
    Friend WithEvents FilterValuesGUSTText As System.Windows.Forms.TextBox
    Friend WithEvents TVSOnlyButton As System.Windows.Forms.Button
    Friend WithEvents MESOOnlyButton As System.Windows.Forms.Button
    Friend WithEvents HAILOnlyButton As System.Windows.Forms.Button
    Friend WithEvents SELECTALLButton As System.Windows.Forms.Button
    Friend WithEvents CLEARALLButton As System.Windows.Forms.Button
    Friend WithEvents SEVEREButton As System.Windows.Forms.Button
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents CellIDTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CellIDCheckBox As System.Windows.Forms.CheckBox
End Class
