' Lets the user view and change the program's shared ConfigurationSettings, and pick the NEXRAD
' site that the radar is moved to. Load copies each stored value into its control. After that,
' each control's event handler writes its value straight back to ConfigurationSettings, and some
' also apply it to ScitForm at once, so there is no separate save step. The site grid is rebuilt
' from NEXRAD_DB by LoadNEXRADList whenever the sort order changes. A row click fills the detail
' labels, and Button1 applies the site shown in ICAOLabel. Option Compare Text makes the = and <>
' string tests here, including the ICAO code matches, ignore case.
Option Compare Text

Public Class ConfigurationForm
    Private Sub ConfigurationForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim ICAOIndex As Integer
        Dim i As Integer
        AutostartCheckBox.Checked = ConfigurationSettings.AutoStart
        StartMinimizedCheckBox.Checked = ConfigurationSettings.StartMinimized
        LoggingCheckBox.Checked = ConfigurationSettings.EnableLogging
        SoundCheckBox.Checked = ConfigurationSettings.bPlayAlerts
        AutoUpdateLocationCheckBox.Checked = ConfigurationSettings.UpdateLocation
        ETAWindowCheckBox.Checked = ConfigurationSettings.DisplayETA
        CellIDCheckBox.Checked = ConfigurationSettings.ShowCellID
        ShowConeCheckBox.Checked = ConfigurationSettings.ShowCone
        ShowDirectionCheckBox.Checked = ConfigurationSettings.ShowLeader
        LeaderDotsCheckbox.Checked = ConfigurationSettings.ShowLeaderDots
        ShowInfoPopupCheckBox.Checked = ConfigurationSettings.ShowInfoPopup
        ShowIconsCheckBox.Checked = ConfigurationSettings.ShowIcons
        UseDefaultColorsCheckBox.Checked = ConfigurationSettings.DefaultColors
        OnTopCheckBox.Checked = ConfigurationSettings.bKeepOnTop
        ' The main window's TopMost is applied as well as the checkbox, so the main form agrees
        ' with the stored setting from the moment this form opens.
        ScitForm.TopMost = ConfigurationSettings.bKeepOnTop
        ConfirmExitCheckBox.Checked = ConfigurationSettings.bConfirnOnExit
        ShowRangeRingCheckBox.Checked = ConfigurationSettings.ShowRangeRinge
        AutoSizeDataWindowCheckBox.Checked = ConfigurationSettings.AutoSizeWindow
        UseAltRefPointCheckBox.Checked = ConfigurationSettings.UseAltRefPoint
        ' The coordinates are shown as stored. They only change when Enter is pressed in these
        ' boxes.
        AltRefLatitudeTextBox.Text = ConfigurationSettings.AltRefLatitude.ToString
        AltRefLongitudeTextBox.Text = ConfigurationSettings.AltRefLongitude.ToString

        ARCScrollBar.Value = ConfigurationSettings.ArcWidth
        ArcLabel.Text = ConfigurationSettings.ArcWidth.ToString
        ' The bar runs opposite to the stored value. For example, a stored TransParent of 55 shows
        ' as 200, and TransparencyScrollBar_Scroll turns 200 back into 55.
        TransparencyScrollBar.Value = 255 - ConfigurationSettings.TransParent
        LineWidthScrollBar.Value = ConfigurationSettings.LineWidth
        LineLabel.Text = ConfigurationSettings.LineWidth.ToString
        ShadingScrollBar.Value = ConfigurationSettings.Shading
        ' Button2's back colour acts as a swatch of the current wedge colour.
        Button2.BackColor = ConfigurationSettings.WedgeColor
        ImageSavePathTextBox.Text = ConfigurationSettings.strImageSavePath
        ' select default NEXRAD Site
        LoadNEXRADList()
        ' Finds the grid row whose first cell matches the current ICAO_CODE, selects it and makes
        ' it the current cell so the grid scrolls to it. It then fills the detail labels from
        ' NEXRAD_DB. If no row matches, the labels keep their designer text.
        For i = 0 To NEXRADGridView.Rows.Count - 1
            If NEXRADGridView.Rows(i).Cells(0).Value = ICAO_CODE Then
                NEXRADGridView.Rows(i).Selected = True
                NEXRADGridView.CurrentCell = NEXRADGridView.Rows(i).Cells(0)
                For ICAOIndex = 0 To UBound(NEXRAD_DB) - 1
                    If NEXRAD_DB(ICAOIndex).ICAO_CODE = NEXRADGridView.Rows(i).Cells(0).Value Then
                        ICAOLabel.Text = NEXRAD_DB(ICAOIndex).ICAO_CODE
                        ' Trailing padding is trimmed before joining. For example, "Denver    "
                        ' and "CO " become "Denver, CO".
                        CityLabel.Text = NEXRAD_DB(ICAOIndex).city_name.TrimEnd() + ", " + NEXRAD_DB(ICAOIndex).state.TrimEnd
                        LatLongLabel.Text = NEXRAD_DB(ICAOIndex).latitude.ToString + " / " + NEXRAD_DB(ICAOIndex).longitude.ToString()
                        ElevationLabel.Text = NEXRAD_DB(ICAOIndex).elev.ToString
                    End If
                Next
                NEXRADGridView.Refresh()
                ' Only the first matching row is used.
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Sorts NEXRAD_DB, then rebuilds every grid row, so any row selection is lost. Each row's
    ''' columns are ICAO code, state and city, in that order.
    ''' </summary>
    Private Sub LoadNEXRADList()
        Dim i As Integer
        SortNEXRADArray()
        NEXRADGridView.Rows.Clear()
        For i = 0 To UBound(NEXRAD_DB) - 1
            ' In Visual Basic a string compared with Nothing is compared with "", so entries whose
            ' code is Nothing or empty are both left out of the grid.
            If NEXRAD_DB(i).ICAO_CODE <> Nothing Then
                NEXRADGridView.Rows.Add(NEXRAD_DB(i).ICAO_CODE, NEXRAD_DB(i).state, NEXRAD_DB(i).city_name)
            End If
        Next
    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As System.Object, e As System.EventArgs)
        ' Sort method 2 is the same value a click on the state column header sets.
        ConfigurationSettings.NEXRADSortMethod = 2
        LoadNEXRADList()
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As System.Object, e As System.EventArgs)
        ' Sort method 1 is the same value a click on the ICAO column header sets.
        ConfigurationSettings.NEXRADSortMethod = 1
        LoadNEXRADList()
    End Sub

    Private Sub NEXRADGridView_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles NEXRADGridView.CellContentClick
        Dim i As Integer
        ' A RowIndex of -1 means a header cell was clicked. Column 0 sorts with method 1 and
        ' column 1 with method 2. A click on any other header does nothing.
        If e.RowIndex = -1 Then
            If e.ColumnIndex = 0 Then
                ConfigurationSettings.NEXRADSortMethod = 1
                LoadNEXRADList()
            End If
            If e.ColumnIndex = 1 Then
                ConfigurationSettings.NEXRADSortMethod = 2
                LoadNEXRADList()
            End If
        Else
            ' A data-row click copies the matching site's details into the labels. Button1 later
            ' reads ICAOLabel.
            For i = 0 To UBound(NEXRAD_DB) - 1
                If NEXRAD_DB(i).ICAO_CODE Is NEXRADGridView.Rows(e.RowIndex).Cells(0).Value Then
                    ICAOLabel.Text = NEXRAD_DB(i).ICAO_CODE
                    CityLabel.Text = NEXRAD_DB(i).city_name.TrimEnd() + ", " + NEXRAD_DB(i).state.TrimEnd
                    LatLongLabel.Text = NEXRAD_DB(i).latitude.ToString + " / " + NEXRAD_DB(i).longitude.ToString()
                    ElevationLabel.Text = NEXRAD_DB(i).elev.ToString
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' The header's row index is -1, so the rebuilt arguments take the header-sort branch of
    ''' CellContentClick.
    ''' </summary>
    Private Sub NEXRADGridView_ColumnHeaderMouseClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles NEXRADGridView.ColumnHeaderMouseClick
        ' Mono raises this, and no CellContentClick, for a click on a column header.
        NEXRADGridView_CellContentClick(sender, New System.Windows.Forms.DataGridViewCellEventArgs(e.ColumnIndex, e.RowIndex))
    End Sub

    Private Sub AutostartCheckBox_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles AutostartCheckBox.CheckedChanged
        ' Assigning a CheckState to a Boolean setting gives False for Unchecked and True for
        ' Checked or Indeterminate. The same conversion applies in every checkbox handler below.
        ConfigurationSettings.AutoStart = AutostartCheckBox.CheckState
        ' Turning autostart off also blanks that status label on the main window.
        If ConfigurationSettings.AutoStart = False Then ScitForm.ToolStripStatusLabel4.Text = Nothing
    End Sub

    Private Sub StartMinimizedCheckBox_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles StartMinimizedCheckBox.CheckedChanged
        ConfigurationSettings.StartMinimized = StartMinimizedCheckBox.CheckState
    End Sub

    Private Sub LoggingCheckBox_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles LoggingCheckBox.CheckedChanged
        ConfigurationSettings.EnableLogging = LoggingCheckBox.CheckState
    End Sub

    Private Sub AutoUpdateLocationCheckBox_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles AutoUpdateLocationCheckBox.CheckedChanged
        ConfigurationSettings.UpdateLocation = AutoUpdateLocationCheckBox.CheckState
    End Sub

    Private Sub ETAWindowCheckBox_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ETAWindowCheckBox.CheckedChanged
        ConfigurationSettings.DisplayETA = ETAWindowCheckBox.CheckState
    End Sub

    Private Sub LineWidthScrollBar_Scroll(sender As Object, e As System.Windows.Forms.ScrollEventArgs) Handles LineWidthScrollBar.Scroll
        LineLabel.Text = LineWidthScrollBar.Value.ToString
        ConfigurationSettings.LineWidth = LineWidthScrollBar.Value
    End Sub

    Private Sub ARCScrollBar_Scroll(sender As Object, e As System.Windows.Forms.ScrollEventArgs) Handles ARCScrollBar.Scroll
        ArcLabel.Text = ARCScrollBar.Value.ToString
        ConfigurationSettings.ArcWidth = ARCScrollBar.Value
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' The button stays disabled while ReLocateRadarSite runs, so a second click cannot start
        ' another relocation. ICAO_CODE is set from the label first, so the site last shown in the
        ' labels becomes the active one.
        Button1.Enabled = False
        ICAO_CODE = ICAOLabel.Text
        ReLocateRadarSite(ICAO_CODE)
        Button1.Enabled = True
    End Sub

    Private Sub CellIDCheckBox_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CellIDCheckBox.CheckedChanged
        ConfigurationSettings.ShowCellID = CellIDCheckBox.CheckState
    End Sub

    Private Sub ShowConeCheckBox_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ShowConeCheckBox.CheckedChanged
        ConfigurationSettings.ShowCone = ShowConeCheckBox.CheckState
    End Sub

    Private Sub ShowDirectionCheckBox_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ShowDirectionCheckBox.CheckedChanged
        ConfigurationSettings.ShowLeader = ShowDirectionCheckBox.CheckState
    End Sub

    Private Sub ShowInfoPopupCheckBox_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ShowInfoPopupCheckBox.CheckedChanged
        ConfigurationSettings.ShowInfoPopup = ShowInfoPopupCheckBox.CheckState
    End Sub

    Private Sub ShowIconsCheckBox_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ShowIconsCheckBox.CheckedChanged
        ConfigurationSettings.ShowIcons = ShowIconsCheckBox.CheckState
    End Sub

    Private Sub UseDefaultColorsCheckBox_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles UseDefaultColorsCheckBox.CheckedChanged
        ConfigurationSettings.DefaultColors = UseDefaultColorsCheckBox.CheckState
        ' A custom wedge colour can only be picked while default colours are off.
        Button2.Enabled = Not ConfigurationSettings.DefaultColors
    End Sub

    Private Sub TransparencyScrollBar_Scroll(sender As Object, e As System.Windows.Forms.ScrollEventArgs) Handles TransparencyScrollBar.Scroll
        ' Stores the inverse of the bar position. For example, a bar at 255 stores 0 and a bar at
        ' 0 stores 255.
        ConfigurationSettings.TransParent = (255 - TransparencyScrollBar.Value)
    End Sub

    Private Sub ShadingScrollBar_Scroll(sender As Object, e As System.Windows.Forms.ScrollEventArgs) Handles ShadingScrollBar.Scroll
        ConfigurationSettings.Shading = ShadingScrollBar.Value
    End Sub

    ''' <summary>
    ''' Each handler has already written its value into ConfigurationSettings, so closing has
    ''' nothing left to copy.
    ''' </summary>
    Private Sub ConfigurationForm_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        ' The dialog opens on the current colour. Cancel leaves both the setting and the swatch
        ' unchanged.
        ColorDialog1.Color = ConfigurationSettings.WedgeColor
        If ColorDialog1.ShowDialog() <> DialogResult.Cancel Then
            ConfigurationSettings.WedgeColor = ColorDialog1.Color
            Button2.BackColor = ConfigurationSettings.WedgeColor
        End If
    End Sub

    Private Sub UseAltRefPointCheckBox_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles UseAltRefPointCheckBox.CheckedChanged
        ConfigurationSettings.UseAltRefPoint = UseAltRefPointCheckBox.CheckState
        ' The test uses the stored coordinates, not the box text, so each value must be committed
        ' with Enter first. If either stored value is 0, the option is forced off. Unchecking the
        ' box raises this handler again, which then stores False.
        If ConfigurationSettings.AltRefLatitude = 0 Or ConfigurationSettings.AltRefLongitude = 0 Then
            ConfigurationSettings.UseAltRefPoint = False
            UseAltRefPointCheckBox.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' The typed value is saved only when Enter is pressed, and the live reference latitude is
    ''' updated at the same time. Leaving the box without Enter, or text that is not a number,
    ''' keeps the old value.
    ''' </summary>
    Private Sub AltRefLatitudeTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles AltRefLatitudeTextBox.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Return) AndAlso IsNumeric(AltRefLatitudeTextBox.Text) Then
            ' The numeric text is converted implicitly when it is assigned to the setting.
            ConfigurationSettings.AltRefLatitude = AltRefLatitudeTextBox.Text
            Ref_Point_Latitude = ConfigurationSettings.AltRefLatitude
        End If
    End Sub

    ''' <summary>
    ''' Follows the same Enter-only, numeric-only rule as the latitude box, and feeds
    ''' Ref_Point_Longitude.
    ''' </summary>
    Private Sub AltRefLongitudeTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles AltRefLongitudeTextBox.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Return) AndAlso IsNumeric(AltRefLongitudeTextBox.Text) Then
            ConfigurationSettings.AltRefLongitude = AltRefLongitudeTextBox.Text
            Ref_Point_Longitude = ConfigurationSettings.AltRefLongitude
        End If
    End Sub

    Private Sub AutoSizeDataWindowCheckBox_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles AutoSizeDataWindowCheckBox.CheckedChanged
        ConfigurationSettings.AutoSizeWindow = AutoSizeDataWindowCheckBox.CheckState
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        ' Button1, which is Yes, is the default, so pressing Enter confirms the deactivation.
        If MessageBox.Show("Do You Wish To Deaactivate The License On This Computer?", "SCIT PRO - DEACTIVATE LICENSE", MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, _
               MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly) = DialogResult.Yes Then
            ' The licence fields are cleared and written to the config file before exit, so the
            ' deactivation still holds at the next start. Closing the main window runs its shutdown,
            ' and End then stops the process at once.
            RemoveUserLicense()
            ConfigurationSettings.LicensedOrderNumber = Nothing
            ConfigurationSettings.LicensedUserName = Nothing
            ConfigurationSettings.CurrentLicenseFileNumberInUse = Nothing
            WriteConfigFile(ConfigurationSettings)
            ScitForm.Close()
            End
        End If
    End Sub

    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        Dim MyFontDialog As New FontDialog
        With MyFontDialog
            ' The dialog opens with the current cell ID font and colour. ShowColor adds the colour
            ' picker, so both values can be chosen in one dialog.
            .Color = ConfigurationSettings.CellIDColor
            .Font = ConfigurationSettings.CellIDFont
            .ShowColor = True
            If .ShowDialog() <> DialogResult.Cancel Then
                ConfigurationSettings.CellIDFont = .Font
                ConfigurationSettings.CellIDColor = .Color
                ' Runs only after the user accepts a new font and colour. Cancel skips this and
                ' changes nothing.
                ResetToZero()
            End If
        End With
        ' Disposing releases the dialog once its values have been copied out.
        MyFontDialog.Dispose()
    End Sub

    Private Sub LeaderDotsCheckbox_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles LeaderDotsCheckbox.CheckedChanged
        ConfigurationSettings.ShowLeaderDots = LeaderDotsCheckbox.CheckState
    End Sub

    Private Sub ShowRangeRingCheckBox_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ShowRangeRingCheckBox.CheckedChanged
        ConfigurationSettings.ShowRangeRinge = ShowRangeRingCheckBox.CheckState
    End Sub

    Private Sub SoundCheckBox_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles SoundCheckBox.CheckedChanged
        ConfigurationSettings.bPlayAlerts = SoundCheckBox.CheckState
    End Sub

    Private Sub OnTopCheckBox_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles OnTopCheckBox.CheckedChanged
        ConfigurationSettings.bKeepOnTop = OnTopCheckBox.CheckState
        ' Applies the setting to the main window at once, not at the next start.
        ScitForm.TopMost = ConfigurationSettings.bKeepOnTop
    End Sub

    Private Sub ConfirmExitCheckBox_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ConfirmExitCheckBox.CheckedChanged
        ConfigurationSettings.bConfirnOnExit = ConfirmExitCheckBox.CheckState
    End Sub

    Private Sub ImageSavePathTextBox_DoubleClick(sender As Object, e As System.EventArgs) Handles ImageSavePathTextBox.DoubleClick
        ' The double-click opens a folder picker. Only OK changes the path, and the text box then
        ' shows the new setting.
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ConfigurationSettings.strImageSavePath = FolderBrowserDialog1.SelectedPath
            ImageSavePathTextBox.Text = ConfigurationSettings.strImageSavePath
        End If
    End Sub
End Class
