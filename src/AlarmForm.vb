' Edits the shared alarm settings held in Common.AlarmSettings. On load the form copies those
' settings into its check boxes, threshold text boxes, volume slider and a list of installed
' speech voices. Save checks the three numeric thresholds, copies every control back, writes the
' file through CommonRoutines.WriteAlarmFile and then calls CommonRoutines.AlarmFilterCheck. The
' volume slider is the exception: it writes to the shared settings while it moves.
Imports System.Speech.Synthesis
Public Class AlarmForm

    Private Sub AlarmForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TVSCheckBox.Checked = Common.AlarmSettings.tvs_check
        MESOCheckBox.Checked = Common.AlarmSettings.meso_check
        SEVEREHAILCheckBox.Checked = Common.AlarmSettings.severeHail_check
        HAILCheckBox.Checked = Common.AlarmSettings.Hail_check
        MESOTextBox.Text = Common.AlarmSettings.meso_value.ToString
        SEVEREHAILTextBox.Text = Common.AlarmSettings.severeHail_value.ToString
        HAILTextBox.Text = Common.AlarmSettings.Hail_value.ToString
        TrackBar1.Value = Common.AlarmSettings.voiceVol
        ' The box is only ever set here, never cleared, so a false setting leaves the designer's
        ' starting state.
        If Common.AlarmSettings.alarm_activity = True Then
            CellActivityCheckBox.Checked = True
        End If

        Dim voicelist As String
        Using synth As New SpeechSynthesizer
            ' Names are listed upper-cased in the order GetInstalledVoices returns them, so the
            ' stored voiceIndex is a position in this list.
            For i As Integer = 0 To synth.GetInstalledVoices().Count - 1 Step 1
                voicelist = synth.GetInstalledVoices().Item(i).VoiceInfo.Name.ToUpper
                VoiceListBox.Items.Add(voicelist)
            Next
        End Using
        ' A stored index past the end selects nothing. For example, index 2 with two voices (count
        ' 2) fails the test, and a later Save stores 0.
        If Common.AlarmSettings.voiceIndex < VoiceListBox.Items.Count Then VoiceListBox.SelectedIndex = Common.AlarmSettings.voiceIndex

    End Sub

    Private Sub AlarmForm_Closing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The user's close only hides the form, so the same instance is shown again later.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub

    Private Sub SaveButton_Click(sender As Object, e As EventArgs) Handles SaveButton.Click
        'Save into file...
        Dim mesoValue, severeHailValue, hailValue As Byte
        ' Empty, non-numeric or out-of-range text (0 to 255) in any box stores nothing.
        If Not (Byte.TryParse(MESOTextBox.Text, mesoValue) And Byte.TryParse(SEVEREHAILTextBox.Text, severeHailValue) And Byte.TryParse(HAILTextBox.Text, hailValue)) Then
            MessageBox.Show("The alarm values must be whole numbers from 0 to 255.", "SCIT PRO - ALARM SETTINGS", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Common.AlarmSettings.tvs_check = TVSCheckBox.Checked
        Common.AlarmSettings.meso_check = MESOCheckBox.Checked
        Common.AlarmSettings.severeHail_check = SEVEREHAILCheckBox.Checked
        Common.AlarmSettings.Hail_check = HAILCheckBox.Checked
        Common.AlarmSettings.meso_value = mesoValue
        Common.AlarmSettings.severeHail_value = severeHailValue
        Common.AlarmSettings.Hail_value = hailValue
        Common.AlarmSettings.alarm_activity = CellActivityCheckBox.Checked
        ' With no voice selected, the first voice (index 0) is stored.
        If VoiceListBox.SelectedIndex >= 0 Then

            Common.AlarmSettings.voiceIndex = CByte(VoiceListBox.SelectedIndex)
        Else
            Common.AlarmSettings.voiceIndex = 0
        End If
        ' The settings are written to the file before AlarmFilterCheck runs.
        CommonRoutines.WriteAlarmFile(Common.AlarmSettings)
        CommonRoutines.AlarmFilterCheck()

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        CommonRoutines.PlayAlerts("This is a test of the SKIT PRO alarm system.")
    End Sub

    Private Sub TrackBar1_Scroll(sender As Object, e As EventArgs) Handles TrackBar1.Scroll
        ' This changes the shared settings at once, without Save. The value reaches the file only
        ' when Save next writes it.
        Common.AlarmSettings.voiceVol = CByte(TrackBar1.Value)
    End Sub
End Class
