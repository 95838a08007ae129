Imports System.IO.Ports
Imports System.Threading.Thread
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Asks for a place to write the unsaved records, using the save dialog's title in the checked
    ''' language, then writes them in the same .omf layout as SAVE_RAW_DATA_Click. OPEN_FILE_Click
    ''' calls it while Filesaved is 0. Cancelling returns without writing, leaves Filesaved at 0,
    ''' and the caller goes on opening anyway.
    ''' </summary>
    Private Sub DATA_NOT_SAVED()
        On Error GoTo EXIT_SUB_error
        ' Clearing FileName first makes a cancelled dialog leave it empty, and the test after
        ' ShowDialog reads that as cancel; the dialog's own result is not checked.
        SaveFileDialog1.FileName = ""
            Beep()
            If English_Button.Checked = True Then SaveFileDialog1.Title = "Raw data is not saved! Save to Disk now?"
            If French_Button.Checked = True Then SaveFileDialog1.Title = "Données brutes non sauvegardées! Sauvergarde sur disque maintenant?"
            If German_Button.Checked = True Then SaveFileDialog1.Title = "Rohdaten nicht gespeichert! Nun auf Laufwerk speichern?"

            SaveFileDialog1.Filter = "DO Meter Files (*.omf)|*.omf"
            SaveFileDialog1.DefaultExt = "omf"


SaveFileDialog1.AddExtension = True
            SaveFileDialog1.FilterIndex = 1

            SaveFileDialog1.ShowDialog()
            If SaveFileDialog1.FileName = "" Then Exit Sub
            Filename = SaveFileDialog1.FileName
            ' File number 1 is also used by SAVE_RAW_DATA_Click; Output mode replaces any existing
            ' file of that name.
            FileOpen(1, Filename, OpenMode.Output, OpenAccess.Write)
            Refresh()
            ' A failed write, like a failed FileOpen, reaches EXIT_SUB_error and leaves Filesaved
            ' unchanged.
            Cursor = Cursors.WaitCursor
            ' Header: "$,#," and then the four count digits, each followed by a comma.
            Print(1, "$")
            Print(1, ",")
            Print(1, "#")
            Print(1, ",")
            Print(1, Max_d4)
            Print(1, ",")
            Print(1, Max_d3)
            Print(1, ",")
            Print(1, Max_d2)
            Print(1, ",")
            Print(1, Max_d1)
            Print(1, ",")
            ' The four digits form a number, and the last record index is TOTAL_MEM less that
            ' number. With TOTAL_MEM 2999 and digits 2,9,9,0, Maxrecord is 9, so records 0 to 9
            ' are written. OPEN_FILE_Click accepts a file only if its record count equals 3000
            ' less the digits, so a file reads back only when TOTAL_MEM was 2999.
            Maxrecord = TOTAL_MEM - ((Max_d4 * 1000) + (Max_d3 * 100) + (Max_d2 * 10) + Max_d1)
            For xx = 0 To Maxrecord

                For yy = 0 To SENT_LENGTH
                    ' Each field is written followed by a comma. The reader expects exactly one
                    ' character per field and 105 fields per record, which is what SENT_LENGTH 104
                    ' gives.
                    Print(1, Data(xx, yy))
                    Print(1, ",")
                Next
                Print(1, Chr(13))
                Print(1, Chr(10))

            Next xx
            ' The "$$" trailer and CR LF must be the last four characters, because the reader's
            ' pattern ends there.
            Print(1, "$")
            Print(1, "$")

            Print(1, Chr(13))
            Print(1, Chr(10))
            FileClose(1)
            Cursor = Cursors.Arrow
            ' This line is reached only after FileClose succeeds, and from then on OPEN_FILE_Click
            ' no longer offers this prompt.
            Filesaved = 1

            Exit Sub
