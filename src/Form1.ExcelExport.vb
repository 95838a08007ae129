' Writes the records ticked in CheckedListBox1 from the in-memory Data grid to a tab-delimited
' text file with an .xls extension. The first row holds headers for the columns whose checkboxes
' are ticked; the units come from flags in record 0. Then comes one row per ticked record, with
' cells in the same order. Positions pass through shared fields: Latitude and Longitude are set
' before map_to_os_grid_ref or map_to_utm is called, and the result is read back from Gridref or
' UTMref. After the export, the selected record's grid references are recomputed, because the loop
' overwrote Record and those shared fields.
Imports System.Data.OleDb
Imports System.IO.Ports
Imports System.IO
Imports System.Windows.Forms

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub SAVE_EXCEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SAVE_EXCEL.Click
        'SAVE to Excel Spreadsheet
        On Error GoTo Error_Saving_file
        ' Exits before the dialog when no record has been loaded.
        If Maxrecord < 0 Then Exit Sub
        If Record < 0 Then Exit Sub
        SaveFileDialog1.FileName = "" ' Default file name
        ' If no language button is checked, the dialog keeps whatever title it had before.
        If (English_Button.Checked) Then
            SaveFileDialog1.Title = "Export Data in Tab Delimited Text Format for import into Excel"
        End If
        If (French_Button.Checked) Then
            SaveFileDialog1.Title = "Exporter toutes les données cochées, sous format Microsoft Excel"
        End If
        If (German_Button.Checked) Then
            SaveFileDialog1.Title = "Als Excel-Datei exportieren"
        End If
        ' The content is tab-delimited text, not a binary workbook; Excel opens it because of the
        ' extension.
        SaveFileDialog1.Filter = "XLS Files (*.xls)|*.xls"
        SaveFileDialog1.AddExtension = True
        SaveFileDialog1.DefaultExt = "xls"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.ShowDialog() ' Show the dialog.(XLS)
        ' FileName was cleared above, so cancelling the dialog leaves it empty and exits here.
        If SaveFileDialog1.FileName = "" Then Exit Sub
        Filename = SaveFileDialog1.FileName
        ' File number 1 is the target of every Print below and stays open until FileClose at the
        ' end of the loop.
        FileOpen(1, Filename, OpenMode.Output, OpenAccess.Write)
        MyBase.Refresh()

        ' From here a failing statement is skipped and the export carries on, so one bad field
        ' does not abandon the file.
        On Error Resume Next
        Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' Each header below is written under the same checkbox as its data cell further down, so
        ' the two sections must keep the same column order.
        Print(1, "Tag" & vbTab)
        Print(1, "Date" & vbTab)
        Print(1, "Time" & vbTab)

        If (TEMP_CheckBox.Checked) Then
            Print(1, "Temp(" & Data(0, 16) & ")" & vbTab)
        End If

        If (BARO_CheckBox.Checked) Then
            Print(1, "Baro(")
            ' Field 83 of record 0 picks the pressure unit for the whole column: "0" gives mb, "1"
            ' gives mmHg.
            If Data(0, 83) = "0" Then
                Print(1, "mb)" & vbTab)
            End If
            If Data(0, 83) = "1" Then
                Print(1, "mmHg)" & vbTab)
            End If
        End If

        If (DOPC_Checkbox.Checked) Then
            Print(1, "DO(")
            Print(1, "% Sat)" & vbTab)
        End If

        If (DOmG_Checkbox.Checked) Then
            Print(1, "DO(")
            Print(1, "mg/L)" & vbTab)
        End If

        If (EC_CheckBox.Checked) Then
            Print(1, "EC(uS/cm ")
            ' Field 85 of record 0 selects the EC reference label: "0" absolute, "1" at 20C, "2"
            ' at 25C.
            If Data(0, 85) = "0" Then
                Print(1, "ABS)" & vbTab)
            End If
            If Data(0, 85) = "1" Then
                Print(1, "@20C)" & vbTab)
            End If
            If Data(0, 85) = "2" Then
                Print(1, "@25C)" & vbTab)
            End If
        End If

        If (RES_CheckBox.Checked) Then
            Print(1, "RES(Ohms.cm)" & vbTab)
        End If

        If (TDS_CheckBox.Checked) Then
            Print(1, "TDS(mg/L)" & vbTab)
        End If

        If (SAL_CheckBox.Checked) Then
            Print(1, "SAL(")
            If Data(0, 86) = "0" Then
                Print(1, "PSU)" & vbTab)
            End If
            If Data(0, 86) = "1" Then
                Print(1, "ppt)" & vbTab)
            End If
        End If

        If (SSG_CheckBox.Checked) Then
            Print(1, "SSG(st)" & vbTab)
        End If

        If (LAT_CheckBox.Checked) Then
            Print(1, "Lat" & vbTab)
        End If

        If (LON_CheckBox.Checked) Then
            Print(1, "Lon" & vbTab)
        End If

        If (ALT_CheckBox.Checked) Then
            Print(1, "Alt" & vbTab)
        End If

        If (OSGB_CheckBox.Checked) Then
            Print(1, "OSGB" & vbTab)
        End If
        ' UTM is the last column, so it has no tab after it.
        If (UTM_CheckBox.Checked) Then
            Print(1, "UTM")
        End If

        Print(1, vbCrLf)


        ' The upper bound is TOTAL_MEM minus a four-digit number built from Max_d4..Max_d1; for
        ' example, digits 0,1,2,3 give 123, so TOTAL_MEM 500 gives Maxrecord 377 and rows 0 to 377
        ' inclusive.
        Maxrecord = TOTAL_MEM - (Max_d4 * 1000 + Max_d3 * 100 + Max_d2 * 10 + Max_d1)

        For Record = 0 To Maxrecord
            ' Jumping to gotnext1 also skips the line ending, so an unticked record leaves no
            ' blank row.
            If CheckedListBox1.GetItemChecked(Record) = False Then GoTo gotnext1

            ' The tag is 1-based and zero-padded: Record 6 prints "0007".
            Print(1, Format((Record + 1), "0000"))
            Print(1, vbTab)

            ' The two month digits become a number (for example "0","9" give 9) before
            ' Convert_Month runs; the Month it leaves is used in the date below.
            Temp1 = Data(Record, 2) * 10 + Data(Record, 3)
            Decade = "-20"
            Call Convert_Month()

            ' The date is fields 0-1, Month, then "-20" plus fields 4-5 (so "2","3" give "-2023"),
            ' then a tab and the time hh:mm:ss from fields 6-11.
            text_out = Data(Record, 0) & Data(Record, 1) & "-" & Month & Decade & Data(Record, 4) & Data(Record, 5) & vbTab & Data(Record, 6) & Data(Record, 7) & ":" & Data(Record, 8) & Data(Record, 9) & ":" & Data(Record, 10) & Data(Record, 11)
            Print(1, text_out)
            Print(1, vbTab)


            If (TEMP_CheckBox.Checked) Then
                text_out = Data(Record, 12) & Data(Record, 13) & Data(Record, 14) & Data(Record, 15)
                Print(1, text_out)
                Print(1, vbTab)
            End If

            If (BARO_CheckBox.Checked) Then
                ' With flag "0" all four digits print as they are; with flag "1" a point goes
                ' before the last digit, so 7,6,0,5 prints "760.5".
                If Data(Record, 83) = "0" Then
                    text_out = Data(Record, 69) & Data(Record, 70) & Data(Record, 71) & Data(Record, 72)
                End If
                If Data(Record, 83) = "1" Then
                    text_out = Data(Record, 69) & Data(Record, 70) & Data(Record, 71) & "." & Data(Record, 72)
                End If
                Print(1, text_out)
                Print(1, vbTab)
            End If

            If (DOPC_Checkbox.Checked) Then
                text_out = Data(Record, 73) & Data(Record, 74) & Data(Record, 75) & "." & Data(Record, 76)
                ' A "-" in this position marks a missing reading, and the cell is left empty with
                ' its tab still written; the columns below use the same test.
                If Data(Record, 74) = "-" Then
                    text_out = ""
                End If
                Print(1, text_out)
                Print(1, vbTab)
            End If

            If (DOmG_Checkbox.Checked) Then
                ' A decimal point is placed after the second digit: 0,8,1,2 prints "08.12".
                text_out = Data(Record, 42) & Data(Record, 43) & "." & Data(Record, 44) & Data(Record, 45)
                If Data(Record, 43) = "-" Then
                    text_out = ""
                End If
                Print(1, text_out)
                Print(1, vbTab)
            End If


            If (EC_CheckBox.Checked) Then
                text_out = Data(Record, 46) & Data(Record, 47) & Data(Record, 48) & Data(Record, 49) & Data(Record, 50) & Data(Record, 51)
                If Data(Record, 47) = "-" Then
                    text_out = ""
                End If
                Print(1, text_out)
                Print(1, vbTab)
            End If

            If (RES_CheckBox.Checked) Then
                text_out = Data(Record, 77) & Data(Record, 78) & Data(Record, 79) & Data(Record, 80) & Data(Record, 81) & Data(Record, 82)
                If Data(Record, 78) = "-" Then
                    text_out = ""
                End If
                Print(1, text_out)
                Print(1, vbTab)
            End If

            If (TDS_CheckBox.Checked) Then
                text_out = Data(Record, 52) & Data(Record, 53) & Data(Record, 54) & Data(Record, 55) & Data(Record, 56) & Data(Record, 57)
                If Data(Record, 54) = "-" Then
                    text_out = ""
                End If
                Print(1, text_out)
                Print(1, vbTab)
            End If

            If (SAL_CheckBox.Checked) Then
                ' The unit flag selects field group 58-61 or 62-65; the empty-cell test reads
                ' field 63 in either case.
                If Data(Record, 86) = "0" Then text_out = Data(Record, 58) & Data(Record, 59) & "." & Data(Record, 60) & Data(Record, 61)
                If Data(Record, 86) = "1" Then text_out = Data(Record, 62) & Data(Record, 63) & "." & Data(Record, 64) & Data(Record, 65)
                If Data(Record, 63) = "-" Then
                    text_out = ""
                End If
                Print(1, text_out)
                Print(1, vbTab)
            End If


            If (SSG_CheckBox.Checked) Then
                text_out = Data(Record, 66) & Data(Record, 67) & "." & Data(Record, 68)

                If Data(Record, 67) = "-" Then
                    text_out = ""
                End If
                Print(1, text_out)
                Print(1, vbTab)
            End If

            If (LAT_CheckBox.Checked) Then
                ' Cleared so that a record without a position leaves the cell empty, not the
                ' reading before it.
                text_out = ""
                ' Convert_to_digilat is called before Digilat(Record) is read.
                Call Convert_to_digilat()
                If (DD_MM_BUTTON.Checked) Then
                    ' Degrees-and-minutes form: hemisphere letter, two degree digits, a degree
                    ' sign and minutes to four decimals, such as "N 51°30.1234'".
                    text_out = Data(Record, 17) & " " & Data(Record, 18) & Data(Record, 19) & Chr(176) & Data(Record, 20) & Data(Record, 21) & "." & Data(Record, 22) & Data(Record, 23) & Data(Record, 24) & Data(Record, 25) & "'"
                End If

                ' Checked = 0 holds when the button is unchecked, which selects decimal degrees.
                If ((DD_MM_BUTTON.Checked = 0) And Not (Data(Record, 18) = "-")) Then
                    text_out = Format$(Digilat(Record), "#0.00000")
                End If

                ' This runs after the line above, so a southern latitude ends up with a leading
                ' minus sign.
                If ((DD_MM_BUTTON.Checked = 0) And Data(Record, 17) = "S") Then
                    text_out = "-" & Format$(Digilat(Record), "#0.00000")
                End If

                Print(1, text_out)
                Print(1, vbTab)
            End If


            If (LON_CheckBox.Checked) Then
                text_out = ""
                Call Convert_to_digilat()
                If (DD_MM_BUTTON.Checked) Then
                    ' Longitude has three degree digits, hence the wider "##0.00000" format below.
                    text_out = Data(Record, 26) & " " & Data(Record, 27) & Data(Record, 28) & Data(Record, 29) & Chr(176) & Data(Record, 30) & Data(Record, 31) & "." & Data(Record, 32) & Data(Record, 33) & Data(Record, 34) & Data(Record, 35) & "'"
                End If

                If ((DD_MM_BUTTON.Checked = 0) And Not (Data(Record, 31) = "-")) Then
                    text_out = Format$(Digilon(Record), "##0.00000")
                End If

                If ((DD_MM_BUTTON.Checked = 0) And (Data(Record, 26) = "W")) Then
                    text_out = "-" & Format$(Digilon(Record), "##0.00000")
                End If

                Print(1, text_out)
                Print(1, vbTab)


            End If

            If (ALT_CheckBox.Checked) Then
                text_out = Data(Record, 36) & Data(Record, 37) & Data(Record, 38) & Data(Record, 39) & Data(Record, 40)
                Print(1, text_out)
                Print(1, vbTab)
            End If

            If (OSGB_CheckBox.Checked) Then
                ' With no position, the jump to gotnext9 also skips this column's tab.
                If Data(Record, 18) = "-" Then GoTo gotnext9

                Latitude = 0
                Longitude = 0
                Lat(1) = Data(Record, 18)
                Lat(2) = Data(Record, 19)
                Lat(3) = Data(Record, 20)
                Lat(4) = Data(Record, 21)
                Lat(5) = Data(Record, 22)
                Lat(6) = Data(Record, 23)
                Lat(7) = Data(Record, 24)
                Lat(8) = Data(Record, 25)
                Lathemi = Data(Record, 17)
                ' Two digits give the degrees, and six digits give the minutes times 10000;
                ' dividing by 600000 converts that to degrees: 5,1,3,0,1,2,3,4 gives 51 +
                ' 301234/600000 = 51.50206.
                Lat(1) = Lat(1) * 10
                Lat(3) = Lat(3) * 100000
                Lat(4) = Lat(4) * 10000
                Lat(5) = Lat(5) * 1000
                Lat(6) = Lat(6) * 100
                Lat(7) = Lat(7) * 10

                Latitude = Lat(1) + Lat(2) + (Lat(3) + Lat(4) + Lat(5) + Lat(6) + Lat(7) + Lat(8)) / 600000
                If Lathemi = "S" Then Latitude = Latitude * -1
                Lon(1) = Data(Record, 27)
                Lon(2) = Data(Record, 28)
                Lon(3) = Data(Record, 29)
                Lon(4) = Data(Record, 30)
                Lon(5) = Data(Record, 31)
                Lon(6) = Data(Record, 32)
                Lon(7) = Data(Record, 33)
                Lon(8) = Data(Record, 34)
                Lon(9) = Data(Record, 35)
                Lonhemi = Data(Record, 26)
                ' Longitude uses three degree digits and six minute digits: 0,0,0,0,7,5,0,0,0
                ' gives 0 + 75000/600000 = 0.125.
                Lon(1) = Lon(1) * 100
                Lon(2) = Lon(2) * 10
                Lon(4) = Lon(4) * 100000
                Lon(5) = Lon(5) * 10000
                Lon(6) = Lon(6) * 1000
                Lon(7) = Lon(7) * 100
                Lon(8) = Lon(8) * 10

                Longitude = Lon(1) + Lon(2) + Lon(3) + (Lon(4) + Lon(5) + Lon(6) + Lon(7) + Lon(8) + Lon(9)) / 600000
                If Lonhemi = "W" Then Longitude = Longitude * -1

                ' The routine works from the Latitude and Longitude set above; its result is read
                ' back from Gridref.
                Call map_to_os_grid_ref()
                text_out = Gridref
                Print(1, text_out)
                Print(1, vbTab)
            End If

