Option Compare Text

Imports System
Imports System.IO
Imports System.IO.Ports
Imports System.Text.RegularExpressions
Imports System.Drawing
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports System.Net.Sockets
Imports System.Net
Imports System.Text
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Xml.Serialization
Imports System.Linq
Imports System.Speech
Imports MimeKit
Imports MailKit
Imports MailKit.Net.Imap
Imports MailKit.Search
Imports System.Security.Authentication
Imports System.Threading


''' <summary>
''' Turns the radar's storm-cell, mesocyclone and TVS text reports into a storm table, trend
''' history, a place-file overlay, an ETA list, and spoken and e-mailed alerts, and it also holds
''' the geodesy helpers, settings persistence and FTP license checks. ProcessSCIT is the hub: it
''' parses scit.last into Storm_Cells, runs CalcCPA and then ApplyFilter on each cell, sorts and
''' declutters, writes SCIT_PF.txt through the Make* routines and eta.txt through MakeStormLeader
''' and CheckPoly, prunes trends and ends with ProcessAlerts. Meso and TVS icons come from whatever
''' ProcessMESO and ProcessTVS last stored. ConvertRB2LL returns positions only through the shared
''' t_latitude and t_longitude, so callers copy them before the next call.
''' </summary>
Module CommonRoutines

    ''' <summary>
    ''' Rebuilds everything derived from the latest storm-cell report in one pass. It parses
    ''' scit.last into Storm_Cells from slot 1, ranks and filters each cell, sorts and declutters,
    ''' then fills the grid and the place file. It then prunes the trend tables to the surviving
    ''' IDs, colors the cell-life column, sizes the form, saves the table image and updates the
    ''' status counters. Last, it announces activity changes and calls ProcessAlerts. The module
    ''' counters and maxima are reset first, so they always describe only this report.
    ''' </summary>
    Public Sub ProcessSCIT()
        Dim ps As IO.StreamWriter
        Dim eta As IO.StreamWriter
        Dim cellPopupText As String = Nothing
        Dim iCellCount As Integer = 0
        ' Seeded above any range the report is expected to hold, so the first passing cell
        ' replaces it. It tracks the nearest passing cell, whose details become the e-mail alert
        ' text.
        Dim iClosestRange As Integer = 999
        Dim strClosestCellAlert As String = Nothing
        Dim scitlines() As String
        Dim words() As String
        Dim loop_var As Integer
        Dim strID As String
        Dim strDBZ As String
        Dim strVIL As String
        Dim strTVS As String
        Dim strEcho_Tops As String
        Dim strPosh As String
        Dim strPOH As String
        Dim strHail As String
        Dim strMeso As String
        Dim strAz As String
        Dim strRng As String
        Dim strDBZHeight As String
        Dim scit_rank As Int64
        Dim strCellRank As String
        Dim index As Integer = 1
        ' Exact character sequence that separates the per-cell segments of a storm-ID record. The
        ' split below matches it literally, so the segments only come out right when the file uses
        ' this sequence verbatim.
        Dim delimiterChars As String = Chr(0) & Chr(8) & Chr(0) & "N" & Chr(0) & Chr(1) & Chr(0) & Chr(0) & Chr(0)
        ' Set once the bad-reference-point warning has been shown, so a report with many cells
        ' raises the message box at most once per call.
        Dim bIPSent As Boolean = False
        Dim row As String() = Nothing
        Dim iNewRowIndex As Integer
        Try

            ' The place file is recreated on each call (append is False) and written as ASCII.
            ' Everything the drawing routines write goes into this writer until it is closed near
            ' the end.
            ps = My.Computer.FileSystem.OpenTextFileWriter("SCIT_PF.txt", False, System.Text.Encoding.ASCII)

            ' Also truncated on every run. CheckPoly writes one line per city that lies inside a
            ' moving cell's path, and ProcessETAFile reads those lines back for the tracked cell.
            eta = My.Computer.FileSystem.OpenTextFileWriter("eta.txt", False)
            ' The whole report is read into memory at once; the Length - 1 upper bound gives an
            ' array of exactly Length bytes. A missing scit.last makes FileStream throw, and the
            ' Catch at the end reports it.
            Dim reader As New FileStream("scit.last", FileMode.Open)
            Dim readit(reader.Length - 1) As Byte
            reader.Read(readit, 0, readit.Length)
            reader.Close()
            ' The placeholder "   UNKNOWN   " is widened into three UNK tokens joined by slashes.
            ' Once slashes become spaces, the POSH, POH and hail columns each still take one word,
            ' so words(6) to words(8) stay aligned. Lines are then split on LF.
            scitlines = Split(Replace(Encoding.ASCII.GetString(readit), "   UNKNOWN   ", "UNK/UNK/  UNK", 1, -1, CompareMethod.Text), vbLf, -1, CompareMethod.Text)
            ScitForm.StormTableGrid.Rows.Clear()
            ' Counters, maxima and the declutter count restart at zero so the status panel shows
            ' only this report.
            Array.Clear(Storm_Cells, 0, Storm_Cells.Length)
            Counter_Cells = 0
            Counter_MESO = 0
            Counter_TVS = 0
            Counter_Hail = 0
            Counter_Severe_Hail = 0
            Max_Tops = 0
            Max_DBZ = 0
            Max_Hail = 0.0
            Max_MESO = 0
            iDeclutterCounter = 0


            For loop_var = 0 To UBound(scitlines)

                ' The first line is the report header. It supplies the report time and triggers
                ' the place-file preamble (title, refresh rate, font and icon sets), which later
                ' Icon and Text lines refer to by number.
                If loop_var = 0 Then

                    ' Characters 13 to 18 of the header hold the report time. It is compared with
                    ' LastSCITDataReportTime to decide whether trend samples and the table image
                    ' are new.
                    SCITDataReportTime = Mid(scitlines(0), 13, 6)
                    ' The grid stays hidden while its rows are rebuilt and is shown again after it
                    ' has been resized near the end.
                    ScitForm.StormTableGrid.Visible = False
                    ScitForm.StormTableGrid.Rows.Clear()
                    ps.WriteLine("Title: SCIT Place File For " & ICAO_CODE)
                    ps.WriteLine("Threshold: 256")
                    ps.WriteLine("RefreshSeconds: 2")
                    ps.WriteLine("Color: 255 255 255")
                    Dim FontSize As Int32 = CInt(ConfigurationSettings.CellIDFont.Size)
                    ' FontStyle is a bit set: 1 for bold and 2 for italic, so bold italic gives 3
                    ' and a plain font stays 0.
                    Dim FontStyle As Byte
                    If ConfigurationSettings.CellIDFont.Italic Then FontStyle = 2
                    If ConfigurationSettings.CellIDFont.Bold Then FontStyle = 1 Or FontStyle
                    ps.WriteLine("Font:  1 , " & FontSize & "," & FontStyle.ToString & ",""" & ConfigurationSettings.CellIDFont.Name & """")
                    ' Later Icon lines use set 1 for leader dots, 3 for hail, 4 for mesocyclones,
                    ' 5 for TVS and 6 for ETVS. Sets 3 to 6 are declared only under ShowIcons, the
                    ' same flag that gates the Icon lines using them.
                    ps.WriteLine("IconFile: 1,8,8,4,4,""" & Application.StartupPath & "\posicon.png""")
                    ps.WriteLine("IconFile: 2,16,16,8,8,""" & Application.StartupPath & "\posicon1.png""")
                    If ConfigurationSettings.ShowIcons Then
                        ps.WriteLine("IconFile: 3,25,25,12,12,""" & Application.StartupPath & "\hail_icons.png""")
                        ps.WriteLine("IconFile: 4,32,32,16,16,""" & Application.StartupPath & "\nmd_icons.png""")
                        ps.WriteLine("IconFile: 5,25,25,12,12,""" & Application.StartupPath & "\tvs_icons.png""")
                        ps.WriteLine("IconFile: 6,25,25,12,12,""" & Application.StartupPath & "\etvs_icon.png""")
                    End If

                    ' The ring is centred on the reference point or on the radar and uses the
                    ' maximum tracking range, so it outlines the area the range filter accepts.
                    If ConfigurationSettings.ShowRangeRinge Then MakeRangeCircle(ps)

                Else

                    ' Only lines that contain "STM ID" carry cell data, and everything before that
                    ' text on the line is dropped.
                    Dim n As Integer = scitlines(loop_var).IndexOf("STM ID")

                    If n >= 0 Then
                        scitlines(loop_var) = Mid(scitlines(loop_var), n + 1)
                        Dim cellData() As String = Strings.Split(scitlines(loop_var), delimiterChars, -1, CompareMethod.Text)
                        For j As Integer = 0 To UBound(cellData)
                            ' The segment that starts with "STM" is the column heading, so it is
                            ' skipped.
                            If Left(cellData(j), 3) <> "STM" Then
                                ' Each Replace already removes every slash and angle bracket in
                                ' one pass. The double-space loop is the one that has to repeat,
                                ' because one pass turns four spaces into two. For example, "A1
                                ' 270" becomes "A1  270" and then "A1 270".
                                Do While (InStr(cellData(j), "/", CompareMethod.Text) > 0)
                                    cellData(j) = Replace(cellData(j), "/", " ", 1, -1, CompareMethod.Text)
                                Loop
                                Do While (InStr(cellData(j), ">", CompareMethod.Text) > 0)
                                    cellData(j) = Replace(cellData(j), ">", " ", 1, -1, CompareMethod.Text)
                                Loop
                                Do While (InStr(cellData(j), "<", CompareMethod.Text) > 0)
                                    cellData(j) = Replace(cellData(j), "<", " ", 1, -1, CompareMethod.Text)
                                Loop
                                Do While (InStr(cellData(j), "  ", CompareMethod.Text) > 0)
                                    cellData(j) = Replace(cellData(j), "  ", " ", 1, -1, CompareMethod.Text)
                                Loop

                                ' After collapsing, tokens are separated by single spaces. A
                                ' segment needs at least 15 words (indexes 0 to 14) to count as a
                                ' cell, so short or partial segments are ignored.
                                words = Strings.Split(cellData(j), " ", -1, CompareMethod.Text)
                                If UBound(words) >= 14 Then
                                    ' Word positions: 1 is the ID, 2 the azimuth, 3 the range, 4
                                    ' TVS and 5 meso. Then 6 is POSH, 7 POH, 8 hail size, 9 VIL,
                                    ' 10 max dBZ, 11 its height and 12 the echo top. Words 13 and
                                    ' 14 hold direction and speed, or "NEW".
                                    strID = words(1)
                                    strAz = words(2)
                                    strRng = words(3)
                                    ' "NONE" means no detection. A missing TVS is stored as
                                    ' "----", the marker that ApplyFilter, ApplyCellAttributes and
                                    ' ProcessAlerts test for.
                                    If (words(4) <> "NONE") Then
                                        Counter_TVS += 1
                                        strTVS = words(4)
                                    Else
                                        strTVS = "----"
                                    End If
                                    If (words(5) <> "NONE") Then
                                        Counter_MESO += 1
                                        strMeso = words(5)
                                        ' Val compares the strings numerically. The assignment
                                        ' then converts the string to Max_MESO's type, and
                                        ' Max_MESO_Cell remembers which cell held it.
                                        If Val(strMeso) > Max_MESO Then
                                            Max_MESO = strMeso
                                            Max_MESO_Cell = strID
                                        End If
                                    Else
                                        strMeso = "0"
                                    End If
                                    strPosh = "0"
                                    If Not words(6) = "UNK" Then strPosh = words(6)
                                    strPOH = "0"
                                    If Not words(7) = "UNK" Then strPOH = words(7)
                                    If (words(8) <> "UNK") Then
                                        strHail = words(8)
                                        ' Zero sizes such as "0.00" are normalized to "0". Each
                                        ' cell adds to at most one hail counter: 1.0 and above is
                                        ' severe, and anything above zero but below 1.0 is
                                        ' ordinary. So 0.75 counts as hail and 1.50 as severe
                                        ' hail.
                                        If Val(strHail) = 0.0 Then strHail = "0"
                                        If Val(strHail) >= 1.0 Then
                                            Counter_Severe_Hail += 1
                                        ElseIf Val(strHail) > 0.0 Then
                                            Counter_Hail += 1
                                        End If
                                        If Val(strHail) > Max_Hail Then
                                            Max_Hail = strHail
                                            Max_Hail_Cell = strID
                                        End If
                                    Else
                                        strHail = "0"
                                    End If
                                    strVIL = words(9)
                                    strDBZ = words(10)
                                    strDBZHeight = words(11)
                                    strEcho_Tops = words(12)
                                    If Val(strDBZ) > Max_DBZ Then
                                        Max_DBZ = strDBZ
                                        Max_DBZ_Cell = strID
                                    End If
                                    If Val(strEcho_Tops) > Max_Tops Then
                                        Max_Tops = strEcho_Tops
                                        Max_Tops_Cell = strID
                                    End If
                                    ' Cells without a range or an azimuth are not stored and do
                                    ' not advance index, so Storm_Cells holds only positioned
                                    ' cells, packed from slot 1 upward.
                                    If Len(Trim(strRng)) > 0 And Len(Trim(strAz)) > 0 Then
                                        Counter_Cells += 1
                                        ' Turns the radar-relative range and azimuth into a
                                        ' position. The result is copied at once because every
                                        ' later ConvertRB2LL call overwrites t_latitude and
                                        ' t_longitude.
                                        ConvertRB2LL(RDR_LATITUDE, RDR_LONGITUDE, strRng, strAz)
                                        Cell_latitude = t_latitude
                                        Cell_longitude = t_longitude

                                        ' With an alternate reference point, range and azimuth are
                                        ' replaced by the distance and bearing from that point.
                                        ' The range filter, CPA, alerts and table then all
                                        ' describe the cell relative to it. Both coordinates must
                                        ' be non-zero; otherwise the radar-relative values are
                                        ' kept and a warning is shown.
                                        If ConfigurationSettings.UseAltRefPoint Then

                                            If Not (Ref_Point_Latitude = 0.0) And Not (Ref_Point_Longitude = 0.0) Then
                                                strRng = Str(Int(ConvLL2Distance(Ref_Point_Latitude, Ref_Point_Longitude, Cell_latitude, Cell_longitude, "N")))
                                                ' ConvLL2Bearing negates the longitudes it receives,
                                                ' and they are passed in already negated, so the two
                                                ' sign flips cancel.
                                                strAz = Str(Int(ConvLL2Bearing(Ref_Point_Latitude, -Ref_Point_Longitude, Cell_latitude, -Cell_longitude)))
                                            Else
                                                If Not bIPSent Then
                                                    MessageBox.Show("INVALID REFEREBNCE POINTS DEFINED - USING DEFAULT NEXRAD LOCATION", "SCIT PRO - REFERENCE POINT ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                                    bIPSent = True
                                                End If
                                            End If

                                        End If

                                        Dim scit_speed As Integer = 0
                                        Dim scit_dir As Integer = 0
                                        Dim gust_spd As Single

                                        ' A "NEW" cell has no track, so its direction and speed
                                        ' stay 0. That suppresses its cone and leader, and it
                                        ' fails the filter whenever the CPA check is on.
                                        If words(13) <> "NEW" Then
                                            scit_dir = words(13)
                                            scit_speed = words(14)
                                        End If

                                        ' Linear estimate built from VIL, dBZ and the height of
                                        ' max dBZ. For example, VIL 50, 60 dBZ and height 20 give
                                        ' 20.69 + 55.16 + 12.51 - 28.77 ≈ 59.6. CSng throws on a
                                        ' non-numeric token, which ends the whole pass through the
                                        ' Catch.
                                        gust_spd = 0.4138 * CSng(strVIL) + 0.9194 * CSng(strDBZ) + 0.6253 * CSng(strDBZHeight) - 28.7719


                                        ' The rank is assembled as a digit string, so its numeric
                                        ' order follows field priority: meso strength (only when
                                        ' it is 5 or more), then POSH, then hail in hundredths,
                                        ' then dBZ. For example, meso 7, POSH 40, hail 1.25 and 58
                                        ' dBZ give "007"+"040"+"125"+"58" = 704012558. A cell with
                                        ' the same values but no qualifying meso gives 4012558.
                                        If Val(strMeso) >= 5 Then
                                            strCellRank = String.Format("{0:000}", Val(strMeso)) & String.Format("{0:000}", Val(strPosh)) & _
                                             String.Format("{0:000}", Val(strHail) * 100) & _
                                             String.Format("{0:00}", Val(strDBZ))
                                        Else
                                            strCellRank = String.Format("{0:000}", Val(strPosh)) & _
                                             String.Format("{0:000}", Val(strHail) * 100) & _
                                             String.Format("{0:00}", Val(strDBZ))

                                        End If
                                        scit_rank = CLng(strCellRank)
                                        ' Echo tops and the height of max dBZ are stored
                                        ' multiplied by 1000. Max_Tops keeps the raw value and is
                                        ' only scaled when it is shown in the status panel.
                                        With Storm_Cells(index)
                                            .id = strID
                                            .poh = strPOH
                                            .posh = strPosh
                                            .direction = scit_dir
                                            .speed = scit_speed
                                            .echo_tops = CSng(strEcho_Tops) * 1000.0F
                                            .dbz = strDBZ
                                            .max_dbz_ht = CSng(strDBZHeight) * 1000.0F
                                            .hail_size = strHail
                                            .vil = strVIL
                                            .tvs = strTVS
                                            .meso = strMeso
                                            .gust = gust_spd
                                            .az = strAz
                                            .rng = strRng
                                            .cell_lat = Cell_latitude
                                            .cell_long = Cell_longitude
                                            .rank = scit_rank
                                        End With

                                        ' CalcCPA has to run before ApplyFilter, because the
                                        ' filter's CPA test reads the .cpa value it sets.
                                        CalcCPA(index)
                                        If ApplyFilter(index) Then

                                            Storm_Cells(index).passedFilterCheck = True
                                            ' Passing cells gain 100000000000, which is more than
                                            ' any 11-digit rank built above. After the ascending
                                            ' sort, every passing cell therefore sits above every
                                            ' failing one, and the declutter loop, which walks
                                            ' downward, meets them first.
                                            Storm_Cells(index).rank += 100000000000
                                        Else
                                            Storm_Cells(index).passedFilterCheck = False
                                        End If

                                        ' Trend samples are taken only when the report time has
                                        ' changed, so reprocessing the same report does not add
                                        ' duplicate points.
                                        If LastSCITDataReportTime <> SCITDataReportTime Then
                                            ProcessCellTrend(index)
                                        End If

                                        If (Storm_Cells(index).id = CellBeingTracked And CellTrendForm.Visible = True) Then
                                            ScitForm.UpdateCellTrend()
                                        End If

                                        index += 1
                                    End If
                                End If
                            End If
                        Next
                    End If
                End If
            Next loop_var
            'countered incremented at end of loop must reduce for proper looping in next sections

            index -= 1

            ' SortStormArray orders slots 1 to index by ascending rank. With zero or one cell
            ' there is nothing to order.
            If index > 1 Then SortStormArray(index)

            'Apply Declutter

            For i As Integer = index To 1 Step -1

                ' The loop walks from the highest rank down. Each passing cell increments the
                ' counter, and once the counter exceeds iDeclutterLimit every later passing cell
                ' loses its bonus and its passed flag. For example, with a limit of 2 and three
                ' passing cells, the third one reached is demoted.
                If Storm_Cells(i).rank >= 100000000000 Then iDeclutterCounter += 1
                If iDeclutterCounter > iDeclutterLimit Then

                    Storm_Cells(i).rank -= 100000000000
                    Storm_Cells(i).passedFilterCheck = False

                End If

                ' The shared Cell_latitude and Cell_longitude are set to this cell, because
                ' MakeStormBox, MakeStormLeader and CheckPoly read them instead of taking
                ' parameters.
                Cell_latitude = Storm_Cells(i).cell_lat
                Cell_longitude = Storm_Cells(i).cell_long


                ' Column order: 0 passed flag, 1 ID, 2 az/rng, 3 dir/speed, 4 TVS, 5 meso, 6 POSH,
                ' 7 POH, 8 hail, 9 VIL, 10 dBZ, 11 tops, 12 dBZ height, 13 gust, 14 rank. The
                ' color loop and the later lookups by column number depend on this order.
                row = {Storm_Cells(i).passedFilterCheck.ToString(), Storm_Cells(i).id, Storm_Cells(i).az.ToString + "/" + Storm_Cells(i).rng.ToString _
                , Storm_Cells(i).direction.ToString + "/" + Storm_Cells(i).speed.ToString, Storm_Cells(i).tvs _
                            , Storm_Cells(i).meso.ToString, Storm_Cells(i).posh.ToString, Storm_Cells(i).poh.ToString _
                            , Storm_Cells(i).hail_size.ToString, Storm_Cells(i).vil.ToString, Storm_Cells(i).dbz.ToString _
                            , Storm_Cells(i).echo_tops.ToString, Storm_Cells(i).max_dbz_ht.ToString, Storm_Cells(i).gust.ToString _
                            , Storm_Cells(i).rank.ToString}

                ScitForm.StormTableGrid.Rows.Add(row)

                row = Nothing

                ' Count - 2 is taken to be the row just added. That holds when the grid keeps one
                ' trailing new-row line after the data rows.
                iNewRowIndex = ScitForm.StormTableGrid.Rows.Count - 2

                ScitForm.StormTableGrid.Rows.Item(iNewRowIndex).DefaultCellStyle.SelectionBackColor = Color.Cyan

                'Process Color Attributes for table 
                For k As FilterTypes = FilterTypes.tvs_filter To 13

                    ' Grid column k and CellAttributeTable row k share the same number. The
                    ' thresholds loaded by ReadCellAttribFile into rows 5 to 13 therefore color
                    ' the matching columns, and the TVS column follows its own rule in
                    ' ApplyCellAttributes.
                    ScitForm.StormTableGrid.Rows.Item(iNewRowIndex).Cells(k).Style.BackColor =
                        ApplyCellAttributes(k, ScitForm.StormTableGrid.Rows.Item(iNewRowIndex).Cells(k).Value.ToString)
                Next

                ' Column 3 holds "direction/speed", so "0/0" marks a cell with no motion track.
                If ScitForm.StormTableGrid.Rows.Item(iNewRowIndex).Cells(3).Value Is "0/0" Then

                    ScitForm.StormTableGrid.Rows.Item(iNewRowIndex).Cells(3).Style.BackColor = Color.DarkGray

                Else
                    ScitForm.StormTableGrid.Rows.Item(iNewRowIndex).Cells(3).Style.BackColor = Color.White
                End If

                ' The "\n" pairs are literal backslash-n text, since Visual Basic strings have no
                ' escapes. They go into the place file's popup string unchanged.
                cellPopupText = "       ID: " & Storm_Cells(i).id & "\n"
                cellPopupText += "   Motion: " & Str(Storm_Cells(i).direction) & "\n"
                cellPopupText += "    Speed: " & Str(Storm_Cells(i).speed) & " Kts\n"
                cellPopupText += "      DBZ: " & Str(Storm_Cells(i).dbz) & "\n"
                cellPopupText += "      POH: " & Str(Storm_Cells(i).poh) & "%\n"
                cellPopupText += "     POSH: " & Str(Storm_Cells(i).posh) & "%\n"
                cellPopupText += "Hail Size: " & Format(Storm_Cells(i).hail_size, "0.00") & " In\n"
                cellPopupText += "      VIL: " & Str(Storm_Cells(i).vil) & "\n"
                cellPopupText += " Echo Top: " & Str(Storm_Cells(i).echo_tops) & " Ft\n"
                cellPopupText += "     Gust: " & Str(Int(Storm_Cells(i).gust)) & " Kts"
                ' Only passing cells get the closest-cell alert text, motion drawing, hail, meso
                ' and TVS icons, and the label placed here.
                If Storm_Cells(i).passedFilterCheck = True Then

                    iCellCount += 1
                    ' Finding a nearer passing cell resets the alert text, so only the nearest
                    ' cell's details remain. The comparison is strict, so on a tie the cell
                    ' reached first, which has the higher rank, is kept.
                    If Storm_Cells(i).rng < iClosestRange Then
                        iClosestRange = Storm_Cells(i).rng
                        strClosestCellAlert = Nothing


                        strClosestCellAlert += ComputeThunderstormLevel(i) & vbCrLf
                        strClosestCellAlert += "ID: " + Storm_Cells(i).id & vbCrLf
                        strClosestCellAlert += "AZ/RNG: " & Str(Storm_Cells(i).az) + "/" + Str(Storm_Cells(i).rng) + vbCrLf
                        strClosestCellAlert += "DIR : " & Str(Storm_Cells(i).direction) & vbCrLf
                        strClosestCellAlert += "SPD: " & Str(Storm_Cells(i).speed) & vbCrLf
                        strClosestCellAlert += "DBZ: " & Str(Storm_Cells(i).dbz) & vbCrLf
                        strClosestCellAlert += "HAIL SZ:  " + Format(Storm_Cells(i).hail_size, "0.00") + vbCrLf
                        strClosestCellAlert += "Echo Top: " & Str(Storm_Cells(i).echo_tops) & " Ft" + vbCrLf
                        strClosestCellAlert += "GUST: " & Str(Int(Storm_Cells(i).gust)) & " Kts" + vbCrLf
                        strClosestCellAlert += "MESO/TVS: " & Storm_Cells(i).meso & " / " & Storm_Cells(i).tvs
                    End If

                    If Storm_Cells(i).speed > 0 Then
                        ' Set before MakeStormLeader runs, because CheckPoly tags each eta.txt
                        ' line with cell_id.
                        cell_id = Storm_Cells(i).id

                        Dim storm_heading As Integer
                        ' Motion is drawn along direction + 180, wrapped into 1 to 360. For
                        ' example, direction 240 gives 420 and then 60.
                        storm_heading = Storm_Cells(i).direction + 180
                        If storm_heading > 360 Then storm_heading -= 360
                        If ConfigurationSettings.ShowCone Then MakeStormBox(ps, i)
                        If ConfigurationSettings.ShowLeader Then MakeStormLeader(ps, eta, storm_heading, Storm_Cells(i).speed)


                    End If
                    ' A hail icon is drawn when POH or POSH reaches 30. The icon number within set
                    ' 3 is Int(4 × hail + 1), so 0.00 gives 1, 0.75 gives 4 and 1.25 gives 6. Str
                    ' writes a period as the decimal separator whatever the culture, with a
                    ' leading space for non-negative numbers.
                    If (Val(Storm_Cells(i).poh) >= 30) Or (Val(Storm_Cells(i).posh) >= 30) Then
                        If ConfigurationSettings.ShowIcons Then

                            Dim detailText As String
                            detailText = "\r     ID: " & Storm_Cells(i).id & "\n"
                            detailText += "      POH: " & Str(Storm_Cells(i).poh) & "%\n"
                            detailText += "     POSH: " & Str(Storm_Cells(i).posh) & "%\n"
                            detailText += "Hail Size: " & Format(Storm_Cells(i).hail_size, "0.00") & " In\n"
                            detailText += "      VIL: " & Str(Storm_Cells(i).vil)
                            ps.WriteLine("Icon: " & Str(Cell_latitude) & ", " & Str(Cell_longitude) & ",0,3," _
                                                & Int(4.0F * Storm_Cells(i).hail_size + 1.0F).ToString & "," & detailText)
                        End If

                        ' The label is moved 1.0 along the stored direction itself (not + 180) so
                        ' it does not sit on the hail icon. Without a hail icon it sits on the
                        ' cell.
                        ConvertRB2LL(Cell_latitude, Cell_longitude, 1.0, Storm_Cells(i).direction)
                    Else

                        t_latitude = Cell_latitude
                        t_longitude = Cell_longitude
                    End If
                    ps.WriteLine("Color:  " & ConfigurationSettings.CellIDColor.R.ToString() & " " & ConfigurationSettings.CellIDColor.G.ToString() _
                                    & " " & ConfigurationSettings.CellIDColor.B.ToString())
                    ' Uses the t_latitude and t_longitude set just above in whichever branch ran.
                    ps.WriteLine("Text: " & Str(t_latitude) & ", " & Str(t_longitude) & ",1,""" & Storm_Cells(i).id _
                                & """,""" & cellPopupText & """")
                    If ConfigurationSettings.ShowIcons Then
                        ' Reusing loop_var is harmless because the parsing loop has finished. Meso
                        ' and TVS icons are drawn for every detection whose cell_id matches this
                        ' cell, from the arrays ProcessMESO and ProcessTVS filled.
                        For loop_var = LBound(MESO_Cells) To UBound(MESO_Cells)
                            If MESO_Cells(loop_var).cell_id = Storm_Cells(i).id Then
                                MakeMesos(loop_var, ps)
                            End If
                        Next
                        For loop_var = LBound(TVS_Cells) To UBound(TVS_Cells)
                            If TVS_Cells(loop_var).cell_id = Storm_Cells(i).id Then
                                MakeTVS(loop_var, ps)
                            End If
                        Next
                    End If

                End If

                ' Failing cells still get a plain label at their own position when ShowCellID is
                ' on. Passing cells were already labelled above.
                If Storm_Cells(i).passedFilterCheck = False AndAlso ConfigurationSettings.ShowCellID Then

                    ps.WriteLine("Color:  " & ConfigurationSettings.CellIDColor.R.ToString() & " " & ConfigurationSettings.CellIDColor.G.ToString() _
                                    & " " & ConfigurationSettings.CellIDColor.B.ToString())
                    ps.WriteLine("Text: " & Str(Cell_latitude) & ", " & Str(Cell_longitude) & ",1,""" & Storm_Cells(i).id _
                                & """,""" & cellPopupText & """")
                End If

            Next

            ' Trend entries whose cell ID still exists are compacted, in their original order,
            ' into this temporary array and then copied back. CellTrendIndex becomes the number
            ' kept, so trends of vanished cells are forgotten.
            Dim tempCellTrendData() As Cell_trend_db_struct = New Cell_trend_db_struct(1000) {}
            Dim lowerTimeValue As Int32
            Dim higherTimeValue As Int32
            Dim cellTimeDiff As Int32
            Dim tempIndex As Int32 = 0


            For i As Integer = LBound(CellTrendData) To CellTrendIndex - 1

                CellTrendData(i).active = False


                For j As Integer = LBound(Storm_Cells) To UBound(Storm_Cells)

                    ' The id <> Nothing guard stops empty Storm_Cells slots from matching trend
                    ' entries with empty IDs.
                    If Storm_Cells(j).id <> Nothing And Storm_Cells(j).id = CellTrendData(i).cell_id Then

                        CellTrendData(i).active = True
                        tempCellTrendData(tempIndex) = CellTrendData(i)
                        tempIndex += 1
                        Exit For

                    End If
                Next

                ' When the tracked cell disappears, the trend form is hidden and tracking is
                ' cleared, so UpdateCellTrend is not called for an ID that is gone.
                If CellBeingTracked = CellTrendData(i).cell_id And CellTrendData(i).active = False Then

                    If CellTrendForm.Visible Then CellTrendForm.Visible = False
                    CellBeingTracked = Nothing

                End If
            Next

            Array.Clear(CellTrendData, 0, 1000)
            Array.Copy(tempCellTrendData, CellTrendData, 1000)
            CellTrendIndex = tempIndex

            'Process cell Life  
            For i As Integer = LBound(Storm_Cells) To UBound(Storm_Cells)

                ' Cell life is the span between the earliest and latest trend sample times, which
                ' are seconds of the day taken from Timer. With no samples the seeds 86400 and 0
                ' survive, lower exceeds higher, and the first branch gives 0 + 86400 - 86400 = 0.
                lowerTimeValue = 86400
                higherTimeValue = 0

                For j As Integer = LBound(CellTrendData) To CellTrendIndex - 1

                    If CellTrendData(j).cell_id = Storm_Cells(i).id Then
                        lowerTimeValue = Math.Min(lowerTimeValue, CInt(CellTrendData(j).cell_time))
                        higherTimeValue = Math.Max(higherTimeValue, CInt(CellTrendData(j).cell_time))
                    End If

                Next

                For j As Integer = 0 To ScitForm.StormTableGrid.Rows.Count - 2

                    If ScitForm.StormTableGrid.Rows(j).Cells(1).Value Is Storm_Cells(i).id Then

                        If lowerTimeValue > higherTimeValue Then
                            cellTimeDiff = higherTimeValue + 86400 - lowerTimeValue
                        Else
                            cellTimeDiff = higherTimeValue - lowerTimeValue
                        End If
                        ' Age colors: up to 30 minutes is green, up to 60 yellow, up to 90 red,
                        ' and longer is magenta. For example, 2700 s is yellow with the tooltip
                        ' "CELL LIFE: 45 (Mins)". Under one minute the tooltip is cleared.
                        Select Case cellTimeDiff
                            Case Is <= 1800
                                ScitForm.StormTableGrid.Rows(j).Cells(1).Style.BackColor = Color.LimeGreen
                            Case Is <= 3600
                                ScitForm.StormTableGrid.Rows(j).Cells(1).Style.BackColor = Color.Yellow
                            Case Is <= 5400
                                ScitForm.StormTableGrid.Rows(j).Cells(1).Style.BackColor = Color.Red
                            Case Else
                                ScitForm.StormTableGrid.Rows(j).Cells(1).Style.BackColor = Color.Magenta
                        End Select
                        If Int(cellTimeDiff / 60) > 0 Then
                            ScitForm.StormTableGrid.Rows(j).Cells(1).ToolTipText = "CELL LIFE: " + Int(cellTimeDiff / 60).ToString() + " (Mins)"
                        Else
                            ScitForm.StormTableGrid.Rows(j).Cells(1).ToolTipText = Nothing
                        End If

                        'process  motion cell attribute 

                        If Storm_Cells(i).direction = 0 And Storm_Cells(i).speed = 0 Then
                            ' Repainted from the stored direction and speed numbers rather than
                            ' from the row text, and this runs after the earlier coloring of
                            ' column 3, so its color is the one shown.
                            ScitForm.StormTableGrid.Rows(j).Cells(3).Style.BackColor = Color.LightGray
                        Else
                            ScitForm.StormTableGrid.Rows(j).Cells(3).Style.BackColor = Color.White
                        End If

                        Exit For

                    End If
                Next

            Next

            'meso trends
            Dim tempMesoTrendData() As Meso_trend_db_type = New Meso_trend_db_type(512) {}
            ' Mesocyclone trends are pruned the same way as cell trends: entries are kept only
            ' while their cell ID is still in Storm_Cells, and MesoBeingTracked is cleared when
            ' its cell is gone.
            tempIndex = 0

            For i As Integer = LBound(MESO_TRENDS) To MesoTrendIndex - 1

                MESO_TRENDS(i).active = False


                For j As Integer = LBound(Storm_Cells) To UBound(Storm_Cells)

                    If Storm_Cells(j).id = MESO_TRENDS(i).cell_id And MESO_TRENDS(i).cell_id <> Nothing Then

                        MESO_TRENDS(i).active = True
                        tempMesoTrendData(tempIndex) = MESO_TRENDS(i)
                        tempIndex += 1
                        Exit For

                    End If
                Next

                If MesoBeingTracked = MESO_TRENDS(i).cell_id And MESO_TRENDS(i).active = False Then

                    If MesoTrendForm.Visible Then MesoTrendForm.Visible = False
                    MesoBeingTracked = Nothing

                End If
            Next

            Array.Clear(MESO_TRENDS, 0, 512)
            Array.Copy(tempMesoTrendData, MESO_TRENDS, 512)
            MesoTrendIndex = tempIndex

            MessageForm.LogMsg("MesoTrend Index = " + MesoTrendIndex.ToString())

            ' bEmailSent is a latch. A report with no passing cells clears it, and the first later
            ' report with passing cells sends one e-mail. A failed send returns False and leaves
            ' the latch clear, so the next report tries again.
            If iCellCount = 0 Then

                bEmailSent = False

            Else

                If bEmailSent = False And EmailSettings.cell_alerts Then
                    bEmailSent = SendEmailAlerts(strClosestCellAlert)
                End If

            End If

            Dim totalDataGridViewHeight As Integer = 0
            Dim totalDataGridViewWidth As Integer = 0

            ' A limit of 32 sums the heights of all rows. Any other limit sums rows 0 to
            ' min(limit, Count - 1); for example, a limit of 5 with 20 rows adds six heights.
            If iDeclutterLimit = 32 Then
                For i As Integer = 0 To ScitForm.StormTableGrid.Rows.Count - 1
                    totalDataGridViewHeight += ScitForm.StormTableGrid.Rows(i).Height
                Next
            Else
                For i As Integer = 0 To Math.Min(iDeclutterLimit, ScitForm.StormTableGrid.Rows.Count - 1)
                    totalDataGridViewHeight += ScitForm.StormTableGrid.Rows(i).Height
                Next
            End If

            ' Sums the first N columns, where N is the number of visible columns. That matches the
            ' visible width only when hidden columns come after the visible ones.
            For i As Integer = 0 To ScitForm.StormTableGrid.Columns.Cast(Of DataGridViewColumn)().Count(Function(c) c.Visible) - 1
                totalDataGridViewWidth += ScitForm.StormTableGrid.Columns.Item(i).Width
            Next

            ScitForm.StormTableGrid.Size = New Size(totalDataGridViewWidth, totalDataGridViewHeight)
            ScitForm.Label1.Width = totalDataGridViewWidth

            If ConfigurationSettings.AutoSizeWindow And ScitForm.WindowState <> FormWindowState.Minimized Then 'do not autosize if minimized
                ScitForm.Size = New Size(ScitForm.StormTableGrid.Width + 40, ScitForm.StormTableGrid.Height + ScitForm.Label1.Height + ScitForm.StatusStrip1.Height + 75)
            End If

            ScitForm.StormTableGrid.Visible = True


            ' The table image is saved only for a new report time, so repeated passes over the
            ' same report do not rewrite or re-upload it.
            If SCITDataReportTime <> LastSCITDataReportTime Then

                Dim bmp As New Bitmap(ScitForm.StormTableGrid.Width, ScitForm.StormTableGrid.Height)
                ScitForm.StormTableGrid.DrawToBitmap(bmp, New Rectangle(0, 0, ScitForm.StormTableGrid.Width, ScitForm.StormTableGrid.Height))

                Dim fname As String = Nothing

                If ConfigurationSettings.strImageSavePath <> Nothing Then

                    fname = ConfigurationSettings.strImageSavePath
                    ' Adds a trailing separator if it is missing, so the file name is not glued
                    ' onto the folder name.
                    If Right(fname, 1) <> IO.Path.DirectorySeparatorChar Then fname &= IO.Path.DirectorySeparatorChar
                    bmp.Save(fname & "ScitTable.png")

                Else
                    bmp.Save("ScitTable.png")
                End If

                bmp.Dispose()

                If FTPSettings.enableFTP Then
                    FTPForm.UploadFTPFile("ScitTable.png")
                End If

            End If

            ' The writers are closed here on success. The Catch closes them on failure, so the
            ' next run can truncate both files.
            ps.Close()
            eta.Close()

            StatusForm.NumberOfCells.Text = Str(Counter_Cells)
            StatusForm.TVS.Text = Str(Counter_TVS)
            StatusForm.MESO.Text = Str(Counter_MESO)

            StatusForm.Hail.Text = Str(Counter_Hail)
            StatusForm.SevereHail.Text = Str(Counter_Severe_Hail)

            ' Max_Tops still holds the raw file value, so it is scaled by 1000 here to match the
            ' units stored in each cell.
            StatusForm.MaxTops.Text = "(" & Max_Tops_Cell & ") - " + Str(Max_Tops * 1000)
            StatusForm.MAXDBZ.Text = "(" & Max_DBZ_Cell + ") - " + Str(Max_DBZ)
            StatusForm.MaxHail.Text = "(" & Max_Hail_Cell & ") - " + Str(Max_Hail)
            StatusForm.MaxRank.Text = "(" & Max_MESO_Cell & ") - " + Str(Max_MESO)

            ' D6 pads the report time to six digits. Characters 3 and 4 are read as hours and 5
            ' and 6 as minutes, so 1435 becomes "001435" and then "14:35 UTC".
            Dim convertedTimeString As String = SCITDataReportTime.ToString("D6")


            ScitForm.ToolStripStatusLabel1.Text = "REPORT TIME: " & Mid(convertedTimeString, 3, 2) & ":" & Mid(convertedTimeString, 5, 2) & " UTC"
            ScitForm.ToolStripStatusLabel2.Text = "ACTIVE CELLS - " & Counter_Cells.ToString
            ScitForm.Refresh()

            ' IsActivity is 0 before any report, 1 after a report with no passing cells and 2
            ' after one with passing cells. Announcements fire only on a change, so a run of clear
            ' reports speaks once. For example, 0 to 2 says "ATTENTION", staying at 2 is silent,
            ' and 2 to 1 says "ALL CLEAR".
            If AlarmSettings.alarm_activity Then

                If iCellCount = 0 Then
                    If IsActivity = 0 Or IsActivity = 2 Then
                        PlayAlerts("ALL CLEAR! There are no storms present in your vicinity.")
                        If EmailSettings.cell_activity Then
                            SendEmailAlerts("ALL CLEAR! There are no storms presently in your area.")
                        End If
                    End If
                    IsActivity = 1
                Else
                    If IsActivity = 0 Or IsActivity = 1 Then
                        PlayAlerts("ATTENTION! There are storm cells present in your vicinity.")
                        If EmailSettings.cell_activity Then
                            SendEmailAlerts("ATTENTION! There are storm cells presently in your area.")
                        End If
                    End If
                    IsActivity = 2
                End If

            End If

            ' Receives the number of stored cells. By this point the array is sorted by rank.
            ProcessAlerts(index)

        Catch ex As Exception
            ' Closing the writers here keeps the files from staying locked after a failure. The
            ' error is logged, and the stack trace is also shown in a box.
            If ps IsNot Nothing Then ps.Close()
            If eta IsNot Nothing Then eta.Close()
            DisplayExMsg(ex, "ProcessSCIT", "ProcessSCIT", "ProcessSCIT Exception Error", False)
            MsgBox(ex.StackTrace)
        End Try

    End Sub
    ''' <summary>
    ''' Closest point of approach of a straight-line track to the origin used for az/rng, which is
    ''' the radar or the reference point. The angle is measured between the heading (direction +
    ''' 180) and the line from the cell back to the origin. A negative cosine means moving away and
    ''' gives -1; otherwise the result is the perpendicular distance rng × |sin|. For example, az
    ''' 270, rng 20, direction 270: heading 90, angle -360°, CPA 0. With direction 90 the angle is
    ''' -180°, so -1.
    ''' </summary>
    Public Sub CalcCPA(m As Integer)

        Dim angle As Single
        Dim scit_dir As Integer = Storm_Cells(m).direction + 180


        If scit_dir > 360 Then scit_dir = scit_dir - 360

        angle = (scit_dir - Storm_Cells(m).az - 180) * (Math.PI / 180)
        If Math.Cos(angle) < 0.0 Then
            Storm_Cells(m).cpa = -1
        Else
            Storm_Cells(m).cpa = Math.Abs(Storm_Cells(m).rng * Math.Sin(angle))
        End If
        MessageForm.LogMsg("ID " & Storm_Cells(m).id & " CPA: " & Storm_Cells(m).cpa.ToString)
    End Sub

    ''' <summary>
    ''' Parses meso.last into MESO_Cells from slot 0 using fixed columns, and records a trend sample
    ''' for each detection when the report time is new. There is no Try, so a missing file or a
    ''' malformed numeric column throws to the caller. If "MESOCYCLONE" is absent the routine exits
    ''' before clearing, so the previous detections stay in MESO_Cells.
    ''' </summary>
    Public Sub ProcessMESO()
        Dim meso_lines() As String
        Dim begin_of_block As Integer
        Dim icnt As Integer
        Dim meso_cell_count As Integer
        Dim s_input As String = Nothing
        Dim respFile As New FileStream("meso.last", FileMode.Open)
        Dim response(respFile.Length - 1) As Byte


        ' Each byte becomes one character through ChrW, with NUL bytes turned into LF so they
        ' break lines instead of ending the text.
        For index As Integer = 0 To respFile.Length - 1
            response(index) = CByte(respFile.ReadByte())
            If response(index) = 0 Then response(index) = 10
            s_input &= ChrW(response(index))
        Next
        respFile.Close()
        respFile = Nothing


        ' Every LF followed by "P" becomes CRLF, which drops the "P". Lines are later split on
        ' CRLF alone.
        s_input = Replace(s_input, ControlChars.Lf & "P", ControlChars.CrLf, 1, -1, CompareMethod.Text)

        'find start of MesoCell Report
        begin_of_block = s_input.IndexOf("MESOCYCLONE", 0)
        If begin_of_block = -1 Then Exit Sub
        Array.Clear(MESO_Cells, 0, MESO_Cells.Length)
        meso_cell_count = 0

        s_input = Mid(s_input, begin_of_block)
        meso_lines = Strings.Split(s_input, vbCrLf, -1, CompareMethod.Text)
        For icnt = 0 To UBound(meso_lines)
            ' A line is skipped if it contains the algorithm title, "CIRC" or "ID", or if it is
            ' blank. Option Compare Text makes these matches case-insensitive, so a data line
            ' containing those letters is skipped as well.
            If (InStr(meso_lines(icnt), "MESOCYCLONE DETECTION ALGORITHM", CompareMethod.Text) = 0) And _
               (InStr(meso_lines(icnt), "CIRC", CompareMethod.Text) = 0) And _
               (InStr(meso_lines(icnt), "ID", CompareMethod.Text) = 0) And _
                (Len(Trim(meso_lines(icnt))) <> 0) Then

                ' After the first character is dropped, the Mid offsets are 1-based column
                ' positions within the line. For example, characters 18 and 19 hold the storm-cell
                ' ID that ProcessSCIT matches against.
                meso_lines(icnt) = Mid(meso_lines(icnt), 2)
                MESO_Cells(meso_cell_count).meso_id = Left(meso_lines(icnt), 3)
                MESO_Cells(meso_cell_count).az = Mid(meso_lines(icnt), 6, 3)
                MESO_Cells(meso_cell_count).rng = Mid(meso_lines(icnt), 10, 3)
                ' Keeps only the digits of the two-character field, so "12" gives 12. A field with
                ' no digits makes Long.Parse throw, and nothing here catches it.
                MESO_Cells(meso_cell_count).strength_rank = CInt(GetNumberFromStringUsingSB(Mid(meso_lines(icnt), 14, 2)))
                MESO_Cells(meso_cell_count).cell_id = Mid(meso_lines(icnt), 18, 2)
                MESO_Cells(meso_cell_count).LL_RV = Mid(meso_lines(icnt), 21, 3)
                MESO_Cells(meso_cell_count).LL_DV = Mid(meso_lines(icnt), 26, 3)
                MESO_Cells(meso_cell_count).ll_base = Mid(meso_lines(icnt), 31, 4)
                MESO_Cells(meso_cell_count).depth_hgt = Mid(meso_lines(icnt), 37, 4)
                MESO_Cells(meso_cell_count).DEPTH_PERCENT = Mid(meso_lines(icnt), 42, 3)
                MESO_Cells(meso_cell_count).max_rv_hgt = Mid(meso_lines(icnt), 50, 3)
                MESO_Cells(meso_cell_count).MAX_RV_SPD = Mid(meso_lines(icnt), 57, 3)
                ' The flag is True unless column 62 reads "N".
                MESO_Cells(meso_cell_count).tvs = (Mid(meso_lines(icnt), 62, 1) <> "N")
                ' When the motion columns are blank, direction and speed keep the zeros left by
                ' Array.Clear.
                If Mid(meso_lines(icnt), 65, 7) <> "       " Then
                    MESO_Cells(meso_cell_count).direction = Mid(meso_lines(icnt), 65, 3)
                    MESO_Cells(meso_cell_count).speed = Mid(meso_lines(icnt), 69, 3)
                End If
                MESO_Cells(meso_cell_count).msi = Mid(meso_lines(icnt), 74, 4)

                ' A trend sample is recorded when this report's time differs from the last one
                ' processed, or when none has been processed yet. MESODataReportTime is updated
                ' inside this loop as soon as a TIME: line passes, so lines after it compare
                ' against the new time.
                If LastMESODataReportTime <> MESODataReportTime Or LastMESODataReportTime = 0 Then
                    ProcessMesotrends(meso_cell_count)
                End If

                meso_cell_count += 1
            End If

            begin_of_block = InStr(meso_lines(icnt), "TIME:", CompareMethod.Text)
            If begin_of_block > 0 Then
                ' The two-digit groups at offsets +6 and +9 from "TIME:" combine as hours × 100 +
                ' minutes. For example, "TIME: 14:35" gives 1435.
                MESODataReportTime = CInt(Mid(meso_lines(icnt), begin_of_block + 6, 2)) * 100 + CInt(Mid(meso_lines(icnt), begin_of_block + 9, 2))
            End If
        Next
        ' Stored only after every line has been read, so a repeat call on the same report adds no
        ' trend samples.
        LastMESODataReportTime = MESODataReportTime
    End Sub
    ''' <summary>
    ''' Keeps only the digit characters and parses them, so "A12" gives 12. An input with no digits
    ''' leaves an empty string, and Long.Parse throws FormatException.
    ''' </summary>
    Private Function GetNumberFromStringUsingSB(inStr As String) As Long


        Dim sb As StringBuilder = New StringBuilder(inStr.Length)

        For Each c As Char In inStr
            If Char.IsDigit(c) Then sb.Append(c)
        Next

        Return Long.Parse(sb.ToString())

    End Function
    ''' <summary>
    ''' Appends a snapshot of one detection at MesoTrendIndex and advances the index. cell_time is
    ''' the seconds since local midnight from Timer, rounded by CLng. ProcessSCIT later drops
    ''' entries whose cell has gone.
    ''' </summary>
    Public Sub ProcessMesotrends(meso_cell_index As Int32)

        MESO_TRENDS(MesoTrendIndex).cell_id = MESO_Cells(meso_cell_index).cell_id
        MESO_TRENDS(MesoTrendIndex).meso_id = MESO_Cells(meso_cell_index).meso_id
        MESO_TRENDS(MesoTrendIndex).active = True
        MESO_TRENDS(MesoTrendIndex).MAX_RV_SPD = MESO_Cells(meso_cell_index).MAX_RV_SPD
        MESO_TRENDS(MesoTrendIndex).max_rv_hgt = MESO_Cells(meso_cell_index).max_rv_hgt
        MESO_TRENDS(MesoTrendIndex).ll_base = MESO_Cells(meso_cell_index).ll_base
        MESO_TRENDS(MesoTrendIndex).LL_DV = MESO_Cells(meso_cell_index).LL_DV
        MESO_TRENDS(MesoTrendIndex).LL_RV = MESO_Cells(meso_cell_index).LL_RV
        MESO_TRENDS(MesoTrendIndex).depth_hgt = MESO_Cells(meso_cell_index).depth_hgt
        MESO_TRENDS(MesoTrendIndex).msi = MESO_Cells(meso_cell_index).msi
        MESO_TRENDS(MesoTrendIndex).tvs = MESO_Cells(meso_cell_index).tvs
        MESO_TRENDS(MesoTrendIndex).cell_time = CLng(DateAndTime.Timer)

        MesoTrendIndex += 1


    End Sub

    ''' <summary>
    ''' Writes one meso icon with a popup to the place file and, when leaders are on, a motion line.
    ''' The position comes from the radar-relative az and rng even when a reference point is in use.
    ''' </summary>
    Public Sub MakeMesos(Index As Integer, placeFile As StreamWriter)
        Dim msg_text As String
        Dim Location As Integer
        Dim hdg As Integer
        msg_text = "Meso ID: " & MESO_Cells(Index).meso_id & "\n"
        msg_text = msg_text & "Cell ID: " & MESO_Cells(Index).cell_id & "\n"
        msg_text = msg_text & "     SR: " & MESO_Cells(Index).strength_rank & "\n"
        msg_text = msg_text & "   LLRV: " & MESO_Cells(Index).LL_RV & " kts\n"
        msg_text = msg_text & "   LLDV: " & MESO_Cells(Index).LL_DV & " kts\n"
        msg_text = msg_text & "   Base: " & MESO_Cells(Index).ll_base & " kft\n"
        msg_text = msg_text & "  Depth: " & MESO_Cells(Index).depth_hgt & " kft\n"
        msg_text = msg_text & " STMRel: " & MESO_Cells(Index).DEPTH_PERCENT & " %\n"
        msg_text = msg_text & "  MaxRV: " & MESO_Cells(Index).MAX_RV_SPD & " kts\n"
        msg_text = msg_text & "Max Hgt: " & MESO_Cells(Index).max_rv_hgt & " kft\n"
        If MESO_Cells(Index).tvs Then
            msg_text = msg_text & "    TVS: Yes\n"
        Else
            msg_text = msg_text & "    TVS: No\n"
        End If
        msg_text = msg_text & "    MSI: " & MESO_Cells(Index).msi
        ConvertRB2LL(RDR_LATITUDE, RDR_LONGITUDE, MESO_Cells(Index).rng, MESO_Cells(Index).az)

        ' A base containing "<" moves the icon to numbers 7 to 10 instead of 2 to 5.
        If InStr(MESO_Cells(Index).ll_base, "<", CompareMethod.Text) > 0 Then
            Location = 5
        Else
            Location = 0
        End If

        With MESO_Cells(Index)
            ' Strength rank is compared with the meso thresholds in CellAttributeTable(5): above
            ' high adds 5, above middle adds 4, above low adds 3, otherwise 2. For example, with
            ' thresholds 3, 6 and 9, a rank of 7 gives Location + 4, which is icon 4 or icon 9.
            Select Case .strength_rank

                Case Is > CellAttributeTable(5).high_value
                    placeFile.WriteLine("Icon: " & Str(t_latitude) & ", " _
                                & Str(t_longitude) & ",0,4," & Str(Location + 5) & "," & msg_text)
                Case Is > CellAttributeTable(5).middle_value
                    placeFile.WriteLine("Icon: " & Str(t_latitude) & ", " _
                                & Str(t_longitude) & ",0,4," & Str(Location + 4) & "," & msg_text)
                Case Is > CellAttributeTable(5).low_value
                    placeFile.WriteLine("Icon: " & Str(t_latitude) & ", " _
                                & Str(t_longitude) & ",0,4," & Str(Location + 3) & "," & msg_text)
                Case Else
                    placeFile.WriteLine("Icon: " & Str(t_latitude) & ", " _
                            & Str(t_longitude) & ",0,4," & Str(Location + 2) & "," & msg_text)
            End Select
        End With


        ' The leader color uses inclusive limits: up to middle is yellow, up to high is red, and
        ' above is magenta. The line runs a distance equal to speed along direction + 180. It
        ' starts from the meso point, which is written before ConvertRB2LL overwrites t_latitude
        ' and t_longitude. The color is reset to white afterwards so later lines are not tinted.
        If ConfigurationSettings.ShowLeader Then
            With MESO_Cells(Index)
                Select Case .strength_rank
                    Case Is <= CellAttributeTable(5).middle_value
                        placeFile.WriteLine("Color: 255 255 0")
                    Case Is <= CellAttributeTable(5).high_value
                        placeFile.WriteLine("Color: 255 0 0")
                    Case Else
                        placeFile.WriteLine("Color: 255 0 255")
                End Select
            End With

            placeFile.WriteLine("Line: 1,0")
            placeFile.WriteLine(Str(t_latitude) & ", " & Str(t_longitude))
            hdg = MESO_Cells(Index).direction + 180
            If hdg > 360 Then hdg = hdg - 360
            ConvertRB2LL(t_latitude, t_longitude, MESO_Cells(Index).speed, hdg)
            placeFile.WriteLine(Str(t_latitude) & ", " & Str(t_longitude))
            placeFile.WriteLine("End:")
            placeFile.WriteLine("Color: 255 255 255")
        End If

    End Sub
    ''' <summary>
    ''' Parses tvs.last into TVS_Cells from slot 1 upward; slot 0 stays empty. The array is cleared
    ''' (50 slots) before the section check, so a report without a TVS section leaves no icons.
    ''' There is no Try, so a missing file throws to the caller.
    ''' </summary>
    Public Sub ProcessTVS()
        Dim tvs_lines() As String
        Dim begin_of_block As Integer
        Dim icnt As Integer
        Dim tvs_cell_count As Integer
        Dim s_input As String = Nothing
        Dim respFile As New FileStream("tvs.last", FileMode.Open)
        Dim response(respFile.Length - 1) As Byte

        For index As Integer = 0 To respFile.Length - 1
            response(index) = CByte(respFile.ReadByte())
            If response(index) = 0 Then response(index) = 10
            s_input &= ChrW(response(index))
        Next
        respFile.Close()
        respFile = Nothing

        s_input = Replace(s_input, ControlChars.Lf & "P", ControlChars.CrLf, 1, -1, CompareMethod.Text)

        begin_of_block = InStr(s_input, "Tornado Vortex Signature", CompareMethod.Text)

        Array.Clear(TVS_Cells, 0, 50)
        If begin_of_block = 0 Then Exit Sub

        tvs_cell_count = 0

        s_input = Mid(s_input, begin_of_block)
        tvs_lines = Strings.Split(s_input, vbCrLf, -1, CompareMethod.Text)
        For icnt = 0 To UBound(tvs_lines)
            ' Detection lines carry " TVS" or "ETVS" in columns 2 to 5. feat_type keeps the
            ' leading space, which MakeTVS strips with LTrim.
            If (Mid(tvs_lines(icnt), 2, 4) = " TVS") Or (Mid(tvs_lines(icnt), 2, 4) = "ETVS") Then
                tvs_cell_count += 1
                TVS_Cells(tvs_cell_count).feat_type = Mid(tvs_lines(icnt), 2, 4)
                TVS_Cells(tvs_cell_count).cell_id = Mid(tvs_lines(icnt), 10, 2)
                TVS_Cells(tvs_cell_count).az = Mid(tvs_lines(icnt), 15, 3)
                TVS_Cells(tvs_cell_count).rng = Mid(tvs_lines(icnt), 19, 3)
                TVS_Cells(tvs_cell_count).AVG_DV = Mid(tvs_lines(icnt), 25, 3)
                TVS_Cells(tvs_cell_count).LL_DV = Mid(tvs_lines(icnt), 31, 3)
                TVS_Cells(tvs_cell_count).MAX_DV_SPD = Mid(tvs_lines(icnt), 37, 3)
                TVS_Cells(tvs_cell_count).MAX_DV_HGT = Mid(tvs_lines(icnt), 41, 4)
                TVS_Cells(tvs_cell_count).depth_hgt = Mid(tvs_lines(icnt), 48, 5)
                TVS_Cells(tvs_cell_count).base = Mid(tvs_lines(icnt), 55, 5)
                TVS_Cells(tvs_cell_count).Top = Mid(tvs_lines(icnt), 61, 5)
                TVS_Cells(tvs_cell_count).MAXSHR = Mid(tvs_lines(icnt), 69, 3)
                TVS_Cells(tvs_cell_count).MAXSHR_HGT = Mid(tvs_lines(icnt), 73, 4)

            End If
        Next


    End Sub

    ''' <summary>
    ''' Writes one TVS or ETVS icon with a popup at the detection's radar-relative position.
    ''' </summary>
    Public Sub MakeTVS(Index As Integer, placeFile As StreamWriter)
        Dim msg_text As String
        msg_text = "       Type: " & TVS_Cells(Index).feat_type & "\n"
        msg_text = msg_text & "    Cell ID: " & TVS_Cells(Index).cell_id & "\n"
        msg_text = msg_text & "      AVGDV: " & Str(TVS_Cells(Index).AVG_DV) & "\n"
        msg_text = msg_text & "       LLDV: " & Str(TVS_Cells(Index).LL_DV) & " kts\n"
        msg_text = msg_text & "      MAXDV: " & Str(TVS_Cells(Index).MAX_DV_SPD) & " kts\n"
        msg_text = msg_text & "  MAXDV Hgt: " & Str(TVS_Cells(Index).MAX_DV_HGT) & " kFt\n"
        msg_text = msg_text & "      Depth: " & TVS_Cells(Index).depth_hgt & " kFt\n"
        msg_text = msg_text & "       Base: " & TVS_Cells(Index).base & " kFt\n"
        msg_text = msg_text & "        Top: " & TVS_Cells(Index).Top & " kFt\n"
        msg_text = msg_text & "     MAXSHR: " & Str(TVS_Cells(Index).MAXSHR) & " kts\n"
        msg_text = msg_text & "MAX SHR Hgt: " & Str(TVS_Cells(Index).MAXSHR_HGT) & " kFt\n"
        ConvertRB2LL(RDR_LATITUDE, RDR_LONGITUDE, TVS_Cells(Index).rng, TVS_Cells(Index).az)

        ' A TVS uses icon set 5 with number Int(LL_DV / 10 + 1), so 45 gives 5 and 9 gives 1.
        ' Anything else uses the single icon 1 of set 6.
        If LTrim(TVS_Cells(Index).feat_type) = "TVS" Then
            placeFile.WriteLine("Icon: " & Str(t_latitude) & ", " _
                    & Str(t_longitude) & ",0,5," & Int(TVS_Cells(Index).LL_DV / 10.0 + 1.0).ToString() & "," & msg_text)
        Else
            placeFile.WriteLine("Icon: " & Str(t_latitude) & ", " _
                    & Str(t_longitude) & ",0,6,1," & msg_text)
        End If

    End Sub


    ''' <summary>
    ''' Appends a dBZ, VIL and top snapshot for one cell, time-stamped in seconds since local
    ''' midnight. ProcessSCIT calls it only for a new report time and later prunes entries for cells
    ''' that have gone.
    ''' </summary>
    Public Sub ProcessCellTrend(sc_index As Int32)

        CellTrendData(CellTrendIndex).cell_id = Storm_Cells(sc_index).id
        CellTrendData(CellTrendIndex).dbz = Storm_Cells(sc_index).dbz
        CellTrendData(CellTrendIndex).vil = Storm_Cells(sc_index).vil
        CellTrendData(CellTrendIndex).top = Storm_Cells(sc_index).echo_tops
        CellTrendData(CellTrendIndex).cell_time = CLng(DateAndTime.Timer)
        CellTrendIndex += 1

    End Sub

    ''' <summary>
    ''' Draws a storm's expected-motion swath as polygons centred on Cell_latitude and
    ''' Cell_longitude. First comes a near wedge out to an arc at 0.25 × speed, then three bands
    ''' reaching 0.5, 0.75 and 1.0 × speed, each darker than the last, and finally an outline around
    ''' the whole swath.
    ''' </summary>
    Public Sub MakeStormBox(placeFile As StreamWriter, Index As Integer)

        Dim max_speed_in_units_of_NM_per_10min As Single

        Dim storm_heading As Integer
        Dim left_of_line As Integer
        Dim right_of_line As Integer
        Dim t_lat(4) As Double
        Dim t_lon(4) As Double
        Dim half_poly_width As Byte

        Dim poly_size As Single
        Dim radarResolution As Long
        Dim arc_end As Integer
        Dim bearing As Integer
        Dim arc_start As Integer
        Dim R As Byte
        Dim G As Byte
        Dim B As Byte

        ' For example, a speed of 20 gives an arc radius of 5.0 for the first wedge.
        max_speed_in_units_of_NM_per_10min = Storm_Cells(Index).speed * 0.25

        ' Default colors follow the dBZ thresholds in CellAttributeTable(10): up to low is green,
        ' up to middle yellow, up to high red, and above high magenta. Otherwise the configured
        ' wedge color is used.
        If ConfigurationSettings.DefaultColors Then
            Select Case Storm_Cells(Index).dbz
                Case Is <= CellAttributeTable(10).low_value
                    R = 0
                    G = 255
                    B = 0
                Case Is <= CellAttributeTable(10).middle_value
                    R = 255
                    G = 255
                    B = 0
                Case Is <= CellAttributeTable(10).high_value
                    R = 255
                    G = 0
                    B = 0
                Case Is > CellAttributeTable(10).high_value
                    R = 255
                    G = 0
                    B = 255
            End Select
        Else
            B = ConfigurationSettings.WedgeColor.B
            G = ConfigurationSettings.WedgeColor.G
            R = ConfigurationSettings.WedgeColor.R
        End If

        storm_heading = Storm_Cells(Index).direction + 180
        If storm_heading > 360 Then storm_heading = storm_heading - 360
        left_of_line = storm_heading - 90
        If left_of_line < 360 Then
            left_of_line = left_of_line + 360
        End If
        ' Side offset is speed × 0.025, clamped to 1..5. For example, speed 20 gives 0.5, which is
        ' raised to 1.0, and speed 300 is capped at 5.0.
        poly_size = max_speed_in_units_of_NM_per_10min / 10
        If poly_size < 1.0 Then poly_size = 1.0
        If poly_size > 5.0 Then poly_size = 5.0
        ConvertRB2LL(Cell_latitude, Cell_longitude, poly_size, left_of_line)
        t_lat(1) = Cell_latitude
        t_lon(1) = Cell_longitude
        right_of_line = storm_heading + 90
        If right_of_line > 360 Then
            right_of_line = right_of_line - 360
        End If

        ConvertRB2LL(Cell_latitude, Cell_longitude, poly_size, right_of_line)
        t_lat(2) = t_latitude
        t_lon(2) = t_longitude
        ' Half the arc width, rounded into a Byte. Visual Basic rounds halves to even, so a width
        ' of 45 gives 22.
        half_poly_width = ConfigurationSettings.ArcWidth / 2.0
        ' Arc ends may wrap past north. For example, heading 10 with half-width 20 gives a start
        ' of -10, stored as 350, and an end of 30. The loop below raises the end to 390 and
        ' reduces each bearing of 360 or more by 360.
        bearing = storm_heading - half_poly_width
        If bearing < 0 Then
            bearing = bearing + 360
        End If
        arc_start = bearing
        ConvertRB2LL(Cell_latitude, Cell_longitude, max_speed_in_units_of_NM_per_10min, bearing)
        t_lat(3) = t_latitude
        t_lon(3) = t_longitude
        bearing = storm_heading + half_poly_width
        If bearing >= 360 Then
            bearing = bearing - 360
        End If
        arc_end = bearing
        ConvertRB2LL(Cell_latitude, Cell_longitude, max_speed_in_units_of_NM_per_10min, bearing)
        t_lat(4) = t_latitude
        t_lon(4) = t_longitude

        placeFile.WriteLine("Polygon:")
        placeFile.WriteLine(Str(t_lat(1)) & ", " & Str(t_lon(1)) & "," & Str(R) & "," & Str(G) & "," & Str(B) _
                      & "," & Str(ConfigurationSettings.TransParent))
        placeFile.WriteLine(Str(t_lat(3)) & ", " & Str(t_lon(3)) & "," & Str(R) & "," & Str(G) & "," & Str(B) _
                                  & "," & Str(ConfigurationSettings.TransParent))
        If (arc_end < arc_start) Then arc_end = arc_end + 360
        For LoopVar As Integer = arc_start To arc_end
            bearing = LoopVar
            If bearing >= 360 Then bearing = bearing - 360
            ConvertRB2LL(Cell_latitude, Cell_longitude, max_speed_in_units_of_NM_per_10min, bearing)
            placeFile.WriteLine(Str(t_latitude) & ", " & Str(t_longitude) & "," & Str(R) & "," & Str(G) & "," & Str(B) _
                                  & "," & Str(ConfigurationSettings.TransParent))
        Next
        placeFile.WriteLine(Str(t_lat(4)) & ", " & Str(t_lon(4)) & "," & Str(R) & "," & Str(G) & "," & Str(B) _
                      & "," & Str(ConfigurationSettings.TransParent))
        placeFile.WriteLine("End:")
        ' Each band takes the previous outer arc's end points as its inner corners. It traces
        ' outward along the new arc, then back along the previous radius (radarResolution - 1),
        ' forming a ring segment.
        For radarResolution = 2 To 4
            ' A channel is reduced only while it is larger than Shading, so it never falls below
            ' zero. Byte arithmetic would throw on underflow.
            If R > ConfigurationSettings.Shading Then R -= ConfigurationSettings.Shading
            If G > ConfigurationSettings.Shading Then G -= ConfigurationSettings.Shading
            If B > ConfigurationSettings.Shading Then B -= ConfigurationSettings.Shading
            max_speed_in_units_of_NM_per_10min = Storm_Cells(Index).speed * (0.25 * radarResolution)
            t_lat(1) = t_lat(3)
            t_lon(1) = t_lon(3)

            t_lat(2) = t_lat(4)
            t_lon(2) = t_lon(4)

            half_poly_width = ConfigurationSettings.ArcWidth / 2.0
            bearing = storm_heading - half_poly_width
            If bearing < 0 Then
                bearing = bearing + 360
            End If
            arc_start = bearing
            ConvertRB2LL(Cell_latitude, Cell_longitude, max_speed_in_units_of_NM_per_10min, bearing)
            t_lat(3) = t_latitude
            t_lon(3) = t_longitude
            bearing = storm_heading + half_poly_width
            If bearing > 360 Then
                bearing = bearing - 360
            End If
            arc_end = bearing
            ConvertRB2LL(Cell_latitude, Cell_longitude, max_speed_in_units_of_NM_per_10min, bearing)
            t_lat(4) = t_latitude
            t_lon(4) = t_longitude
            placeFile.WriteLine("Polygon:")
            placeFile.WriteLine(Str(t_lat(1)) & ", " & Str(t_lon(1)) & "," & Str(R) & "," & Str(G) & "," & Str(B) _
                          & "," & Str(ConfigurationSettings.TransParent))
            placeFile.WriteLine(Str(t_lat(3)) & ", " & Str(t_lon(3)) & "," & Str(R) & "," & Str(G) & "," & Str(B) _
                                          & "," & Str(ConfigurationSettings.TransParent))
            If (arc_end < arc_start) Then arc_end = arc_end + 360
            For LoopVar As Integer = arc_start To arc_end
                bearing = LoopVar
                If bearing >= 360 Then bearing = bearing - 360
                ConvertRB2LL(Cell_latitude, Cell_longitude, max_speed_in_units_of_NM_per_10min, bearing)

                placeFile.WriteLine(Str(t_latitude) & ", " & Str(t_longitude) & "," & Str(R) & "," & Str(G) _
                                            & "," & Str(B) & "," & Str(ConfigurationSettings.TransParent))
            Next
            placeFile.WriteLine(Str(t_lat(4)) & ", " & Str(t_lon(4)) & "," & Str(R) & "," & Str(G) & "," & Str(B) _
                          & "," & Str(ConfigurationSettings.TransParent))
            placeFile.WriteLine(Str(t_lat(2)) & ", " & Str(t_lon(2)) & "," & Str(R) & "," & Str(G) & "," & Str(B) _
                          & "," & Str(ConfigurationSettings.TransParent))
            If (arc_end < arc_start) Then
                arc_end = arc_end + 360
            End If
            For LoopVar As Integer = arc_end To arc_start Step -1
                bearing = LoopVar
                If bearing >= 360 Then
                    bearing = bearing - 360
                End If
                ConvertRB2LL(Cell_latitude, Cell_longitude, Storm_Cells(Index).speed * (0.25 * (radarResolution - 1)), bearing)
                placeFile.WriteLine(Str(t_latitude) & ", " & Str(t_longitude) & "," & Str(R) & "," & Str(G) & "," & Str(B) _
                      & "," & Str(ConfigurationSettings.TransParent))
            Next
            placeFile.WriteLine("End:")
        Next
        ' The outline runs from the cell to the arc start, along an arc just beyond the outermost
        ' radius (+0.001), and back to the cell.
        placeFile.WriteLine("Line: " & Str(ConfigurationSettings.LineWidth) & ",0")
        placeFile.WriteLine(Str(Cell_latitude) & ", " & Str(Cell_longitude))
        placeFile.WriteLine(Str(t_lat(3)) & ", " & Str(t_lon(3)))

        For LoopVar As Integer = arc_start To arc_end
            bearing = LoopVar
            If bearing > 360 Then bearing = bearing - 360
            ConvertRB2LL(Cell_latitude, Cell_longitude, max_speed_in_units_of_NM_per_10min + 0.001F, bearing)
            placeFile.WriteLine(Str(t_latitude) & ", " & Str(t_longitude))
        Next
        placeFile.WriteLine(Str(t_lat(4)) & ", " & Str(t_lon(4)))
        placeFile.WriteLine(Str(t_lat(2)) & ", " & Str(t_lon(2)))
        placeFile.WriteLine(Str(Cell_latitude) & ", " & Str(Cell_longitude))
        placeFile.WriteLine("End:")
    End Sub

    ''' <summary>
    ''' Receives the travel heading, not the reported direction. It draws a leader line of length
    ''' spd from the cell and builds the quadrilateral PolyPoints(1..4) that CheckPoly tests cities
    ''' against. Points 1 and 4 sit to each side at spd / 10, clamped to 1..5. Points 2 and 3 sit at
    ''' distance spd, half the arc width either side of the heading.
    ''' </summary>
    Public Sub MakeStormLeader(placeFile As StreamWriter, etafile As StreamWriter, direction As Single, spd As Single)
        Dim spd_delay As Single
        Dim city_list As String

        placeFile.WriteLine("Line: 1,0")
        placeFile.WriteLine(Str(Cell_latitude) & ", " & Str(Cell_longitude))
        ConvertRB2LL(Cell_latitude, Cell_longitude, spd, direction)
        placeFile.WriteLine(Str(t_latitude) & ", " & Str(t_longitude))
        placeFile.WriteLine("End:")

        Dim direction1 As Integer
        Dim ETA_Base_Spd As Single
        direction1 = CInt(direction) - 90
        If direction1 < 360 Then direction1 = direction1 + 360
        ETA_Base_Spd = spd / 10
        If ETA_Base_Spd < 1.0 Then ETA_Base_Spd = 1.0
        If ETA_Base_Spd > 5.0 Then ETA_Base_Spd = 5.0
        ConvertRB2LL(Cell_latitude, Cell_longitude, ETA_Base_Spd, direction1)
        PolyPoints(1).latitude = t_latitude
        PolyPoints(1).longitude = t_longitude
        direction1 = CInt(direction) + 90
        If direction1 > 360 Then direction1 = direction1 - 360
        ConvertRB2LL(Cell_latitude, Cell_longitude, ETA_Base_Spd, direction1)
        PolyPoints(4).latitude = t_latitude
        PolyPoints(4).longitude = t_longitude

        Dim half_arc_width As Single
        half_arc_width = ConfigurationSettings.ArcWidth / 2.0
        direction1 = direction - half_arc_width
        If direction1 < 360 Then direction1 = direction1 + 360
        ConvertRB2LL(Cell_latitude, Cell_longitude, spd, direction1)
        PolyPoints(2).latitude = t_latitude
        PolyPoints(2).longitude = t_longitude
        direction1 = direction + half_arc_width
        If direction1 > 360 Then direction1 = direction1 - 360
        ConvertRB2LL(Cell_latitude, Cell_longitude, spd, direction1)
        PolyPoints(3).latitude = t_latitude
        PolyPoints(3).longitude = t_longitude

        ' CheckPoly takes an Int32, so a fractional spd is rounded here. Its result is the popup
        ' text attached to each leader dot.
        city_list = CheckPoly(etafile, spd)
        If ConfigurationSettings.ShowLeaderDots = True Then
            ' The dots mark a quarter, half, three quarters and the whole of the leader length.
            spd_delay = spd / 4
            ConvertRB2LL(Cell_latitude, Cell_longitude, spd_delay, direction)
            placeFile.WriteLine("Icon: " & Str(t_latitude) & ", " & Str(t_longitude) & ",0,1,1,""" & city_list & """")
            ConvertRB2LL(Cell_latitude, Cell_longitude, spd_delay * 2, direction)
            placeFile.WriteLine("Icon: " & Str(t_latitude) & ", " & Str(t_longitude) & ",0,1,1,""" & city_list & """")
            ConvertRB2LL(Cell_latitude, Cell_longitude, spd_delay * 3, direction)
            placeFile.WriteLine("Icon: " & Str(t_latitude) & ", " & Str(t_longitude) & ",0,1,1,""" & city_list & """")
            ConvertRB2LL(Cell_latitude, Cell_longitude, spd, direction)
            placeFile.WriteLine("Icon: " & Str(t_latitude) & ", " & Str(t_longitude) & ",0,1,1,""" & city_list & """")
        End If

    End Sub

    ''' <summary>
    ''' Writes a closed ring of 360 points, one degree apart, at the maximum tracking range around
    ''' the reference point or the radar. Unlike ProcessSCIT, it does not check the reference point
    ''' for zero coordinates.
    ''' </summary>
    Public Sub MakeRangeCircle(placeFile As StreamWriter)
        Dim direction As Integer
        placeFile.WriteLine("Line: 1,0")

        For direction = 0 To 359
            If ConfigurationSettings.UseAltRefPoint Then
                ConvertRB2LL(Ref_Point_Latitude, Ref_Point_Longitude, FilterSettings.max_track_range, direction)
            Else
                ConvertRB2LL(RDR_LATITUDE, RDR_LONGITUDE, FilterSettings.max_track_range, direction)
            End If
            placeFile.WriteLine(Str(t_latitude) & ", " & Str(t_longitude))
        Next

        placeFile.WriteLine("End:")
    End Sub

    ''' <summary>
    ''' For each city in cities.gis (name, lat, lon) it decides whether the city lies inside
    ''' PolyPoints by counting crossings along a ray to the north. An edge counts if it spans the
    ''' city's longitude and lies at or north of the city at that longitude. An odd count means
    ''' inside. Inside cities get an ETA, which is added to ETAList and eta.txt. The return value is
    ''' a popup string of clock times and names.
    ''' </summary>
    Public Function CheckPoly(etafile As StreamWriter, spd As Int32) As String


        Dim index As Integer
        Dim N As Integer
        Dim cntr As Integer
        Dim cty_long As Single
        Dim lon1 As Single
        Dim lon2 As Single
        Dim cty_lat As Single
        Dim lat1 As Single
        Dim lat2 As Single
        Dim ismaxlat As Single
        Dim elem() As String
        Dim minlat As Single
        Dim minlon As Single
        Dim maxlat As Single
        Dim maxlon As Single
        Dim eta_mins As Single
        Dim etaStr As String
        Dim element As String
        Dim city_list As String = Nothing
        minlat = 0.0
        maxlat = 90.0
        minlon = -179.0
        maxlon = 179.0
        ' Cleared on each call, so the list holds only this cell's cities, and it is also the
        ' source of the popup text built at the end.
        ScitForm.ETAList.Items.Clear()
        For index = 1 To 4
            If PolyPoints(index).latitude > minlat Then
                minlat = PolyPoints(index).latitude
            End If
            If PolyPoints(index).latitude < maxlat Then
                maxlat = PolyPoints(index).latitude
            End If
            If PolyPoints(index).longitude < maxlon Then
                maxlon = PolyPoints(index).longitude
            End If
            If PolyPoints(index).longitude > minlon Then
                minlon = PolyPoints(index).longitude
            End If
        Next index

        ' cities.gis is written by PopulateNexradCities. A line with fewer than three comma fields
        ' throws on elem(2).
        Dim fcity As StreamReader = New StreamReader("cities.gis")

        While True
            Dim eta_city As String
            eta_city = fcity.ReadLine
            ' Nothing compares equal to an empty string, so a blank line ends the read just as end
            ' of file does.
            If eta_city = Nothing Then Exit While
            elem = Split(eta_city, ",")
            cty_lat = elem(1)
            cty_long = elem(2)
            cntr = 0
            For index = 1 To 4
                lat1 = PolyPoints(index).latitude
                lon1 = PolyPoints(index).longitude
                If index < 4 Then

                    lat2 = PolyPoints(index + 1).latitude
                    lon2 = PolyPoints(index + 1).longitude

                Else
                    lat2 = PolyPoints(1).latitude
                    lon2 = PolyPoints(1).longitude

                End If

                ' The half-open longitude test (<= on one end, < on the other) keeps a vertex
                ' shared by two edges from being counted twice.
                If ((lon1 <= cty_long) And (cty_long < lon2)) Or ((lon2 <= cty_long) And (cty_long < lon1)) Then
                    If (((lat1 >= cty_lat) And (lat2 >= cty_lat))) Then
                        cntr = cntr + 1
                    Else
                        If Not ((lat1 < cty_lat) And (lat2 < cty_lat)) Then
                            ' Latitude of the edge at the city's longitude, by linear
                            ' interpolation.
                            ismaxlat = lat1 + ((cty_long - lon1) * (lat2 - lat1) / (lon2 - lon1))
                            If (ismaxlat >= cty_lat) Then
                                cntr = cntr + 1
                            End If
                        End If
                    End If
                End If
            Next
            ' An even crossing count means the city is outside the path.
            If Int(cntr / 2) = cntr / 2 Then
                CheckPoly = Nothing

            Else

                eta_mins = CalculateETA(Cell_latitude, Cell_longitude, cty_lat, cty_long, spd)

                If eta_mins >= 0 Then

                    etaStr = ConvertTime(eta_mins)
                    ' "{00:n1}" is format item 0 with one decimal place, so 37.46 is shown as
                    ' "37.5".
                    ScitForm.ETAList.Items.Add(String.Format("{00:n1}", eta_mins) & vbTab & etaStr & vbTab & elem(0))
                    etafile.WriteLine(cell_id & vbTab & String.Format("{00:n1}", eta_mins) & vbTab & etaStr & "    " & vbTab & elem(0))
                End If
            End If
        End While
        fcity.Close()
        fcity.Dispose()

        ' Builds the popup from the clock-time and name fields of each list item. It stops before
        ' the text would pass 380 characters, then removes the final two-character "\n".
        If (ScitForm.ETAList.Items.Count > 0) Then
            For N = 0 To ScitForm.ETAList.Items.Count - 1

                element = ScitForm.ETAList.Items(N).ToString
                elem = Split(element, vbTab)
                If (Len(city_list & elem(1) & "  " & elem(2) & "\n") > 380) Then
                    Exit For
                Else
                    city_list = city_list & elem(1) & "  " & elem(2) & "\n"
                End If
            Next N
            If (Len(Trim(city_list)) > 2) Then
                city_list = Left(city_list, Len(city_list) - 2)
            End If
            CheckPoly = city_list
        Else
            CheckPoly = Nothing
        End If
    End Function

    ''' <summary>
    ''' ETA in minutes is distance / speed × 60. For example, 30 at a speed of 20 gives 90.
    ''' </summary>
    Private Function CalculateETA(dLat1 As Double, dLong1 As Double, dLat2 As Double, dLong2 As Double, spd As Int32) As Single
        Dim distance As Single
        distance = ConvLL2Distance(dLat1, dLong1, dLat2, dLong2, "N")

        Dim eta_mins As Single = (distance / spd) * 60

        Return CSng(eta_mins)


    End Function


    ''' <summary>
    ''' Fills ETAForm with the clock times and city names that eta.txt holds for CellBeingTracked,
    ''' then sizes the list and form to fit the number of entries. Each line is ID, minutes, clock
    ''' time with trailing padding, and city, separated by tabs.
    ''' </summary>
    Public Sub ProcessETAFile()

        Dim elements() As String
        Dim etaFile As String
        ETAForm.ETAList.Items.Clear()

        Dim fcity As StreamReader = New StreamReader("eta.txt")
        While True
            etaFile = fcity.ReadLine
            ' A blank line ends the read, because Nothing equals an empty string.
            If etaFile = Nothing Then Exit While

            elements = Split(etaFile, vbTab)
            If elements(0) = CellBeingTracked Then


                ETAForm.ETAList.Items.Add(elements(2) & Space(5) & elements(3))


            End If

        End While
        fcity.Close()
        fcity.Dispose()
        If (ETAForm.ETAList.Items.Count > 0) Then

            ETAForm.Label1.Text = "Time               City / Town"
            ETAForm.Text = "SCIT PRO - ETA FOR CELL " & CellBeingTracked

            ETAForm.ETAList.ClientSize = New Size(ETAForm.ETAList.ClientSize.Width, (ETAForm.ETAList.GetItemRectangle(0).Height) * ETAForm.ETAList.Items.Count)
            ETAForm.ClientSize = New Size(ETAForm.ETAList.ClientSize.Width + 20, (ETAForm.ETAList.GetItemRectangle(0).Height) * ETAForm.ETAList.Items.Count + 40)

        End If
    End Sub

    ''' <summary>
    ''' Adds an offset in minutes to the report time's last four digits (read as HHMM), shifts by
    ''' the local UTC offset in whole hours, and formats the result as 12-hour time. For example,
    ''' report 1435 plus 50 gives minute 85, which carries to 15:25; with an offset of -5 that
    ''' becomes "03:25 PM". The Single ETA passed in is rounded to a whole minute by the Int32
    ''' parameter.
    ''' </summary>
    Private Function ConvertTime(offset_minutes As Int32) As String

        Dim minutes As Integer
        Dim hours As Integer
        minutes = CInt(Right(SCITDataReportTime.ToString(), 2)) + offset_minutes
        hours = Mid(Right(SCITDataReportTime.ToString(), 4), 1, 2)
        While minutes >= 60
            minutes -= 60
            hours += 1
            If hours >= 24 Then
                hours -= 24

            End If
        End While
        Dim tspan As TimeSpan

        ' Only tspan.Hours is used, so any half-hour part of the UTC offset is ignored.
        tspan = TimeZone.CurrentTimeZone.GetUtcOffset(Date.Now)
        hours = hours + tspan.Hours
        If hours < 0 Then hours += 24

        Dim retStr As String
        If (hours > 11 And hours < 24) Then

            If hours > 12 Then hours -= 12
            retStr = Format(hours, "00") & ":" & Format(minutes, "00") & " PM"
        Else
            If hours = 0 Then hours = 12
            retStr = Format(hours, "00") & ":" & Format(minutes, "00") & " AM"


        End If
        Return retStr
    End Function

    ''' <summary>
    ''' Switches to another radar site. It copies the site's code, city and coordinates into the
    ''' globals and settings, and rebuilds cities.gis around the new location. It also resets the
    ''' report times and clears alert, trend and TVS history so old cell IDs cannot match the new
    ''' site's cells. The coordinates must be set before PopulateNexradCities, which reads
    ''' RDR_LATITUDE and RDR_LONGITUDE.
    ''' </summary>
    Public Sub ReLocateRadarSite(tICAO_CODE As String)

        ScitForm.ToolStripStatusLabel2.Text = "ACTIVE CELLS - 0"
        ConfigurationSettings.ICAO = tICAO_CODE
        ' The loop stops at UBound - 1 because GetNEXRADData leaves one empty slot after the last
        ' record. If the code is not found, ICAO in the settings changes but the old coordinates
        ' remain.
        For idx As Integer = 0 To UBound(NEXRAD_DB) - 1
            If NEXRAD_DB(idx).ICAO_CODE = tICAO_CODE Then
                ICAO_CODE = NEXRAD_DB(idx).ICAO_CODE
                ICAO_CITY = NEXRAD_DB(idx).city_name.TrimEnd() & ", " & NEXRAD_DB(idx).state.TrimEnd()
                RDR_LATITUDE = NEXRAD_DB(idx).latitude
                RDR_LONGITUDE = NEXRAD_DB(idx).longitude
                Exit For
            End If
        Next

        ConfigurationSettings.RDRLat = RDR_LATITUDE
        ConfigurationSettings.RDRLong = RDR_LONGITUDE
        PreviousRadarSiteStatus = 1
        CurrentRadarSiteStatus = 1
        TimeElapsedSinceLastProcess = 0


        'All values associated with past processing must be reset 

        PopulateNexradCities()
        ' Clearing the report times makes the next ProcessSCIT pass treat its report as new.
        ResetToZero()

        Array.Clear(STORM_CELL_ALERTS, 0, 40)
        Array.Clear(CellTrendData, 0, 1000)
        CellTrendIndex = 0
        Array.Clear(MESO_TRENDS, 0, 512)
        MesoTrendIndex = 0
        Array.Clear(TVS_Cells, 0, 50)

        ScitForm.StormTableGrid.Rows.Clear()

    End Sub
    ''' <summary>
    ''' Zeroes both report times so the next report counts as new, and sets the elapsed-process
    ''' counter to five below DATA_RETRY_TIME.
    ''' </summary>
    Public Sub ResetToZero()

        TimeElapsedSinceLastRadarStatusCheck = 0
        TimeElapsedSinceLastProcess = DATA_RETRY_TIME - 5
        LastSCITDataReportTime = 0
        SCITDataReportTime = 0

    End Sub

    ''' <summary>
    ''' Writes cities.gis: every master-list entry strictly inside the box reaching gisRadar north,
    ''' south, east and west of the radar. gisRadar is the tracking range capped at 160. In the
    ''' "|"-separated source, fields 5 and 6 are latitude and longitude and field 7 is the name. The
    ''' output order (name, lat, lon) is what CheckPoly reads as elem(0) to elem(2).
    ''' </summary>
    Public Sub PopulateNexradCities()


        Dim fcity As StreamWriter
        Dim ifl As StreamReader
        Dim lon As Single
        Dim lat As Single
        Dim buffer As String
        Dim words As String()
        Dim gisRadar As Integer

        gisRadar = Math.Min(FilterSettings.max_track_range, 160)

        ScitForm.ToolStripStatusLabel2.Text = "Updating ETA Database..."

        ' Each ConvertRB2LL result is copied into a box edge before the next call overwrites it.
        ConvertRB2LL(RDR_LATITUDE, RDR_LONGITUDE, gisRadar, 0)

        Dim top_lat As Single = t_latitude
        ConvertRB2LL(RDR_LATITUDE, RDR_LONGITUDE, gisRadar, 180)

        Dim bottom_lat As Single = t_latitude
        ConvertRB2LL(RDR_LATITUDE, RDR_LONGITUDE, gisRadar, 90)

        Dim right_lon As Single = t_longitude
        ConvertRB2LL(RDR_LATITUDE, RDR_LONGITUDE, gisRadar, 270)

        Dim left_lon As Single = t_longitude
        fcity = My.Computer.FileSystem.OpenTextFileWriter("cities.gis", False)

        ifl = My.Computer.FileSystem.OpenTextFileReader("MasterCitiesList.gis")
        While True
            buffer = ifl.ReadLine
            ' A blank line ends the read early, because Nothing equals an empty string.
            If buffer = Nothing Then Exit While
            words = Split(buffer, "|")
            ' Breaks into an attached debugger when a record has more than nine fields; without a
            ' debugger it has no effect.
            If words.Length > 8 And Diagnostics.Debugger.IsAttached Then
                Diagnostics.Debugger.Break()
            End If
            lat = words(5)
            lon = words(6)
            If lat < top_lat Then
                If lat > bottom_lat Then
                    If lon < right_lon Then
                        If lon > left_lon Then
                            fcity.WriteLine(words(7) & "," & words(5) & "," & words(6))
                        End If
                    End If
                End If
            End If
        End While
        ifl.Close()
        fcity.Close()
        ScitForm.ToolStripStatusLabel2.Text = Nothing

    End Sub

    ''' <summary>
    ''' Loads the threshold rows from CellAttibutes.txt into CellAttributeTable starting at row 5,
    ''' which matches the grid column numbers used in ApplyCellAttributes. Each line is low, middle,
    ''' high. A short line or a malformed number is caught and logged. A missing file makes the
    ''' StreamReader constructor throw before the Try, so that error reaches the caller.
    ''' </summary>
    Public Sub ReadCellAttribFile()

        Dim buffer As String
        Dim words() As String
        Dim fs As StreamReader = New StreamReader("CellAttibutes.txt", True)
        Dim arrIndex As Integer = 5 ' must begin at 5 for appropriate cell attribute section of table

        Try
            While True
                buffer = fs.ReadLine

                ' A blank line ends the load early, because Nothing equals an empty string.
                If buffer = Nothing Then Exit While
                words = Split(buffer, ",")

                CellAttributeTable(arrIndex).low_value = words(0)
                CellAttributeTable(arrIndex).middle_value = words(1)
                CellAttributeTable(arrIndex).high_value = words(2)


                arrIndex += 1

            End While
        Catch ex As Exception
            DisplayExMsg(ex, "File Read", "ReadCellAttribFile", "Error in retrieving reading CellAttribute File", True)
        End Try
        fs.Close()
        fs.Dispose()

    End Sub

    ''' <summary>
    ''' Writes rows 5 to 13 in the same low,middle,high format, to the same file name
    ''' ReadCellAttribFile reads.
    ''' </summary>
    Public Sub WriteCellAttribFile()

        Dim attribFile As StreamWriter = New StreamWriter("CellAttibutes.txt", False)

        For index As Integer = 5 To 13
            attribFile.WriteLine(CellAttributeTable(index).low_value.ToString() & "," & CellAttributeTable(index).middle_value.ToString() & "," & CellAttributeTable(index).high_value.ToString())
        Next

        attribFile.Close()
        attribFile.Dispose()

    End Sub
    ''' <summary>
    ''' Loads fixed-width site records into NEXRAD_DB, keeping only lines that start with a digit.
    ''' If the current ICAO code appears, ICAO_CITY is set from that record.
    ''' </summary>
    Public Sub GetNEXRADData()
        Dim nexradFile As StreamReader
        Dim record As String
        Dim index As Integer

        ScitForm.ToolStripStatusLabel2.Text = "Loading NEXRAD Data..."

        nexradFile = New StreamReader("NexradSites.txt", True)
        Try
            While True
                record = nexradFile.ReadLine()

                If record = Nothing Then Exit While
                ' A blank line makes Substring throw, and the Catch below ends the load.
                If IsNumeric(record.Substring(0, 1)) Then


                    ' ReDim Preserve to index + 1 always keeps one empty slot after the last
                    ' filled record. ReLocateRadarSite and SortNEXRADArray bound their loops to
                    ' skip that slot.
                    ReDim Preserve NEXRAD_DB(index + 1)

                    With NEXRAD_DB(index)
                        .id = Left(record, 8)
                        .ICAO_CODE = Mid(record, 10, 4)
                        .wban = Mid(record, 15, 6)
                        .city_name = Mid(record, 21, 30)
                        .country = Mid(record, 52, 20)
                        .state = Mid(record, 73, 2)
                        .county_name = Mid(record, 76, 30)
                        .latitude = Mid(record, 107, 9)
                        .longitude = Mid(record, 117, 10)
                        .elev = Mid(record, 128, 6)
                        .time_offset = Mid(record, 135, 4)
                        If ICAO_CODE = NEXRAD_DB(index).ICAO_CODE Then ICAO_CITY = NEXRAD_DB(index).city_name.TrimEnd & ", " & NEXRAD_DB(index).state.TrimEnd
                    End With

                    index += 1

                End If

            End While

            nexradFile.Close()
            nexradFile.Dispose()

        Catch ex As Exception
            DisplayExMsg(ex, "File Read", "NEXRAD READ FILE ERROR", "Error Reading NEXRAD File into NEXRAD_DB", True)
            nexradFile.Close()
            nexradFile.Dispose()
            Exit Sub
        End Try

        ScitForm.ToolStripStatusLabel2.Text = Nothing
    End Sub

    ''' <summary>
    ''' Returns the background color for one grid cell. A TVS column with anything other than "----"
    ''' is magenta, while "----" returns the default Color value because no Return is reached. Other
    ''' columns treat zero as white, then compare inclusively with that column's thresholds. For
    ''' example, with 20, 40 and 60, a value of 35 is yellow and 65 is magenta.
    ''' </summary>
    Public Function ApplyCellAttributes(cell_number As Int32, strValue As String) As Color

        Select Case cell_number
            Case FilterTypes.tvs_filter

                If strValue <> "----" Then
                    Return Color.Magenta
                End If

            Case Else

                Dim value As Double
                value = Val(strValue)
                If value = 0.0 Then
                    Return Color.White
                ElseIf value <= CellAttributeTable(cell_number).low_value Then
                    Return Color.LimeGreen
                ElseIf value <= CellAttributeTable(cell_number).middle_value Then
                    Return Color.Yellow
                ElseIf value <= CellAttributeTable(cell_number).high_value Then
                    Return Color.Red

                Else
                    Return Color.Magenta
                End If
        End Select

    End Function

    '=========================================================
    '  PURPOSE: Converts Radar Polar Coordinates to Lat/Long
    ' PASSWD :  t_lat, t_lng, range, bearing
    '  RETURNS: Longitide and Latitude in  t_longitude & t_latitude
    '=========================================================
    Public Sub ConvertRB2LL(t_lat As Double, t_lng As Double, range As Single, bearing As Single)

        ' The range is converted to an angle by π / 10800, treating one unit as one arcminute of a
        ' great circle, which is one nautical mile. Latitude comes from the spherical destination
        ' formula. Longitude comes from the asin of sin(bearing) sin(d) / cos(new lat) and is then
        ' wrapped. Bearings below 0 or above 360 give the same point as their equivalents, because
        ' only sin and cos of the bearing are used.
        Dim y As Double
        Dim latNow As Double
        Dim longNow As Double
        Dim brng As Double
        Dim d As Double


        d = range * Math.PI / 10800

        latNow = t_lat * (Math.PI / 180)
        longNow = t_lng * (Math.PI / 180)

        'alpha
        brng = bearing * (Math.PI / 180)

        y = Math.Sin(latNow) * Math.Cos(d) + Math.Cos(latNow) * Math.Sin(d) * Math.Cos(brng)

        y = Math.Asin(y)

        ' At a pole, cos(lat) is zero and the longitude formula would divide by zero, so the start
        ' longitude is kept.
        If (Math.Cos(latNow) = 0) Then

            t_lng = longNow

        Else

            Const pi As Double = Math.PI
            Const twopi As Double = pi * 2

            Dim x As Double

            ' Adding π before taking whole turns of 2π off, then subtracting π again, brings the
            ' longitude back into about -π..π.
            x = longNow + Math.Asin(Math.Sin(brng) * Math.Sin(d) / Math.Cos(y)) + pi

            ' normalise to -180..+180
            t_lng = x - twopi * ((x) \ twopi) - pi

        End If


        t_latitude = y * (180 / Math.PI)
        t_longitude = t_lng * (180 / Math.PI)

    End Sub
    '=========================================================
    '  PURPOSE: Returns the initial bearing you have to take to sail between
    'two points using the great circle, in degrees between 0 and 360.
    'Formulas from http://www.census.gov/cgi-bin/geo/gisfaq?Q5.1
    ' PASSWD :  lat1, lon1, lat2, lon2
    '  RETURNS: bearing in degrees
    '=========================================================
    Public Function ConvLL2Bearing(lat1 As Double, lon1 As Double, _
   lat2 As Double, lon2 As Double) As Double
        ' Both longitudes are negated before the standard initial-bearing formula. Atan2 gives
        ' -180..180, and the adjustment below lifts negative results into 0..360. For example, two
        ' points on the same longitude with lat2 > lat1 give 0.
        Dim dlat1 As Double
        Dim dlon1 As Double
        Dim dlat2 As Double
        Dim dlon2 As Double
        Dim dLon As Double
        Dim y As Double
        Dim x As Double
        Dim bearing As Double


        dlat1 = lat1 * (Math.PI / 180)
        dlon1 = -lon1 * (Math.PI / 180)
        dlat2 = lat2 * (Math.PI / 180)
        dlon2 = -lon2 * (Math.PI / 180)
        dLon = dlon2 - dlon1
        y = Math.Sin(dLon) * Math.Cos(dlat2)
        x = Math.Cos(dlat1) * Math.Sin(dlat2) - Math.Sin(dlat1) * Math.Cos(dlat2) * Math.Cos(dLon)
        bearing = Math.Atan2(y, x) * (180 / Math.PI)
        If bearing < 0 Then bearing += 360
        Return bearing
    End Function

    '=========================================================
    '  PURPOSE: Returns distance between two lat/long points
    ' PASSWD :  lat1, lon1, lat2, lon2, unit
    '  RETURNS: unit="N" in nautical miles
    '=========================================================
    Public Function ConvLL2Distance(lat1 As Double, lon1 As Double, lat2 As Double, lon2 As Double, unit As String) As Double
        ' Central angle from the spherical law of cosines, in degrees. Multiplying by 60 × 1.1515
        ' gives statute miles, then × 0.8684 gives nautical miles and × 1.609344 kilometres. For
        ' example, points one degree of latitude apart give 69.09 statute miles, which is about
        ' 60.0 nautical miles. Unknown unit codes fall back to nautical miles.
        Dim theta As Double
        Dim dist As Double

        theta = lon1 - lon2
        dist = Math.Sin((Math.PI / 180) * lat1) * Math.Sin((Math.PI / 180) * lat2) + _
               Math.Cos((Math.PI / 180) * lat1) * Math.Cos((Math.PI / 180) * lat2) * Math.Cos((Math.PI / 180) * theta)
        dist = Math.Acos(dist)
        dist = (180 / Math.PI) * dist
        dist = dist * 60 * 1.1515
        Select Case UCase(unit)
            Case "N"
                ConvLL2Distance = dist * 0.8684
            Case "K"
                ConvLL2Distance = dist * 1.609344
            Case Else
                ConvLL2Distance = dist * 0.8684
        End Select
    End Function

    '-----------------------------------------------------------------------------
    ' Routine sorts the storm cell array by rank
    '-----------------------------------------------------------------------------
    Private Sub SortStormArray(sc_index As Int32)

        ' Bubble sort of slots 1 to sc_index by ascending rank, repeating passes until one makes
        ' no swap. Slot 0 is never touched. The work grows with the square of the cell count.
        Dim index As Integer
        Dim complete As Boolean = False

        Dim tempStorm As Storm_cell_db_type

        While complete = False
            complete = True

            For index = 1 To sc_index - 1
                If Storm_Cells(index).rank > Storm_Cells(index + 1).rank Then
                    tempStorm = Storm_Cells(index + 1)
                    Storm_Cells(index + 1) = Storm_Cells(index)
                    Storm_Cells(index) = tempStorm
                    complete = False
                End If
            Next

        End While

    End Sub

    '-----------------------------------------------------------------------------
    ' Routine sorts the stored NEXRAD database in alphabetically by ICAO CODE
    '                      OR
    '  Routine sorts the stored NEXRAD database in alphabetically by state code
    '-----------------------------------------------------------------------------
    Public Sub SortNEXRADArray()
        ' Sorts by ICAO code when the method is 1 and by state when it is 2. Any other value
        ' leaves the order unchanged, because the first pass ends with complete still True.
        ' Comparisons cover slots 0 to UBound - 1, skipping the trailing empty slot, and ignore
        ' case under Option Compare Text.
        Dim index As Integer
        Dim complete As Boolean = False
        Dim tempCell_db As Nexrad_db_type

        While complete = False
            complete = True
            Select Case ConfigurationSettings.NEXRADSortMethod
                Case 1
                    For index = 0 To UBound(NEXRAD_DB) - 2
                        If NEXRAD_DB(index).ICAO_CODE > NEXRAD_DB(index + 1).ICAO_CODE Then
                            tempCell_db = NEXRAD_DB(index + 1)
                            NEXRAD_DB(index + 1) = NEXRAD_DB(index)
                            NEXRAD_DB(index) = tempCell_db
                            complete = False
                        End If
                    Next
                Case 2
                    For index = 0 To UBound(NEXRAD_DB) - 2
                        If NEXRAD_DB(index).state > NEXRAD_DB(index + 1).state Then
                            tempCell_db = NEXRAD_DB(index + 1)
                            NEXRAD_DB(index + 1) = NEXRAD_DB(index)
                            NEXRAD_DB(index) = tempCell_db
                            complete = False
                        End If
                    Next
            End Select

        End While
    End Sub
    '=========================================================
    '  PURPOSE: Applies the filter settings to a storm cell
    ' PASSWD :  Index
    '  RETURNS: True if the cell passes the filter
    '=========================================================
    Public Function ApplyFilter(Index As Integer) As Boolean

        ' When the ID filter is on and its text box is not empty, a cell passes only if its ID
        ' occurs anywhere in the box text, and nothing else is checked. Otherwise the cell must be
        ' within the tracking range, may have to pass the CPA test, and is then judged on the
        ' enabled criteria according to filter_operation.
        Dim bPassedFilter As Boolean = False

        If FilterForm.CellIDCheckBox.Checked = True AndAlso Len(Trim(FilterForm.CellIDTextBox.Text)) > 0 Then


            If InStr(FilterForm.CellIDTextBox.Text, Storm_Cells(Index).id, CompareMethod.Text) > 0 Then
                bPassedFilter = True
            Else
                bPassedFilter = False
            End If


        Else

            If Storm_Cells(Index).rng <= FilterSettings.max_track_range Then bPassedFilter = True

            If bPassedFilter = True Then

                If FilterSettings.cpa_check = True Then
                    ' With the CPA check on, the cell is rejected if it moves away (CalcCPA gave
                    ' -1), would pass farther than cpa_value, or has no motion.
                    If Storm_Cells(Index).cpa < 0 Or _
                        Storm_Cells(Index).cpa > FilterSettings.cpa_value Or Storm_Cells(Index).speed = 0 Then
                        bPassedFilter = False
                        GoTo get_out
                    End If
                End If
                ' Each criterion gets one of three states: 0 if it is not enabled, 1 if it is
                ' enabled and failed, 2 if it is enabled and met.
                Dim e_tvs As Integer
                If FilterSettings.tvs_check Then
                    If (Storm_Cells(Index).tvs <> "----") Then
                        e_tvs = 2
                    Else
                        e_tvs = 1
                    End If
                Else
                    e_tvs = 0
                End If

                Dim e_meso As Integer
                If FilterSettings.meso_check = True Then
                    If Storm_Cells(Index).meso >= FilterSettings.meso_value Then
                        e_meso = 2
                    Else
                        e_meso = 1
                    End If
                Else
                    e_meso = 0
                End If

                Dim e_hail As Integer
                If FilterSettings.hail_check = True Then
                    If Storm_Cells(Index).hail_size >= FilterSettings.hail_value Then
                        e_hail = 2
                    Else
                        e_hail = 1
                    End If
                Else
                    e_hail = 0
                End If

                Dim e_poh As Integer
                If FilterSettings.poh_check = True Then
                    If Storm_Cells(Index).poh >= FilterSettings.poh_value Then
                        e_poh = 2
                    Else
                        e_poh = 1
                    End If
                Else
                    e_poh = 0
                End If

                Dim e_posh As Integer
                If FilterSettings.posh_check = True Then
                    If Storm_Cells(Index).posh >= FilterSettings.posh_value Then
                        e_posh = 2
                    Else
                        e_posh = 1
                    End If
                Else
                    e_posh = 0
                End If

                Dim e_dbz As Integer
                If FilterSettings.dbz_check = True Then
                    If Storm_Cells(Index).dbz >= FilterSettings.dbz_value Then
                        e_dbz = 2
                    Else
                        e_dbz = 1
                    End If
                Else
                    e_dbz = 0
                End If

                Dim e_vil As Integer
                If FilterSettings.vil_check = True Then
                    If Storm_Cells(Index).vil >= FilterSettings.vil_value Then
                        e_vil = 2
                    Else
                        e_vil = 1
                    End If
                Else
                    e_vil = 0
                End If

                Dim e_tops As Integer
                If FilterSettings.tops_check = True Then
                    If Storm_Cells(Index).echo_tops >= FilterSettings.tops_value Then
                        e_tops = 2
                    Else
                        e_tops = 1
                    End If
                Else
                    e_tops = 0
                End If

                Dim e_dbzheight As Integer
                If FilterSettings.dbzheight_check = True Then
                    If Storm_Cells(Index).max_dbz_ht >= FilterSettings.dbzheight_value Then
                        e_dbzheight = 2
                    Else
                        e_dbzheight = 1
                    End If
                Else
                    e_dbzheight = 0
                End If

                Dim e_gust As Integer
                If FilterSettings.gust_check = True Then
                    If Storm_Cells(Index).gust >= FilterSettings.gust_value Then
                        e_gust = 2
                    Else
                        e_gust = 1
                    End If
                Else
                    e_gust = 0
                End If

                'Compare values and apply filter option 
                ' to give true result

                Select Case FilterSettings.filter_operation

                    ' Operation 1 needs at least one criterion enabled and every enabled criterion
                    ' met. Operation 2 passes if any enabled criterion is met. For example, with
                    ' hail met and dBZ failed, operation 1 rejects the cell and operation 2
                    ' accepts it.
                    Case 1

                        If FilterSettings.tvs_check = False And _
                            FilterSettings.meso_check = False And _
                            FilterSettings.posh_check = False And _
                            FilterSettings.poh_check = False And _
                            FilterSettings.hail_check = False And _
                            FilterSettings.vil_check = False And _
                            FilterSettings.dbz_check = False And _
                            FilterSettings.tops_check = False And _
                            FilterSettings.dbzheight_check = False And _
                            FilterSettings.gust_check = False Then

                            bPassedFilter = False
                            GoTo get_out

                        End If

                        If e_tvs = 1 Or _
                            e_meso = 1 Or _
                            e_posh = 1 Or _
                            e_poh = 1 Or _
                            e_hail = 1 Or _
                            e_vil = 1 Or _
                            e_dbz = 1 Or _
                            e_tops = 1 Or _
                            e_dbzheight = 1 Or _
                            e_gust = 1 Then
                            bPassedFilter = False
                            GoTo get_out
                        End If

                        bPassedFilter = True

                    Case 2

                        If e_tvs = 2 Or _
                            e_meso = 2 Or _
                            e_posh = 2 Or _
                            e_poh = 2 Or _
                            e_hail = 2 Or _
                            e_vil = 2 Or _
                            e_dbz = 2 Or _
                            e_tops = 2 Or _
                            e_dbzheight = 2 Or _
                            e_gust = 2 Then

                            bPassedFilter = True
                            GoTo get_out

                        End If
                        bPassedFilter = False

                    Case Else

                        bPassedFilter = False

                End Select

            End If
        End If

' Every early exit jumps here, so the single Return reports whatever bPassedFilter held at that
' point.
get_out:


        Return bPassedFilter

    End Function

    '-----------------------------------------------------------------------------
    'PURPOSE: Writes current configuration into binary files
    'PASSWD :  rc
    'RETURNS: none
    '-----------------------------------------------------------------------------
    Public Sub WriteConfigFile(rc As Config_settings_type)
        ' Serializes the settings with BinaryFormatter to SCITSettings.bin in the working folder.
        ' Any error is shown in a message box and not rethrown.
        Try
            Dim myFile As String = "SCITSettings.bin"
            Dim myFormatter As New BinaryFormatter
            Dim myStream As New FileStream(myFile, FileMode.OpenOrCreate, FileAccess.Write)
            myFormatter.Serialize(myStream, rc)
            myStream.Close()
            myStream = Nothing
        Catch ex As System.Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    '-----------------------------------------------------------------------------
    'PURPOSE: Retrieves settings from radar program binary files.
    'PASSWD :  none
    'RETURNS: rc
    '-----------------------------------------------------------------------------
    Public Function ReadConfigFile() As Config_settings_type
        ' Has no Try, so a missing file or data that cannot be deserialized throws to the caller.
        ' Must mirror WriteConfigFile's file name and type.
        Dim myFile As String = "SCITSettings.bin"
        Dim myFormatter As New BinaryFormatter
        Dim myStream As New FileStream(myFile, FileMode.Open)
        Dim rc As Config_settings_type
        rc = myFormatter.Deserialize(myStream)
        myStream.Close()
        myStream = Nothing
        Return rc

    End Function
    '-----------------------------------------------------------------------------
    'PURPOSE: Writes current filter settings into binary files
    'PASSWD :  rc, filterFile
    'RETURNS: none
    '-----------------------------------------------------------------------------
    Public Sub WriteFilterFile(rc As Filter_settings_type, filterFile As String)
        ' The file path comes from the caller, and ReadFilterFile reads the same format. Errors
        ' are not caught here.
        Dim myFormatter As New BinaryFormatter
        Dim myStream As New FileStream(filterFile, FileMode.OpenOrCreate, FileAccess.Write)
        myFormatter.Serialize(myStream, rc)
        myStream.Close()
        myStream = Nothing
    End Sub


    '-----------------------------------------------------------------------------
    'PURPOSE: Retrieves filter settings from binary files.
    'PASSWD :  filterFile
    'RETURNS: rc
    '-----------------------------------------------------------------------------
    Public Function ReadFilterFile(filterFile As String) As Filter_settings_type
        ' Errors such as a missing file propagate to the caller.
        Dim myFormatter As New BinaryFormatter
        Dim myStream As New FileStream(filterFile, FileMode.Open)
        Dim rc As Filter_settings_type
        rc = myFormatter.Deserialize(myStream)
        myStream.Close()
        myStream = Nothing
        Return rc

    End Function

    '-----------------------------------------------------------------------------
    'PURPOSE: Writes current e-mail settings into binary files
    'PASSWD :  rc
    'RETURNS: none
    '-----------------------------------------------------------------------------
    Public Sub WriteEmailFile(rc As Email_settings_type)
        ' Serializes the e-mail settings to EmailSettings.bin, which ReadEmailFile reads. The
        ' password field is stored as given; SendEmailAlerts decrypts it when sending.
        Dim myFile As String = "EmailSettings.bin"
        Dim myFormatter As New BinaryFormatter
        Dim myStream As New FileStream(myFile, FileMode.OpenOrCreate, FileAccess.Write)
        myFormatter.Serialize(myStream, rc)
        myStream.Close()
        myStream = Nothing
    End Sub


    '-----------------------------------------------------------------------------
    'PURPOSE: Retrieves e-mail settings from binary files.
    'PASSWD :  none
    'RETURNS: rc
    '-----------------------------------------------------------------------------
    Public Function ReadEmailFile() As Email_settings_type
        ' A missing file or unreadable data throws to the caller.
        Dim myFile As String = "EmailSettings.bin"
        Dim myFormatter As New BinaryFormatter
        Dim myStream As New FileStream(myFile, FileMode.Open)
        Dim rc As Email_settings_type
        rc = myFormatter.Deserialize(myStream)
        myStream.Close()
        myStream = Nothing
        Return rc

    End Function

    '-----------------------------------------------------------------------------
    'PURPOSE: Writes current alarm settings into binary files
    'PASSWD :  rc
    'RETURNS: none
    '-----------------------------------------------------------------------------
    Public Sub WriteAlarmFile(rc As Alarm_settings_type)
        ' Serializes the alarm settings to AlarmSettings.bin, which ReadAlarmFile reads. Errors
        ' are not caught.
        Dim myFile As String = "AlarmSettings.bin"
        Dim myFormatter As New BinaryFormatter
        Dim myStream As New FileStream(myFile, FileMode.OpenOrCreate, FileAccess.Write)
        myFormatter.Serialize(myStream, rc)
        myStream.Close()
        myStream = Nothing
    End Sub


    '-----------------------------------------------------------------------------
    'PURPOSE: Retrieves alarm settings from binary files.
    'PASSWD :  none
    'RETURNS: rc
    '-----------------------------------------------------------------------------
    Public Function ReadAlarmFile() As Alarm_settings_type
        ' A missing file or unreadable data throws to the caller.
        Dim myFile As String = "AlarmSettings.bin"
        Dim myFormatter As New BinaryFormatter
        Dim myStream As New FileStream(myFile, FileMode.Open)
        Dim rc As Alarm_settings_type
        rc = myFormatter.Deserialize(myStream)
        myStream.Close()
        myStream = Nothing
        Return rc

    End Function

    '-----------------------------------------------------------------------------
    'Routinue computes the Thunderstorm Level (Heavy, Moderate, Intense, etc.)
    '-----------------------------------------------------------------------------
    Private Function ComputeThunderstormLevel(id As Int32) As String
        ' Rates a cell by averaging three 0-to-4 levels: one from the rain rate its dBZ implies,
        ' one from hail size and one from gust. For example, 55 dBZ gives about 3.9 in/h (level
        ' 4), hail 1.0 gives level 3 and gust 45 gives level 2. The average of 3.0 gives "INTENSE
        ' CELL".
        Dim dbz_level As Int32
        Dim rr As Single
        Dim hail As Single
        Dim hail_level As Int32
        Dim gust As Int32
        Dim gust_level As Int32
        Dim avgValue As Single

        rr = ComputeRainRate(Storm_Cells(id).dbz)

        If rr >= 1.25 Then
            dbz_level = 4
        ElseIf rr >= 0.55 Then
            dbz_level = 3
        ElseIf rr >= 0.25 Then
            dbz_level = 2
        ElseIf rr >= 0.1 Then
            dbz_level = 1
        Else
            dbz_level = 0
        End If

        hail = Storm_Cells(id).hail_size

        If hail >= 1.5 Then
            hail_level = 4
        ElseIf hail >= 1.0 Then
            hail_level = 3
        ElseIf hail >= 0.25 Then
            hail_level = 2
        Else
            hail_level = 0
        End If

        ' Assigning the Single gust to an Int32 rounds it before the level tests.
        gust = Storm_Cells(id).gust

        If gust > 70 Then
            gust_level = 4
        ElseIf gust > 58 Then
            gust_level = 3
        ElseIf gust > 40 Then
            gust_level = 2
        ElseIf gust > 25 Then
            gust_level = 1
        Else
            gust_level = 0
        End If

        avgValue = CType(dbz_level + hail_level + gust_level, Single) / 3.0

        If (avgValue >= 4.0) Then
            ComputeThunderstormLevel = "EXTREME CELL"
        ElseIf (avgValue >= 3.0) Then
            ComputeThunderstormLevel = "INTENSE CELL"
        ElseIf (avgValue >= 2.0) Then
            ComputeThunderstormLevel = "HEAVY CELL"
        ElseIf (avgValue >= 1.0) Then
            ComputeThunderstormLevel = "MODERATE CELL"
        Else
            ComputeThunderstormLevel = "WEAK CELL"
        End If
    End Function
    '-----------------------------------------------------------------------------
    'Routinue computes the rain rate based on dbz value
    '-----------------------------------------------------------------------------
    Private Function ComputeRainRate(dbz As Single) As Single
        ' Inverts Z = 200·R^1.6, where Z = 10^(dBZ / 10) and 0.625 = 1/1.6, giving a rate in
        ' millimetres per hour. 0.03937008 converts millimetres to inches. For example, 40 dBZ
        ' gives about 11.5 mm/h, or 0.45 in/h.
        Dim RR As Single
        RR = ((10.0 ^ (dbz / 10)) / 200.0) ^ 0.625
        ComputeRainRate = RR * 0.03937008

    End Function

    '-----------------------------------------------------------------------------
    'Routinue sends the alert text by e-mail to the configured recipients
    '-----------------------------------------------------------------------------
    Public Function SendEmailAlerts(msgText As String) As Boolean

        ' Sends msgText to each recipient over a separate SMTP connection. Any exception is logged
        ' and stops the remaining recipients, and the function returns False. True means every
        ' recipient was processed without an exception. An empty message returns False without
        ' connecting.
        Try

            If msgText.Length = 0 Or msgText = vbNullString Then
                Return False
            End If

            Dim splitEmailArray() As String

            'Stream reader function does not pick up comma as a delimiter from text box like it does with new line. So we must test for comma -then split
            'accordingly. 


            If (EmailSettings.email_recipients.IndexOf(",") <> -1) Then
                ' If the recipient box contains a comma, it is split on commas; otherwise it is
                ' split on line breaks.
                splitEmailArray = Regex.Split(EmailSettings.email_recipients, ",")
            Else
                splitEmailArray = Regex.Split(EmailSettings.email_recipients, Environment.NewLine)
            End If

            For index As Integer = 0 To splitEmailArray.Count - 1

                ' Strips any CRLF left inside an address when the box mixes commas and line
                ' breaks.
                splitEmailArray(index) = splitEmailArray(index).Replace(vbCrLf, Nothing)

                Using client As New MailKit.Net.Smtp.SmtpClient

                    ' Only TLS 1.2 is allowed. bSSL is passed to Connect to choose between an SSL
                    ' connection and a plain one.
                    client.SslProtocols = SslProtocols.Tls12
                    client.Connect(EmailSettings.smtp_server, EmailSettings.smtp_port, EmailSettings.bSSL)
                    ' The stored password is decrypted only at send time, through Simple3Des with
                    ' Simple3DESPassword.
                    client.Authenticate(EmailSettings.email_address, New Simple3Des(Simple3DESPassword).DecryptData(EmailSettings.email_password))

                    ' The message is sent only when authentication succeeded. Disconnect(True)
                    ' ends the session cleanly either way.
                    If client.IsAuthenticated Then
                        Dim message As New MimeMessage()

                        message.From.Add(MailboxAddress.Parse(EmailSettings.email_address))
                        message.To.Add(MailboxAddress.Parse(splitEmailArray(index)))
                        message.Subject = "Scit Pro Alert"
                        message.Priority = MessagePriority.Urgent

                        Dim bodyText As BodyBuilder = New BodyBuilder()
                        bodyText.TextBody = msgText
                        message.Body = bodyText.ToMessageBody

                        client.Send(message)
                        bodyText = Nothing
                        message = Nothing

                    End If
                    client.Disconnect(True)
                End Using


            Next
            Return True
        Catch ex As Exception
            DisplayExMsg(ex, "EMAIL", "SendEmailAlerts", "Error Sending E-Mail Alert", False)
            Return False
        End Try

    End Function

    '-----------------------------------------------------------------------------
    'Routinue processes alerts for FilterSettings.max_track_range
    '-----------------------------------------------------------------------------
    Private Sub ProcessAlerts(sc_index As Int32)

        ' Speaks alerts only for conditions not yet announced for a given cell ID, for cells
        ' within the tracking range. STORM_CELL_ALERTS carries the announced flags from the
        ' previous report. The table is rebuilt from this report's in-range cells, so a cell that
        ' leaves range and comes back is announced again.
        Array.Clear(TEMP_STORM_CELL_ALERTS, 0, 40)


        Dim Template_counter As Integer = 1

        Dim hailAlert As Boolean
        Dim severeHailAlert As Boolean
        Dim tvsAlert As Boolean
        Dim mesoAlert As Boolean
        Dim meso_value As Integer = 0
        Dim level As Integer

        For index As Integer = 1 To sc_index
            If Storm_Cells(index).rng <= FilterSettings.max_track_range Then

                Dim bFound As Boolean = False
                ' Looks for this cell's ID among the cells alerted on the previous report.
                For j As Integer = 1 To 40

                    If Storm_Cells(index).id = STORM_CELL_ALERTS(j).id Then

                        bFound = True

                        ' The ElseIf makes severe hail take precedence. A cell newly reaching the
                        ' severe size raises only the severe alert, while a cell already alerted
                        ' for severe hail can still raise the plain hail alert if that was never
                        ' announced.
                        If Storm_Cells(index).hail_size >= AlarmSettings.severeHail_value And Not STORM_CELL_ALERTS(j).severe_hail_alerted Then

                            severeHailAlert = True

                        ElseIf Storm_Cells(index).hail_size >= AlarmSettings.Hail_value And Not STORM_CELL_ALERTS(j).hail_alerted Then

                            hailAlert = True

                        End If

                        If Storm_Cells(index).meso >= AlarmSettings.meso_value And Not STORM_CELL_ALERTS(j).meso_alerted Then

                            mesoAlert = True

                            ' meso_value keeps the strongest meso among the cells that raised a
                            ' meso alert this time; for unseen cells it is updated whether or not
                            ' they alert.
                            If Storm_Cells(index).meso > meso_value Then meso_value = Storm_Cells(index).meso

                        End If

                        If Storm_Cells(index).tvs <> "----" And Not STORM_CELL_ALERTS(j).tvs_alerted Then

                            tvsAlert = True
                        End If
                        Exit For
                    End If
                Next

                If bFound = False Then

                    If Storm_Cells(index).hail_size >= AlarmSettings.severeHail_value Then

                        severeHailAlert = True

                    ElseIf Storm_Cells(index).hail_size >= AlarmSettings.Hail_value Then

                        hailAlert = True

                    End If

                    If Storm_Cells(index).meso >= AlarmSettings.meso_value Then mesoAlert = True
                    If Storm_Cells(index).meso > meso_value Then meso_value = Storm_Cells(index).meso
                    If Storm_Cells(index).tvs <> "----" Then tvsAlert = True

                End If

                ' The new table marks every condition the cell meets now, so the next report
                ' treats them as already announced.
                TEMP_STORM_CELL_ALERTS(Template_counter).id = Storm_Cells(index).id

                If Storm_Cells(index).hail_size >= AlarmSettings.severeHail_value Then
                    TEMP_STORM_CELL_ALERTS(Template_counter).severe_hail_alerted = True
                End If

                If Storm_Cells(index).hail_size >= AlarmSettings.Hail_value Then
                    TEMP_STORM_CELL_ALERTS(Template_counter).hail_alerted = True
                End If

                If Storm_Cells(index).meso >= AlarmSettings.meso_value Then
                    TEMP_STORM_CELL_ALERTS(Template_counter).meso_alerted = True
                End If

                If Storm_Cells(index).tvs <> "----" Then
                    TEMP_STORM_CELL_ALERTS(Template_counter).tvs_alerted = True
                End If

                Template_counter += 1
            End If

        Next

        Array.Clear(STORM_CELL_ALERTS, 0, 40)

        For index As Integer = 0 To 40

            STORM_CELL_ALERTS(index).id = TEMP_STORM_CELL_ALERTS(index).id
            STORM_CELL_ALERTS(index).hail_alerted = TEMP_STORM_CELL_ALERTS(index).hail_alerted
            STORM_CELL_ALERTS(index).meso_alerted = TEMP_STORM_CELL_ALERTS(index).meso_alerted
            STORM_CELL_ALERTS(index).severe_hail_alerted = TEMP_STORM_CELL_ALERTS(index).severe_hail_alerted
            STORM_CELL_ALERTS(index).tvs_alerted = TEMP_STORM_CELL_ALERTS(index).tvs_alerted
        Next

        If tvsAlert = True AndAlso AlarmSettings.tvs_check = True Then
            PlayAlerts("T V S cell detected")
        End If

        If mesoAlert = True AndAlso AlarmSettings.meso_check = True Then
            level = meso_value

            ' Uses strict < limits on the meso thresholds of CellAttributeTable(5). With
            ' thresholds 3, 6 and 9, a value of 6 is spoken as "strong".
            Select Case level
                Case Is < CellAttributeTable(5).low_value
                    PlayAlerts("weak meso cell detected")
                Case Is < CellAttributeTable(5).middle_value
                    PlayAlerts("moderate meso cell detected")
                Case Is < CellAttributeTable(5).high_value
                    PlayAlerts("strong meso cell detected")
                Case Else
                    PlayAlerts("extreme meso cell detected")
            End Select

        End If

        ' PlayAlerts speaks synchronously, so several alerts are heard one after another in this
        ' order.
        If severeHailAlert = True AndAlso AlarmSettings.severeHail_check = True Then
            PlayAlerts("severe hail detected")
        End If

        If hailAlert = True AndAlso AlarmSettings.Hail_check = True Then
            PlayAlerts("hail detected")
        End If

    End Sub

    ''' <summary>
    ''' Downloads a comma-separated list over FTP and looks for a line whose order number (field 0)
    ''' and user name (field 1) match the licensed values. A match stores field 2 in
    ''' ActiveLicensesAvailable and returns True. On an exception the message is shown and the
    ''' function returns its default, False. The Finally hides the alert form in every case.
    ''' </summary>
    Public Function ValidateOrder() As Boolean


        Try

            Dim request As FtpWebRequest = CType(FtpWebRequest.Create("ftp://license-server.example/ActiveUsers.txt"), FtpWebRequest)
            request.Credentials = New NetworkCredential("<ftp-user>", "<ftp-password>")


            request.UsePassive = True
            request.KeepAlive = False
            request.Timeout = FTPTimeoutValue
            request.Method = WebRequestMethods.Ftp.DownloadFile
            Dim response As FtpWebResponse = CType(request.GetResponse(), FtpWebResponse)
            Dim responseStream As Stream = response.GetResponseStream()
            Dim reader As StreamReader = New StreamReader(responseStream, System.Text.Encoding.ASCII)
            Dim tempstr() As String
            Dim retVal As Boolean = False

            While (reader.Peek() <> -1)

                tempstr = Strings.Split(reader.ReadLine, ",")

                If LicensedUserName = tempstr(1) And LicensedOrderNumber = tempstr(0) Then

                    ActiveLicensesAvailable = tempstr(2)
                    retVal = True
                    Exit While

                End If

            End While
            reader.Close()
            Return retVal
        Catch ex As Exception

            DisplayExMsg(ex, "Validate", "VALIDATE ORDER", "Unable To Validate Order ", True)

        Finally
            AlertForm.AlertLabel.Text = Nothing
            AlertForm.Visible = False

        End Try

    End Function


    ''' <summary>
    ''' Counts this order's running copies by the names of files on the FTP server. The variable
    ''' licenseNotFound actually holds CheckIfFtpFileExists's answer: True means this instance's
    ''' recorded file is still on the server, so the method returns True without taking a new slot.
    ''' Otherwise it lists the directory and, if a slot is free, uploads a new numbered file.
    ''' </summary>
    Public Function CheckActiveLicensesRunning() As Boolean

        Dim licenseNotFound As Boolean = False
        Dim licenseFileURLPath As String = "ftp://license-server.example/" & ConfigurationSettings.CurrentLicenseFileNumberInUse
        Dim returnLicenseFileInfo As String
        Dim counterUsers As Int32 = 0
        MessageForm.LogMsg("CheckActiveLicensesRunning: Checking Active Running License " & licenseFileURLPath)

        If ConfigurationSettings.CurrentLicenseFileNumberInUse <> Nothing Then

            licenseNotFound = CheckIfFtpFileExists(licenseFileURLPath)

        End If

        If Not licenseNotFound Then


            returnLicenseFileInfo = FTPDownLicenseFiles()

            If returnLicenseFileInfo = Nothing Then

                MessageBox.Show("Error in retrieving License File information", "SCIT PRO - LICENSE ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False


            Else

                Dim licFiles() As String = Split(returnLicenseFileInfo, vbCrLf)

                For index As Integer = 0 To UBound(licFiles)

                    ' IndexOf = 0 means the name starts with the order number and a hyphen. For
                    ' example, with order 123, files 123-1.lic and 123-2.lic, and 3 copies
                    ' allowed, the count is 2 and 123-3.lic is uploaded. A file named 1234-1.lic
                    ' does not match, because of the hyphen.
                    If licFiles(index).IndexOf(LicensedOrderNumber & "-") = 0 Then counterUsers += 1

                Next

                If counterUsers < ActiveLicensesAvailable Then

                    UploadUserLicense(LicensedOrderNumber & "-" & (counterUsers + 1).ToString & ".lic")
                    Return True

                Else
                    MessageBox.Show("You have exceeded the maximum number of licensed copies of SCIT PRO" & vbCrLf & _
                                    " You must terminate any other copies of SCIT PRO that are running before proceeding.", "SCIT PRO - LICENSE ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False

                End If

            End If

        Else
            Return True
        End If

    End Function
    ''' <summary>
    ''' Returns the directory listing with a CRLF before each name, so the text starts with an empty
    ''' line, which the caller's count skips. An empty listing or a failure returns Nothing, and the
    ''' caller reports that as a license error.
    ''' </summary>
    Private Function FTPDownLicenseFiles() As String


        Dim request As FtpWebRequest

        Try


            Dim retStr As String = Nothing

            request = CType(FtpWebRequest.Create("ftp://license-server.example"), FtpWebRequest)
            request.Credentials = New NetworkCredential("<ftp-user>", "<ftp-password>")


            request.UsePassive = True
            request.KeepAlive = False
            request.Timeout = FTPTimeoutValue
            request.Method = WebRequestMethods.Ftp.ListDirectory
            Dim response As FtpWebResponse = CType(request.GetResponse(), FtpWebResponse)
            Dim responseStream As Stream = response.GetResponseStream()
            Using reader As New StreamReader(responseStream)
                While reader.Peek <> -1
                    retStr &= vbCrLf & reader.ReadLine
                End While
            End Using
            response.Close()

            MessageForm.LogMsg("FTPDownLicenseFiles: License File Download was Successful ")
            Return retStr

        Catch ex As Exception
            MessageForm.LogMsg("FTPDownLicenseFiles: Error downloading License File...")
            DisplayExMsg(ex, "FTP", "DOWNLOAD LICENSE FILE", "Error downloading License File", False)
            Return Nothing
        End Try


    End Function
    ''' <summary>
    ''' Creates the named file on the FTP server with an upload request. On success it records the
    ''' name in CurrentLicenseFileNumberInUse, which CheckActiveLicensesRunning and
    ''' RemoveUserLicense use, and stores the current seconds since midnight. Only WebException is
    ''' caught; it is logged.
    ''' </summary>
    Public Sub UploadUserLicense(licensefilename As String)
        Dim request As FtpWebRequest
        Dim licenseURLPath As String
        licenseURLPath = "ftp://license-server.example/" & licensefilename

        Dim tStamp As DateTime = Now
        Try

            request = CType(FtpWebRequest.Create(licenseURLPath), FtpWebRequest)
            request.Credentials = New NetworkCredential("<ftp-user>", "<ftp-password>")
            request.UsePassive = True
            request.KeepAlive = False
            request.Timeout = FTPTimeoutValue
            request.Method = WebRequestMethods.Ftp.UploadFile

            Using CType(request.GetResponse(), FtpWebResponse)

                ConfigurationSettings.CurrentLicenseFileNumberInUse = licensefilename

                MessageForm.LogMsg("UploadUserLicense: Uploading License " & licenseURLPath & " Successful...")

                TimeElapsedSinceLastLicenseFileUpload = CLng(tStamp.TimeOfDay.TotalSeconds)
            End Using


        Catch ex As WebException
            MessageForm.LogMsg("UploadUserLicense: Error Uploading License " & licenseURLPath)
            Dim response1 As FtpWebResponse = CType(ex.Response, FtpWebResponse)
            DisplayExMsg(ex, "FTP", "UPLOAD LICENSE FILE", "Error Uploading License", False)

        End Try


    End Sub
    ''' <summary>
    ''' Deletes this instance's license file if it still exists and clears the recorded name after
    ''' the delete succeeds. If the file is already gone, the recorded name is kept.
    ''' </summary>
    Public Sub RemoveUserLicense()
        Dim request As FtpWebRequest
        Dim licenseFileURLPath As String = "ftp://license-server.example/" & ConfigurationSettings.CurrentLicenseFileNumberInUse
        MessageForm.LogMsg("RemoveUserLicense: Removing License " & licenseFileURLPath)
        Try
            If CheckIfFtpFileExists(licenseFileURLPath) Then
                request = CType(FtpWebRequest.Create(licenseFileURLPath), FtpWebRequest)
                request.Credentials = New NetworkCredential("<ftp-user>", "<ftp-password>")
                request.UsePassive = True
                request.KeepAlive = False
                request.Timeout = FTPTimeoutValue
                request.Method = WebRequestMethods.Ftp.DeleteFile
                Using CType(request.GetResponse(), FtpWebResponse)
                    ConfigurationSettings.CurrentLicenseFileNumberInUse = Nothing
                End Using


            End If


        Catch ex As WebException

            Dim response As FtpWebResponse = CType(ex.Response, FtpWebResponse)
            DisplayExMsg(ex, "FTP", "REMOVE LICENSE FILE", "Error Removing License " & licenseFileURLPath & "  " & ex.StackTrace, True)
            If response IsNot Nothing Then response.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Lists the exact file URI. Any successful response means the file exists. Every WebException
    ''' leaves found as False; the status-code test only reassigns False. Exceptions of other types
    ''' propagate.
    ''' </summary>
    Public Function CheckIfFtpFileExists(fileUri As String) As Boolean

        Dim found As Boolean = False
        Try
            Dim request As FtpWebRequest = WebRequest.Create(fileUri)

            request.Credentials = New NetworkCredential("<ftp-user>", "<ftp-password>")
            request.UsePassive = True
            request.KeepAlive = False
            request.Timeout = FTPTimeoutValue
            request.Method = WebRequestMethods.Ftp.ListDirectory
            Using response As FtpWebResponse = request.GetResponse()
                found = True
            End Using
        Catch WebEx As WebException

            Dim response As FtpWebResponse = WebEx.Response
            If response IsNot Nothing AndAlso FtpStatusCode.ActionNotTakenFileUnavailable = response.StatusCode Then
                found = False
            End If
        End Try

        Return found

    End Function
    ''' <summary>
    ''' Optionally shows a message box, then always appends a time-stamped entry to Error.log and
    ''' shows "subject FAULT" in the status bar.
    ''' </summary>
    Public Sub DisplayExMsg(ex As Exception, subject As String, sTitle As String, sMsg As String, bDisplayBox As Boolean)

        If bDisplayBox Then
            MessageBox.Show(sMsg & vbCrLf & vbCrLf & ex.Message, "SCIT PRO - " & sTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        Dim writerex As StreamWriter = My.Computer.FileSystem.OpenTextFileWriter("Error.log", True)
        writerex.WriteLine(Date.Now & " - " & ex.ToString & ex.Source)
        writerex.Close()

        ScitForm.ToolStripStatusLabel4.Text = subject & " FAULT"

    End Sub

    ''' <summary>
    ''' Returns at once when spoken alerts are off. The synthesizer runs slower than normal (Rate
    ''' -2) at the configured volume and voice. Speak blocks until the sentence ends, and a
    ''' voiceIndex outside the installed voices throws, which is shown in a message box.
    ''' </summary>
    Public Sub PlayAlerts(soundText As String)


        Try
            If Not ConfigurationSettings.bPlayAlerts Then Exit Sub

            Using synth As New Synthesis.SpeechSynthesizer
                synth.Rate = -2
                synth.Volume = AlarmSettings.voiceVol

                Dim value As String = synth.GetInstalledVoices.Item(AlarmSettings.voiceIndex).VoiceInfo.Name.ToString
                synth.SelectVoice(value)
                synth.Speak(soundText)
            End Using

        Catch ex As Exception

            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Status text is "FILTERS" when any filter criterion is enabled, plus spacing and "ALARMS"
    ''' when any alarm type is on. With only alarms, the text starts with the spacing; with neither,
    ''' the label is cleared.
    ''' </summary>
    Public Sub AlarmFilterCheck()

        Dim statusText As String = Nothing

        If FilterSettings.tvs_check Then statusText = "FILTERS"
        If FilterSettings.meso_check Then statusText = "FILTERS"
        If FilterSettings.posh_check Then statusText = "FILTERS"
        If FilterSettings.poh_check Then statusText = "FILTERS"
        If FilterSettings.hail_check Then statusText = "FILTERS"
        If FilterSettings.vil_check Then statusText = "FILTERS"
        If FilterSettings.dbz_check Then statusText = "FILTERS"
        If FilterSettings.tops_check Then statusText = "FILTERS"
        If FilterSettings.dbzheight_check Then statusText = "FILTERS"
        If FilterSettings.gust_check Then statusText = "FILTERS"


        If AlarmSettings.tvs_check = True Or _
              AlarmSettings.meso_check = True Or _
              AlarmSettings.severeHail_check = True Or _
              AlarmSettings.Hail_check = True Then

            statusText += Space(10) & "ALARMS"
        End If
        ScitForm.ToolStripStatusLabel3.Text = statusText

    End Sub

    ''' <summary>
    ''' Reads FTPSettings.bin, which WriteFTPFile produces. A missing file or unreadable data throws
    ''' to the caller.
    ''' </summary>
    Public Function ReadFTPFile() As Ftp_settings_type
        Dim myFile As String = "FTPSettings.bin"
        Dim myFormatter As New BinaryFormatter
        Dim myStream As New FileStream(myFile, FileMode.Open)
        Dim rc As Ftp_settings_type
        rc = myFormatter.Deserialize(myStream)
        myStream.Close()
        myStream = Nothing
        Return rc

    End Function

    ''' <summary>
    ''' Serializes the FTP settings with BinaryFormatter to the file ReadFTPFile reads. Errors are
    ''' not caught.
    ''' </summary>
    Public Sub WriteFTPFile(rc As Ftp_settings_type)
        Dim myFile As String = "FTPSettings.bin"
        Dim myFormatter As New BinaryFormatter
        Dim myStream As New FileStream(myFile, FileMode.OpenOrCreate, FileAccess.Write)
        myFormatter.Serialize(myStream, rc)
        myStream.Close()
        myStream = Nothing
    End Sub

End Module
