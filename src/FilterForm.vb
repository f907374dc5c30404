''' <summary>
''' Shows the shared FilterSettings values in check boxes, text boxes and radio buttons, and copies
''' them back into FilterSettings when the user saves or applies. RestoreFilterValues moves the
''' settings into the controls when the form loads and after a file is opened. SaveButton and
''' Button2 do the reverse copy, and both then call AlarmFilterCheck and ResetToZero. The clutter
''' limit passes through the shared iDeclutterLimit field: the four Declutter radio handlers write
''' it and the copy code reads it. The preset buttons change only the controls, so nothing reaches
''' FilterSettings until SaveButton or Button2 is clicked.
''' </summary>
Public Class FilterForm
    ''' <summary>
    ''' Load runs only on the first show. Because closing hides the form, later shows keep whatever
    ''' the controls held and do not re-read FilterSettings.
    ''' </summary>
    Private Sub FilterForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RestoreFilterValues()
    End Sub

    Private Sub CLEARALLButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CLEARALLButton.Click
        Dim FilterValueText As Control
        ' Only the direct children of GroupBox4 are visited, so controls inside any nested
        ' container keep their state.
        For Each FilterValueText In Me.GroupBox4.Controls
            If (TypeOf (FilterValueText) Is CheckBox) Then DirectCast(FilterValueText, CheckBox).Checked = False
        Next FilterValueText

        ' A second pass sets the text boxes to "0". Neither pass depends on the other.
        For Each FilterValueText In Me.GroupBox4.Controls
            If (TypeOf (FilterValueText) Is TextBox) Then FilterValueText.Text = "0"
        Next FilterValueText

    End Sub

    Private Sub SELECTALLButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SELECTALLButton.Click
        Dim FilterValueText As Control
        ' Checks every check box in GroupBox4 but leaves the value text boxes as they are.
        For Each FilterValueText In Me.GroupBox4.Controls
            If (TypeOf (FilterValueText) Is CheckBox) Then DirectCast(FilterValueText, CheckBox).Checked = True
        Next FilterValueText
    End Sub

    Private Sub TVSOnlyButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TVSOnlyButton.Click
        Dim FilterValueText As Control
        ' Clears every check box in GroupBox4 before checking the one for this preset. The text
        ' box values are not touched.
        For Each FilterValueText In Me.GroupBox4.Controls
            If (TypeOf (FilterValueText) Is CheckBox) Then DirectCast(FilterValueText, CheckBox).Checked = False
        Next FilterValueText
        TVSCheck.Checked = True
    End Sub

    Private Sub MESOOnlyButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MESOOnlyButton.Click
        Dim FilterValueText As Control
        ' Same pattern as the TVS preset, ending with MESOCheck checked.
        For Each FilterValueText In Me.GroupBox4.Controls
            If (TypeOf (FilterValueText) Is CheckBox) Then DirectCast(FilterValueText, CheckBox).Checked = False
        Next FilterValueText
        MESOCheck.Checked = True
    End Sub

    Private Sub HAILOnlyButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HAILOnlyButton.Click
        Dim FilterValueText As Control
        ' Same pattern as the TVS preset, ending with HAILCheck checked.
        For Each FilterValueText In Me.GroupBox4.Controls
            If (TypeOf (FilterValueText) Is CheckBox) Then DirectCast(FilterValueText, CheckBox).Checked = False
        Next FilterValueText
        HAILCheck.Checked = True
    End Sub

    Private Sub FilterForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Cancelling the user's close and hiding instead keeps the form and its settings alive for
        ' the next time it is shown.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub

    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        SaveFileDialog1.Filter = "Filter Files|*.fil"
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        ' Settings are copied only when the user confirms the dialog. Cancelling leaves
        ' FilterSettings and FilterFileName unchanged.
        If (SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            FilterSettings.max_track_range = MaxRangeTextBox.Text
            FilterSettings.cpa_check = CPACheckBox.Checked
            FilterSettings.cpa_value = CPATextBox.Text
            ' If neither radio button is checked, filter_operation keeps its previous value.
            If (AndRadioButton.Checked = True) Then FilterSettings.filter_operation = 1
            If (ORRadioButton.Checked = True) Then FilterSettings.filter_operation = 2
            ' Taken from the shared field rather than from the radio buttons, so it holds whatever
            ' the last Declutter handler to run wrote.
            FilterSettings.clutter_limit = iDeclutterLimit
            FilterSettings.tvs_check = TVSCheck.Checked
            FilterSettings.meso_check = MESOCheck.Checked
            FilterSettings.posh_check = POSHCheck.Checked
            FilterSettings.poh_check = POHCheck.Checked
            FilterSettings.hail_check = HAILCheck.Checked
            FilterSettings.vil_check = VILCheck.Checked
            FilterSettings.dbz_check = DBZCheck.Checked
            FilterSettings.tops_check = TOPSCheck.Checked
            FilterSettings.dbzheight_check = DBZHEIGHTCheck.Checked
            FilterSettings.gust_check = GUSTCheck.Checked
            FilterSettings.meso_value = FilterValuesMESOText.Text
            FilterSettings.posh_value = FilterValuesPOSHText.Text
            FilterSettings.poh_value = FilterValuesPOHText.Text
            FilterSettings.hail_value = FilterValuesHAILText.Text
            FilterSettings.vil_value = FilterValuesVILText.Text
            FilterSettings.dbz_value = FilterValuesDBZText.Text
            FilterSettings.tops_value = FilterValuesTOPSText.Text
            FilterSettings.dbzheight_value = FilterValuesDBZHEIGHTText.Text
            FilterSettings.gust_value = FilterValuesGUSTText.Text
            ' The file is written before FilterFileName is updated, so the configuration names
            ' this file only after WriteFilterFile has received the newly copied settings.
            WriteFilterFile(FilterSettings, SaveFileDialog1.FileName)
            ConfigurationSettings.FilterFileName = SaveFileDialog1.FileName
            ' Called only after every field of FilterSettings has been filled, matching the order
            ' in Button2_Click.
            AlarmFilterCheck()
            ResetToZero()
        End If
    End Sub

    Private Sub Declutter5RadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Declutter5RadioButton.CheckedChanged
        ' Runs whenever this button's Checked state changes, whether it is being checked or
        ' cleared.
        iDeclutterLimit = 5
    End Sub

    Private Sub Declutter10RadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Declutter10RadioButton.CheckedChanged
        iDeclutterLimit = 10
    End Sub

    Private Sub Declutter15RadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Declutter15RadioButton.CheckedChanged
        iDeclutterLimit = 15
    End Sub

    Private Sub Declutter32RadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Declutter32RadioButton.CheckedChanged
        iDeclutterLimit = 32
    End Sub

    Private Sub SEVEREButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SEVEREButton.Click
        Dim FilterValueText As Control
        ' Text boxes are zeroed and check boxes cleared first, so the preset values below are
        ' applied on top of a blank GroupBox4.
        For Each FilterValueText In Me.GroupBox4.Controls
            If (TypeOf (FilterValueText) Is TextBox) Then FilterValueText.Text = "0"
        Next FilterValueText

        For Each FilterValueText In Me.GroupBox4.Controls
            If (TypeOf (FilterValueText) Is CheckBox) Then DirectCast(FilterValueText, CheckBox).Checked = False
        Next FilterValueText

        ' For example, after this preset the HAIL box reads "1.0" and the GUST box reads "58",
        ' while every other text box in GroupBox4 reads "0".
        FilterValuesHAILText.Text = "1.0"
        FilterValuesGUSTText.Text = "58"

        HAILCheck.Checked = True
        GUSTCheck.Checked = True
        TVSCheck.Checked = True
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        OpenFileDialog1.InitialDirectory = Application.StartupPath
        OpenFileDialog1.Filter = "Filter Files|*.fil"
        If (OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            ' FilterSettings is replaced as a whole by what ReadFilterFile returns and is then
            ' pushed into the controls. Cancelling the dialog changes nothing.
            FilterSettings = ReadFilterFile(OpenFileDialog1.FileName)
            RestoreFilterValues()
        End If
    End Sub

    ''' <summary>
    ''' Copies FilterSettings into the controls field by field. This mirrors the copies in
    ''' SaveButton_Click and Button2_Click, so a new setting has to be added in all three places.
    ''' </summary>
    Private Sub RestoreFilterValues()
        MaxRangeTextBox.Text = FilterSettings.max_track_range.ToString
        CPACheckBox.Checked = FilterSettings.cpa_check
        CPATextBox.Text = FilterSettings.cpa_value.ToString
        ' A filter_operation other than 1 or 2 leaves both radio buttons as they were.
        If (FilterSettings.filter_operation = 1) Then AndRadioButton.Checked = True
        If (FilterSettings.filter_operation = 2) Then ORRadioButton.Checked = True
        ' Checking a radio button below raises the Declutter handlers, and they write
        ' iDeclutterLimit again after this assignment. For example, a clutter_limit of 20 matches
        ' no case, so Declutter32RadioButton is the one checked.
        iDeclutterLimit = FilterSettings.clutter_limit
        Select Case (iDeclutterLimit)
            Case 5 : Declutter5RadioButton.Checked = True
            Case 10 : Declutter10RadioButton.Checked = True
            Case 15 : Declutter15RadioButton.Checked = True
            Case Else : Declutter32RadioButton.Checked = True
        End Select
        TVSCheck.Checked = FilterSettings.tvs_check
        MESOCheck.Checked = FilterSettings.meso_check
        POSHCheck.Checked = FilterSettings.posh_check
        POHCheck.Checked = FilterSettings.poh_check
        HAILCheck.Checked = FilterSettings.hail_check
        VILCheck.Checked = FilterSettings.vil_check
        DBZCheck.Checked = FilterSettings.dbz_check
        TOPSCheck.Checked = FilterSettings.tops_check
        DBZHEIGHTCheck.Checked = FilterSettings.dbzheight_check
        GUSTCheck.Checked = FilterSettings.gust_check
        FilterValuesMESOText.Text = FilterSettings.meso_value.ToString
        FilterValuesPOSHText.Text = FilterSettings.posh_value.ToString
        FilterValuesPOHText.Text = FilterSettings.poh_value.ToString
        FilterValuesHAILText.Text = FilterSettings.hail_value.ToString
        FilterValuesVILText.Text = FilterSettings.vil_value.ToString
        FilterValuesDBZText.Text = FilterSettings.dbz_value.ToString
        FilterValuesTOPSText.Text = FilterSettings.tops_value.ToString
        FilterValuesDBZHEIGHTText.Text = FilterSettings.dbzheight_value.ToString
        FilterValuesGUSTText.Text = FilterSettings.gust_value.ToString
        ' Called last, once every control has been filled.
        ResetToZero()
    End Sub

    ''' <summary>
    ''' Does the same copy into FilterSettings as SaveButton_Click, but shows no dialog, writes no
    ''' file and leaves FilterFileName unchanged.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Each text box's Text goes into its settings field as it is, with no validation here.
        FilterSettings.max_track_range = MaxRangeTextBox.Text
        FilterSettings.cpa_check = CPACheckBox.Checked
        FilterSettings.cpa_value = CPATextBox.Text
        If (AndRadioButton.Checked = True) Then FilterSettings.filter_operation = 1
        If (ORRadioButton.Checked = True) Then FilterSettings.filter_operation = 2
        FilterSettings.clutter_limit = iDeclutterLimit
        FilterSettings.tvs_check = TVSCheck.Checked
        FilterSettings.meso_check = MESOCheck.Checked
        FilterSettings.posh_check = POSHCheck.Checked
        FilterSettings.poh_check = POHCheck.Checked
        FilterSettings.hail_check = HAILCheck.Checked
        FilterSettings.vil_check = VILCheck.Checked
        FilterSettings.dbz_check = DBZCheck.Checked
        FilterSettings.tops_check = TOPSCheck.Checked
        FilterSettings.dbzheight_check = DBZHEIGHTCheck.Checked
        FilterSettings.gust_check = GUSTCheck.Checked
        FilterSettings.meso_value = FilterValuesMESOText.Text
        FilterSettings.posh_value = FilterValuesPOSHText.Text
        FilterSettings.poh_value = FilterValuesPOHText.Text
        FilterSettings.hail_value = FilterValuesHAILText.Text
        FilterSettings.vil_value = FilterValuesVILText.Text
        FilterSettings.dbz_value = FilterValuesDBZText.Text
        FilterSettings.tops_value = FilterValuesTOPSText.Text
        FilterSettings.dbzheight_value = FilterValuesDBZHEIGHTText.Text
        FilterSettings.gust_value = FilterValuesGUSTText.Text
        AlarmFilterCheck()
        ResetToZero()
    End Sub

    Private Sub CellIDTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CellIDTextBox.KeyPress
        ' Character 13 is the carriage return that Enter produces, so the text is uppercased only
        ' on Enter. Other keys pass through, and the key press is not marked handled.
        If e.KeyChar = Convert.ToChar(13) Then CellIDTextBox.Text = UCase(CellIDTextBox.Text)
    End Sub
End Class
