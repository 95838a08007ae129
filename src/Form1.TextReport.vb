Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the checked records to a plain-text report in the language picked by English_Button,
    ''' French_Button or German_Button. Up to the file being opened, any error jumps to
    ''' FILE_OPEN_ERROR1. After that, errors are ignored, so a failing line is skipped and the
    ''' report still runs on to FileClose. The report is written through file number 1 throughout,
    ''' so no other code may hold that number open while this runs.
    ''' </summary>
    Private Sub SAVE_AS_TEXT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SAVE_AS_TEXT.Click
        ' Creates a report file and saves it. Report can be later printed as a hardcopy or used as a word processor file.
        ' The sequence of processing is as follows:
        '
        ' 1. print title of report. and general information
        ' 2. print start date/time and position(if pos has been recorded). get the start record number
        ' 3. print end date/time and position(if pos has been recorded). get last end record number
        ' 4. print number of readings
        ' 5. print averages
        ' print highest/lowest readings
        ' print calibration(GLP) data report
        ' print full report

        On Error GoTo FILE_OPEN_ERROR1


        ' res_count is form-level and is used as the divisor for average resistivity, so it is
        ' cleared at the start of each export.
        res_count = 0

        'if there is no data then exit
        If Maxrecord < 0 Then
            ' A negative Maxrecord or Record means no records are loaded. The export stops before
            ' any dialog is shown or any file is created.
            Exit Sub
        End If
        ' Record is not declared in this sub, so this tests the value it held before the click.
        ' The passes below reuse Record as their loop counter, and the end of the sub sets it
        ' again from the list's selected index. Its entry value therefore matters only to this
        ' check, which stops the export before any dialog or file appears.
        If Record < 0 Then
            Exit Sub
        End If

        ' if no file has been chosen then exit
        SaveFileDialog1.FileName = ""
        ' Only the title is translated. The filter text is English in every language.
        If English_Button.Checked = True Then
            ' SaveFileDialog1 is a form member. When none of the three language buttons is
            ' checked, the Title is not set here and keeps the text it last held.
            SaveFileDialog1.Title = "Export as a text report"
        End If
        If French_Button.Checked = True Then
            SaveFileDialog1.Title = "Exporter en rapport texte"
        End If
        If German_Button.Checked = True Then
            SaveFileDialog1.Title = "Text-Report exportieren"
        End If
        ' The filter has a single entry, so FilterIndex 1 is the only valid choice. AddExtension
        ' together with DefaultExt makes the dialog append .txt to a name typed without an
        ' extension: typing report saves as report.txt.
        SaveFileDialog1.Filter = "TXT Files (*.txt)|*.txt"
        SaveFileDialog1.AddExtension = True
        SaveFileDialog1.DefaultExt = "txt"
        SaveFileDialog1.FilterIndex = 1
        ' ShowDialog is modal and returns only when the user saves or cancels. Its return value is
        ' discarded, and the FileName test below takes its place.
        SaveFileDialog1.ShowDialog()
        ' The dialog result is not read. Cancel is detected by FileName still being the empty
        ' string it was set to above, and then no file is created.
        If SaveFileDialog1.FileName = "" Then
            Exit Sub
        End If

        ' Filename is kept because the report header prints it.
        Filename = SaveFileDialog1.FileName
        ' Output mode replaces any existing file at that path. A failure to open jumps to
        ' FILE_OPEN_ERROR1.
        FileOpen(1, Filename, OpenMode.Output, OpenAccess.Write)
        ' The wait cursor is set only after FileOpen has succeeded. It goes back to the arrow
        ' after FileClose on the success path, or in FILE_OPEN_ERROR1 if an earlier step failed.
        ' In that case the wait cursor was never shown, so setting the arrow there changes nothing
        ' visible.
        Me.Cursor = Cursors.WaitCursor
        ' From here on a runtime error skips only the statement that failed. A bad field therefore
        ' leaves the previous value of text_out, Temp1 or Month in place instead of stopping the
        ' export. FILE_OPEN_ERROR1 is only reached for errors raised above this line.
        On Error Resume Next


        'print general info
        Print(1, "OxiLink Report")
        ' Print adds no line end of its own, so every line break in the report is written
        ' explicitly with vbCrLf.
        Print(1, vbCrLf)
        ' The report opens with the title, a short dashed rule and line ends. Each later section
        ' follows the same pattern: a heading, vbCrLf, a rule, vbCrLf.
        Print(1, "---------------")
        Print(1, vbCrLf)
        ' Each language test is a separate If. A label appears once only when exactly one language
        ' button is checked, and with none checked the value is printed with no label.
        If English_Button.Checked = True Then
            ' Labels are written without a line end, so the value printed after the three language
            ' tests lands on the same line. For example, File name: is followed directly by the
            ' chosen path.
            Print(1, "File name: ")
        End If
        If French_Button.Checked = True Then
            Print(1, "Nom de fichier: ")
        End If
        If German_Button.Checked = True Then
            Print(1, "Dateiname: ")
        End If
        ' This is the full path returned by the dialog, as chosen by the user.
        Print(1, Filename)
        Print(1, vbCrLf)

        ' Each header line is a language label followed by a text box's contents written as they
        ' stand. If that text contains a line break, the break is written too and the report line
        ' splits there.
        If English_Button.Checked = True Then
            Print(1, "Operator name: ")
        End If
        If French_Button.Checked = True Then
            Print(1, "Nom d'opérateur: ")
        End If
        If German_Button.Checked = True Then
            Print(1, "Operatorname: ")
        End If
        ' The operator, company and site lines are copied as typed from TextBox2, TextBox3 and
        ' TextBox4.
        Print(1, TextBox2.Text)
        Print(1, vbCrLf)

        If English_Button.Checked = True Then
            Print(1, "Company name: ")
        End If
        If French_Button.Checked = True Then
            Print(1, "Nom de compagnie: ")
        End If
        If German_Button.Checked = True Then
            Print(1, "Firmaname: ")
        End If
        Print(1, TextBox3.Text)
        Print(1, vbCrLf)

        If English_Button.Checked = True Then
            Print(1, "Site name: ")
        End If
        If French_Button.Checked = True Then
            Print(1, "Nom de site: ")
        End If
        If German_Button.Checked = True Then
            Print(1, "Platzname: ")
        End If
        Print(1, TextBox4.Text)
        Print(1, vbCrLf)

        ' The second line end leaves one blank line between the header block and the start date.
        Print(1, vbCrLf)

        'print start date time and position
        Maxrecord = TOTAL_MEM - (CSng(Max_d4) * 1000 + CSng(Max_d3) * 100 + CSng(Max_d2) * 10 + CSng(Max_d1))

        ' Maxrecord was just rebuilt as TOTAL_MEM minus the four digits Max_d4..Max_d1 read as
        ' thousands, hundreds, tens and units. For example, digits 0,1,2,5 give 125, so Maxrecord
        ' becomes TOTAL_MEM - 125. Every loop below runs 0 To Maxrecord, so CheckedListBox1 item i
        ' and Data row i must both exist for each of those indexes. Item i of the list is record
        ' i.
        If English_Button.Checked = True Then
            ' The start label is written before the first pass, so the date that pass settles on
            ' is printed on the same line as the label.
            Print(1, "Start date and time: ")
        End If
        If French_Button.Checked = True Then
            Print(1, "Commencez date et heure: ")
        End If
        If German_Button.Checked = True Then
            Print(1, "Beginnen Sie Datum und Zeit: ")
        End If
        ' The first pass only finds the first checked record. It uses that record for the start
        ' date and time, and seeds every high and low index with it, so the min/max search below
        ' starts from a selected reading.
        For Record = 0 To Maxrecord
            ' GetItemChecked reads the check state, not the selection. A highlighted but unchecked
            ' item is left out of this pass, the counts, the averages and the full listing.
            If CheckedListBox1.GetItemChecked(Record) Then
                ' Temp1 is the two characters in fields 2 and 3 read as one number: "0" and "7"
                ' give 7. Convert_Month is called with Temp1 set this way. The date is fields 0-1,
                ' then Month, then "-20" and fields 4-5, so the year always prints as 20xx. Fields
                ' 6-11 give hh:mm:ss.
                Temp1 = CSng(Data(Record, 2)) * 10 + CSng(Data(Record, 3))
                ' Decade is the fixed text placed between the month and the two stored year
                ' digits, so a stored year of 24 prints as -2024.
                Decade = "-20"
                ' Temp1 is set on the line before this call and Month is read on the next line.
                ' These three steps must stay in this order every time a date is built, here and
                ' in each block below.
                Convert_Month()
                ' Worked example: fields 0 to 11 holding 1,5,0,7,2,4,1,4,3,0,0,5 give Temp1 = 7
                ' and the text 15-, then Month, then -2024, two spaces and 14:30:05.
                text_out = Data(Record, 0) & Data(Record, 1) _
                & "-" & Month & Decade & Data(Record, 4) & Data(Record, 5) & "  " _
                & Data(Record, 6) & Data(Record, 7) & ":" _
                & Data(Record, 8) & Data(Record, 9) & ":" _
                & Data(Record, 10) & Data(Record, 11)
                ' print_pos reads temp_record, so it must point at the start record before
                ' print_pos is called after this loop.
                temp_record = Record
                ' These zero the stored values at the indexes left over from the last export. This
                ' must happen before the indexes are moved to this record below; otherwise it
                ' would zero this record's own slots.
                temp(temp_high) = 0
                temp(temp_low) = 0
                baro(baro_high) = 0
                baro(baro_low) = 0
                dox_mg(do_mg_high) = 0
                dox_mg(do_mg_low) = 0
                dox_pc(do_pc_high) = 0
                dox_pc(do_pc_low) = 0
                ec(ec_high) = 0
                ec(ec_low) = 0
                res(res_high) = 0
                res(res_low) = 0
                tds(tds_high) = 0
                tds(tds_low) = 0
                sal(sal_high) = 0
                sal(sal_low) = 0
                ssg(ssg_high) = 0
                ssg(ssg_low) = 0

                ' All eighteen high and low indexes start at the first checked record. The third
                ' pass converts that record before any comparison, so every comparison has a
                ' filled slot to test against.
                temp_high = Record
                temp_low = Record
                baro_high = Record
                baro_low = Record
                do_pc_high = Record
                do_pc_low = Record
                do_mg_high = Record
                do_mg_low = Record
                ec_high = Record
                ec_low = Record
                res_high = Record
                res_low = Record
                tds_high = Record
                tds_low = Record
                sal_high = Record
                sal_low = Record
                ssg_high = Record
                ssg_low = Record

                ' Setting the loop variable to Maxrecord makes Next step past the end. The loop
                ' stops at the first checked record, and temp_record and text_out keep that
                ' record's values.
                Record = Maxrecord
            End If
        Next

        ' When no item is checked, the first pass never assigns text_out. This line then writes
        ' whatever text_out held before the click, and temp_record likewise keeps its earlier
        ' value for print_pos.
        Print(1, text_out)
        Print(1, vbCrLf)

        ' The position label is written only when at least one of the latitude, longitude, OSGB or
        ' UTM boxes is ticked. print_pos below is still called either way.
        If English_Button.Checked = True And (LAT_CheckBox.Checked = True Or LON_CheckBox.Checked = True Or OSGB_CheckBox.Checked = True Or UTM_CheckBox.Checked = True) Then
            Print(1, "Start position: ")
        End If
        If French_Button.Checked = True And (LAT_CheckBox.Checked = True Or LON_CheckBox.Checked = True Or OSGB_CheckBox.Checked = True Or UTM_CheckBox.Checked = True) Then
            Print(1, "Position de début: ")
        End If
        If German_Button.Checked = True And (LAT_CheckBox.Checked = True Or LON_CheckBox.Checked = True Or OSGB_CheckBox.Checked = True Or UTM_CheckBox.Checked = True) Then
            Print(1, "Ausgangsposition: ")
        End If
        ' print_pos sets Record to temp_record before its conversion call. This is harmless here
        ' because the next For loop sets Record again. It also overwrites the form-level Latitude,
        ' Longitude, Lat and Lon, which the end of this sub rebuilds before filling the OSGB and
        ' UTM boxes.
        print_pos()

        ' The two line ends close the position output and leave a blank line before the end date.
        Print(1, vbCrLf)

        Print(1, vbCrLf)

        'print end date time and position
        If English_Button.Checked = True Then
            ' As with the start, the end label is written first, and the date the second pass
            ' settles on follows it on the same line.
            Print(1, "End date and time: ")
        End If
        If French_Button.Checked = True Then
            Print(1, "Finissez date et heure: ")
        End If
        If German_Button.Checked = True Then
            Print(1, "Beenden Sie Datum und Zeit: ")
        End If
        ' The second pass counts the checked records in total_records, which is the divisor for
        ' most averages. Because text_out and temp_record are overwritten for each checked record,
        ' they end up holding the last checked record. That gives the end date, time and position.
        total_records = 0
        ' This pass visits every index with no early exit. The count needs every checked item, and
        ' the last checked record is only known once the loop has finished.
        For Record = 0 To Maxrecord
            If CheckedListBox1.GetItemChecked(Record) Then
                Temp1 = CSng(Data(Record, 2)) * 10 + CSng(Data(Record, 3))
                Decade = "-20"
                Convert_Month()
                text_out = Data(Record, 0) & Data(Record, 1) _
                & "-" & Month & Decade & Data(Record, 4) & Data(Record, 5) & "  " _
                & Data(Record, 6) & Data(Record, 7) & ":" _
                & Data(Record, 8) & Data(Record, 9) & ":" _
                & Data(Record, 10) & Data(Record, 11)
                temp_record = Record
                ' For example, with items 0, 3 and 4 checked, total_records ends at 3 and
                ' temp_record at 4, so the end line shows record 4.
                total_records = total_records + 1
            End If
        Next

        ' With a single checked record, the start and end lines show the same date, time and
        ' position.
        Print(1, text_out)
        Print(1, vbCrLf)

        If English_Button.Checked = True And (LAT_CheckBox.Checked = True Or LON_CheckBox.Checked = True Or OSGB_CheckBox.Checked = True Or UTM_CheckBox.Checked = True) Then
            Print(1, "End position: ")
        End If
        If French_Button.Checked = True And (LAT_CheckBox.Checked = True Or LON_CheckBox.Checked = True Or OSGB_CheckBox.Checked = True Or UTM_CheckBox.Checked = True) Then
            Print(1, "Position de fin: ")
        End If
        If German_Button.Checked = True And (LAT_CheckBox.Checked = True Or LON_CheckBox.Checked = True Or OSGB_CheckBox.Checked = True Or UTM_CheckBox.Checked = True) Then
            Print(1, "Zielposition: ")
        End If
        ' print_pos now reads temp_record as the second pass left it, which is the last checked
        ' record.
        print_pos()

        Print(1, vbCrLf)

        Print(1, vbCrLf)

        If English_Button.Checked = True Then
            Print(1, "Total number of readings: ")
        End If
        If French_Button.Checked = True Then
            Print(1, "Nombre total des mesures: ")
        End If
        If German_Button.Checked = True Then
            Print(1, "Gesamtzahl von Maßen: ")
        End If
        ' total_records is written as a number, not as formatted text. It is the same count that
        ' divides most of the averages below.
        Print(1, total_records)
        Print(1, vbCrLf)
        Print(1, "------------------------------")
        Print(1, vbCrLf)

        ' get the averages
        avg_temp = 0
        ' The nine sums are not declared in this sub. Without this reset, each would carry over
        ' from the previous export and inflate the averages.
        avg_baro = 0
        avg_dopc = 0
        avg_domg = 0
        avg_ec = 0
        avg_res = 0
        avg_tds = 0
        avg_sal = 0
        avg_ssg = 0

        ' The third pass converts each checked record and then compares it. The Convert_ routines
        ' take no arguments and are called with the loop variable Record pointing at the current
        ' row, so each must run before its array is read. The tests are strict > and <, so when
        ' values tie, the earliest checked record is kept as the high or low.
        For Record = 0 To Maxrecord
            ' Array slots are filled only for checked records in this pass. Every later read of
            ' temp, baro, dox_pc, dox_mg, ec, res, tds, sal and ssg goes through a high or low
            ' index or through a checked listing row, and all of these point at records converted
            ' here.
            If CheckedListBox1.GetItemChecked(Record) Then
                ' do averages and find maximum
                Convert_TEMP()
                ' Worked example: checked records 0, 1 and 2 read 12.0, 15.5 and 9.8 degrees. Both
                ' indexes start at 0. Record 1 moves temp_high to 1, record 2 moves temp_low to 2,
                ' and avg_temp sums to 37.3.
                If temp(Record) > temp(temp_high) Then
                    temp_high = Record
                End If
                If temp(Record) < temp(temp_low) Then
                    temp_low = Record
                End If
                avg_temp = avg_temp + temp(Record)
                ' Each Convert_ call fills the slot for Record. The comparison after it reads that
                ' slot and the slot at the stored index, which was filled earlier in this pass or
                ' in this same iteration.
                Convert_BARO()
                If baro(Record) > baro(baro_high) Then
                    baro_high = Record
                End If
                If baro(Record) < baro(baro_low) Then
                    baro_low = Record
                End If
                avg_baro = avg_baro + baro(Record)

                ' Convert_DO is called once, and both dox_mg and dox_pc are read after it. The two
                ' DO units keep separate high and low indexes, so their highest readings can
                ' belong to different records.
                Convert_DO()
                If dox_mg(Record) > dox_mg(do_mg_high) Then
                    do_mg_high = Record
                End If
                If dox_mg(Record) < dox_mg(do_mg_low) Then
                    do_mg_low = Record
                End If
                If dox_pc(Record) > dox_pc(do_pc_high) Then
                    do_pc_high = Record
                End If
                If dox_pc(Record) < dox_pc(do_pc_low) Then
                    do_pc_low = Record
                End If
                avg_dopc = avg_dopc + dox_pc(Record)
                avg_domg = avg_domg + dox_mg(Record)

                ' The EC value converted here is also tested by the resistivity code below.
                ' Convert_EC must therefore run before those tests in each iteration.
                Convert_EC()
                If ec(Record) > ec(ec_high) Then
                    ec_high = Record
                End If
                If ec(Record) < ec(ec_low) Then
                    ec_low = Record
                End If
                avg_ec = avg_ec + ec(Record)

                Convert_RES()
                If res(Record) > res(res_high) Then
                    res_high = Record
                End If
                ' The lowest resistivity only moves to a record whose conductivity is above zero,
                ' so readings with no EC do not become the low.
                If res(Record) < res(res_low) And ec(Record) > 0 Then
                    res_low = Record
                End If
                ' Worked example: the first checked record has zero EC and zero resistivity, so
                ' res_low starts there with value 0. A later record with resistivity 5000 and EC
                ' above zero fails the test above, since 5000 < 0 is false, but this check moves
                ' res_low onto it. While res(res_low) stays zero, each record in turn is taken.
                If res(res_low) = 0 Then
                    res_low = Record ' disregard 0 value
                End If
                ' Resistivity is summed and counted only for records with EC above zero. avg_res
                ' is therefore the mean over res_count records, not over total_records.
                If ec(Record) > 0 Then
                    avg_res = avg_res + res(Record)
                End If
                ' res_count uses the same condition as the sum just above, so the two stay in step
                ' record by record.
                If ec(Record) > 0 Then
                    res_count = res_count + 1
                End If

                Convert_TDS()
                If tds(Record) > tds(tds_high) Then
                    tds_high = Record
                End If
                If tds(Record) < tds(tds_low) Then
                    tds_low = Record
                End If
                avg_tds = avg_tds + tds(Record)

                Convert_SAL()
                If sal(Record) > sal(sal_high) Then
                    sal_high = Record
                End If
                If sal(Record) < sal(sal_low) Then
                    sal_low = Record
                End If
                avg_sal = avg_sal + sal(Record)

                Convert_SSG()
                If ssg(Record) > ssg(ssg_high) Then
                    ssg_high = Record
                End If
                If ssg(Record) < ssg(ssg_low) Then
                    ssg_low = Record
                End If
                avg_ssg = avg_ssg + ssg(Record)
            End If
        Next
        ' Most averages divide by the number of checked records. Resistivity alone divides by
        ' res_count.
        avg_temp = avg_temp / total_records
        ' Worked example: three checked records at 1012, 1015 and 1018 give avg_baro = 3045 / 3 =
        ' 1015.
        avg_baro = avg_baro / total_records
        avg_domg = avg_domg / total_records
        avg_dopc = avg_dopc / total_records
        avg_ec = avg_ec / total_records
        ' Worked example: resistivities 2000 and 4000 with EC above zero, plus a third record with
        ' zero EC, give 6000 / 2 = 3000. Dividing by total_records would have given 2000.
        avg_res = avg_res / res_count
        avg_tds = avg_tds / total_records
        avg_sal = avg_sal / total_records
        avg_ssg = avg_ssg / total_records

        ' Each heading is written only for its own language. With no language button checked, the
        ' heading is left out, but the rule and line ends below are still written.
        If English_Button.Checked = True Then
            Print(1, "Highest readings")
        End If
        If French_Button.Checked = True Then
            Print(1, "Les valeurs les plus élevées")
        End If
        If German_Button.Checked = True Then
            Print(1, "Die höchsten Maße")
        End If
        Print(1, vbCrLf)
        Print(1, "--------------------------------------------------------------------------------")
        Print(1, vbCrLf)

        ' Each highest-reading line has a label, the value and unit, Tag, Date and Time, separated
        ' by tabs and ended by vbCrLf. The same shape repeats for every ticked measurement, and
        ' again for the lowest readings.
        If TEMP_CheckBox.Checked = True Then
            Print(1, "Temp: ")
            Print(1, vbTab)
            ' The highest and lowest temperature are printed as the raw five characters in fields
            ' 12-16, not from temp(). Field 16 is also printed after the range, the average and
            ' each listed value as their unit.
            text_out = Data(temp_high, 12) & Data(temp_high, 13) & Data(temp_high, 14) & Data(temp_high, 15) & Data(temp_high, 16)
            Print(1, text_out)
            Print(1, vbTab)
            Print(1, vbTab)
            If English_Button.Checked = True Then
                Print(1, "Tag: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "Badge: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "Schild: ")
            End If
            ' The Tag is the zero-based record index plus one, padded to four digits: index 6
            ' prints 0007. The full listing numbers its rows the same way, so a tag here matches a
            ' block below.
            Print(1, Format(temp_high + 1, "0000"))
            ' English and French get one more tab here than German does. These per-language tab
            ' counts keep the Date and Time columns lined up, so check them whenever a label
            ' changes length.
            If English_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If French_Button.Checked = True Then
                Print(1, vbTab)
            End If
            Print(1, vbTab)
            If English_Button.Checked = True Then
                Print(1, "Date: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "Date: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "Datum: ")
            End If
            ' Only the date of the high record is printed here. Temp1 and Month are rebuilt from
            ' this record and replace the values left by the passes above.
            Temp1 = CSng(Data(temp_high, 2)) * 10 + CSng(Data(temp_high, 3))
            Decade = "-20"
            Convert_Month()
            text_out = Data(temp_high, 0) & Data(temp_high, 1) _
            & "-" & Month & Decade & Data(temp_high, 4) & Data(temp_high, 5)
            Print(1, text_out)
            Print(1, vbTab)
            If English_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If French_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If English_Button.Checked = True Then
                Print(1, "Time: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "Heure: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "Zeit: ")
            End If
            ' The time is fields 6 to 11 in pairs joined by colons, so 0,9,1,5,3,0 prints
            ' 09:15:30.
            text_out = Data(temp_high, 6) & Data(temp_high, 7) & ":" _
            & Data(temp_high, 8) & Data(temp_high, 9) & ":" _
            & Data(temp_high, 10) & Data(temp_high, 11)
            Print(1, text_out)
            Print(1, vbCrLf)
        End If

        ' The baro line writes one tab before the Tag label, where the temperature line writes
        ' two.
        If BARO_CheckBox.Checked = True Then
            Print(1, "Baro: ")
            Print(1, vbTab)
            ' Field 83 selects the pressure unit. "0" prints the four digits as mb: 1,0,1,3 gives
            ' "1013mb". "1" puts a point before the last digit: 7,6,0,5 gives "760.5mmHg".
            If Data(baro_high, 83) = "0" Then
                text_out = Data(baro_high, 69) & Data(baro_high, 70) & _
                Data(baro_high, 71) & Data(baro_high, 72) & "mb"
            End If
            If Data(baro_high, 83) = "1" Then
                text_out = Data(baro_high, 69) & Data(baro_high, 70) & _
                Data(baro_high, 71) & "." & Data(baro_high, 72) & "mmHg"
            End If
            ' When field 83 holds neither 0 nor 1, text_out is not reassigned, and this line
            ' prints its previous contents.
            Print(1, text_out)
            Print(1, vbTab)
            If English_Button.Checked = True Then
                Print(1, "Tag: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "Badge: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "Schild: ")
            End If
            Print(1, Format(baro_high + 1, "0000"))

            Print(1, vbTab)
            If English_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If French_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If English_Button.Checked = True Then
                Print(1, "Date: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "Date: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "Datum: ")
            End If
            Temp1 = CSng(Data(baro_high, 2)) * 10 + CSng(Data(baro_high, 3))
            Decade = "-20"
            Convert_Month()
            text_out = Data(baro_high, 0) & Data(baro_high, 1) _
            & "-" & Month & Decade & Data(baro_high, 4) & Data(baro_high, 5)
            Print(1, text_out)

            Print(1, vbTab)
            If English_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If French_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If English_Button.Checked = True Then
                Print(1, "Time: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "Heure: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "Zeit: ")
            End If
            text_out = Data(baro_high, 6) & Data(baro_high, 7) & ":" _
            & Data(baro_high, 8) & Data(baro_high, 9) & ":" _
            & Data(baro_high, 10) & Data(baro_high, 11)
            Print(1, text_out)
            Print(1, vbCrLf)
        End If

        If DOPC_Checkbox.Checked = True Then
            If English_Button.Checked = True Then
                Print(1, "DO: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "OD: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "DO: ")
            End If
            Print(1, vbTab)
            Print(1, vbTab)
            ' ##0.0 rounds to one decimal and keeps at least one integer digit: 104.56 prints
            ' 104.6 and 0.84 prints 0.8.
            Print(1, Format(dox_pc(do_pc_high), "##0.0"))
            text_out = "% Sat"
            Print(1, text_out)
            Print(1, vbTab)
            If English_Button.Checked = True Then
                Print(1, "Tag: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "Badge: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "Schild: ")
            End If
            ' The tag for the highest DO % Sat comes from do_pc_high, independent of the mg/L
            ' index, so the two DO lines can show different tags.
            Print(1, Format(do_pc_high + 1, "0000"))
            Print(1, vbTab)
            If English_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If French_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If English_Button.Checked = True Then
                Print(1, "Date: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "Date: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "Datum: ")
            End If
            Temp1 = CSng(Data(do_pc_high, 2)) * 10 + CSng(Data(do_pc_high, 3))
            Decade = "-20"
            Convert_Month()
            text_out = Data(do_pc_high, 0) & Data(do_pc_high, 1) _
            & "-" & Month & Decade & Data(do_pc_high, 4) & Data(do_pc_high, 5)
            Print(1, text_out)
            Print(1, vbTab)
            If English_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If French_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If English_Button.Checked = True Then
                Print(1, "Time: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "Heure: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "Zeit: ")
            End If
            text_out = Data(do_pc_high, 6) & Data(do_pc_high, 7) & ":" _
            & Data(do_pc_high, 8) & Data(do_pc_high, 9) & ":" _
            & Data(do_pc_high, 10) & Data(do_pc_high, 11)
            Print(1, text_out)
            Print(1, vbCrLf)
        End If

        If DOmG_Checkbox.Checked = True Then
            If English_Button.Checked = True Then
                Print(1, "DO: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "OD: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "DO: ")
            End If
            Print(1, vbTab)
            Print(1, vbTab)
            ' #0.00 keeps two decimals: 8.5 prints 8.50 and 0.456 prints 0.46.
            Print(1, Format(dox_mg(do_mg_high), "#0.00"))
            text_out = "mg/L"
            Print(1, text_out)
            Print(1, vbTab)
            If English_Button.Checked = True Then
                Print(1, "Tag: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "Badge: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "Schild: ")
            End If
            Print(1, Format(do_mg_high + 1, "0000"))
            Print(1, vbTab)
            If English_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If French_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If English_Button.Checked = True Then
                Print(1, "Date: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "Date: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "Datum: ")
            End If
            Temp1 = CSng(Data(do_mg_high, 2)) * 10 + CSng(Data(do_mg_high, 3))
            Decade = "-20"
            Convert_Month()
            text_out = Data(do_mg_high, 0) & Data(do_mg_high, 1) _
            & "-" & Month & Decade & Data(do_mg_high, 4) & Data(do_mg_high, 5)
            Print(1, text_out)
            Print(1, vbTab)
            If English_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If French_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If English_Button.Checked = True Then
                Print(1, "Time: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "Heure: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "Zeit: ")
            End If
            text_out = Data(do_mg_high, 6) & Data(do_mg_high, 7) & ":" _
            & Data(do_mg_high, 8) & Data(do_mg_high, 9) & ":" _
            & Data(do_mg_high, 10) & Data(do_mg_high, 11)
            Print(1, text_out)
            Print(1, vbCrLf)
        End If


        If EC_CheckBox.Checked = True Then
            If English_Button.Checked = True Then
                Print(1, "EC: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "CE: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "EC: ")
            End If
            Print(1, vbTab)
            Print(1, vbTab)
            ' "###,##0" groups thousands using the current culture's separator. 12345 prints
            ' "12,345" under an English culture and "12.345" under German.
            Print(1, Format(ec(ec_high), "###,##0"))
            Print(1, "uS/cm")
            ' The column tab is dropped once EC reaches 99999, where the number and unit text are
            ' already longer.
            If ec(ec_high) < 99999 Then
                Print(1, vbTab)
            End If
            If English_Button.Checked = True Then
                Print(1, "Tag: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "Badge: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "Schild: ")
            End If
            ' The same index that chose the value gives the tag: ec_high of 41 prints 0042.
            Print(1, Format(ec_high + 1, "0000"))
            Print(1, vbTab)
            If English_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If French_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If English_Button.Checked = True Then
                Print(1, "Date: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "Date: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "Datum: ")
            End If
            Temp1 = CSng(Data(ec_high, 2)) * 10 + CSng(Data(ec_high, 3))
            Decade = "-20"
            Convert_Month()
            text_out = Data(ec_high, 0) & Data(ec_high, 1) _
            & "-" & Month & Decade & Data(ec_high, 4) & Data(ec_high, 5)
            Print(1, text_out)
            Print(1, vbTab)
            If English_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If French_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If English_Button.Checked = True Then
                Print(1, "Time: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "Heure: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "Zeit: ")
            End If
            text_out = Data(ec_high, 6) & Data(ec_high, 7) & ":" _
            & Data(ec_high, 8) & Data(ec_high, 9) & ":" _
            & Data(ec_high, 10) & Data(ec_high, 11)
            Print(1, text_out)
            Print(1, vbCrLf)
        End If

        If RES_CheckBox.Checked = True Then
            Print(1, "RES: ")
            Print(1, vbTab)
            Print(1, vbTab)
            ' A highest resistivity of zero prints "----". The unit, tag, date and time are left
            ' out, and only the line end at the close of this block is written.
            If res(res_high) > 0 Then
                ' ###,##0 prints whole numbers only, with grouping: 12345.6 prints 12,346 under an
                ' English culture.
                Print(1, Format(res(res_high), "###,##0"))
            End If
            If res(res_high) = 0 Then
                Print(1, "----")
            End If
            ' The empty Then branch leaves out the unit and everything after it when the value is
            ' zero. This matches the ---- written just above.
            If res(res_high) = 0 Then
            Else
                Print(1, " R.cm")

                Print(1, vbTab)
                If English_Button.Checked = True Then
                    Print(1, "Tag: ")
                End If
                If French_Button.Checked = True Then
                    Print(1, "Badge: ")
                End If
                If German_Button.Checked = True Then
                    Print(1, "Schild: ")
                End If
                Print(1, Format(res_high + 1, "0000"))
                Print(1, vbTab)
                If English_Button.Checked = True Then
                    Print(1, vbTab)
                End If
                If French_Button.Checked = True Then
                    Print(1, vbTab)
                End If
                If English_Button.Checked = True Then
                    Print(1, "Date: ")
                End If
                If French_Button.Checked = True Then
                    Print(1, "Date: ")
                End If
                If German_Button.Checked = True Then
                    Print(1, "Datum: ")
                End If
                Temp1 = CSng(Data(res_high, 2)) * 10 + CSng(Data(res_high, 3))
                Decade = "-20"
                Convert_Month()
                text_out = Data(res_high, 0) & Data(res_high, 1) _
                & "-" & Month & Decade & Data(res_high, 4) & Data(res_high, 5)
                Print(1, text_out)
                Print(1, vbTab)
                If English_Button.Checked = True Then
                    Print(1, vbTab)
                End If
                If French_Button.Checked = True Then
                    Print(1, vbTab)
                End If
                If English_Button.Checked = True Then
                    Print(1, "Time: ")
                End If
                If French_Button.Checked = True Then
                    Print(1, "Heure: ")
                End If
                If German_Button.Checked = True Then
                    Print(1, "Zeit: ")
                End If
                text_out = Data(res_high, 6) & Data(res_high, 7) & ":" _
                & Data(res_high, 8) & Data(res_high, 9) & ":" _
                & Data(res_high, 10) & Data(res_high, 11)
                Print(1, text_out)
            End If
            Print(1, vbCrLf)
        End If

        If TDS_CheckBox.Checked = True Then
            If English_Button.Checked = True Then
                Print(1, "TDS: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "TSD: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "TDS: ")
            End If
            Print(1, vbTab)
            Print(1, vbTab)
            ' TDS is printed as a grouped whole number followed by mg/L, so 1500.4 prints 1,500.
            Print(1, Format(tds(tds_high), "###,##0"))
            Print(1, "mg/L")
            Print(1, vbTab)
            ' A TDS value under 10 gets one extra tab to keep the Tag column aligned after a
            ' one-digit number.
            If tds(tds_high) < 10 Then
                Print(1, vbTab)
            End If
            If English_Button.Checked = True Then
                Print(1, "Tag: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "Badge: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "Schild: ")
            End If
            Print(1, Format(tds_high + 1, "0000"))
            Print(1, vbTab)
            If English_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If French_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If English_Button.Checked = True Then
                Print(1, "Date: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "Date: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "Datum: ")
            End If
            Temp1 = CSng(Data(tds_high, 2)) * 10 + CSng(Data(tds_high, 3))
            Decade = "-20"
            Convert_Month()
            text_out = Data(tds_high, 0) & Data(tds_high, 1) _
            & "-" & Month & Decade & Data(tds_high, 4) & Data(tds_high, 5)
            Print(1, text_out)
            Print(1, vbTab)
            If English_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If French_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If English_Button.Checked = True Then
                Print(1, "Time: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "Heure: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "Zeit: ")
            End If
            text_out = Data(tds_high, 6) & Data(tds_high, 7) & ":" _
            & Data(tds_high, 8) & Data(tds_high, 9) & ":" _
            & Data(tds_high, 10) & Data(tds_high, 11)
            Print(1, text_out)
            Print(1, vbCrLf)
        End If

        If SAL_CheckBox.Checked = True Then
            Print(1, "SAL: ")
            Print(1, vbTab)
            Print(1, vbTab)
            ' #0.00 prints salinity to two decimals, so 35.126 prints 35.13.
            Print(1, Format(sal(sal_high), "#0.00"))
            ' Field 86 selects the salinity unit: "0" prints " PSU" with a leading space, and "1"
            ' prints "ppt".
            If Data(sal_high, 86) = "0" Then
                text_out = " PSU"
                Print(1, text_out)
            End If
            ' A flag other than 0 or 1 prints no unit at all. The tab after this still comes
            ' before the Tag label.
            If Data(sal_high, 86) = "1" Then
                text_out = "ppt"
                Print(1, text_out)
            End If
            Print(1, vbTab)
            If English_Button.Checked = True Then
                Print(1, "Tag: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "Badge: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "Schild: ")
            End If
            Print(1, Format(sal_high + 1, "0000"))
            Print(1, vbTab)
            If English_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If French_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If English_Button.Checked = True Then
                Print(1, "Date: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "Date: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "Datum: ")
            End If
            Temp1 = CSng(Data(sal_high, 2)) * 10 + CSng(Data(sal_high, 3))
            Decade = "-20"
            Convert_Month()
            text_out = Data(sal_high, 0) & Data(sal_high, 1) _
            & "-" & Month & Decade & Data(sal_high, 4) & Data(sal_high, 5)
            Print(1, text_out)
            Print(1, vbTab)
            If English_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If French_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If English_Button.Checked = True Then
                Print(1, "Time: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "Heure: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "Zeit: ")
            End If
            text_out = Data(sal_high, 6) & Data(sal_high, 7) & ":" _
            & Data(sal_high, 8) & Data(sal_high, 9) & ":" _
            & Data(sal_high, 10) & Data(sal_high, 11)
            Print(1, text_out)
            Print(1, vbCrLf)
        End If

        If SSG_CheckBox.Checked = True Then
            If English_Button.Checked = True Then
                Print(1, "SSG: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "DEM: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "DSW: ")
            End If
            Print(1, vbTab)
            Print(1, vbTab)
            ' #0.0 gives one decimal, so 25.44 prints 25.4.
            Print(1, Format(ssg(ssg_high), "#0.0"))
            Print(1, "st")
            Print(1, vbTab)
            ' An SSG value under 10 gets one extra tab, for the same column alignment as the TDS
            ' line.
            If ssg(ssg_high) < 10 Then
                Print(1, vbTab)
            End If
            If English_Button.Checked = True Then
                Print(1, "Tag: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "Badge: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "Schild: ")
            End If
            Print(1, Format(ssg_high + 1, "0000"))
            Print(1, vbTab)
            If English_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If French_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If English_Button.Checked = True Then
                Print(1, "Date: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "Date: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "Datum: ")
            End If
            Temp1 = CSng(Data(ssg_high, 2)) * 10 + CSng(Data(ssg_high, 3))
            Decade = "-20"
            Convert_Month()
            text_out = Data(ssg_high, 0) & Data(ssg_high, 1) _
            & "-" & Month & Decade & Data(ssg_high, 4) & Data(ssg_high, 5)
            Print(1, text_out)
            Print(1, vbTab)
            If English_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If French_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If English_Button.Checked = True Then
                Print(1, "Time: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "Heure: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "Zeit: ")
            End If
            text_out = Data(ssg_high, 6) & Data(ssg_high, 7) & ":" _
            & Data(ssg_high, 8) & Data(ssg_high, 9) & ":" _
            & Data(ssg_high, 10) & Data(ssg_high, 11)
            Print(1, text_out)
            Print(1, vbCrLf)
        End If

        ' This rule closes the highest readings. The lowest readings below repeat the same blocks
        ' with the _low indexes in place of the _high ones.
        Print(1, "--------------------------------------------------------------------------------")
        Print(1, vbCrLf)

        If English_Button.Checked = True Then
            Print(1, "Lowest readings")
        End If
        If French_Button.Checked = True Then
            Print(1, "Les valeurs les plus basses")
        End If
        If German_Button.Checked = True Then
            Print(1, "Die niedrigsten Maße")
        End If
        Print(1, vbCrLf)
        Print(1, "--------------------------------------------------------------------------------")
        Print(1, vbCrLf)

        ' The lowest temperature is printed from the raw fields 12 to 16 of temp_low, as the
        ' highest was. Its text is the stored reading, not the value in temp().
        If TEMP_CheckBox.Checked = True Then
            Print(1, "Temp: ")
            Print(1, vbTab)

            text_out = Data(temp_low, 12) & Data(temp_low, 13) & Data(temp_low, 14) & Data(temp_low, 15) & Data(temp_low, 16)
            Print(1, text_out)
            Print(1, vbTab)
            Print(1, vbTab)
            If English_Button.Checked = True Then
                Print(1, "Tag: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "Badge: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "Schild: ")
            End If
            Print(1, Format(temp_low + 1, "0000"))
            Print(1, vbTab)
            If English_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If French_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If English_Button.Checked = True Then
                Print(1, "Date: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "Date: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "Datum: ")
            End If
            Temp1 = CSng(Data(temp_low, 2)) * 10 + CSng(Data(temp_low, 3))
            Decade = "-20"
            Convert_Month()
            text_out = Data(temp_low, 0) & Data(temp_low, 1) _
            & "-" & Month & Decade & Data(temp_low, 4) & Data(temp_low, 5)
            Print(1, text_out)
            Print(1, vbTab)
            If English_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If French_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If English_Button.Checked = True Then
                Print(1, "Time: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "Heure: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "Zeit: ")
            End If
            text_out = Data(temp_low, 6) & Data(temp_low, 7) & ":" _
            & Data(temp_low, 8) & Data(temp_low, 9) & ":" _
            & Data(temp_low, 10) & Data(temp_low, 11)
            Print(1, text_out)
            Print(1, vbCrLf)
        End If

        If BARO_CheckBox.Checked = True Then
            Print(1, "Baro: ")
            Print(1, vbTab)
            ' The lowest baro line reads field 83 of its own record. If the two records hold
            ' different flags, the highest and lowest lines show different units.
            If Data(baro_low, 83) = "0" Then
                text_out = Data(baro_low, 69) & Data(baro_low, 70) & _
                Data(baro_low, 71) & Data(baro_low, 72) & "mb"
            End If
            If Data(baro_low, 83) = "1" Then
                text_out = Data(baro_low, 69) & Data(baro_low, 70) & _
                Data(baro_low, 71) & "." & Data(baro_low, 72) & "mmHg"
            End If
            Print(1, text_out)
            Print(1, vbTab)
            If English_Button.Checked = True Then
                Print(1, "Tag: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "Badge: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "Schild: ")
            End If
            Print(1, Format(baro_low + 1, "0000"))
            Print(1, vbTab)
            If English_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If French_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If English_Button.Checked = True Then
                Print(1, "Date: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "Date: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "Datum: ")
            End If
            Temp1 = CSng(Data(baro_low, 2)) * 10 + CSng(Data(baro_low, 3))
            Decade = "-20"
            Convert_Month()
            text_out = Data(baro_low, 0) & Data(baro_low, 1) _
            & "-" & Month & Decade & Data(baro_low, 4) & Data(baro_low, 5)
            Print(1, text_out)
            Print(1, vbTab)
            If English_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If French_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If English_Button.Checked = True Then
                Print(1, "Time: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "Heure: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "Zeit: ")
            End If
            text_out = Data(baro_low, 6) & Data(baro_low, 7) & ":" _
            & Data(baro_low, 8) & Data(baro_low, 9) & ":" _
            & Data(baro_low, 10) & Data(baro_low, 11)
            Print(1, text_out)
            Print(1, vbCrLf)
        End If

        If DOPC_Checkbox.Checked = True Then
            If English_Button.Checked = True Then
                Print(1, "DO: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "OD: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "DO: ")
            End If
            Print(1, vbTab)
            Print(1, vbTab)
            ' The lowest DO % Sat index is chosen independently of the mg/L index, so the two DO
            ' low lines can name different tags and dates.
            Print(1, Format(dox_pc(do_pc_low), "##0.0"))
            text_out = "% Sat"
            Print(1, text_out)
            Print(1, vbTab)
            If English_Button.Checked = True Then
                Print(1, "Tag: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "Badge: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "Schild: ")
            End If
            Print(1, Format(do_pc_low + 1, "0000"))
            Print(1, vbTab)
            If English_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If French_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If English_Button.Checked = True Then
                Print(1, "Date: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "Date: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "Datum: ")
            End If
            Temp1 = CSng(Data(do_pc_low, 2)) * 10 + CSng(Data(do_pc_low, 3))
            Decade = "-20"
            Convert_Month()
            text_out = Data(do_pc_low, 0) & Data(do_pc_low, 1) _
            & "-" & Month & Decade & Data(do_pc_low, 4) & Data(do_pc_low, 5)
            Print(1, text_out)
            Print(1, vbTab)
            If English_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If French_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If English_Button.Checked = True Then
                Print(1, "Time: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "Heure: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "Zeit: ")
            End If
            text_out = Data(do_pc_low, 6) & Data(do_pc_low, 7) & ":" _
            & Data(do_pc_low, 8) & Data(do_pc_low, 9) & ":" _
            & Data(do_pc_low, 10) & Data(do_pc_low, 11)
            Print(1, text_out)
            Print(1, vbCrLf)
        End If

        If DOmG_Checkbox.Checked = True Then
            If English_Button.Checked = True Then
                Print(1, "DO: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "OD: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "DO: ")
            End If
            Print(1, vbTab)
            Print(1, vbTab)
            Print(1, Format(dox_mg(do_mg_low), "#0.00"))
            text_out = "mg/L"
            Print(1, text_out)
            Print(1, vbTab)
            If English_Button.Checked = True Then
                Print(1, "Tag: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "Badge: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "Schild: ")
            End If
            Print(1, Format(do_mg_low + 1, "0000"))
            Print(1, vbTab)
            If English_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If French_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If English_Button.Checked = True Then
                Print(1, "Date: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "Date: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "Datum: ")
            End If
            Temp1 = CSng(Data(do_mg_low, 2)) * 10 + CSng(Data(do_mg_low, 3))
            Decade = "-20"
            Convert_Month()
            text_out = Data(do_mg_low, 0) & Data(do_mg_low, 1) _
            & "-" & Month & Decade & Data(do_mg_low, 4) & Data(do_mg_low, 5)
            Print(1, text_out)
            Print(1, vbTab)
            If English_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If French_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If English_Button.Checked = True Then
                Print(1, "Time: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "Heure: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "Zeit: ")
            End If
            text_out = Data(do_mg_low, 6) & Data(do_mg_low, 7) & ":" _
            & Data(do_mg_low, 8) & Data(do_mg_low, 9) & ":" _
            & Data(do_mg_low, 10) & Data(do_mg_low, 11)
            Print(1, text_out)
            Print(1, vbCrLf)
        End If

        If EC_CheckBox.Checked = True Then
            If English_Button.Checked = True Then
                Print(1, "EC: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "CE: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "EC: ")
            End If
            Print(1, vbTab)
            Print(1, vbTab)
            Print(1, Format(ec(ec_low), "###,##0"))
            Print(1, "uS/cm")
            ' For the lowest EC, the same 99999 limit decides the tab. A low at or above it means
            ' every checked reading is at least that high.
            If ec(ec_low) < 99999 Then
                Print(1, vbTab)
            End If
            If English_Button.Checked = True Then
                Print(1, "Tag: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "Badge: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "Schild: ")
            End If
            Print(1, Format(ec_low + 1, "0000"))
            Print(1, vbTab)
            If English_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If French_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If English_Button.Checked = True Then
                Print(1, "Date: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "Date: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "Datum: ")
            End If
            Temp1 = CSng(Data(ec_low, 2)) * 10 + CSng(Data(ec_low, 3))
            Decade = "-20"
            Convert_Month()
            text_out = Data(ec_low, 0) & Data(ec_low, 1) _
            & "-" & Month & Decade & Data(ec_low, 4) & Data(ec_low, 5)
            Print(1, text_out)
            Print(1, vbTab)
            If English_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If French_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If English_Button.Checked = True Then
                Print(1, "Time: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "Heure: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "Zeit: ")
            End If
            text_out = Data(ec_low, 6) & Data(ec_low, 7) & ":" _
            & Data(ec_low, 8) & Data(ec_low, 9) & ":" _
            & Data(ec_low, 10) & Data(ec_low, 11)
            Print(1, text_out)
            Print(1, vbCrLf)
        End If

        If RES_CheckBox.Checked = True Then
            Print(1, "RES: ")
            Print(1, vbTab)
            Print(1, vbTab)
            ' A lowest resistivity of zero prints "----" and leaves out the unit, tag, date and
            ' time.
            If res(res_low) > 0 Then
                Print(1, Format(res(res_low), "###,##0"))
            End If
            If res(res_low) = 0 Then
                Print(1, "----")
            End If
            If res(res_low) = 0 Then

            Else
                Print(1, " R.cm")

                Print(1, vbTab)
                If English_Button.Checked = True Then
                    Print(1, "Tag: ")
                End If
                If French_Button.Checked = True Then
                    Print(1, "Badge: ")
                End If
                If German_Button.Checked = True Then
                    Print(1, "Schild: ")
                End If
                Print(1, Format(res_low + 1, "0000"))
                Print(1, vbTab)
                If English_Button.Checked = True Then
                    Print(1, vbTab)
                End If
                If French_Button.Checked = True Then
                    Print(1, vbTab)
                End If
                If English_Button.Checked = True Then
                    Print(1, "Date: ")
                End If
                If French_Button.Checked = True Then
                    Print(1, "Date: ")
                End If
                If German_Button.Checked = True Then
                    Print(1, "Datum: ")
                End If
                Temp1 = CSng(Data(res_low, 2)) * 10 + CSng(Data(res_low, 3))
                Decade = "-20"
                Convert_Month()
                text_out = Data(res_low, 0) & Data(res_low, 1) _
                & "-" & Month & Decade & Data(res_low, 4) & Data(res_low, 5)
                Print(1, text_out)
                Print(1, vbTab)
                If English_Button.Checked = True Then
                    Print(1, vbTab)
                End If
                If French_Button.Checked = True Then
                    Print(1, vbTab)
                End If
                If English_Button.Checked = True Then
                    Print(1, "Time: ")
                End If
                If French_Button.Checked = True Then
                    Print(1, "Heure: ")
                End If
                If German_Button.Checked = True Then
                    Print(1, "Zeit: ")
                End If
                text_out = Data(res_low, 6) & Data(res_low, 7) & ":" _
                & Data(res_low, 8) & Data(res_low, 9) & ":" _
                & Data(res_low, 10) & Data(res_low, 11)
                Print(1, text_out)
            End If
            Print(1, vbCrLf)
        End If

        If TDS_CheckBox.Checked = True Then
            If English_Button.Checked = True Then
                Print(1, "TDS: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "TSD: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "TDS: ")
            End If
            Print(1, vbTab)
            Print(1, vbTab)
            Print(1, Format(tds(tds_low), "###,##0"))
            Print(1, "mg/L")
            Print(1, vbTab)
            ' Like the highest line, a low under 10 adds one tab so that the Tag column lines up
            ' after a one-digit value.
            If tds(tds_low) < 10 Then
                Print(1, vbTab)
            End If
            If English_Button.Checked = True Then
                Print(1, "Tag: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "Badge: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "Schild: ")
            End If
            Print(1, Format(tds_low + 1, "0000"))
            Print(1, vbTab)
            If English_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If French_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If English_Button.Checked = True Then
                Print(1, "Date: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "Date: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "Datum: ")
            End If
            Temp1 = CSng(Data(tds_low, 2)) * 10 + CSng(Data(tds_low, 3))
            Decade = "-20"
            Convert_Month()
            text_out = Data(tds_low, 0) & Data(tds_low, 1) _
            & "-" & Month & Decade & Data(tds_low, 4) & Data(tds_low, 5)
            Print(1, text_out)
            Print(1, vbTab)
            If English_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If French_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If English_Button.Checked = True Then
                Print(1, "Time: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "Heure: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "Zeit: ")
            End If
            text_out = Data(tds_low, 6) & Data(tds_low, 7) & ":" _
            & Data(tds_low, 8) & Data(tds_low, 9) & ":" _
            & Data(tds_low, 10) & Data(tds_low, 11)
            Print(1, text_out)
            Print(1, vbCrLf)
        End If

        If SAL_CheckBox.Checked = True Then
            Print(1, "SAL: ")
            Print(1, vbTab)
            Print(1, vbTab)
            Print(1, Format(sal(sal_low), "#0.00"))
            ' This line reads field 86 of sal_low, the same record whose flag sets the unit for
            ' the salinity range, average and full listing, so all four agree.
            If Data(sal_low, 86) = "0" Then
                text_out = " PSU"
                Print(1, text_out)
            End If
            If Data(sal_low, 86) = "1" Then
                text_out = "ppt"
                Print(1, text_out)
            End If
            Print(1, vbTab)
            If English_Button.Checked = True Then
                Print(1, "Tag: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "Badge: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "Schild: ")
            End If
            Print(1, Format(sal_low + 1, "0000"))
            Print(1, vbTab)
            If English_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If French_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If English_Button.Checked = True Then
                Print(1, "Date: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "Date: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "Datum: ")
            End If
            Temp1 = CSng(Data(sal_low, 2)) * 10 + CSng(Data(sal_low, 3))
            Decade = "-20"
            Convert_Month()
            text_out = Data(sal_low, 0) & Data(sal_low, 1) _
            & "-" & Month & Decade & Data(sal_low, 4) & Data(sal_low, 5)
            Print(1, text_out)
            Print(1, vbTab)
            If English_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If French_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If English_Button.Checked = True Then
                Print(1, "Time: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "Heure: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "Zeit: ")
            End If
            text_out = Data(sal_low, 6) & Data(sal_low, 7) & ":" _
            & Data(sal_low, 8) & Data(sal_low, 9) & ":" _
            & Data(sal_low, 10) & Data(sal_low, 11)
            Print(1, text_out)
            Print(1, vbCrLf)
        End If

        If SSG_CheckBox.Checked = True Then
            If English_Button.Checked = True Then
                Print(1, "SSG: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "DEM: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "DSW: ")
            End If
            Print(1, vbTab)
            Print(1, vbTab)
            ' #0.0 here and ##0.0 in the listing print the same text for any value, because the
            ' extra # adds no digit.
            Print(1, Format(ssg(ssg_low), "#0.0"))
            Print(1, "st")
            ' The lowest SSG line writes its optional tab before the fixed one. The highest line
            ' writes it after. The total is the same.
            If ssg(ssg_low) < 10 Then
                Print(1, vbTab)
            End If
            Print(1, vbTab)
            If English_Button.Checked = True Then
                Print(1, "Tag: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "Badge: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "Schild: ")
            End If
            Print(1, Format(ssg_low + 1, "0000"))
            Print(1, vbTab)
            If English_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If French_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If English_Button.Checked = True Then
                Print(1, "Date: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "Date: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "Datum: ")
            End If
            Temp1 = CSng(Data(ssg_low, 2)) * 10 + CSng(Data(ssg_low, 3))
            Decade = "-20"
            Convert_Month()
            text_out = Data(ssg_low, 0) & Data(ssg_low, 1) _
            & "-" & Month & Decade & Data(ssg_low, 4) & Data(ssg_low, 5)
            Print(1, text_out)
            Print(1, vbTab)
            If English_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If French_Button.Checked = True Then
                Print(1, vbTab)
            End If
            If English_Button.Checked = True Then
                Print(1, "Time: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "Heure: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "Zeit: ")
            End If
            text_out = Data(ssg_low, 6) & Data(ssg_low, 7) & ":" _
            & Data(ssg_low, 8) & Data(ssg_low, 9) & ":" _
            & Data(ssg_low, 10) & Data(ssg_low, 11)
            Print(1, text_out)
            Print(1, vbCrLf)
        End If

        Print(1, "--------------------------------------------------------------------------------")
        Print(1, vbCrLf)

        ' The range and average headings are indented by two tabs. English writes three tabs
        ' between them and French and German write two. Each language then writes a dashed rule of
        ' its own length.
        If English_Button.Checked = True Then
            Print(1, vbTab)
            Print(1, vbTab)
            Print(1, "Range")
            Print(1, vbTab)
            Print(1, vbTab)
            Print(1, vbTab)
            Print(1, "Average values")
        End If
        If French_Button.Checked = True Then
            Print(1, vbTab)
            Print(1, vbTab)
            Print(1, "Varier")
            Print(1, vbTab)
            Print(1, vbTab)
            Print(1, "Valeurs moyennes")
        End If
        If German_Button.Checked = True Then
            Print(1, vbTab)
            Print(1, vbTab)
            Print(1, "Veränderung")
            Print(1, vbTab)
            Print(1, vbTab)
            Print(1, "Durchschnittswerte")
        End If
        Print(1, vbCrLf)

        If English_Button.Checked = True Then
            Print(1, "--------------------------------------------")
        End If
        If French_Button.Checked = True Then
            Print(1, "----------------------------------------------")
        End If
        If German_Button.Checked = True Then
            Print(1, "------------------------------------------------")
        End If
        Print(1, vbCrLf)

        If TEMP_CheckBox.Checked = True Then
            Print(1, "Temp: ")
            Print(1, vbTab)
            ' The ranges are the converted high minus the converted low. For example, 14.0 and
            ' 10.0 give "4.0".
            Print(1, Format(temp(temp_high) - temp(temp_low), "#0.0"))
            ' The range takes its unit from field 16 of the highest-temperature record, written
            ' right after the number. A range of 4.0 is followed by that one character.
            Print(1, Data(temp_high, 16))
            Print(1, vbTab)
            Print(1, vbTab)
            Print(1, vbTab)
            ' The average keeps two decimals, so 12.5 prints 12.50.
            Print(1, Format(avg_temp, "#0.00"))
            Print(1, Data(temp_high, 16))
            Print(1, vbCrLf)
        End If


        If BARO_CheckBox.Checked = True Then
            Print(1, "Baro: ")
            Print(1, vbTab)
            ' The unit for the baro range and average comes from field 83 of the lowest baro
            ' record only. The highest and lowest lines above use each record's own field 83.
            If Data(baro_low, 83) = "0" Then
                ' In mb the range has no decimals: 1020 - 1005 prints "15mb". In mmHg it has two
                ' decimals.
                Print(1, Format(baro(baro_high) - baro(baro_low), "###0"))
                Print(1, "mb")
            End If
            If Data(baro_low, 83) = "1" Then
                ' In mmHg the range keeps two decimals: 762.3 minus 758.1 prints 4.20.
                Print(1, Format(baro(baro_high) - baro(baro_low), "#0.00"))
                Print(1, "mmHg")
            End If
            Print(1, vbTab)
            Print(1, vbTab)
            ' The mb line gets a third tab before the average, which the mmHg line does not.
            If Data(baro_low, 83) = "0" Then
                Print(1, vbTab)
            End If
            If Data(baro_low, 83) = "0" Then
                ' "0000" pads and rounds the mb average: 998.4 prints "0998" and 1013.6 prints
                ' "1014". The mmHg average uses "000.0": 760.46 prints "760.5".
                Print(1, Format(avg_baro, "0000"))
                Print(1, "mb")
            End If
            If Data(baro_low, 83) = "1" Then
                Print(1, Format(avg_baro, "000.0"))
                Print(1, "mmHg")
            End If
            Print(1, vbCrLf)
        End If

        If DOPC_Checkbox.Checked = True Then
            If English_Button.Checked = True Then
                Print(1, "DO: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "OD: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "DO: ")
            End If
            Print(1, vbTab)
            Print(1, vbTab)
            ' The DO range is the converted high minus the converted low: 105.2 and 88.7 print
            ' 16.5.
            Print(1, Format(dox_pc(do_pc_high) - dox_pc(do_pc_low), "##0.0"))
            Print(1, "% Sat")
            Print(1, vbTab)
            Print(1, vbTab)
            ' The DO % Sat average has two decimals, one more than the range, so 97.5 prints
            ' 97.50.
            Print(1, Format(avg_dopc, "##0.00"))
            Print(1, "% Sat")
            Print(1, vbCrLf)
        End If
        If DOmG_Checkbox.Checked = True Then
            If English_Button.Checked = True Then
                Print(1, "DO: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "OD: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "DO: ")
            End If
            Print(1, vbTab)
            Print(1, vbTab)
            Print(1, Format(dox_mg(do_mg_high) - dox_mg(do_mg_low), "#0.00"))
            Print(1, "mg/L")
            Print(1, vbTab)
            Print(1, vbTab)
            Print(1, Format(avg_domg, "#0.00"))
            Print(1, "mg/L")
            Print(1, vbCrLf)
        End If

        If EC_CheckBox.Checked = True Then
            If English_Button.Checked = True Then
                Print(1, "EC: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "CE: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "EC: ")
            End If
            Print(1, vbTab)
            Print(1, vbTab)
            ' The EC range is ec_high minus ec_low: 1850 and 320 print 1,530 under an English
            ' culture.
            Print(1, Format(ec(ec_high) - ec(ec_low), "###,##0"))
            Print(1, "uS/cm")
            Print(1, vbTab)
            Print(1, vbTab)
            ' The average adds one decimal to the grouped format, so 1234.56 prints 1,234.6.
            Print(1, Format(avg_ec, "###,##0.0"))
            Print(1, "uS/cm")
            Print(1, vbCrLf)
        End If

        If RES_CheckBox.Checked = True Then
            Print(1, "Res: ")
            Print(1, vbTab)
            Print(1, vbTab)
            ' The resistivity range is printed whole with grouping: 8000 and 2500 print 5,500.
            Print(1, Format(res(res_high) - res(res_low), "###,##0"))
            Print(1, " R.cm")
            Print(1, vbTab)
            Print(1, vbTab)
            ' When the average resistivity is not above zero, "----" is printed with no unit.
            If avg_res > 0 Then
                Print(1, Format(avg_res, "###,##0.0"))
            Else
                Print(1, "----")
            End If
            If avg_res > 0 Then
                Print(1, " R.cm")
            End If
            Print(1, vbCrLf)
        End If

        If TDS_CheckBox.Checked = True Then
            If English_Button.Checked = True Then
                Print(1, "TDS: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "TSD: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "TDS: ")
            End If
            Print(1, vbTab)
            Print(1, vbTab)
            ' The TDS range is whole and grouped: 1500 and 420 print 1,080.
            Print(1, Format(tds(tds_high) - tds(tds_low), "###,##0"))
            Print(1, "mg/l")
            Print(1, vbTab)
            Print(1, vbTab)
            ' The extra tab depends on the TDS range, not the TDS value.
            If (tds(tds_high) - tds(tds_low)) < 10 Then
                Print(1, vbTab)
            End If
            Print(1, Format(avg_tds, "###,##0.0"))
            Print(1, "mg/l")
            Print(1, vbCrLf)
        End If

        If SAL_CheckBox.Checked = True Then
            Print(1, "SAL: ")
            Print(1, vbTab)
            Print(1, vbTab)
            ' The salinity unit for the range, the average and the full listing is taken from
            ' field 86 of the lowest salinity record.
            If Data(sal_low, 86) = "0" Then
                Print(1, Format(sal(sal_high) - sal(sal_low), "#0.00"))
                Print(1, " PSU")
            End If
            If Data(sal_low, 86) = "1" Then
                Print(1, Format(sal(sal_high) - sal(sal_low), "#0.00"))
                Print(1, "ppt")
            End If
            Print(1, vbTab)
            Print(1, vbTab)
            If Data(sal_low, 86) = "0" Then
                ' The average salinity has three decimals, one more than the range, so 35.1234
                ' prints 35.123.
                Print(1, Format(avg_sal, "#0.000"))
                Print(1, " PSU")
            End If
            If Data(sal_low, 86) = "1" Then
                Print(1, Format(avg_sal, "#0.000"))
                Print(1, "ppt")
            End If
            Print(1, vbCrLf)
        End If

        If SSG_CheckBox.Checked = True Then
            If English_Button.Checked = True Then
                Print(1, "SSG: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "DEM: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "DSW: ")
            End If
            Print(1, vbTab)
            Print(1, vbTab)
            ' For example, 26.0 minus 24.5 prints 1.5. That is under 10, so one extra tab is
            ' written.
            Print(1, Format(ssg(ssg_high) - ssg(ssg_low), "##0.0"))
            Print(1, "st")
            ' The extra tab depends on the SSG range being under 10.
            If (ssg(ssg_high) - ssg(ssg_low)) < 10 Then
                Print(1, vbTab)
            End If
            Print(1, vbTab)
            Print(1, vbTab)
            ' The SSG average keeps two decimals, so 25.1 prints 25.10.
            Print(1, Format(avg_ssg, "##0.00"))
            Print(1, "st")
            Print(1, vbCrLf)
        End If

        If English_Button.Checked = True Then
            Print(1, "--------------------------------------------")
        End If
        If French_Button.Checked = True Then
            Print(1, "----------------------------------------------")
        End If
        If German_Button.Checked = True Then
            Print(1, "------------------------------------------------")
        End If
        Print(1, vbCrLf)

        'print GLP(calibration data)
        If English_Button.Checked = True Then
            ' The calibration section reads its dates from the high-reading records found in the
            ' third pass, so it must stay after that pass.
            Print(1, "Calibration (GLP) data")
        End If
        If French_Button.Checked = True Then
            Print(1, "Donnees étalonnage (GLP)")
        End If
        If German_Button.Checked = True Then
            Print(1, "Kalibrierung (GLP) daten")
        End If
        Print(1, vbCrLf)
        Print(1, "-------------------------")
        Print(1, vbCrLf)
        ' The DO calibration lines are shown when either DO unit is ticked.
        If DOPC_Checkbox.Checked = True Or DOmG_Checkbox.Checked = True Then
            If English_Button.Checked = True Then
                Print(1, "DO Zero: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "OD Zero: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "DO Zero: ")
            End If
            Print(1, vbTab)
            ' Temp1 stays 0 when field 89 holds "-". In that case the built date is replaced by
            ' "-- --- --". Convert_Month is still called with Temp1 at 0 before the text is
            ' replaced. A stored month of "00" also prints the placeholder.
            Temp1 = 0
            ' The DO calibration dates are read from the record with the highest DO % Sat. This is
            ' true even when only the mg/L box is ticked. Fields 87-92 hold the zero calibration
            ' and 93-98 the 100% calibration, in the same day, month, year order as the reading
            ' date.
            If Data(do_pc_high, 89) <> "-" Then
                ' Worked example: fields 89 and 90 holding 1 and 1 give Temp1 = 11. Only field 89
                ' is tested for -, so both fields must otherwise hold digits for the sum.
                Temp1 = CSng(Data(do_pc_high, 89)) * 10 + CSng(Data(do_pc_high, 90))
            End If
            Decade = "-20"
            Convert_Month()
            ' Fields 87 and 88 are the day and 91 and 92 the year. For example, 0,4 and 2,3 give
            ' 04-, then Month, then -2023.
            text_out = Data(do_pc_high, 87) & Data(do_pc_high, 88) _
            & "-" & Month & Decade & Data(do_pc_high, 91) & Data(do_pc_high, 92)
            If Temp1 = 0 Then
                text_out = "-- --- --"
            End If
            Print(1, text_out)
            Print(1, vbCrLf)

            If English_Button.Checked = True Then
                Print(1, "DO 100%: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "OD 100%: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "DO 100%: ")
            End If
            Print(1, vbTab)

            Temp1 = 0
            ' The 100% calibration uses the same layout moved six fields on: day in 93 and 94,
            ' month in 95 and 96, year in 97 and 98.
            If Data(do_pc_high, 95) <> "-" Then
                Temp1 = CSng(Data(do_pc_high, 95)) * 10 + CSng(Data(do_pc_high, 96))
            End If
            Decade = "-20"
            Convert_Month()
            text_out = Data(do_pc_high, 93) & Data(do_pc_high, 94) _
            & "-" & Month & Decade & Data(do_pc_high, 97) & Data(do_pc_high, 98)
            If Temp1 = 0 Then
                text_out = "-- --- --"
            End If
            Print(1, text_out)
            Print(1, vbCrLf)
        End If

        If EC_CheckBox.Checked = True Then
            If English_Button.Checked = True Then
                Print(1, "EC: ")
            End If
            If French_Button.Checked = True Then
                Print(1, "CE: ")
            End If
            If German_Button.Checked = True Then
                Print(1, "EC: ")
            End If
            Print(1, vbTab)
            Print(1, vbTab)

            Temp1 = 0
            ' The EC calibration date comes from fields 99-104 of the record with the highest EC,
            ' with "-" in field 101 meaning none is stored.
            If Data(ec_high, 101) <> "-" Then
                Temp1 = CSng(Data(ec_high, 101)) * 10 + CSng(Data(ec_high, 102))
            End If
            Decade = "-20"
            Convert_Month()
            ' The day comes from fields 99 and 100, the month from 101 and 102 and the year from
            ' 103 and 104, the same order as the DO dates.
            text_out = Data(ec_high, 99) & Data(ec_high, 100) _
            & "-" & Month & Decade & Data(ec_high, 103) & Data(ec_high, 104)
            If Temp1 = 0 Then
                text_out = "-- --- --"
            End If
            Print(1, text_out)
            Print(1, vbCrLf)
        End If

        ' This rule closes the calibration section before the per-record listing.
        Print(1, "------------------------------------------------------")
        Print(1, vbCrLf)

        'print full data listing
        If English_Button.Checked = True Then
            Print(1, "Full data listing")
        End If
        If French_Button.Checked = True Then
            Print(1, "Pleine liste de données")
        End If
        If German_Button.Checked = True Then
            Print(1, "Volle Datenauflistung")
        End If
        Print(1, vbCrLf)
        Print(1, "------------------------------------------------------")
        Print(1, vbCrLf)

        ' The full listing writes every checked record in index order, with one block per record
        ' ending in a dashed rule.
        For Record = 0 To Maxrecord
            ' The listing pass runs over all indexes again and writes a block only for checked
            ' records. Blocks appear in index order, whichever item is selected in the list.
            If CheckedListBox1.GetItemChecked(Record) Then
                ' English and German add a tab after some labels and French does not. Together
                ' with the shared tab, this lines the values up under each label's length.
                If English_Button.Checked = True Then
                    Print(1, "Tag: ")
                    Print(1, vbTab)
                End If
                If French_Button.Checked = True Then
                    Print(1, "Badge: ")
                End If
                If German_Button.Checked = True Then
                    Print(1, "Schild: ")
                End If
                Print(1, vbTab)
                ' The tag is Record + 1 padded to four digits, matching the Tag values in the
                ' highest and lowest lines.
                Print(1, Format(Record + 1, "0000"))
                Print(1, vbCrLf)
                If English_Button.Checked = True Then
                    Print(1, "Date:")
                    Print(1, vbTab)
                End If
                If French_Button.Checked = True Then
                    Print(1, "Date:")
                    Print(1, vbTab)
                End If
                If German_Button.Checked = True Then
                    Print(1, "Datum:")
                End If
                Print(1, vbTab)
                ' The listing date has no time part. The time is written on its own line below.
                Temp1 = CSng(Data(Record, 2)) * 10 + CSng(Data(Record, 3))
                Decade = "-20"
                Convert_Month()
                text_out = Data(Record, 0) & Data(Record, 1) _
                & "-" & Month & Decade & Data(Record, 4) & Data(Record, 5)
                Print(1, text_out)
                Print(1, vbCrLf)
                If English_Button.Checked = True Then
                    Print(1, "Time:")
                    Print(1, vbTab)
                End If
                If French_Button.Checked = True Then
                    Print(1, "Heure:")
                End If
                If German_Button.Checked = True Then
                    Print(1, "Zeit:")
                    Print(1, vbTab)
                End If
                Print(1, vbTab)
                text_out = Data(Record, 6) & Data(Record, 7) & ":" _
                & Data(Record, 8) & Data(Record, 9) & ":" _
                & Data(Record, 10) & Data(Record, 11)
                Print(1, text_out)
                Print(1, vbCrLf)

                ' The Pos line is written only when a position form is ticked. The start and end
                ' sections differ: there print_pos is called either way.
                If LAT_CheckBox.Checked = True Or LON_CheckBox.Checked = True Or OSGB_CheckBox.Checked = True Or UTM_CheckBox.Checked = True Then
                    ' temp_record is pointed at this row so that print_pos prints this record's
                    ' position.
                    temp_record = Record
                    ' Pos: is followed by two tabs, and then by the output of print_pos on the
                    ' same line.
                    Print(1, "Pos: ")
                    Print(1, vbTab)
                    Print(1, vbTab)
                    ' print_pos sets Record to temp_record before converting. temp_record was just
                    ' set to Record, so the loop counter is unchanged. Latitude, Longitude, Lat
                    ' and Lon are overwritten on each call and are not read again in this sub
                    ' until they are rebuilt at the end.
                    print_pos()
                    Print(1, vbCrLf)
                End If

                If ALT_CheckBox.Checked = True Then
                    ' Altitude is printed as the raw characters of fields 36-40, then a space and
                    ' field 41.
                    text_out = "Alt: " & vbTab & vbTab & Data(Record, 36) & Data(Record, 37) & Data(Record, 38) & Data(Record, 39) & Data(Record, 40) & " " & Data(Record, 41)
                    ' Altitude is one string with two tabs, and the characters of fields 36 to 40
                    ' are printed exactly as stored.
                    Print(1, text_out)
                    Print(1, vbCrLf)
                End If

                If TEMP_CheckBox.Checked = True Then
                    Print(1, "Temp: ")
                    Print(1, vbTab)
                    ' #0.0 gives one decimal, so 9.84 prints 9.8.
                    Print(1, Format(temp(Record), "#0.0"))
                    ' Every row of the listing uses the temperature unit character from the
                    ' highest-temperature record, not from its own row.
                    Print(1, Data(temp_high, 16))
                    Print(1, vbCrLf)
                End If
                If BARO_CheckBox.Checked = True Then
                    Print(1, "Baro: ")
                    Print(1, vbTab)
                    ' Every row of the listing uses the baro unit flag from the lowest baro
                    ' record.
                    If Data(baro_low, 83) = "0" Then
                        ' In mb the value is whole, so 1013.4 prints 1013. In mmHg, #00.0 keeps
                        ' one decimal, so 760.46 prints 760.5.
                        Print(1, Format(baro(Record), "###0"))
                        Print(1, "mb")
                    End If
                    If Data(baro_low, 83) = "1" Then
                        Print(1, Format(baro(Record), "#00.0"))
                        Print(1, "mmHg")
                    End If
                    Print(1, vbCrLf)
                End If
                If DOPC_Checkbox.Checked = True Then
                    If English_Button.Checked = True Then
                        Print(1, "DO: ")
                    End If
                    If French_Button.Checked = True Then
                        Print(1, "OD: ")
                    End If
                    If German_Button.Checked = True Then
                        Print(1, "DO: ")
                    End If
                    Print(1, vbTab)
                    Print(1, vbTab)
                    ' Each listed DO % Sat uses the same ##0.0 format as the highest and lowest
                    ' lines, so a value printed there matches its row here.
                    Print(1, Format(dox_pc(Record), "##0.0"))
                    Print(1, "% Sat")
                    Print(1, vbCrLf)
                End If
                If DOmG_Checkbox.Checked = True Then
                    If English_Button.Checked = True Then
                        Print(1, "DO: ")
                    End If
                    If French_Button.Checked = True Then
                        Print(1, "OD: ")
                    End If
                    If German_Button.Checked = True Then
                        Print(1, "DO: ")
                    End If
                    Print(1, vbTab)
                    Print(1, vbTab)
                    Print(1, Format(dox_mg(Record), "#0.00"))
                    Print(1, "mg/L")
                    Print(1, vbCrLf)
                End If
                If EC_CheckBox.Checked = True Then
                    If English_Button.Checked = True Then
                        Print(1, "EC: ")
                    End If
                    If French_Button.Checked = True Then
                        Print(1, "CE: ")
                    End If
                    If German_Button.Checked = True Then
                        Print(1, "EC: ")
                    End If
                    Print(1, vbTab)
                    Print(1, vbTab)
                    Print(1, Format(ec(Record), "###,##0"))
                    Print(1, "uS/cm")
                    Print(1, vbCrLf)
                End If
                If RES_CheckBox.Checked = True Then
                    Print(1, "Res: ")
                    Print(1, vbTab)
                    Print(1, vbTab)
                    ' A row with zero EC prints "----" in place of resistivity. The unit text
                    ' after it is printed either way.
                    If ec(Record) = 0 Then
                        Print(1, "----")
                    End If
                    If ec(Record) > 0 Then
                        Print(1, Format(res(Record), "###,##0"))
                    End If
                    Print(1, " Ohm.cm")
                    Print(1, vbCrLf)
                End If

                If TDS_CheckBox.Checked = True Then
                    If English_Button.Checked = True Then
                        Print(1, "TDS: ")
                    End If
                    If French_Button.Checked = True Then
                        Print(1, "TSD: ")
                    End If
                    If German_Button.Checked = True Then
                        Print(1, "TDS: ")
                    End If
                    Print(1, vbTab)
                    Print(1, vbTab)
                    Print(1, Format(tds(Record), "###,##0"))
                    Print(1, "mg/l")
                    Print(1, vbCrLf)
                End If
                If SAL_CheckBox.Checked = True Then
                    Print(1, "SAL: ")
                    Print(1, vbTab)
                    Print(1, vbTab)
                    If Data(sal_low, 86) = "0" Then
                        Print(1, Format(sal(Record), "#0.00"))
                        Print(1, " PSU")
                    End If
                    If Data(sal_low, 86) = "1" Then
                        Print(1, Format(sal(Record), "#0.00"))
                        Print(1, "ppt")
                    End If
                    Print(1, vbCrLf)
                End If
                If SSG_CheckBox.Checked = True Then
                    If English_Button.Checked = True Then
                        Print(1, "SSG: ")
                    End If
                    If French_Button.Checked = True Then
                        Print(1, "DEM: ")
                    End If
                    If German_Button.Checked = True Then
                        Print(1, "DSW: ")
                    End If
                    Print(1, vbTab)
                    Print(1, vbTab)
                    ' ##0.0 prints the same text as the #0.0 used above, so 25.44 prints 25.4 here
                    ' too.
                    Print(1, Format(ssg(Record), "##0.0"))
                    Print(1, "st")
                    Print(1, vbCrLf)
                End If
                ' Each checked record's block ends with this rule and a line end.
                Print(1, "--------------------------------------------")
                Print(1, vbCrLf)

            End If
        Next
        ' The file is closed only here on the success path. Everything after this works on the
        ' form, not the report.
        FileClose(1)
        ' The cursor goes back to the arrow after the file is closed. The form updates that follow
        ' run with the normal cursor.
        Me.Cursor = Cursors.Arrow

        ' With no list item selected, the export ends here. Otherwise the selected record's
        ' position boxes are refreshed.
        If CheckedListBox1.SelectedIndex < 0 Then
            Exit Sub
        End If

        ' Record now holds the selected index, not the value left by the loops above.
        Record = CheckedListBox1.SelectedIndex
        ' Convert_to_digilat is called after Record is set. Latitude is read from Digilat(Record)
        ' and made negative when field 17 is "S". For example, 51.5 with "S" becomes -51.5.
        Convert_to_digilat()
        ' Latitude is taken as stored in Digilat and is signed here from field 17, the same
        ' hemisphere field that print_pos reads.
        Latitude = Digilat(Record)
        If Data(Record, 17) = "S" Then
            Latitude = Latitude * -1
        End If

        ' Digilon(Record) is read without a further conversion call. It relies on the
        ' Convert_to_digilat call above, as print_pos does.
        Longitude = Digilon(Record)
        ' Longitude is made negative when field 26 is "W".
        If Data(Record, 26) = "W" Then
            Longitude = Longitude * -1
        End If

        ' The grid and UTM references are worked out after Latitude and Longitude have both been
        ' set and signed.
        map_to_os_grid_ref()
        ' OSGB_BOX shows Gridref as map_to_os_grid_ref leaves it, computed from the signed
        ' Latitude and Longitude set just above.
        OSGB_BOX.Text = Gridref
        ' UTM_BOX shows UTMref as map_to_utm leaves it. This replaces any UTMref that print_pos
        ' built during the report.
        map_to_utm()
        UTM_BOX.Text = UTMref
        ' This keeps the success path from falling into the error handler below.
        Exit Sub
' Only errors raised before On Error Resume Next reach this label, such as a failed dialog setup
' or a failed FileOpen. In those cases file 1 was not opened by this sub, so the handler has
' nothing to close.
FILE_OPEN_ERROR1:
        ' Errors inside the handler are ignored, so a failure here does not raise out of the click
        ' event.
        On Error Resume Next
        ' The cursor is reset here even though it becomes the wait cursor only after FileOpen. The
        ' handler ends in the same state whichever line failed.
        Me.Cursor = Cursors.Arrow
        ' A beep, then the modal file_open_error dialog, report the failure. The sub ends when
        ' that dialog closes.
        Beep()
        file_open_error.ShowDialog()
    End Sub

End Class
