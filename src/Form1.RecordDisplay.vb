' Handles selection of a row in CheckedListBox1 by filling the form's display boxes from Data,
' where each record is a row of single-character fields addressed by column number. The handler
' joins these characters into readings, with calibration dates and a position, and also builds
' OSGB and UTM references. It relies on shared form state: Record picks the row, Temp1 and Decade
' are set just before each Convert_Month call, and Latitude and Longitude are filled before the
' grid-reference routines run. The Convert_ helpers read the same digit columns for the current
' Record and store numeric values in per-record arrays. They use Lon as a scratch digit buffer.
Imports System.Data.OleDb
Imports System.Math
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds every box from columns of row Record, so the column numbers used here must match how
    ''' Data rows were filled.
    ''' </summary>
    Private Sub CheckedListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBox1.SelectedIndexChanged 'onclick

        'basic checks
        If Maxrecord < 0 Then
            Exit Sub
        End If

        ' This tests the previous Record, before it is reassigned below.
        If Record < 0 Then
            Exit Sub
        End If


        Record = CheckedListBox1.SelectedIndex ' SelectedIndex property returns the zero-based index of the currently selected item. A value of negative one (-1) is returned if no item is selected.
        ' SelectedIndex is -1 when nothing is selected, so the display falls back to the first
        ' record.
        If Record < 0 Then
            Record = 0
        End If

        TEMP_BOX.Text = Data(Record, 12) & Data(Record, 13) & Data(Record, 14) & Data(Record, 15) & "°" & Data(Record, 16)

        ' Column 83 selects the pressure unit. For any other value BARO_BOX keeps the text of the
        ' record shown before.
        If Data(Record, 83) = "0" Then
            BARO_BOX.Text = Data(Record, 69) & Data(Record, 70) & Data(Record, 71) & Data(Record, 72) & " mb"
        End If
        If Data(Record, 83) = "1" Then
            BARO_BOX.Text = Data(Record, 69) & Data(Record, 70) & Data(Record, 71) & "." & Data(Record, 72) & " mmHg"
        End If

        'DO calib BOX
        Temp1 = 0
        ' Columns 89 and 90 form a two-digit number, so "0","3" gives Temp1 = 3. A "-" in column
        ' 89 leaves it 0.
        If Data(Record, 89) <> "-" Then
            Temp1 = CSng(Data(Record, 89)) * 10 + CSng(Data(Record, 90))
        End If

        Decade = "-20"
        ' Temp1 and Decade are set first so that Convert_Month runs with this calibration's values
        ' and sets Month for the text below.
        Call Convert_Month()

        ' With columns 87 to 92 as "0","5","0","3","2","3", the text becomes "05-" & Month &
        ' "-2023".
        DO_ZERO_CAL_BOX.Text = Data(Record, 87) & Data(Record, 88) & "-" & Month & Decade & Data(Record, 91) & Data(Record, 92)

        ' A zero month value means no calibration date was stored, so a placeholder replaces the
        ' assembled text.
        If Temp1 = 0 Then
            DO_ZERO_CAL_BOX.Text = "-- --- --"
        End If

        ' With no DO reading (column 42 is "-"), the calibration date is blanked, whatever was
        ' built above.
        If Data(Record, 42) = "-" Then
            DO_ZERO_CAL_BOX.Text = ""
        End If

        'DO calib Data
        Temp1 = 0
        If Data(Record, 95) <> "-" Then
            Temp1 = CSng(Data(Record, 95)) * 10 + CSng(Data(Record, 96))
        End If

        Decade = "-20"
        Call Convert_Month()

        DO_CAL_100_BOX.Text = Data(Record, 93) & Data(Record, 94) & "-" & Month & Decade & Data(Record, 97) & Data(Record, 98)

        If Temp1 = 0 Then
            DO_CAL_100_BOX.Text = "-- --- --"
        End If


        If Data(Record, 42) = "-" Then
            DO_CAL_100_BOX.Text = ""
        End If


        DOmG_Box.Text = Data(Record, 42) & Data(Record, 43) & "." & Data(Record, 44) & Data(Record, 45) & " mg/L"
        DOPC_BOX.Text = Data(Record, 73) & Data(Record, 74) & Data(Record, 75) & "." & Data(Record, 76) & " %"


        EC_BOX.Text = Data(Record, 46) & Data(Record, 47) & Data(Record, 48) & Data(Record, 49) & Data(Record, 50) & Data(Record, 51) & " uS/cm"
        ' The raw six characters stay on show when column 46 is "-". Otherwise Convert_EC fills
        ' ec(Record), which is shown with thousands separators.
        If Data(Record, 46) <> "-" Then
            Call Convert_EC()
            EC_BOX.Text = Format(ec(Record), "###,##0") & " uS/cm"
        End If

        RES_BOX.Text = Data(Record, 77) & Data(Record, 78) & Data(Record, 79) & Data(Record, 80) & Data(Record, 81) & Data(Record, 82) & " Ohm.cm"
        If Data(Record, 77) <> "-" Then
            Call Convert_RES()
            RES_BOX.Text = Format(res(Record), "###,##0") & " Ohm.cm"
        End If

        'EC calib DATE
        Temp1 = 0
        If Data(Record, 101) <> "-" Then
            Temp1 = CSng(Data(Record, 101)) * 10 + CSng(Data(Record, 102))
        End If

        Decade = "-20"
        Call Convert_Month()

        EC_CAL_BOX.Text = Data(Record, 99) & Data(Record, 100) & "-" & Month & Decade & Data(Record, 103) & Data(Record, 104)

        If Temp1 = 0 Then
            EC_CAL_BOX.Text = "-- --- --"
        End If

        ' Whether the EC calibration box is blanked depends on column 47, not column 46.
        If Data(Record, 47) = "-" Then
            EC_CAL_BOX.Text = ""
        End If



        ' Column 85 codes the EC temperature reference. Codes other than 0, 1 and 2 leave the
        ' previous record's note in place.
        If Data(Record, 85) = "0" Then
            EC_NOTE_BOX.Text = "None (ABS)"
        End If

        If Data(Record, 85) = "1" Then
            EC_NOTE_BOX.Text = "20°C"
        End If

        If Data(Record, 85) = "2" Then
            EC_NOTE_BOX.Text = "25°C"
        End If

        TDS_BOX.Text = Data(Record, 52) & Data(Record, 53) & Data(Record, 54) & Data(Record, 55) & Data(Record, 56) & Data(Record, 57) & " mg/L"
        If Data(Record, 52) <> "-" Then
            Call Convert_TDS()
            TDS_BOX.Text = Format(tds(Record), "###,##0") & " mg/L"
        End If

        ' Column 86 picks which four digits to show: columns 58 to 61 as PSU or columns 62 to 65
        ' as ppt.
        If Data(Record, 86) = "0" Then
            SAL_BOX.Text = Data(Record, 58) & Data(Record, 59) & "." & Data(Record, 60) & Data(Record, 61) & " PSU"
        End If

        If Data(Record, 86) = "1" Then
            SAL_BOX.Text = Data(Record, 62) & Data(Record, 63) & "." & Data(Record, 64) & Data(Record, 65) & " ppt"
        End If

        SSG_BOX.Text = Data(Record, 66) & Data(Record, 67) & "." & Data(Record, 68) & " st"

        ' Digilat(Record) and Digilon(Record) are read below only after this call, for
        ' decimal-degree display.
        Call Convert_to_digilat()

        LAT_BOX.Text = ""

        If DD_MM_BUTTON.Checked = True Then
            LAT_BOX.Text = Data(Record, 17) & " " & Data(Record, 18) & Data(Record, 19) & "°" & Data(Record, 20) & Data(Record, 21) & "." & Data(Record, 22) & Data(Record, 23) & Data(Record, 24) & Data(Record, 25) & "'"
        End If


        ' In decimal mode the box stays empty when the latitude digits are missing.
        If DD_MM_BUTTON.Checked = False And Data(Record, 18) <> "-" Then
            LAT_BOX.Text = Data(Record, 17) & " " & Format(Digilat(Record), "#0.00000") & "°"
        End If


        LON_BOX.Text = ""

        If DD_MM_BUTTON.Checked = True Then
            LON_BOX.Text = Data(Record, 26) & " " & Data(Record, 27) & Data(Record, 28) & Data(Record, 29) & "°" & Data(Record, 30) & Data(Record, 31) & "." & Data(Record, 32) & Data(Record, 33) & Data(Record, 34) & Data(Record, 35) & "'"
        End If


        If DD_MM_BUTTON.Checked = False And Data(Record, 31) <> "-" Then
            LON_BOX.Text = Data(Record, 26) & " " & Format(Digilon(Record), "##0.00000") & "°"
        End If

        ALT_BOX.Text = Data(Record, 36) & Data(Record, 37) & Data(Record, 38) & Data(Record, 39) & Data(Record, 40) & " " & Data(Record, 41)

        ' Coordinates and grid boxes are reset before the early exits, so a record without a
        ' position shows no stale references.
        Latitude = 0
        Longitude = 0
        OSGB_BOX.Text = ""
        UTM_BOX.Text = ""


        If Data(Record, 18) = "-" Then
            Exit Sub
        End If
        If Data(Record, 18) = "" Then
            Exit Sub
        End If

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
        ' Degrees come from two digits, and minutes from six digits scaled to an integer over
        ' 600000. For example, 51°30.1234' gives 51 + 301234/600000 = 51.502057.
        Latitude = Lat(1) + Lat(2) + (Lat(3) + Lat(4) + Lat(5) + Lat(6) + Lat(7) + Lat(8)) / (60 * 10000)

        ' Southern latitudes are stored as negative values.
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
        ' Longitude has three degree digits. For example, 001°07.5000' gives 1 + 75000/600000 =
        ' 1.125, which is negated for W.
        Longitude = Lon(1) + Lon(2) + Lon(3) + (Lon(4) + Lon(5) + Lon(6) + Lon(7) + Lon(8) + Lon(9)) / (60 * 10000)
        If Lonhemi = "W" Then Longitude = Longitude * -1

        ' Both routines read Latitude and Longitude, which must be set first. Their results come
        ' back through Gridref and UTMref.
        Call map_to_os_grid_ref()
        OSGB_BOX.Text = Gridref

        Call map_to_utm()
        UTM_BOX.Text = UTMref

    End Sub


    ''' <summary>
    ''' Converts the temperature characters of row Record into temp(Record). Lon is used as scratch,
    ''' so any longitude digits held there are overwritten.
    ''' </summary>
    Private Sub Convert_TEMP()
        If Data(Record, 13) = "-" Then
            Exit Sub
        End If

        ' A "-" in column 12 is a sign, so it counts as a zero tens digit and the result is
        ' negated at the end.
        If Data(Record, 12) = "-" Then
            Lon(1) = 0
        Else
            Lon(1) = Data(Record, 12)
        End If

        Lon(2) = Data(Record, 13)

        If Data(Record, 14) <> "." Then
            Lon(3) = Data(Record, 14)
        End If

        Lon(4) = Data(Record, 15)


        Lon(1) = Lon(1) * 10
        Lon(4) = Lon(4) * 0.1


        ' For "2","1",".","5" this gives 20 + 1 + 0.5 = 21.5. For "-","5",".","3" it gives 5.3,
        ' which becomes -5.3.
        temp(Record) = Lon(1) + Lon(2) + Lon(4)

        ' With a digit in place of the decimal point, columns 12 to 14 are read instead as a whole
        ' three-digit value.
        If Data(Record, 14) <> "." Then

            Lon(1) = Data(Record, 12)
            Lon(2) = Data(Record, 13)
            Lon(3) = Data(Record, 14)
            Lon(4) = Data(Record, 15)


            Lon(1) = Lon(1) * 100
            Lon(2) = Lon(2) * 10
            temp(Record) = Lon(1) + Lon(2) + Lon(3)
        End If

        If Data(Record, 12) = "-" Then
            temp(Record) = temp(Record) * -1
        End If

    End Sub

    ''' <summary>
    ''' Converts the four pressure digits of row Record into baro(Record), weighting them by the
    ''' unit flag in column 83.
    ''' </summary>
    Private Sub Convert_BARO()
        Lon(1) = Data(Record, 69)
        Lon(2) = Data(Record, 70)
        Lon(3) = Data(Record, 71)
        Lon(4) = Data(Record, 72)

        If Data(Record, 83) = "0" Then

            ' For millibars, "1","0","1","3" gives 1000 + 0 + 10 + 3 = 1013.
            Lon(1) = Lon(1) * 1000
            Lon(2) = Lon(2) * 100
            Lon(3) = Lon(3) * 10

        End If

        If Data(Record, 83) = "1" Then

            ' For mmHg the last digit is tenths, so "7","6","0","2" gives 700 + 60 + 0 + 0.2 =
            ' 760.2.
            Lon(1) = Lon(1) * 100
            Lon(2) = Lon(2) * 10
            Lon(4) = Lon(4) * 0.1

        End If

        baro(Record) = Lon(1) + Lon(2) + Lon(3) + Lon(4)

    End Sub

    ''' <summary>
    ''' Fills dox_mg(Record) and then dox_pc(Record). When a "-" marks a missing reading the method
    ''' returns early, and the arrays keep their earlier values.
    ''' </summary>
    Private Sub Convert_DO()
        If Data(Record, 42) = "-" Then
            Exit Sub
        Else
            Lon(1) = Data(Record, 42)
        End If

        Lon(2) = Data(Record, 43)
        Lon(3) = Data(Record, 44)
        Lon(4) = Data(Record, 45)

        Lon(1) = Lon(1) * 10
        Lon(3) = Lon(3) * 0.1
        Lon(4) = Lon(4) * 0.01

        ' The mg/L value has the form dd.dd, so "0","8","4","5" gives 0 + 8 + 0.4 + 0.05 = 8.45.
        dox_mg(Record) = Lon(1) + Lon(2) + Lon(3) + Lon(4)

        If Data(Record, 73) = "-" Then
            Exit Sub
        Else
            Lon(1) = Data(Record, 73)
        End If

        Lon(2) = Data(Record, 74)
        Lon(3) = Data(Record, 75)
        Lon(4) = Data(Record, 76)

        Lon(1) = Lon(1) * 100
        Lon(2) = Lon(2) * 10
        Lon(4) = Lon(4) * 0.1

        ' The saturation value has the form ddd.d, so "0","9","5","2" gives 0 + 90 + 5 + 0.2 =
        ' 95.2.
        dox_pc(Record) = Lon(1) + Lon(2) + Lon(3) + Lon(4)

    End Sub

End Class
