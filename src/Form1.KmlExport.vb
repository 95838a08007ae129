' Writes the checked records of the loaded data set to a KML file that Google Earth or Google Maps
' can open, with one pushpin placemark per record that has a latitude hemisphere letter. The click
' handler first counts the exportable records and warns about unusable or too many records, then
' asks for a file name. It writes the KML header and a placemark for each qualifying record, whose
' description holds the readings picked with the form's check boxes. It then closes the file and
' refreshes the OSGB and UTM boxes for the selected list item. All state passes through shared
' form fields such as Record, Data, Temp1, Temp2, text_out, Latitude and Longitude, which the
' argument-free helper calls also run alongside.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub SAVE_GOOGLE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SAVE_GOOGLE.Click
        ' This handler covers the checks, the save dialog and the file open, so a failed open goes
        ' to the beep and error dialog at the end.
        On Error GoTo Error_Saving_file

        ' No records loaded (Maxrecord below 0) or no current record means there is nothing to
        ' export.
        If Maxrecord < 0 Then Exit Sub
        If Record < 0 Then Exit Sub

        ' First pass: Temp2 counts checked records whose column 17 is "N" or "S". Temp1 becomes 1
        ' if any checked record has another value there. Unchecked records affect neither.
        Temp1 = 0
        Temp2 = 0
        For Record = 0 To Maxrecord

            If CheckedListBox1.GetItemChecked(Record) = False Then GoTo SKP1

            If Data(Record, 17) = "N" Or Data(Record, 17) = "S" Then
                Temp2 = Temp2 + 1
            End If

            If Data(Record, 17) <> "N" And Data(Record, 17) <> "S" Then Temp1 = 1

