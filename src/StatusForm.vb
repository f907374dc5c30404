' Reads a saved binary status file, decodes big-endian fields at fixed byte offsets, and fills
' this form's labels with report time, mode, scan strategy, update rate, RDA and RPG state, alarm
' lists and product availability. ProcessRadarStatusMsg does all of this in one pass and also
' retitles and recolours ScitForm.Label1 to show the site as up or down. Up or down is compared
' with the shared PreviousRadarSiteStatus. Only when it changes does the function send an email,
' if enabled, and play an alert, then store the new status.
Imports System.ComponentModel

Public Class StatusForm
    ''' <summary>
    ''' The user's close is cancelled and the form only hidden, so the same instance and its labels
    ''' stay alive to be shown again.
    ''' </summary>
    Private Sub StatusForm_Closing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only user-initiated closes are intercepted; other close reasons, such as application
        ' exit, go ahead normally.
        If e.CloseReason = CloseReason.UserClosing Then
            Me.Hide()
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Returns 2 when product availability is anything but 4, and 1 when it is 4. A short or
    ''' malformed file instead yields the code matching PreviousRadarSiteStatus (1 gives 2, anything
    ''' else gives 1), leaving labels and status untouched.
    ''' </summary>
    Public Function ProcessRadarStatusMsg() As Byte
        Dim PlayText As String = "radar is currently online and functioning."
        ' The path is relative, so the working directory decides which file is read; a missing
        ' file throws out of this function.
        Dim data As Byte() = My.Computer.FileSystem.ReadAllBytes("nexrad_status.last")
        ' The highest offset read below is 145, so a file under 230 bytes is rejected before any
        ' field is decoded.
        If data.Length < 230 Then
            If PreviousRadarSiteStatus = 1 Then
                ProcessRadarStatusMsg = 2
            Else
                ProcessRadarStatusMsg = 1
            End If
            Exit Function
        End If

        MessageForm.LogMsg("Radar Status Bytes - " & data.Length)

        ' The seconds value is four bytes, most significant first. For example, bytes 0, 0, 140,
        ' 160 give 36000 seconds, shown as "10:00". Values of a day or more show only the hour and
        ' minute within the day.
        Dim report_time_seconds As Long = CType(data(34) * 256 ^ 3, Int64) + CType(data(35) * 256 ^ 2, Int64) + CType(data(36) * 256.0, Int64) + CType(data(37), Int64)

        Dim time As TimeSpan = TimeSpan.FromSeconds(report_time_seconds)
        ReportTime.Text = Format(time.Hours, "D2") & ":" & Format(time.Minutes, "D2")
        ICAO.Text = ICAO_CODE
        City.Text = ICAO_CITY

        ' The block length is a two-byte big-endian value; bytes 0 and 178 give 178, the only
        ' accepted length.
        Dim radar_site_length = CType(data(50) * 256.0 + data(51), Int32)
        MessageForm.LogMsg("Radar Status Block Length- " & radar_site_length)

        If radar_site_length <> 178 Then
            If PreviousRadarSiteStatus = 1 Then
                ProcessRadarStatusMsg = 2
            Else
                ProcessRadarStatusMsg = 1
            End If
            Exit Function
        End If

        Dim rda_status As Int32
        Dim mode_status As Int32
        Dim vcp_mode As Int32
        Dim radar_update_rate As Int32
        Dim rpg_status As Int32
        Dim prod_avail As Int32
        Dim scanning_status As Byte = 0
        Dim rda_alarms As Int32
        Dim rpg_alarms As Int32
        Dim rda_alarm_text As String = Nothing
        Dim scan_op As String = Nothing
        Dim rda_msg As String

        ' Each field is a two-byte big-endian word except the scan flags, which are the single
        ' byte at 145.
        mode_status = CType(data(52) * 256.0 + data(53), Int32)
        rda_status = CType(data(54) * 256.0 + data(55), Int32)
        vcp_mode = CType(data(56) * 256.0 + data(57), Int32)
        rpg_status = CType(data(106) * 256.0 + data(107), Int32)
        prod_avail = CType(data(116) * 256.0 + data(117), Int32)
        scanning_status = data(145)

        rda_alarms = CType(data(102) * 256.0 + data(103), Int32)
        rpg_alarms = CType(data(108) * 256.0 + data(109), Int32)

        'Process RDA Alarms
        rda_alarm_text = Nothing
        ' Each set bit adds one line. Adding text to Nothing yields the text, so the first match
        ' starts the string. For example, 10 lists "Tower/Utilities" and "Transmitter".
        If (rda_alarms And 1) = 1 Then
            rda_alarm_text = "Indeterminate" & vbCrLf
        End If
        If (rda_alarms And 2) = 2 Then
            rda_alarm_text = rda_alarm_text + "Tower/Utilities" & vbCrLf
        End If
        If (rda_alarms And 4) = 4 Then
            rda_alarm_text = rda_alarm_text + "Pedestal" & vbCrLf
        End If
        If (rda_alarms And 8) = 8 Then
            rda_alarm_text = rda_alarm_text + "Transmitter" & vbCrLf
        End If
        If (rda_alarms And 16) = 16 Then
            rda_alarm_text = rda_alarm_text + "Receiver" & vbCrLf
        End If
        If (rda_alarms And 32) = 32 Then
            rda_alarm_text = rda_alarm_text + "RDA Control" & vbCrLf
        End If
        If (rda_alarms And 64) = 64 Then
            rda_alarm_text = rda_alarm_text + "RDA Communications" & vbCrLf
        End If
        If (rda_alarms And 128) = 128 Then
            rda_alarm_text = rda_alarm_text + "Signal Processor"
        End If
        ' The colour depends on the whole value; zero also replaces the text with "No Alarms".
        If rda_alarms <> 0 Then
            RDAStatus.ForeColor = Color.Red
        Else
            rda_alarm_text = "No Alarms"
            RDAStatus.ForeColor = Color.ForestGreen
        End If
        RDAAlarmTextBox.Text = rda_alarm_text

        'Process RPG Alarms
        scan_op = Nothing
        ' Bit 2 assigns rather than appends, so it drops any text from bit 1. Bits 32, 128, 512,
        ' 1024 and 2048 add no text.
        If (rpg_alarms And 1) = 1 Then
            scan_op = "No Alarms"
        End If
        If (rpg_alarms And 2) = 2 Then
            scan_op = "Node Connectivity" & vbCrLf
        End If
        If (rpg_alarms And 4) = 4 Then
            scan_op = scan_op + "Wideband Failure" & vbCrLf
        End If
        If (rpg_alarms And 8) = 8 Then
            scan_op = scan_op + "Control Task Failure" & vbCrLf
        End If
        If (rpg_alarms And 16) = 16 Then
            scan_op = scan_op + "Data Base Failure" & vbCrLf
        End If
        If (rpg_alarms And 64) = 64 Then
            scan_op = scan_op + "Input Buffer Loadshed" & vbCrLf
        End If
        If (rpg_alarms And 256) = 256 Then
            scan_op = scan_op + "Product Storage Loadshed" & vbCrLf
        End If
        If (rpg_alarms And 4096) = 4096 Then
            scan_op = scan_op + "Intercomputer Link Failure" & vbCrLf
        End If
        If (rpg_alarms And 8192) = 8192 Then
            scan_op = scan_op + "Redundant Channel Error" & vbCrLf
        End If
        If (rpg_alarms And 16384) = 16384 Then
            scan_op = scan_op + "Task Failure" & vbCrLf
        End If
        If (rpg_alarms And 32768) = 32768 Then
            scan_op = scan_op + "Media Failure"
        End If

        ' The colour is green only for exactly 1; for example, 3 or 0 shows red.
        If rpg_alarms <> 1 Then
            RPGStatus.ForeColor = Color.Red
        Else
            RPGStatus.ForeColor = Color.ForestGreen
        End If
        RPGAlarmTextBox.Text = scan_op

        Select Case mode_status
            Case 1
                MOP.Text = "Clear Air"
            Case 2
                MOP.Text = "Precip/Severe Weather"
            Case Else
                MOP.Text = "Unknown"
        End Select

        ' scan_op is reused for the scan flags: 1 gives "AVSET", 2 gives " SAILS" with a leading
        ' space, and 3 gives "AVSET SAILS".
        scan_op = Nothing
        If (scanning_status And 1) = 1 Then
            scan_op = "AVSET"
        End If
        If (scanning_status And 2) = 2 Then
            scan_op = scan_op & " SAILS"
        End If
        ' Maps the VCP number to seconds per update; any number not listed falls back to 300.
        Select Case vcp_mode
            Case 12
                radar_update_rate = 252
            Case 212
                radar_update_rate = 270
            Case 112
                radar_update_rate = 330
            Case 215
                radar_update_rate = 360
            Case 121
                radar_update_rate = 360
            Case 31, 32
                radar_update_rate = 600
            Case 35
                radar_update_rate = 420
            Case Else
                radar_update_rate = 300
        End Select
        ' The shared field is set before the labels, so other code reading it sees the same value
        ' shown here.
        RadarUpdateRateInSeconds = radar_update_rate

        VCP.Text = Str(vcp_mode) & " : " & scan_op
        ' The label shows minutes: 270 seconds gives " 4.5", because Str prefixes non-negative
        ' numbers with a space.
        RadarUpdateRate.Text = Str(radar_update_rate / 60)
        UpdateRate.Text = RadarUpdateRateInSeconds.ToString

        scan_op = Nothing
        Select Case rda_status
            Case 2
                RDAStatus.Text = "Online"
            Case 4
                RDAStatus.Text = "Maintenance Action Required"
            Case 8
                RDAStatus.Text = "Maintenance Action Mandatory"
            Case 16
                RDAStatus.Text = "Commanded Shutdown"
            Case 32
                RDAStatus.Text = "Inoperable"
            Case 128
                RDAStatus.Text = "Wideband Disconnect"
            Case Else
                RDAStatus.Text = "Unknown"
        End Select
        ' This RDA line is kept only when the RPG state is 2 or unlisted; the cases below may
        ' overwrite it.
        rda_msg = "RDA: " & RDAStatus.Text & vbCrLf

        Select Case rpg_status
            Case 2
                RPGStatus.Text = "Online"
            Case 1
                ' The offline RPG cases replace the RDA line with a site-offline sentence, and
                ' "RPG: " is then appended to it.
                rda_msg = ICAO_CODE & " RADAR SITE IS OFFLINE - Loadshed"
                RPGStatus.Text = "Loadshed"
            Case 4
                rda_msg = ICAO_CODE & " RADAR SITE IS OFFLINE - Maintenance Action Required"
                RPGStatus.Text = "Maintenance Action Required"
            Case 8
                rda_msg = ICAO_CODE & " RADAR SITE IS OFFLINE - Maintenance Action Mandatory"
                RPGStatus.Text = "Maintenance Action Mandatory"
            Case 16
                rda_msg = ICAO_CODE & " RADAR SITE IS OFFLINE - Commanded Shutdown"
                RPGStatus.Text = "Commanded Shutdown"
            Case Else
                RPGStatus.Text = "Unknown"
        End Select
        rda_msg = rda_msg & "RPG: " & RPGStatus.Text

        Select Case prod_avail
            Case 1
                ProductAvail.Text = "Available"
            Case 2
                ProductAvail.Text = "Degraded"
            Case 4
                ProductAvail.Text = "Not Available"
            Case Else
                ProductAvail.Text = "Unknown"
        End Select

        ScitForm.Label1.Width = ScitForm.StormTableGrid.Width

        ' Up or down depends on product availability alone: only 4 counts as down (status 2), and
        ' every other value counts as up (status 1).
        If prod_avail <> 4 Then
            CurrentRadarSiteStatus = 1
            ' On a change to up, the whole alert message is replaced, discarding the RDA and RPG
            ' detail.
            If PreviousRadarSiteStatus <> CurrentRadarSiteStatus Then
                rda_msg = ICAO_CODE & " IS NOW BACK ONLINE"
                PlayText = "radar is now back online."
            End If
            ProcessRadarStatusMsg = 2
            ScitForm.Label1.ForeColor = Color.ForestGreen
            ScitForm.Label1.Text = "ACTIVE CELLS - " & ICAO_CODE & " - " & ICAO_CITY & " (UP)"
        Else
            CurrentRadarSiteStatus = 2
            ' When down, the offline notice is put in front of the RDA and RPG detail rather than
            ' replacing it.
            rda_msg = ICAO_CODE & " IS OFFLINE " & vbCrLf & rda_msg
            PlayText = "radar is currently offline."
            ProcessRadarStatusMsg = 1
            ScitForm.Label1.ForeColor = Color.Red
            ScitForm.Label1.Text = "ACTIVE CELLS - " & ICAO_CODE & " - " & ICAO_CITY & " (DOWN)"
        End If

        ' Alerts fire once per change. Storing the new status afterwards stops repeat alerts on
        ' later calls with the same outcome. The email depends on nexrad_alerts, but the sound
        ' always plays.
        If PreviousRadarSiteStatus <> CurrentRadarSiteStatus Then
            If EmailSettings.nexrad_alerts = True Then SendEmailAlerts(rda_msg)
            PlayAlerts(PlayText)
            PreviousRadarSiteStatus = CurrentRadarSiteStatus
        End If
    End Function
End Class