gotnext9:
            If (UTM_CheckBox.Checked) Then
                ' The same decoding as the OSGB column is repeated here, so this cell does not
                ' depend on whether OSGB was exported.
                If Data(Record, 18) = "-" Then GoTo gotnext10

                Latitude = 0
                Longitude = 0
                Lat(1) = Data(Record, 18)
                Lat(2) = Data(Record, 19)
                Lat(3) = Data(Record, 20)
                Lat(4) = Data(Record, 21)
                Lat(5) = Data(Record, 22)
                Lat(6) = Data(Record, 23)
                Lat(7) = Data(Record, 24)
                Lat(8) = Data(Record, 25)
                Lathemi = Data(Record, 17)
                Lat(1) = Lat(1) * 10
                Lat(3) = Lat(3) * 100000
                Lat(4) = Lat(4) * 10000
                Lat(5) = Lat(5) * 1000
                Lat(6) = Lat(6) * 100
                Lat(7) = Lat(7) * 10

                Latitude = Lat(1) + Lat(2) + (Lat(3) + Lat(4) + Lat(5) + Lat(6) + Lat(7) + Lat(8)) / 600000
                If Lathemi = "S" Then Latitude = Latitude * -1
                Lon(1) = Data(Record, 27)
                Lon(2) = Data(Record, 28)
                Lon(3) = Data(Record, 29)
                Lon(4) = Data(Record, 30)
                Lon(5) = Data(Record, 31)
                Lon(6) = Data(Record, 32)
                Lon(7) = Data(Record, 33)
                Lon(8) = Data(Record, 34)
                Lon(9) = Data(Record, 35)
                Lonhemi = Data(Record, 26)
                Lon(1) = Lon(1) * 100
                Lon(2) = Lon(2) * 10
                Lon(4) = Lon(4) * 100000
                Lon(5) = Lon(5) * 10000
                Lon(6) = Lon(6) * 1000
                Lon(7) = Lon(7) * 100
                Lon(8) = Lon(8) * 10

                Longitude = Lon(1) + Lon(2) + Lon(3) + (Lon(4) + Lon(5) + Lon(6) + Lon(7) + Lon(8) + Lon(9)) / 600000
                If Lonhemi = "W" Then Longitude = Longitude * -1

                Call map_to_utm()
                text_out = UTMref
                ' This is the last column, so no tab follows it.
                Print(1, text_out)
            End If