SKP1:
        Next Record

        If Temp1 = 1 Then
            Call Google_warning()
        End If
        ' Google Maps shows at most 200 records. Cancel in the warning zeroes Temp2 and so ends
        ' the export here.
        If Temp2 > 200 Then
            Call Google_map_warning()
        End If
        ' Zero means no checked record has a hemisphere letter, or the warning cleared the count,
        ' so no file is created.
        If Temp2 = 0 Then
            Exit Sub
        End If

        ' The name is cleared before ShowDialog, so an empty name afterwards means the user
        ' cancelled.
        SaveFileDialog1.FileName = ""
        If English_Button.Checked = True Then SaveFileDialog1.Title = "Export Data in Google Format"
        If French_Button.Checked = True Then SaveFileDialog1.Title = "Exporter toutes les données cochées, sous format Google"
        If German_Button.Checked = True Then SaveFileDialog1.Title = "Als Google-Datei exportieren"
        SaveFileDialog1.Filter = "KML Files (*.kml)|*.kml"
        SaveFileDialog1.AddExtension = True
        SaveFileDialog1.DefaultExt = "kml"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.ShowDialog()
        If SaveFileDialog1.FileName = "" Then Exit Sub
        Filename = SaveFileDialog1.FileName
        ' File number 1 is opened for output, replacing any existing file. Every Print below
        ' writes to it until FileClose.
        FileOpen(1, Filename, OpenMode.Output, OpenAccess.Write)

        Me.Refresh()
        ' From here on, errors no longer reach Error_Saving_file. A failing statement is skipped
        ' and the export carries on.
        On Error Resume Next
        Cursor = Cursors.WaitCursor

        Print(1, "<?xml version=""1.0"" encoding=""UTF-8""?>" + Chr(13) + Chr(10))
        Print(1, "<kml xmlns=""http://www.opengis.net/kml/2.2"">" + Chr(13) + Chr(10))
        Print(1, "<Document>" + Chr(13) + Chr(10))
        Print(1, "  <name>DO Meter Data</name>" + Chr(13) + Chr(10))
        Print(1, "  <open>1</open>" + Chr(13) + Chr(10))
        ' The path is escaped so characters such as & or < in a folder name do not break the XML.
        Print(1, "  <description>File " + System.Security.SecurityElement.Escape(Filename) + "</description>" + Chr(13) + Chr(10))
        Print(1, "  <Style id=""pushpin"">" + Chr(13) + Chr(10))
        Print(1, "   <IconStyle>" + Chr(13) + Chr(10))
        Print(1, "    <Icon>" + Chr(13) + Chr(10))
        Print(1, "     <href>http://maps.google.com/mapfiles/kml/pushpin/ylw-pushpin.png</href>" + Chr(13) + Chr(10))
        Print(1, "    </Icon>" + Chr(13) + Chr(10))
        Print(1, "   </IconStyle>" + Chr(13) + Chr(10))
        Print(1, "  </Style>" + Chr(13) + Chr(10))
        Print(1, "<Folder>" + Chr(13) + Chr(10))
        Print(1, "  <name>DO Meter Data</name>" + Chr(13) + Chr(10))
        Print(1, "  <visibility>1</visibility>" + Chr(13) + Chr(10))


        Temp2 = 0

        Temp3 = 2

        ' Maxrecord is recomputed here from TOTAL_MEM minus the four Max_d digits read as one
        ' decimal number. For example, digits 0,1,2,5 give 125, so the loop ends at TOTAL_MEM-125.
        ' This bound can differ from the one used in the first pass.
        Maxrecord = TOTAL_MEM - (CSng(Max_d4) * 1000 + CSng(Max_d3) * 100 + CSng(Max_d2) * 10 + CSng(Max_d1))

        For Record = 0 To Maxrecord


            If CheckedListBox1.GetItemChecked(Record) = False Then GoTo SKP00



            ' Same filter as the first pass: only checked records with "N" or "S" in column 17
            ' become placemarks.
            If Data(Record, 17) <> "N" And Data(Record, 17) <> "S" Then GoTo SKP00


            Print(1, " <Placemark>" + Chr(13) + Chr(10))
            Print(1, "  <name>")


            ' The two month characters form a number, "1" and "2" giving 12, before the
            ' argument-free Convert_Month call. Month then appears in the name below.
            Temp1 = CSng(Data(Record, 2)) * 10 + CSng(Data(Record, 3))
            Decade = "-20"
            Call Convert_Month()


            ' The name is day, month, "-20" plus two year digits, then hh:mm:ss. Record 4 is
            ' labelled "Tag 0005" because the tag number is one-based and zero-padded.
            text_out = Data(Record, 0) + Data(Record, 1) + "-" + Month + Decade + Data(Record, 4) + Data(Record, 5) + " " + Data(Record, 6) + Data(Record, 7) + ":" + Data(Record, 8) + Data(Record, 9) + ":" + Data(Record, 10) + Data(Record, 11)
            Print(1, "Tag " + Format(Record + 1, "0000") + ": " + text_out)

            Print(1, "</name>" + Chr(13) + Chr(10))
            Print(1, "  <visibility>1</visibility>" + Chr(13) + Chr(10))
            ' CDATA lets the <b> and <br> markup in the readings pass into KML without escaping.
            Print(1, "  <description><![CDATA[")

            If TEMP_CheckBox.Checked = True Then
                text_out = "<b>Temp: </b>" + Data(Record, 12) + Data(Record, 13) + Data(Record, 14) + Data(Record, 15) + " " + Data(Record, 16) + "<br>"
                Print(1, text_out)
            End If

            If BARO_CheckBox.Checked = True Then
                ' Column 83 picks the unit: "0" gives four digits in mb, "1" gives a decimal
                ' before the last digit in mmHg. For any other value, text_out keeps whatever it
                ' last held.
                If Data(Record, 83) = "0" Then
                    text_out = "<b>Baro: </b>" + Data(Record, 69) + Data(Record, 70) + Data(Record, 71) + Data(Record, 72) + "mb" + "<br>"
                End If
                If Data(Record, 83) = "1" Then
                    text_out = "<b>Baro: </b>" + Data(Record, 69) + Data(Record, 70) + Data(Record, 71) + "." + Data(Record, 72) + "mmHg" + "<br>"
                End If
                Print(1, text_out)
            End If

            If DOPC_Checkbox.Checked = True Then
                text_out = "<b>DO: </b>" + Data(Record, 73) + Data(Record, 74) + Data(Record, 75) + "." + Data(Record, 76) + "%<br>"
                Print(1, text_out)
            End If

            If DOmG_Checkbox.Checked = True Then
                text_out = "<b>DO: </b>" + Data(Record, 42) + Data(Record, 43) + "." + Data(Record, 44) + Data(Record, 45) + "mg/L<br>"
                Print(1, text_out)
            End If

            If EC_CheckBox.Checked = True Then
                text_out = "<b>EC: </b>" + Data(Record, 46) + Data(Record, 47) + Data(Record, 48) + Data(Record, 49) + Data(Record, 50) + Data(Record, 51) + "uS/cm<br>"
                ' A leading "-" in the raw field leaves the raw characters in place. Otherwise the
                ' value from ec(Record) after Convert_EC is written as a whole number.
                If Data(Record, 46) <> "-" Then
                    Call Convert_EC()
                    text_out = "<b>EC: </b>" + Format(ec(Record), "#####0") + "uS/cm<br>"
                End If
                Print(1, text_out)
            End If

            If RES_CheckBox.Checked = True Then
                text_out = "<b>RES: </b>" + Data(Record, 77) + Data(Record, 78) + Data(Record, 79) + Data(Record, 80) + Data(Record, 81) + Data(Record, 82) + " Ohm.cm<br>"

                If Data(Record, 77) <> "-" Then

                    Call Convert_RES()
                    text_out = "<b>RES: </b>" + Format(res(Record), "#####0") + " Ohm.cm<br>"
                    ' When ec(Record) is zero, the whole line, label included, becomes "----".
                    If ec(Record) = 0 Then text_out = "----"

                End If

                Print(1, text_out)
            End If

            If TDS_CheckBox.Checked = True Then
                text_out = "<b>TDS: </b>" + Data(Record, 52) + Data(Record, 53) + Data(Record, 54) + Data(Record, 55) + Data(Record, 56) + Data(Record, 57) + "mg/L<br>"
                If Data(Record, 52) <> "-" Then

                    Call Convert_TDS()
                    text_out = "<b>TDS: </b>" + Format(tds(Record), "#####0") + "mg/L<br>"

                End If

                Print(1, text_out)
            End If

            If SAL_CheckBox.Checked = True Then
                ' Column 86 picks both the unit and the source columns: 58–61 in PSU for "0",
                ' 62–65 in ppt for "1".
                If Data(Record, 86) = "0" Then
                    text_out = "<b>SAL: </b>" + Data(Record, 58) + Data(Record, 59) + "." + Data(Record, 60) + Data(Record, 61) + " PSU<br>"
                End If
                If Data(Record, 86) = "1" Then
                    text_out = "<b>SAL: </b>" + Data(Record, 62) + Data(Record, 63) + "." + Data(Record, 64) + Data(Record, 65) + "ppt<br>"
                End If
                Print(1, text_out)
            End If

            If SSG_CheckBox.Checked = True Then
                text_out = "<b>SSG: </b>" + Data(Record, 66) + Data(Record, 67) + "." + Data(Record, 68) + "st<br>"

                Print(1, text_out)
            End If


            ' Digilat and Digilon hold unsigned magnitudes. The sign comes from the hemisphere
            ' letters in columns 17 and 26, and the signed pair is set here ahead of the OSGB and
            ' UTM calls.
            Call Convert_to_digilat()

            Latitude = Digilat(Record)
            If Data(Record, 17) = "S" Then
                Latitude = -Latitude
            End If
            Longitude = Digilon(Record)
            If Data(Record, 26) = "W" Then
                Longitude = -Longitude
            End If

            If LAT_CheckBox.Checked = True Then
                ' The degrees-and-minutes option prints the raw digits. Otherwise the unsigned
                ' decimal value with five places follows the hemisphere letter.
                If DD_MM_BUTTON.Checked = True Then text_out = "<b>Lat: </b>" + Data(Record, 17) + " " + Data(Record, 18) + Data(Record, 19) + " " + Data(Record, 20) + Data(Record, 21) + "." + Data(Record, 22) + Data(Record, 23) + Data(Record, 24) + Data(Record, 25) + "<br>"
                If DD_MM_BUTTON.Checked = False Then text_out = "<b>Lat: </b>" + Data(Record, 17) + " " + Format(Digilat(Record), "#0.00000") + "<br>"
                Print(1, text_out)
            End If

            If LON_CheckBox.Checked = True Then
                If DD_MM_BUTTON.Checked = True Then text_out = "<b>Lon: </b>" + Data(Record, 26) + " " + Data(Record, 27) + Data(Record, 28) + Data(Record, 29) + " " + Data(Record, 30) + Data(Record, 31) + "." + Data(Record, 32) + Data(Record, 33) + Data(Record, 34) + Data(Record, 35) + "<br>"
                If DD_MM_BUTTON.Checked = False Then text_out = "<b>Lon: </b>" + Data(Record, 26) + " " + Format(Digilon(Record), "##0.00000") + "<br>"
                Print(1, text_out)
            End If

            If OSGB_CheckBox.Checked = True Then
                Call map_to_os_grid_ref()
                text_out = "<b>OSGB Grid Ref: </b>" + Gridref + "<br>"
                Print(1, text_out)
            End If

            If UTM_CheckBox.Checked = True Then
                Call map_to_utm()
                text_out = "<b>UTM: </b>" + UTMref + "<br>"
                Print(1, text_out)
            End If

            If ALT_CheckBox.Checked = True Then
                text_out = "<b>Alt: </b>" + Data(Record, 36) + Data(Record, 37) + Data(Record, 38) + Data(Record, 39) + Data(Record, 40) + " " + Data(Record, 41) + "<br>"
                Print(1, text_out)
            End If

            Print(1, "]]></description>" + Chr(13) + Chr(10))


            Print(1, "  <styleUrl>#pushpin</styleUrl>" + Chr(13) + Chr(10))
            Print(1, "  <Point>" + Chr(13) + Chr(10))
            ' KML wants longitude first, then latitude, then altitude, which is fixed at 0. Each
            ' number is built from whole and fraction parts, with the minus sign printed
            ' separately. For example, whole part 3, fraction 51234 and "W" give "-3.0051234".
            Print(1, "   <coordinates>")

            If Data(Record, 26) = "W" Then
                Print(1, "-")
            End If

            Print(1, Format(LON_DEG(Record), "##0") + "." + Format(LON_FRAC(Record), "0000000"))
            Print(1, ",")
            If Data(Record, 17) = "S" Then
                Print(1, "-")
            End If
            Print(1, Format(LAT_DEG(Record), "#0") + "." + Format(LAT_FRAC(Record), "0000000"))

            Print(1, ",0</coordinates>" + Chr(13) + Chr(10))
            Print(1, "  </Point>" + Chr(13) + Chr(10))
            Print(1, " </Placemark>" + Chr(13) + Chr(10))