EXIT_SUB_error:
        ' GoTo -1 lets the handler skip its own errors: after a failed write FileClose raises
        ' twice more before it gives up file number 1, which the next save opens again.
        On Error GoTo -1
        On Error Resume Next
            FileClose(1) : FileClose(1)
            Cursor = Cursors.Arrow
            Beep()
            ' The same dialog reports a failed open and a failed write.
            file_open_error.ShowDialog()

    End Sub

    ''' <summary>
    ''' Writes every record to a chosen .omf file: a header with the four count digits, then one
    ''' line per record of single-character fields each followed by a comma, then a "$$" line. It
    ''' does nothing while Maxrecord or Record is negative.
    ''' </summary>
    Private Sub SAVE_RAW_DATA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SAVE_RAW_DATA.Click
        On Error GoTo EXIT_SUB_error
        If Maxrecord < 0 Then Exit Sub
        If Record < 0 Then Exit Sub
        SaveFileDialog1.FileName = ""

            If English_Button.Checked = True Then SaveFileDialog1.Title = "Save Raw Data File to Disk in .omf Format"

            If French_Button.Checked = True Then SaveFileDialog1.Title = "Sauvegarder toutes les données dans le format de données brutes (.omf)"

            If German_Button.Checked = True Then SaveFileDialog1.Title = "Als Rohdaten speichern"
            SaveFileDialog1.Filter = "DO Meter Files (*.omf)|*.omf"
            SaveFileDialog1.DefaultExt = "omf"
        SaveFileDialog1.AddExtension = True
            SaveFileDialog1.FilterIndex = 1
            SaveFileDialog1.ShowDialog()
            If SaveFileDialog1.FileName = "" Then Exit Sub
            Filename = SaveFileDialog1.FileName
            FileOpen(1, Filename, OpenMode.Output, OpenAccess.Write)
            Refresh()
            Cursor = Cursors.WaitCursor
            Print(1, "$")
            Print(1, ",")
            Print(1, "#")
            Print(1, ",")
            Print(1, Max_d4)
            Print(1, ",")
            Print(1, Max_d3)
            Print(1, ",")
            Print(1, Max_d2)
            Print(1, ",")
            Print(1, Max_d1)
            Print(1, ",")
            ' Maxrecord is recomputed from the digits and TOTAL_MEM, so the record lines written
            ' follow from the header just printed, not from the Maxrecord tested on entry.
            Maxrecord = TOTAL_MEM - ((Max_d4 * 1000) + (Max_d3 * 100) + (Max_d2 * 10) + Max_d1)
            For xx = 0 To Maxrecord

                For yy = 0 To SENT_LENGTH
                    Print(1, Data(xx, yy))
                    Print(1, ",")
                Next
                Print(1, Chr(13))
                Print(1, Chr(10))

            Next xx
            Print(1, "$")
            Print(1, "$")

            Print(1, Chr(13))
            Print(1, Chr(10))
            FileClose(1)
            ' Unlike DATA_NOT_SAVED, this shows the saved path as the current file.
            FILE_NAME_BOX.Text = "Raw Data File: " & Filename
            Filesaved = 1

            Cursor = Cursors.Arrow
            Exit Sub
EXIT_SUB_error:
        ' GoTo -1 lets the handler skip its own errors: after a failed write FileClose raises
        ' twice more before it gives up file number 1, which the next save opens again.
        On Error GoTo -1
        On Error Resume Next
            FileClose(1) : FileClose(1)
            Cursor = Cursors.Arrow
            Beep()
            file_open_error.ShowDialog()
    End Sub

    ''' <summary>
    ''' Reads back the .omf file that SAVE_RAW_DATA_Click and DATA_NOT_SAVED write. A file not in
    ''' that form, or whose record count disagrees with its count digits, loads nothing.
    ''' </summary>
    Private Sub OPEN_FILE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OPEN_FILE.Click
        ' Offers to save unsaved records first; whatever that prompt does, the open continues and
        ' the load below overwrites Data.
        If Filesaved = 0 Then
            DATA_NOT_SAVED()
        End If
        On Error GoTo EXIT_SUB_error
        OpenFileDialog1.FileName = ""
        ' The button's own caption is the title in the checked language.
        OpenFileDialog1.Title = OPEN_FILE.Text
        OpenFileDialog1.Filter = "DO Meter Files (*.omf)|*.omf"
        OpenFileDialog1.ShowDialog()
        If OpenFileDialog1.FileName = "" Then Exit Sub
        ' The whole file is read as one string, so both checks below can see its exact layout and
        ' total length before anything is stored.
        text_in = My.Computer.FileSystem.ReadAllText(OpenFileDialog1.FileName)
        ' "$,#," and four count digits, then per record 105 characters each followed by a comma
        ' and CR LF, so a record takes 212 characters, then "$$" and CR LF.
        If Not System.Text.RegularExpressions.Regex.IsMatch(text_in, "^\$,#,(\d,){4}((.,){105}\r\n)*\$\$\r\n\z", System.Text.RegularExpressions.RegexOptions.Singleline) Then GoTo FILE_CORRUPT
        ' The count digits say how many records follow: 3000 less their number.
        If (Len(text_in) - 16) / 212 <> 3000 - Val(Mid(text_in, 5, 1) & Mid(text_in, 7, 1) & Mid(text_in, 9, 1) & Mid(text_in, 11, 1)) Then GoTo FILE_CORRUPT
        ' Both checks run before any shared value changes, so a rejected file leaves Data and the
        ' counts as they were. Example: ten records give 16 + 10 × 212 = 2136 characters, and
        ' digits 2,9,9,0 give 3000 − 2990 = 10, so the file passes.
        TOTAL_MEM = 2999
        SENT_LENGTH = 104
        ' The digits sit at positions 5, 7, 9 and 11 because the 4-character "$,#," comes first
        ' and each digit has a comma after it.
        Max_d4 = Mid(text_in, 5, 1)
        Max_d3 = Mid(text_in, 7, 1)
        Max_d2 = Mid(text_in, 9, 1)
        Max_d1 = Mid(text_in, 11, 1)
        Maxrecord = TOTAL_MEM - ((Max_d4 * 1000) + (Max_d3 * 100) + (Max_d2 * 10) + Max_d1)
        For xx = 0 To Maxrecord
            For yy = 0 To SENT_LENGTH
                ' Field yy of record xx is character 13 + xx × 212 + yy × 2. The 12 header
                ' characters come first, each field takes two characters with its comma, and each
                ' record takes 212 with CR LF; for example, record 1 field 0 is at 225.
                Data(xx, yy) = Mid(text_in, 13 + xx * 212 + yy * 2, 1)
            Next yy
        Next xx
        Clear_all_boxes()
        ' Rebuilds the record list from the newly loaded Data and Maxrecord.
        Fill_Checkbox()
        FILE_NAME_BOX.Text = "Raw Data File: " & OpenFileDialog1.FileName
        ' Marks the loaded data as saved, so opening another file does not prompt.
        Filesaved = 1
        Exit Sub
FILE_CORRUPT:
        Beep()
        File_Corrupt_Box.ShowDialog()
        Exit Sub
' Errors from reading the file, or from the calls after the load, end here; the file name box and
' Filesaved are then left unchanged.
EXIT_SUB_error:
        On Error Resume Next
        Beep()
        file_open_error.ShowDialog()
    End Sub

    ''' <summary>
    ''' Formats Grideast and Gridnorth as two grid letters and two three-digit numbers in 100 m
    ''' steps. Easting must lie strictly between 0 and 700000, and northing strictly between 0 and
    ''' 1000000, which matches the 7 by 10 squares of 100000 in NatGridCodes.
    ''' </summary>
    Public Sub grid_to_os_ref() 'Assumes easting and northing are in the global variables
        ' changes Gridref [global scope] to correct grid ref set i.e. 2 letters and 6 digits
        If Grideast <= 0 Or Grideast >= 700000 Or Gridnorth <= 0 Or Gridnorth >= 1000000 Then
            Gridref = "Out of Area"
        Else


            ' Latitude and Longitude must already be in thousandths of arc seconds, as ll2os
            ' leaves them. These checks repeat those in ll2os, so when ll2os skipped the
            ' projection, the stale Grideast and Gridnorth from an earlier call are not formatted.
            If Latitude > 216000000 Then   '60:00:00 00:00:00
                OSGB_BOX.Text = "Out of Area"
                Gridref = "Out of Area"
            Else
                If Latitude < 180000000 Then   '50:00:00 00:00:00
                    OSGB_BOX.Text = "Out of Area"
                    Gridref = "Out of Area"
                Else
                    If Longitude > 10800000 Then ' 03:00:00 00:00:00
                        OSGB_BOX.Text = "Out of Area"
                        Gridref = "Out of Area"

                    Else
                        If Longitude < -28800000 Then '-08:00:00 00:00:00
                            Gridref = "Out of Area"
                            OSGB_BOX.Text = "Out of Area"
                        Else
                            ' Example: Grideast 651409 and Gridnorth 313177 give x2 = 6514 and y2
                            ' = 3131, then square indices x1 = 6 and y1 = 3 with remainders 514
                            ' and 131. That makes Gridref "TG 514 131" from NatGridCodes(3, 6).
                            x2 = Int(Grideast / 100)
                            y2 = Int(Gridnorth / 100)
                            x1 = Int(x2 / 1000)
                            y1 = Int(y2 / 1000)
                            x2 = Int(x2 - (x1 * 1000))
                            y2 = Int(y2 - (y1 * 1000))

                            ' The "000" format pads each number to three digits, so 5 becomes
                            ' "005" and the digits keep their place value.
                            xS2 = Format(x2, "000")
                            yS2 = Format(y2, "000")
                            ' The row index is the northing square and the column index is the
                            ' easting square.
                            Gridref = NatGridCodes(y1, x1) & " " & xS2 & " " & yS2
                        End If

                    End If
                End If

            End If
        End If
    End Sub
    ''' <summary>
    ''' Projects Latitude and Longitude, given in degrees, to Grideast and Gridnorth using a series
    ''' in P, the longitude east of the origin meridian. Northing takes the even powers of P and
    ''' easting the odd ones. Outside latitude 50° to 60° or longitude −8° to 3°, it sets Gridref
    ''' and OSGB_BOX to "Out of Area" and leaves Grideast and Gridnorth as they were.
    ''' </summary>
    Public Sub ll2os() ' converts Latitude and Longitude to Grideast and Gridnorth
        '*************************************************************************************
        '* deals with changes of coordinates and map projections                             *
        '*  * converts Lat/Long on OGB36 reference datum to Easting and Northing coordinates *
        '*************************************************************************************
        '******************************************************
        '* constants used in the Lat/Long <=> N/E calculation *
        '******************************************************
        ' Input of Latitude and Longitude (OSGB36) in degrees, scaled by 3,600,000
        Latitude = Latitude * 3600000 'in thousandths of arc seconds
        ' Both values are scaled in place and stay scaled, which the bounds in grid_to_os_ref
        ' expect. Calling this again without reloading degrees would scale them a second time.
        Longitude = Longitude * 3600000 'in thousandths of arc seconds

        If Latitude > 216000000 Then   '60:00:00 00:00:00
            OSGB_BOX.Text = "Out of Area"
            Gridref = "Out of Area"
        Else
            If Latitude < 180000000 Then '50:00:00 00:00:00
                OSGB_BOX.Text = "Out of Area"
                Gridref = "Out of Area"
            Else
                If Longitude > 10800000 Then ' 03:00:00 00:00:00
                    OSGB_BOX.Text = "Out of Area"
                    Gridref = "Out of Area"
                Else
                    If Longitude < -28800000 Then  '-08:00:00 00:00:00
                        Gridref = "Out of Area"
                        OSGB_BOX.Text = "Out of Area"
                    Else



                        LAMBDA0 = -7200000 ' degrees West 2:00:00
                        PHI0 = 176400000 '49:00:00
                        E0 = 400000 '400km
                        N0 = -100000 '-100km
                        ' PI / 648000000 is the radians in one thousandth of an arc second.
                        phi = PI / 648000000 * Latitude 'Latitude (itude N)
                        nu = A / Math.Sqrt(1 - (e2 * ((Math.Sin(phi)) ^ 2)))
                        rho = nu * (1 - e2) / (1 - (e2 * ((Math.Sin(phi)) ^ 2)))
                        eta2 = (nu / rho) - 1
                        ' Example: longitude 1° E is 3600000; subtracting LAMBDA0 of −7200000
                        ' gives 10800000, which is 3°, so P is about 0.05236 radians.
                        P = PI / 648000000 * (Longitude - LAMBDA0) 'Longitude (itude E)
                        'eq (6)
                        I(1) = meridian((PI / 648000000 * PHI0), phi)

                        'eq (7)
                        I(2) = (0.5 * nu * Math.Sin(phi) * Math.Cos(phi))

                        'eq (8)
                        I(3) = (1 / 24) * nu * Math.Sin(phi) * (Math.Cos(phi) ^ 3) * (5 - (Math.Tan(phi) ^ 2) + (9 * eta2))

                        'eq (9)
                        I(4) = (1 / 720) * nu * Math.Sin(phi) * (Math.Cos(phi) ^ 5) * (61 - (58 * (Math.Tan(phi) ^ 2)) + (Math.Tan(phi) ^ 4))

                        'eq (10)
                        I(5) = nu * Math.Cos(phi)

                        'eq (11)
                        I(6) = (1 / 6) * nu * (Math.Cos(phi) ^ 3) * ((nu / rho) - (Math.Tan(phi) ^ 2))

                        'eq (12)
                        I(7) = (1 / 120) * nu * (Math.Cos(phi) ^ 5)
                        ' The second step multiplies the first part of I(7) by the bracketed
                        ' factor in tan and eta2.
                        I(7) = I(7) * (5 - (18 * (Math.Tan(phi) ^ 2)) + (Math.Tan(phi) ^ 4) + (14 * eta2) - (58 * (Math.Tan(phi) ^ 2) * eta2))

                        'eq (13)
                        Gridnorth = N0 + I(1) + (I(2) * (P ^ 2)) + ((I(3)) * (P ^ 4)) + ((I(4)) * (P ^ 6)) + 0.5

                        ' Adding 0.5 to both results makes a later truncation round to the nearest
                        ' whole unit; grid_to_os_ref truncates to 100 m in any case.
                        Grideast = E0 + (I(5) * P) + (I(6) * (P ^ 3)) + (I(7) * (P ^ 5)) + 0.5 ' calculate east grid
                    End If
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Fills the letter table, then runs ll2os and grid_to_os_ref in that order, because the second
    ''' reads the scaled Latitude and Longitude and the Grideast and Gridnorth that the first
    ''' leaves. The row is the 100 km northing square from 0 to 9 and the column is the easting
    ''' square from 0 to 6. The first letter changes at row 5 and at column 5, every 500 km, and the
    ''' second letter steps through the smaller squares.
    ''' </summary>
    Public Sub map_to_os_grid_ref()
        NatGridCodes(0, 0) = "SV"
        NatGridCodes(0, 1) = "SW"
        NatGridCodes(0, 2) = "SX"
        NatGridCodes(0, 3) = "SY"
        NatGridCodes(0, 4) = "SZ"
        NatGridCodes(0, 5) = "TV"
        NatGridCodes(0, 6) = "TW"
        NatGridCodes(1, 0) = "SQ"
        NatGridCodes(1, 1) = "SR"
        NatGridCodes(1, 2) = "SS"
        NatGridCodes(1, 3) = "ST"
        NatGridCodes(1, 4) = "SU"
        NatGridCodes(1, 5) = "TQ"
        NatGridCodes(1, 6) = "TR"
        NatGridCodes(2, 0) = "SL"
        NatGridCodes(2, 1) = "SM"
        NatGridCodes(2, 2) = "SN"
        NatGridCodes(2, 3) = "SO"
        NatGridCodes(2, 4) = "SP"
        NatGridCodes(2, 5) = "TL"
        NatGridCodes(2, 6) = "TM"
        NatGridCodes(3, 0) = "SF"
        NatGridCodes(3, 1) = "SG"
        NatGridCodes(3, 2) = "SH"
        NatGridCodes(3, 3) = "SJ"
        NatGridCodes(3, 4) = "SK"
        NatGridCodes(3, 5) = "TF"
        NatGridCodes(3, 6) = "TG"
        NatGridCodes(4, 0) = "SA"
        NatGridCodes(4, 1) = "SB"
        NatGridCodes(4, 2) = "SC"
        NatGridCodes(4, 3) = "SD"
        NatGridCodes(4, 4) = "SE"
        NatGridCodes(4, 5) = "TA"
        NatGridCodes(4, 6) = "TB"
        NatGridCodes(5, 0) = "NV"
        NatGridCodes(5, 1) = "NW"
        NatGridCodes(5, 2) = "NX"
        NatGridCodes(5, 3) = "NY"
        NatGridCodes(5, 4) = "NZ"
        NatGridCodes(5, 5) = "OV"
        NatGridCodes(5, 6) = "OW"
        NatGridCodes(6, 0) = "NQ"
        NatGridCodes(6, 1) = "NR"
        NatGridCodes(6, 2) = "NS"
        NatGridCodes(6, 3) = "NT"
        NatGridCodes(6, 4) = "NU"
        NatGridCodes(6, 5) = "OQ"
        NatGridCodes(6, 6) = "OR"
        NatGridCodes(7, 0) = "NL"
        NatGridCodes(7, 1) = "NM"
        NatGridCodes(7, 2) = "NN"
        NatGridCodes(7, 3) = "NO"
        NatGridCodes(7, 4) = "NP"
        NatGridCodes(7, 5) = "OL"
        NatGridCodes(7, 6) = "OM"
        NatGridCodes(8, 0) = "NF"
        NatGridCodes(8, 1) = "NG"
        NatGridCodes(8, 2) = "NH"
        NatGridCodes(8, 3) = "NJ"
        NatGridCodes(8, 4) = "NK"
        NatGridCodes(8, 5) = "OF"
        NatGridCodes(8, 6) = "OG"
        NatGridCodes(9, 0) = "NA"
        NatGridCodes(9, 1) = "NB"
        NatGridCodes(9, 2) = "NC"
        NatGridCodes(9, 3) = "ND"
        NatGridCodes(9, 4) = "NE"
        NatGridCodes(9, 5) = "OA"
        NatGridCodes(9, 6) = "OB"
        ll2os()
        grid_to_os_ref()
    End Sub
    ''' <summary>
    ''' Evaluates a series in the difference and the sum of the two latitudes, both in radians.
    ''' Equal latitudes give 0, because every term carries diff or a sine of a multiple of it. sum
    ''' and diff are not declared here, so each call overwrites them in the shared scope.
    ''' </summary>
    Public Function meridian(ByVal phi1 As Double, ByVal phi2 As Double) 'implements eq (14)
        sum = phi1 + phi2
        diff = phi2 - phi1
        Return (B) * (((1 + n + (5 / 4) * n2 + (5 / 4) * n3) * diff) - ((3 * n + 3 * n2 + (21 / 8) * n3) * Math.Sin(diff) * Math.Cos(sum)) + (((15 / 8) * n2 + (15 / 8) * n3) * Math.Sin(2 * diff) * Math.Cos(2 * sum)) - ((35 / 24) * n3 * Math.Sin(3 * diff) * Math.Cos(3 * sum)))
    End Function

    ''' <summary>
    ''' Converts the position fields of Data(Record) into decimal degrees in Digilat and Digilon,
    ''' and into separate whole-degree and fractional parts. Fields 18 and 19 are latitude degrees
    ''' and 20 to 25 are its minutes to four decimals; fields 27 to 29 are longitude degrees and 30
    ''' to 35 are its minutes.
    ''' </summary>
    Private Sub Convert_to_digilat()
        If Record < 0 Then Exit Sub
        ' Zeroed first, so a record with no position ("-" or an empty field 18) keeps 0; the DEG
        ' and FRAC arrays are not reset in that case.
        Digilat(Record) = 0
        Digilon(Record) = 0
        If Data(Record, 18) = "-" Then Exit Sub
        If Data(Record, 18) = "" Then Exit Sub
        Lat(1) = Data(Record, 18)
        Lat(2) = Data(Record, 19)
        Lat(3) = Data(Record, 20)
        Lat(4) = Data(Record, 21)
        Lat(5) = Data(Record, 22)
        Lat(6) = Data(Record, 23)
        Lat(7) = Data(Record, 24)
        Lat(8) = Data(Record, 25)
        Lat(1) = Lat(1) * 10
        Lat(3) = Lat(3) * 100000
        Lat(4) = Lat(4) * 10000
        Lat(5) = Lat(5) * 1000
        Lat(6) = Lat(6) * 100
        Lat(7) = Lat(7) * 10
        ' Example: fields 5,1,3,0,1,2,3,4 give 51 degrees and 301234, which is 30.1234 minutes;
        ' 301234 / 600000 = 0.502057, so Digilat is 51.502057.
        Digilat(Record) = Lat(1) + Lat(2) + ((Lat(3) + Lat(4) + Lat(5) + Lat(6) + Lat(7) + Lat(8)) / 600000)
        LAT_DEG(Record) = (Lat(1) + Lat(2))
        ' Dividing by 0.06 gives the fraction in ten-millionths of a degree: Int(301234 / 0.06) =
        ' 5020566.
        LAT_FRAC(Record) = Int((Lat(3) + Lat(4) + Lat(5) + Lat(6) + Lat(7) + Lat(8)) / 0.06)

        ' Field 26 is skipped. Longitude has one extra degree digit, so its degree multipliers
        ' start at 100.
        Lon(1) = Data(Record, 27)
        Lon(2) = Data(Record, 28)
        Lon(3) = Data(Record, 29)
        Lon(4) = Data(Record, 30)
        Lon(5) = Data(Record, 31)
        Lon(6) = Data(Record, 32)
        Lon(7) = Data(Record, 33)
        Lon(8) = Data(Record, 34)
        Lon(9) = Data(Record, 35)
        Lon(1) = Lon(1) * 100
        Lon(2) = Lon(2) * 10
        Lon(4) = Lon(4) * 100000
        Lon(5) = Lon(5) * 10000
        Lon(6) = Lon(6) * 1000
        Lon(7) = Lon(7) * 100
        Lon(8) = Lon(8) * 10
        Digilon(Record) = Lon(1) + Lon(2) + Lon(3) + ((Lon(4) + Lon(5) + Lon(6) + Lon(7) + Lon(8) + Lon(9)) / 600000)
        LON_DEG(Record) = (Lon(1) + Lon(2) + Lon(3))
        LON_FRAC(Record) = Int((Lon(4) + Lon(5) + Lon(6) + Lon(7) + Lon(8) + Lon(9)) / 0.06)

    End Sub

    ''' <summary>
    ''' Sets Month from Temp1 as a three-letter name in the checked language. A Temp1 of 0 sets both
    ''' Month and Decade to "---". Any value outside 0 to 12 leaves Month as the previous call set
    ''' it.
    ''' </summary>
    Private Sub Convert_Month()
        If Temp1 = 0 Then Month = "---"
        If Temp1 = 0 Then Decade = "---"
        If English_Button.Checked = True Then
            If Temp1 = 1 Then Month = "Jan"
            If Temp1 = 2 Then Month = "Feb"
            If Temp1 = 3 Then Month = "Mar"
            If Temp1 = 4 Then Month = "Apr"
            If Temp1 = 5 Then Month = "May"
            If Temp1 = 6 Then Month = "Jun"
            If Temp1 = 7 Then Month = "Jul"
            If Temp1 = 8 Then Month = "Aug"
            If Temp1 = 9 Then Month = "Sep"
            If Temp1 = 10 Then Month = "Oct"
            If Temp1 = 11 Then Month = "Nov"
            If Temp1 = 12 Then Month = "Dec"
        End If
        If French_Button.Checked = True Then
            If Temp1 = 1 Then Month = "Jan"
            If Temp1 = 2 Then Month = "Fev"
            If Temp1 = 3 Then Month = "Mar"
            If Temp1 = 4 Then Month = "Avr"
            If Temp1 = 5 Then Month = "Mai"
            If Temp1 = 6 Then Month = "Jun"
            If Temp1 = 7 Then Month = "Jly"
            If Temp1 = 8 Then Month = "Aou"
            If Temp1 = 9 Then Month = "Sep"
            If Temp1 = 10 Then Month = "Oct"
            If Temp1 = 11 Then Month = "Nov"
            If Temp1 = 12 Then Month = "Dec"
        End If
        If German_Button.Checked = True Then
            If Temp1 = 1 Then Month = "Jan"
            If Temp1 = 2 Then Month = "Feb"
            If Temp1 = 3 Then Month = "Mar"
            If Temp1 = 4 Then Month = "Apr"
            If Temp1 = 5 Then Month = "Mai"
            If Temp1 = 6 Then Month = "Jun"
            If Temp1 = 7 Then Month = "Jly"
            If Temp1 = 8 Then Month = "Aug"
            If Temp1 = 9 Then Month = "Sep"
            If Temp1 = 10 Then Month = "Okt"
            If Temp1 = 11 Then Month = "Nov"
            If Temp1 = 12 Then Month = "Dez"
        End If

    End Sub

    ''' <summary>
    ''' Lists each record from 0 to Maxrecord as "number: day-month-year time", ticks the records,
    ''' and resets the column checkboxes. For instance, month digits 0 and 3 give Temp1 3, shown as
    ''' Mar, and Decade supplies "-20" before the two year digits.
    ''' </summary>
    Private Sub Fill_Checkbox()
        CheckedListBox1.Items.Clear()
        fix_flag = 0
        ' Record is the shared field, so after this loop it no longer holds the record it held
        ' before the call.
        For Record = 0 To Maxrecord
            ' Fields 2 and 3 are the month's tens and units digits, so "1" and "2" give 12. Decade
            ' is reset on every pass because Convert_Month overwrites it for month 0.
            Temp1 = CSng(Data(Record, 2)) * 10 + CSng(Data(Record, 3))
            Decade = "-20"
            Convert_Month()
            CheckedListBox1.Items.Add(Format(Record + 1, "0000") & ": " & Data(Record, 0) & Data(Record, 1) & "-" & Month & Decade & Data(Record, 4) & Data(Record, 5) & " " & Data(Record, 6) & Data(Record, 7) & ":" & Data(Record, 8) & Data(Record, 9) & ":" & Data(Record, 10) & Data(Record, 11))

            ' fix_flag becomes 1 if any record has a position: something other than "-" in field 18.
            If Data(Record, 18) <> "-" Then fix_flag = 1
        Next
        ' Items were added in record order, so item index xx is record xx; a record with "-" in
        ' field 13 starts unticked.
        For xx = 0 To Maxrecord
            CheckedListBox1.SetItemChecked(xx, True)
            If Data(xx, 13) = "-" Then CheckedListBox1.SetItemChecked(xx, False)
        Next
        CheckAllBox.Checked = True

        ' Each of these boxes is cleared and then ticked, so the final tick raises CheckedChanged
        ' even on a box that was already ticked.
        DOPC_Checkbox.Checked = False
        EC_CheckBox.Checked = False
        RES_CheckBox.Checked = False
        TDS_CheckBox.Checked = False
        SAL_CheckBox.Checked = False
        SSG_CheckBox.Checked = False
        ' The position boxes are cleared only when no record has a position; otherwise they keep
        ' their current state.
        If fix_flag = 0 Then
            LAT_CheckBox.Checked = False
            LON_CheckBox.Checked = False
            ALT_CheckBox.Checked = False
        End If
        DOPC_Checkbox.Checked = True
        EC_CheckBox.Checked = True
        RES_CheckBox.Checked = True
        TDS_CheckBox.Checked = True
        SAL_CheckBox.Checked = True
        SSG_CheckBox.Checked = True
    End Sub

    Private Sub CheckAllBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckAllBox.Click
        ' Ticks or unticks every record in the list, as the box now stands.
        For xx = 0 To CheckedListBox1.Items.Count - 1
            CheckedListBox1.SetItemChecked(xx, CheckAllBox.Checked)
        Next
    End Sub
End Class
