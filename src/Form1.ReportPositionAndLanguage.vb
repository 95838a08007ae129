' Writes one record's position to the open text report in up to four forms, and switches the
' form's captions between English, French and German. print_pos reads the digit fields of
' Data(temp_record, ...). Depending on the LAT/LON, OSGB and UTM check boxes and the
' degrees-minutes button, it writes labelled entries to file number 1, so that file must be open
' and temp_record set before the call. The OSGB and UTM paths rebuild signed decimal degrees from
' the digit fields into the shared Latitude and Longitude. The OSGB path hands these on to
' map_to_os_grid_ref, while the UTM path runs a transverse Mercator series inline. The three
' language handlers each uncheck the other two language buttons and rewrite the text of this form
' and of several dialog forms.
Option Strict Off
Option Explicit On

Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Reads record temp_record from the shared Data table. Fields 17 to 25 hold the latitude
	''' hemisphere letter and its digits, and fields 26 to 35 hold the longitude ones. A "-" in
	''' field 18 suppresses the decimal latitude and skips the OSGB and UTM blocks.
	''' </summary>
	Private Sub print_pos()
        ' Prints the coordinates of the current record, in the selected forms, to the text file

        'lat
        text_out = ""
        If LAT_CheckBox.Checked Or LON_CheckBox.Checked Then
            ' This is called once for both blocks. The longitude block below runs under the same
            ' condition and uses Digilon without calling it again. Convert_to_digilat converts
            ' Record, so Record is pointed at the record printed here first.
            Record = temp_record
            Convert_to_digilat()
            If DD_MM_BUTTON.Checked = True Then
                ' Builds the degrees-and-minutes form straight from the stored characters, with no
                ' arithmetic. For example, hemisphere N with digits 5 1 3 0 1 2 3 4 gives "N
                ' 51°30.1234'".
                text_out = Data(temp_record, 17) & " " & Data(temp_record, 18) & Data(temp_record, 19) & Chr(176) & Data(temp_record, 20) & Data(temp_record, 21) & "." & Data(temp_record, 22) & Data(temp_record, 23) & Data(temp_record, 24) & Data(temp_record, 25) & "'"
            End If
            ' When the decimal form is chosen and field 18 holds "-", text_out stays empty and
            ' only the "Lat: " label is written.
            If Not DD_MM_BUTTON.Checked = True And Not (Data(temp_record, 18) = "-") Then
                ' Format rounds to five decimals and keeps at least one integer digit, so
                ' 51.502057 prints as "51.50206".
                text_out = Data(temp_record, 17) & " " & Format(Digilat(temp_record), "#0.00000") & Chr(176)
            End If
            '    prepare for printing

            text_out = "Lat: " & text_out
            ' write ok, just need to print

            Print(1, text_out)
            ' Print adds no line terminator, so this space is the only separator between this
            ' entry and the next one written to file 1.
            Print(1, " ")

        End If


        ' lon

        text_out = ""
        ' Uses the same test as the latitude block, so ticking either box writes both the Lat and
        ' the Lon entry.
        If LAT_CheckBox.Checked Or LON_CheckBox.Checked Then
            If DD_MM_BUTTON.Checked = True Then
                ' Longitude has three degree digits (fields 27 to 29) before the degree sign,
                ' minutes in 30 and 31, and the minute fraction in 32 to 35.
                text_out = Data(temp_record, 26) & " " & Data(temp_record, 27) & Data(temp_record, 28) & Data(temp_record, 29) & Chr(176) & Data(temp_record, 30) & Data(temp_record, 31) & "." & Data(temp_record, 32) & Data(temp_record, 33) & Data(temp_record, 34) & Data(temp_record, 35) & "'"
            End If
            ' The decimal form is skipped when field 31 holds "-", which leaves just the "Lon: "
            ' label.
            If Not DD_MM_BUTTON.Checked = True And Not (Data(temp_record, 31) = "-") Then
                text_out = Data(temp_record, 26) & " " & Format(Digilon(temp_record), "##0.00000") & Chr(176)
            End If
            '    prepare for printing

            text_out = "Lon: " & text_out
            ' write ok, just need to print

            Print(1, text_out)
            Print(1, " ")

        End If

        ' osgb grid ref
        If OSGB_CheckBox.Checked = True Then
            ' A "-" in field 18 skips only the grid reference; unlike the UTM test, it lets the
            ' method go on.
            If Data(temp_record, 18) = "-" Then
            Else
                ' Latitude and Longitude are shared fields, set just before the map_to_os_grid_ref
                ' call below; Gridref is read just after that call.
                Latitude = 0
                Longitude = 0
                Lat(1) = Data(temp_record, 18)
                Lat(2) = Data(temp_record, 19)
                Lat(3) = Data(temp_record, 20)
                Lat(4) = Data(temp_record, 21)
                Lat(5) = Data(temp_record, 22)
                Lat(6) = Data(temp_record, 23)
                Lat(7) = Data(temp_record, 24)
                Lat(8) = Data(temp_record, 25)
                Lathemi = Data(temp_record, 17)

                ' Weights turn the digit fields into a number. Lat(1..2) make whole degrees, and
                ' Lat(3..8) make minutes times 10000, which division by 600000 (60 x 10000) turns
                ' into degrees. Example: digits 5 1 3 0 1 2 3 4 give 50 + 1 + 301234 / 600000 =
                ' 51.502057.
                Lat(1) = Lat(1) * 10
                Lat(3) = Lat(3) * 100000
                Lat(4) = Lat(4) * 10000
                Lat(5) = Lat(5) * 1000
                Lat(6) = Lat(6) * 100
                Lat(7) = Lat(7) * 10
                Latitude = Lat(1) + Lat(2) + (Lat(3) + Lat(4) + Lat(5) + Lat(6) + Lat(7) + Lat(8)) / 600000
                ' Only "S" makes the latitude negative; any other letter leaves it positive.
                If Lathemi = "S" Then Latitude = Latitude * -1
                Lon(1) = Data(temp_record, 27)
                Lon(2) = Data(temp_record, 28)
                Lon(3) = Data(temp_record, 29)
                Lon(4) = Data(temp_record, 30)
                Lon(5) = Data(temp_record, 31)
                Lon(6) = Data(temp_record, 32)
                Lon(7) = Data(temp_record, 33)
                Lon(8) = Data(temp_record, 34)
                Lon(9) = Data(temp_record, 35)
                Lonhemi = Data(temp_record, 26)
                ' Uses the same scheme with a three-digit degree part: Lon(1..3) weigh 100, 10 and
                ' 1, and Lon(4..9) give minutes times 10000. Example: digits 0 0 0 0 6 0 0 0 0
                ' give 60000 / 600000 = 0.1 degree.
                Lon(1) = Lon(1) * 100
                Lon(2) = Lon(2) * 10
                Lon(4) = Lon(4) * 100000
                Lon(5) = Lon(5) * 10000
                Lon(6) = Lon(6) * 1000
                Lon(7) = Lon(7) * 100
                Lon(8) = Lon(8) * 10
                Longitude = Lon(1) + Lon(2) + Lon(3) + (Lon(4) + Lon(5) + Lon(6) + Lon(7) + Lon(8) + Lon(9)) / 600000
                ' Only "W" makes the longitude negative, giving the east-positive sign that the
                ' UTM zone arithmetic below expects.
                If Lonhemi = "W" Then Longitude = Longitude * -1
                map_to_os_grid_ref()
                text_out = "OSGB Grid Reference: " & Gridref
                Print(1, text_out)
                Print(1, " ")
            End If
        End If

        ' utm

        If UTM_CheckBox.Checked = True Then
            ' UTM is the last block, so Exit Sub ends the method only after every earlier selected
            ' entry has been written.
            If Data(temp_record, 18) = "-" Then Exit Sub

            ' Repeats the OSGB conversion step for step, so a change to the digit layout has to be
            ' made in both blocks.
            Latitude = 0
            Longitude = 0
            Lat(1) = Data(temp_record, 18)
            Lat(2) = Data(temp_record, 19)
            Lat(3) = Data(temp_record, 20)
            Lat(4) = Data(temp_record, 21)
            Lat(5) = Data(temp_record, 22)
            Lat(6) = Data(temp_record, 23)
            Lat(7) = Data(temp_record, 24)
            Lat(8) = Data(temp_record, 25)
            Lathemi = Data(temp_record, 17)

            Lat(1) = Lat(1) * 10
            Lat(3) = Lat(3) * 100000
            Lat(4) = Lat(4) * 10000
            Lat(5) = Lat(5) * 1000
            Lat(6) = Lat(6) * 100
            Lat(7) = Lat(7) * 10
            Latitude = Lat(1) + Lat(2) + (Lat(3) + Lat(4) + Lat(5) + Lat(6) + Lat(7) + Lat(8)) / 600000
            If Lathemi = "S" Then Latitude = Latitude * -1
            Lon(1) = Data(temp_record, 27)
            Lon(2) = Data(temp_record, 28)
            Lon(3) = Data(temp_record, 29)
            Lon(4) = Data(temp_record, 30)
            Lon(5) = Data(temp_record, 31)
            Lon(6) = Data(temp_record, 32)
            Lon(7) = Data(temp_record, 33)
            Lon(8) = Data(temp_record, 34)
            Lon(9) = Data(temp_record, 35)
            Lonhemi = Data(temp_record, 26)
            Lon(1) = Lon(1) * 100
            Lon(2) = Lon(2) * 10
            Lon(4) = Lon(4) * 100000
            Lon(5) = Lon(5) * 10000
            Lon(6) = Lon(6) * 1000
            Lon(7) = Lon(7) * 100
            Lon(8) = Lon(8) * 10
            Longitude = Lon(1) + Lon(2) + Lon(3) + (Lon(4) + Lon(5) + Lon(6) + Lon(7) + Lon(8) + Lon(9)) / 600000
            If Lonhemi = "W" Then Longitude = Longitude * -1
            ' UTMref is cleared first, so an Exit Sub below leaves it empty rather than holding
            ' the previous record's reference.
            UTMref = ""
            ' B2 and B3 are the signed decimal latitude and longitude used by every UTM step
            ' below.
            B2 = Latitude
            B3 = Longitude
            ' zone letter

            If B2 < -80 Or B2 > 84 Then Exit Sub
            ' Outside -80..84 latitude or -180..180 longitude, nothing is written for UTM; the
            ' latitude test is the line above.
            If B3 < -180 Or B3 > 180 Then Exit Sub
            B7 = Int((B2 + 80) / 8)
            If B7 = 0 Then C7 = "C"
            If B7 = 1 Then C7 = "D"
            If B7 = 2 Then C7 = "E"
            If B7 = 3 Then C7 = "F"
            If B7 = 4 Then C7 = "G"
            If B7 = 5 Then C7 = "H"
            If B7 = 6 Then C7 = "J"
            If B7 = 7 Then C7 = "K"
            If B7 = 8 Then C7 = "L"
            If B7 = 9 Then C7 = "M"
            If B7 = 10 Then C7 = "N"
            If B7 = 11 Then C7 = "P"
            If B7 = 12 Then C7 = "Q"
            If B7 = 13 Then C7 = "R"
            If B7 = 14 Then C7 = "S"
            If B7 = 15 Then C7 = "T"
            If B7 = 16 Then C7 = "U"
            If B7 = 17 Then C7 = "V"
            If B7 = 18 Then C7 = "W"
            If B7 = 19 Then C7 = "X"
            If B7 = 20 Then C7 = "X"
            ' zone number  F and G

            F7 = Int(((B3 + 180) Mod 360) / 6) + 1
            ' F7, set on the line above, is the 6-degree zone counted from -180. Longitude -0.1
            ' gives Int(179.9 / 6) + 1 = 30, and 180 wraps through Mod 360 to zone 1. F9 moves
            ' band V between 3 and 6 east into the next zone.
            F9 = F7
            If C7 = "V" And (B3 >= 3 And B3 < 6) Then F9 = F7 + 1
            F11 = F9
            ' In band X from 0 to 42 east, the zone is forced to an odd number: 10 east gives
            ' Int(13 / 12) * 2 + 31 = 33, 0 gives 31 and 40 gives 37.
            If C7 = "X" And (B3 >= 0 And B3 < 42) Then F11 = Int((B3 + 3) / 12) * 2 + 31
            ' Gives the central meridian of zone F11, e.g. zone 30 gives 29 * 6 - 177 = -3
            ' degrees.
            F13 = (F11 - 1) * 6 - 177
            ' E16 scales both the easting and the northing series below.
            E16 = F0
            ' F16 and G16 are the WGS84 semi-major and semi-minor axes in metres. H16 is the
            ' eccentricity squared, and I16 is the ratio (a - b) / (a + b) that the meridian arc
            ' series is expanded in.
            F16 = 6378137.0#
            G16 = 6356752.3142
            H16 = 1 - G16 ^ 2 / F16 ^ 2
            I16 = (F16 - G16) / (F16 + G16)
            ' Converts both angles to radians with a rounded pi/180. E19 is measured from the
            ' zone's central meridian, which keeps the powers of it in the series small.
            E19 = (B3 - F13) * 0.017453293
            F19 = B2 * 0.017453293
            ' E22 to H22 are the coefficients of the meridian arc series; E25 sums them into the
            ' arc length from the equator to latitude F19, which is negative in the south.
            E22 = G16 * (1 + I16 + 5 * I16 ^ 2 / 4 + 5 * I16 ^ 3 / 4)
            F22 = -G16 * (3 * I16 / 2 + 3 * I16 ^ 2 / 2 + 21 * I16 ^ 3 / 16)
            G22 = G16 * (15 * I16 ^ 2 / 16 + 15 * I16 ^ 3 / 16)
            H22 = -35 * G16 * I16 ^ 3 / 48
            E25 = E22 * F19 + F22 * Math.Sin(2 * F19) + G22 * Math.Sin(4 * F19) + H22 * Math.Sin(6 * F19)
            E28 = Math.Cos(F19)
            F28 = Math.Tan(F19)
            ' H28 and I28 are the radii of curvature across and along the meridian at this
            ' latitude, and J28 is their ratio. E31 to J31 are the polynomial terms that the
            ' easting and northing series use.
            H28 = F16 / Math.Sqrt(1 - H16 * Math.Sin(F19) ^ 2)
            I28 = H28 ^ 3 * (1 - H16) / F16 ^ 2
            J28 = H28 / I28
            E31 = J28 - F28 ^ 2
            F31 = 4 * J28 ^ 2 + J28 - F28 ^ 2
            G31 = 4 * J28 ^ 3 * (1 - 6 * F28 ^ 2) + J28 ^ 2 * (1 + 8 * F28 ^ 2) - 2 * J28 * F28 ^ 2 + F28 ^ 4
            H31 = 8 * J28 ^ 4 * (11 - 24 * F28 ^ 2) - 28 * J28 ^ 3 * (1 - 6 * F28 ^ 2) + J28 ^ 2 * (1 - 32 * F28 ^ 2) - 2 * J28 * F28 ^ 2 + F28 ^ 4
            I31 = 61 - 479 * F28 ^ 2 + 179 * F28 ^ 4 - F28 ^ 6
            J31 = 1385 - 3111 * F28 ^ 2 + 543 * F28 ^ 4 - F28 ^ 6
            ' E34 is the easting from the central meridian, built from odd powers of E19 and
            ' negative to its west. F34 is the northing from the equator, built from the arc plus
            ' even powers of E19.
            E34 = E16 * H28 * (E19 * E28 + E19 ^ 3 * E28 ^ 3 * E31 / 6 + E19 ^ 5 * E28 ^ 5 * G31 / 120 + E19 ^ 7 * E28 ^ 7 * I31 / 5040)
            F34 = E16 * (E25 + E19 ^ 2 * H28 * E28 ^ 2 * F28 / 2 + E19 ^ 4 * H28 * E28 ^ 4 * F28 * F31 / 24 + E19 ^ 6 * H28 * E28 ^ 6 * F28 * H31 / 720 + E19 ^ 8 * H28 * E28 ^ 8 * F28 * J31 / 40320)
            ' Adds the 500000 m false easting and rounds to the nearest metre with +0.5 and Int.
            H34 = Int(E34 + 500000 + 0.5)
            If F34 >= 0 Then
                I34 = Int(F34 + 0.5)
            Else
                ' F34 is negative south of the equator: the 10,000,000 m false northing is added,
                ' plus 0.5 for rounding.
                I34 = Int(F34 + 10000000.5)
            End If
            ' Builds a two-digit zone, the band letter, a six-digit easting and a seven-digit
            ' northing; e.g. zone 30 and band U start the text with "30U ".
            UTMref = Format(F11, "00") & C7 & " " & Format(H34, "000000") & " " & Format(I34, "0000000")
            text_out = "UTM: " & UTMref
            Print(1, text_out)
            Print(1, " ")
        End If
    End Sub
	
	Private Sub English_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles English_Button.Click
		' Only this language handler has On Error Resume Next, so here a failing assignment is
		' skipped and the remaining captions are still set; the French and German handlers have no
		' such line.
		On Error Resume Next
		' Each language handler clears the other two buttons itself, so the three buttons act as a
		' single choice.
		French_Button.Checked = False
		German_Button.Checked = False
		UPLOAD.Text = "Upload Data From DO Meter"
		OPEN_FILE.Text = "Open Raw Data File"
		SAVE_RAW_DATA.Text = "Save as Raw Data"
		SAVE_EXCEL.Text = "Export as Excel File"
		SAVE_GOOGLE.Text = "Export as Google File"
		SAVE_AS_TEXT.Text = "Export as Text Report"
		' Besides this form, the handlers set captions on the dialog forms Error_box,
		' Google_warning_box, Google_Map_box, Upload_Box and File_Corrupt_Box, so their text
		' follows the last language chosen.
		Error_box.Text = "Upload Failed!"
		' Chr(13) & Chr(10) is a carriage return plus line feed, which breaks the label text into
		' separate lines.
		Error_box.Label1.Text = "Could not find Drarefen DO Meter" & Chr(13) & Chr(10) & "Ensure the Meter is connected, switched on" & Chr(13) & Chr(10) & "and displaying the 'USB CONNECTED' message"
		Google_warning_box.Text = "Google File Export WARNING!"
		Google_warning_box.Label1.Text = "Some of the records you are trying to export" & Chr(13) & Chr(10) & "do not include GPS data. These records can" & Chr(13) & Chr(10) & "not be exported to Google so will be ignored."
		Google_Map_box.Text = "Google Maps WARNING!"
		Google_Map_box.Label1.Text = "If you intend to view all the exported data in Google Maps, you" & Chr(13) & Chr(10) & "will need to un-check some of the Uploaded Data checkboxes." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Whilst Google Earth can display all 3000 records at once," & Chr(13) & Chr(10) & "Google Maps can only display up to 200 records at a time." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "If you intend to view this data in Google Earth, click Continue." & Chr(13) & Chr(10) & "If you intend to view in Google Maps, click Cancel then" & Chr(13) & Chr(10) & "un-ckeck some of the Uploaded Data."
		Upload_Box.Text = "Upload Data From Drarefen DO Meter"
		Upload_Box.Label1.Text = "Before proceeding, please ensure an Drarefen DO Meter is connected," & Chr(13) & Chr(10) & "switched on and displaying the ‘USB CONNECTED’ message"
		File_Corrupt_Box.Text = "Open File FAILED!"
		File_Corrupt_Box.Label1.Text = "The file you are trying to open is either corrupted or is not in the recognised .omf format"
		GroupBox8.Text = "Uploaded Data"
		GroupBox1.Text = "Environment Sensors"
		GroupBox4.Text = "DO Electrode"
		GroupBox5.Text = "EC Electrode"
		GroupBox6.Text = "Calculated"
		GroupBox9.Text = "Report Header"
		CheckAllBox.Text = "Check / Un-Check All"
		Upload_Box.OK_Button.Text = "Continue"
		Upload_Box.Cancel_Button.Text = "Cancel"
		Google_Map_box.OK_Button.Text = "Continue"
		Google_Map_box.Cancel_Button.Text = "Cancel"
		Label20.Text = "SSG:"
		Label21.Text = "TDS:"
		Label10.Text = "DO(%Sat):"
		Label1.Text = "DO(mg/L):"
		Label17.Text = "EC:"
		Label26.Text = " Operator:"
		Label27.Text = "  Company:"
		Label28.Text = " Site name:"
		Label29.Text = "Tag         Date        Time"
	End Sub
	
	''' <summary>
	''' Sets the same controls as the English handler, with French text.
	''' </summary>
	Private Sub French_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles French_Button.Click
		English_Button.Checked = False
		German_Button.Checked = False
		UPLOAD.Text = "Téléverser données de le DO Meter"
		OPEN_FILE.Text = "Ouvrir le fichier de données brutes"
		SAVE_RAW_DATA.Text = "Sauvegarder en données brutes"
		SAVE_EXCEL.Text = "Exporter en fichier Excel"
		SAVE_GOOGLE.Text = "Exporter en fichier Google"
		SAVE_AS_TEXT.Text = "Exporter en rapport texte"
		Error_box.Text = "Défaut de téléversement!"
		Error_box.Label1.Text = "Drarefen DO Meter introuvable" & Chr(13) & Chr(10) & "Vérifier que le Meter est connecté et allumé," & Chr(13) & Chr(10) & "et que le message 'USB CONNECTÉ' est affiché"
		Google_warning_box.Text = "AVERTISSEMENT exportation fichier Google!"
		Google_warning_box.Label1.Text = "Certaines des archives que vous essayez d'exporter" & Chr(13) & Chr(10) & "n'incluent pas les données GPS. Ces archives ne" & Chr(13) & Chr(10) & "peuvent pas être exportées vers Google, et seront donc ignorées."
		Google_Map_box.Text = "AVERTISSEMENT Google Maps!"
		Google_Map_box.Label1.Text = "Si vous prévoyez de visualiser toutes les données exportées dans Google Maps, vous" & Chr(13) & Chr(10) & "aurez besoin de décocher certaines des cases de données téléversées." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Bien que Google Earth puisse afficher simultanément les 3000 archives," & Chr(13) & Chr(10) & "Google Maps ne peut afficher simultanément que 200 archives." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Si vous prévoyez de visualiser ces données dans Google Earth, cliquez sur Continuer." & Chr(13) & Chr(10) & "Si vous prévoyez de visualiser ces données dans Google Maps, cliquez sur Annuler, puis" & Chr(13) & Chr(10) & "décochez certaines des données téléversées."
		Upload_Box.Text = "Téléverser données de le Drarefen DO Meter"
		Upload_Box.Label1.Text = "Avant de poursuivre, veuillez vous assurer que le Drarefen DO Meter est connecté," & Chr(13) & Chr(10) & "et allumé, et que le message 'USB CONNECTÉ' est affiché"
		File_Corrupt_Box.Text = "DÉFAUT d'ouverture de fichier!"
		File_Corrupt_Box.Label1.Text = "Le fichier que vous essayez d'ouvrir est soit corrompu, soit n'est pas dans le format .omf reconnu"
		GroupBox8.Text = "Données téléversées"
		GroupBox1.Text = "Sondes environnementales"
		GroupBox4.Text = "Electrode OD"
		GroupBox5.Text = "Electrode CE"
		GroupBox6.Text = "Calculé"
		GroupBox9.Text = "Titre pour rapport"
		Upload_Box.OK_Button.Text = "Continuer"
		Upload_Box.Cancel_Button.Text = "Annuler"
		Google_Map_box.OK_Button.Text = "Continuer"
		Google_Map_box.Cancel_Button.Text = "Annuler"
		CheckAllBox.Text = "Cocher ou décocher tous"
		Label20.Text = "DEM:"
		Label21.Text = "TSD:"
		Label10.Text = "OD(%Sat):"
		Label1.Text = "OD(mg/L):"
		Label17.Text = "CE:"
		Label26.Text = "Opérateur:"
		Label27.Text = "Compagnie:"
		Label28.Text = "Nom de site:"
		Label29.Text = "Badge     Date        Heure"
	End Sub
	
	''' <summary>
	''' Sets the same controls as the English handler, with German text.
	''' </summary>
	Private Sub German_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles German_Button.Click
		English_Button.Checked = False
		French_Button.Checked = False
		UPLOAD.Text = "Daten vom DO Meter hochladen"
		OPEN_FILE.Text = "Rohdaten-Datei öffnen"
		SAVE_RAW_DATA.Text = "Als Rohdaten speichern"
		SAVE_EXCEL.Text = "Als Excel-Datei exportieren"
		SAVE_GOOGLE.Text = "Als Google-Datei exportieren"
		SAVE_AS_TEXT.Text = "Als Text-Report exportieren"
		Error_box.Text = "Hochladen gescheitert!"
		Error_box.Label1.Text = "Drarefen DO Meter nicht gefunden" & Chr(13) & Chr(10) & "Sicherstellen, dass Meter angeschlossen und eingeschaltet ist" & Chr(13) & Chr(10) & "und die Mitteilung 'USB ANGESCHLOSSEN' angezeigt wird"
		Google_warning_box.Text = "Google-Datei Export-WARNUNG!"
		Google_warning_box.Label1.Text = "Einige der Datensätze, die Sie exportieren wollen" & Chr(13) & Chr(10) & "enthalten keine GPS-Daten. Diese Datensätze können" & Chr(13) & Chr(10) & "nicht in Google exportiert werden und werden ignoriert."
		Google_Map_box.Text = "Google Maps WARNUNG!"
		Google_Map_box.Label1.Text = "Wenn Sie alle exportierten Daten in Google Maps ansehen möchten, müssen" & Chr(13) & Chr(10) & "Sie die Tickbox einiger hochgeladener Daten abwählen." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Google Earth kann alle 3000 Datensätze auf einmal anzeigen," & Chr(13) & Chr(10) & "doch kann Google Maps nur 200 Datensätze auf einmal anzeigen." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Wenn Sie die Daten mit Google Earth betrachten möchten, Fortfahren klicken." & Chr(13) & Chr(10) & "Wenn Sie die Daten mit Google Maps ansehen möchten, Abbrechen anklicken und" & Chr(13) & Chr(10) & "dann einige der hochgeladenen Daten abwählen."
		Upload_Box.Text = "Daten vom Drarefen DO Meter hochladen"
		Upload_Box.Label1.Text = "Bevor Sie fortfahren sicherstellen, dass das Drarefen DO Meter angeschlossen und" & Chr(13) & Chr(10) & "eingeschaltet ist und die Mitteilung 'USB ANGESCHLOSSEN' angezeigt wird"
		File_Corrupt_Box.Text = "Öffnen der Datei GESCHEITERT!"
		File_Corrupt_Box.Label1.Text = "Die Datei, die Sie öffnen möchten, ist entweder korrupt oder hat keine anerkannte .omf Dateiendung"
		GroupBox8.Text = "Hochgeladene Daten"
		GroupBox1.Text = "Umweltsensoren"
		GroupBox4.Text = "DO-Sensor"
		GroupBox5.Text = "EC-Sensor"
		GroupBox6.Text = "Berechnet"
		GroupBox9.Text = "Überschrift für Report"
		Upload_Box.OK_Button.Text = "Fortfahren"
		Upload_Box.Cancel_Button.Text = "Abbrechen"
		Google_Map_box.OK_Button.Text = "Fortfahren"
		Google_Map_box.Cancel_Button.Text = "Abbrechen"
		CheckAllBox.Text = "Alles aus-oder abwählen"
		Label20.Text = "DSW:"
		Label21.Text = "TDS:"
		Label10.Text = "DO(%Sat):"
		Label1.Text = "DO(mg/L):"
		Label17.Text = "EC:"
		Label26.Text = " Operator:"
		Label27.Text = "Firmaname:"
		Label28.Text = " Platzname:"
		Label29.Text = "Schild    Datum        Zeit"
	End Sub
	
	''' <summary>
	''' Handles ToolTip1.Popup with an empty body, so showing a tooltip runs no code here.
	''' </summary>
	Private Sub ToolTip1_Popup(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PopupEventArgs) Handles ToolTip1.Popup
		
	End Sub
End Class