SKP00:
        Next Record

        Print(1, "</Folder>" + Chr(13) + Chr(10))
        Print(1, "</Document>" + Chr(13) + Chr(10))
        Print(1, "</kml>" + Chr(13) + Chr(10))


        ' Closing flushes the file. Any error after the Resume Next above was skipped silently, so
        ' the file can still be incomplete.
        FileClose(1)


        Cursor = Cursors.Arrow
        ' The loop has left Record past the last record and overwritten Latitude and Longitude.
        ' The selected item's position and grid references are recomputed so the OSGB and UTM
        ' boxes match the selection again.
        If CheckedListBox1.SelectedIndex < 0 Then Exit Sub
        Record = CheckedListBox1.SelectedIndex

        Call Convert_to_digilat()

        Latitude = Digilat(Record)
        If Data(Record, 17) = "S" Then
            Latitude = -Latitude
        End If
        Longitude = Digilon(Record)
        If Data(Record, 26) = "W" Then
            Longitude = -Longitude
        End If

        Call map_to_os_grid_ref()
        OSGB_BOX.Text = Gridref

        Call map_to_utm()
        UTM_BOX.Text = UTMref

        Exit Sub

' This label is reached only from errors raised before Resume Next took over, so the cursor is
' reset here in case it was already changed.
Error_Saving_file:
        On Error Resume Next
        Cursor = Cursors.Arrow

        Beep()
        file_open_error.ShowDialog()

    End Sub

End Class