gotnext10:
            ' CR then LF ends the row.
            Print(1, Chr(13))
            Print(1, Chr(10))
gotnext1:

        Next
        FileClose(1)
        Cursor = System.Windows.Forms.Cursors.Arrow ' Set cursor as default arrow
        ' With nothing selected, the position boxes keep their previous contents.
        If (CheckedListBox1.SelectedIndex < 0) Then Exit Sub
        ' The loop left Record at its final value, so it is reset to the selection before the
        ' boxes are refreshed.
        Record = CheckedListBox1.SelectedIndex

        Call Convert_to_digilat()
        Latitude = Digilat(Record)
        ' Digilat and Digilon are unsigned here, so the sign is applied from the hemisphere
        ' letter, as in the export.
        If (Data(Record, 17) = "S") Then Latitude = Latitude * -1
        Longitude = Digilon(Record)
        If (Data(Record, 26) = "W") Then Longitude = Longitude * -1
        Call map_to_os_grid_ref()
        OSGB_BOX.Text = Gridref

        Call map_to_utm()
        UTM_BOX.Text = UTMref

        Exit Sub

' Resets the cursor, beeps and shows file_open_error; Resume Next stops a second error from
' re-entering the handler.
Error_Saving_file:
        On Error Resume Next
        Cursor = System.Windows.Forms.Cursors.Arrow ' Set cursor as default arrow
        Beep()
        file_open_error.ShowDialog()

    End Sub


End Class
