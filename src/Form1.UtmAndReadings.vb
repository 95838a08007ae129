Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "procedures"

#Region "google map"

    ''' <summary>
    ''' UTM scale factor on the central meridian.
    ''' </summary>
    Private Const F0 As Double = 0.9996



#Region " Map to UTM"

    ''' <summary>
    ''' Converts the current record's position to a UTM reference in UTMref, using the Norway and
    ''' Svalbard zone exceptions for bands V and X.
    ''' </summary>
    Private Sub map_to_utm()

        ' Digilat and Digilon must be filled for Record before they are read below.
        Convert_to_digilat()
        Latitude = Digilat(Record)
        ' Digilat and Digilon hold unsigned degrees; only an "S" in column 17 or a "W" in column
        ' 26 makes them negative.
        If Data(Record, 17) = "S" Then Latitude = Latitude * -1
        Longitude = Digilon(Record)
        If Data(Record, 26) = "W" Then Longitude = Longitude * -1

        ' Cleared first so that a latitude outside -80..84 or a longitude outside -180..180 exits
        ' with an empty reference rather than the previous record's.
        UTMref = ""

        '       Place Latitude into B2
        B2 = Latitude
        '       Place Longitude into B3
        B3 = Longitude
        '       If B2 is not in the range -80 to +84 RETURN 'Error
        If B2 < -80 Or B2 > 84 Then Exit Sub
        '       If B3 is not in the range -180 to +180 RETURN 'Error
        If B3 < -180 Or B3 > 180 Then Exit Sub
        '       Place INT((B2 + 80) / 8 ) in B7
        B7 = Int((B2 + 80) / 8)
        '       If B7 = 0 then C7 = "C"
        If B7 = 0 Then C7 = "C"
        '       If B7 = 1 then C7 = "D"
        If B7 = 1 Then C7 = "D"
        '       If B7 = 2 then C7 = "E"
        If B7 = 2 Then C7 = "E"
        '       If B7 = 3 then C7 = "F"
        If B7 = 3 Then C7 = "F"
        '       If B7 = 4 then C7 = "G"
        If B7 = 4 Then C7 = "G"
        '       If B7 = 5 then C7 = "H"
        If B7 = 5 Then C7 = "H"
        '       If B7 = 6 then C7 = "J"
        If B7 = 6 Then C7 = "J"
        '       If B7 = 7 then C7 = "K"
        If B7 = 7 Then C7 = "K"
        '       If B7 = 8 then C7 = "L"
        If B7 = 8 Then C7 = "L"
        '       If B7 = 9 then C7 = "M"
        If B7 = 9 Then C7 = "M"
        '       If B7 = 10 then C7 = "N"
        If B7 = 10 Then C7 = "N"
        '       If B7 = 11 then C7 = "P"
        If B7 = 11 Then C7 = "P"
        '       If B7 = 12 then C7 = "Q"
        If B7 = 12 Then C7 = "Q"
        '       If B7 = 13 then C7 = "R"
        If B7 = 13 Then C7 = "R"
        '       If B7 = 14 then C7 = "S"
        If B7 = 14 Then C7 = "S"
        '       If B7 = 15 then C7 = "T"
        If B7 = 15 Then C7 = "T"
        '       If B7 = 16 then C7 = "U"
        If B7 = 16 Then C7 = "U"
        '       If B7 = 17 then C7 = "V"
        If B7 = 17 Then C7 = "V"
        '       If B7 = 18 then C7 = "W"
        If B7 = 18 Then C7 = "W"
        '       If B7 = 19 then C7 = "X"
        If B7 = 19 Then C7 = "X"
        '       If B7 = 20 then C7 = "X"
        If B7 = 20 Then C7 = "X"
        '       Place INT(( (B3 + 180) MOD 360) / 6 ) + 1 in F7
        F7 = Int(((B3 + 180) Mod 360) / 6) + 1
        '       If C7 = "V" and B3 >= 3 and B3 < 6 then F9 = F7 + 1 else Place F7 in F9
        If C7 = "V" And B3 >= 3 And B3 < 6 Then F9 = F7 + 1 Else F9 = F7
        '       If C7 = "X" and B3 >= 0 and B3 < 42 then F11 = INT((B3 + 3) / 12) * 2 + 31 else Place F9 in F11
        If C7 = "X" And B3 >= 0 And B3 < 42 Then F11 = Int((B3 + 3) / 12) * 2 + 31 Else F11 = F9
        '       F13 = ((F11 - 1) * 6) - 177
        F13 = ((F11 - 1) * 6) - 177
        '       E16 = F0
        E16 = F0
        '       F16 = 6378137
        F16 = 6378137
        '       G16 = 6356752.3142
        G16 = 6356752.3142
        '       H16 = 1 - (G16^2 / F16^2)
        H16 = 1 - ((G16 ^ 2) / (F16 ^ 2))
        '       I16 = ( F16 - G16 ) / ( F16 + G16 )
        I16 = (F16 - G16) / (F16 + G16)
        '       E19 = (B3 - F13) * 0.017453293
        E19 = (B3 - F13) * 0.017453293
        '       F19 = B2 * 0.017453293
        F19 = B2 * 0.017453293
        '       E22 = G16 * (1 + I16 + (5 * I16^2 / 4) + (5 * I16^3 / 4))
        E22 = G16 * (1 + I16 + (5 * (I16 ^ 2) / 4) + (5 * (I16 ^ 3) / 4))
        '       F22 = -G16 * ((3 * I16 / 2) + (3 * I16 ^2 / 2) + (21 * I16 ^ 3 / 16))
        F22 = -G16 * ((3 * I16 / 2) + (3 * (I16 ^ 2) / 2) + (21 * (I16 ^ 3) / 16))
        '       G22 = G16 * ((15 * I16 ^ 2 / 16) + (15 * I16 ^ 3) / 16)
        G22 = G16 * ((15 * (I16 ^ 2) / 16) + (15 * (I16 ^ 3) / 16))
        '       H22 = -(35 * G16 * I16 ^ 3 / 48)
        H22 = -(35 * G16 * (I16 ^ 3) / 48)
        '       E25 = E22 * F19 + F22 * SIN( 2 * F19 ) + G22 * SIN( 4 * F19 ) + H22 * SIN( 6 * F19 )
        E25 = (E22 * F19) + (F22 * Math.Sin(2 * F19)) + (G22 * Math.Sin(4 * F19)) + (H22 * Math.Sin(6 * F19))
        '       E28 = COS( F19 )
        E28 = Math.Cos(F19)
        '       F28 = TAN( F19 )
        F28 = Math.Tan(F19)
        '       H28 = F16 / SQRT( 1 - H16 * SIN( F19 ) ^ 2 )
        H28 = F16 / Math.Sqrt(1 - (H16 * (Math.Sin(F19) ^ 2)))
        '       I28 = H28 ^ 3 * ( 1 - H16 ) / F16 ^ 2
        I28 = (H28 ^ 3) * (1 - H16) / (F16 ^ 2)
        '       J28 = H28 / I28
        J28 = H28 / I28
        '       E31 = J28 - F28 ^ 2
        E31 = J28 - (F28 ^ 2)
        '       F31 = 4 * J28 ^ 2 + J28 - F28 ^ 2
        F31 = (4 * J28 ^ 2) + J28 - (F28 ^ 2)
        '       G31 = 4 * J28 ^ 3 * ( 1 - 6 * F28 ^ 2 ) + J28 ^ 2 * ( 1 + 8 * F28 ^ 2 ) - 2 * J28 * F28 ^ 2 + F28 ^ 4
        G31 = (4 * (J28 ^ 3) * (1 - (6 * (F28 ^ 2))) + ((J28 ^ 2) * (1 + (8 * (F28 ^ 2)))) - (2 * J28 * (F28 ^ 2)) + (F28 ^ 4))
        '       H31 = 8 * J28 ^ 4 * ( 11 - 24 * F28 ^ 2 ) - 28 * J28 ^ 3 * ( 1 - 6 * F28 ^ 2 ) + J28 ^ 2 * ( 1 - 32 * F28 ^ 2 ) - 2 * J28 * F28 ^ 2 + F28 ^ 4
        H31 = (8 * (J28 ^ 4) * (11 - (24 * (F28 ^ 2))) - (28 * (J28 ^ 3) * (1 - (6 * (F28 ^ 2)))) + ((J28 ^ 2) * (1 - (32 * (F28 ^ 2)))) - (2 * J28 * (F28 ^ 2)) + (F28 ^ 4))
        '       I31 = 61 - 479 * F28 ^ 2 + 179 * F28 ^ 4 - F28 ^ 6
        I31 = (61 - (479 * (F28 ^ 2)) + (179 * (F28 ^ 4)) - (F28 ^ 6))
        '       J31 = 1385 - 3111 * F28 ^ 2 + 543 * F28 ^ 4 - F28 ^ 6
        J31 = (1385 - (3111 * (F28 ^ 2)) + (543 * (F28 ^ 4)) - (F28 ^ 6))
        '       E34 = E16 * H28 * (E19 * E28 + E19 ^ 3 * E28 ^ 3 * E31 / 6 + E19 ^ 5 * E28 ^ 5 * G31 / 120 + E19 ^ 7 * E28 ^ 7 * I31 / 5040)
        E34 = (E16 * H28 * (E19 * E28 + ((E19 ^ 3) * (E28 ^ 3) * E31 / 6) + ((E19 ^ 5) * (E28 ^ 5) * G31 / 120) + ((E19 ^ 7) * (E28 ^ 7) * I31 / 5040))) 'Easting
        '       F34 = E16 * (E25 + E19 ^ 2 * H28 * E28 ^ 2 * F28 / 2 + E19 ^ 4 * H28 * E28 ^ 4 * F28 * F31 / 24 + E19 ^ 6 * H28 * E28 ^ 6 * F28 * H31 / 720 + E19 ^ 8 * H28 * E28 ^ 8 * F28 * J31 / 40320)
        F34 = (E16 * (E25 + ((E19 ^ 2) * H28 * (E28 ^ 2) * F28 / 2) + ((E19 ^ 4) * H28 * (E28 ^ 4) * F28 * F31 / 24) + ((E19 ^ 6) * H28 * (E28 ^ 6) * F28 * H31 / 720) + ((E19 ^ 8) * H28 * (E28 ^ 8) * F28 * J31 / 40320))) 'Northing
        '       H34 = TRUNC(E34 + 500000 + 0.5)
        H34 = Int(E34 + 500000 + 0.5)
        '       If F34 >= 0 then I34 = TRUNC(F34 + 0.5)
        '       else I34 = TRUNC(F34 + 10000000.5)
        If F34 >= 0 Then I34 = Int(F34 + 0.5) Else I34 = Int(F34 + 10000000.5)

        ' Zone, band letter, easting and northing are padded to 2, 6 and 7 digits. For example,
        ' latitude 49.5 gives band Int(129.5/8) = 16, "U". Longitude -3 gives zone Int(177/6)+1 =
        ' 30, with central meridian 29*6-177 = -3. That puts it on the meridian, so the easting is
        ' 500000 and the result reads "30U 500000 …".
        UTMref = Format(F11, "00") & C7 & " " & Format(H34, "000000") & " " & Format(I34, "0000000")

    End Sub

#End Region

#Region " Compute salinity "
    ''' <summary>
    ''' Builds salinity from four digit columns weighted tens, units, tenths and hundredths:
    ''' "3","5","1","2" gives 35.12. A "-" leaves sal(Record) unchanged.
    ''' </summary>
    Private Sub Convert_SAL()
        If Data(Record, 63) = "-" Then Exit Sub
        '27  0050 AVG  D            SALT         PSS
        Lon(1) = Data(Record, 62)
        Lon(2) = Data(Record, 63)
        Lon(3) = Data(Record, 64)
        Lon(4) = Data(Record, 65)
        ' A "0" in column 86 switches to the digits in columns 58 to 61; those columns are not
        ' checked for "-".
        If Data(Record, 86) = "0" Then
            Lon(1) = Data(Record, 58)
            Lon(2) = Data(Record, 59)
            Lon(3) = Data(Record, 60)
            Lon(4) = Data(Record, 61)
        End If
        ' Lon is one scratch buffer shared by every converter, and each call overwrites it.
        Lon(1) = Lon(1) * 10
        Lon(3) = Lon(3) * 0.1
        Lon(4) = Lon(4) * 0.01
        sal(Record) = Lon(1) + Lon(2) + Lon(3) + Lon(4)

    End Sub

#End Region

#Region " Compute specific gravity "
    ''' <summary>
    ''' Digits weighted tens, units and tenths: "0","1","0" gives 1.0. A "-" leaves ssg(Record)
    ''' unchanged.
    ''' </summary>
    Private Sub Convert_SSG()
        '28  0050 AVG  D            SPECIFIC GRAVITY    
        If Data(Record, 67) = "-" Then Exit Sub
        Lon(1) = Data(Record, 66)
        Lon(2) = Data(Record, 67)
        Lon(3) = Data(Record, 68)
        Lon(1) = Lon(1) * 10
        Lon(3) = Lon(3) * 0.1
        ssg(Record) = Lon(1) + Lon(2) + Lon(3)
    End Sub

#End Region

#Region " Compute Resistivity"
    Private Sub Convert_RES()
        ' Reset first, so a missing reading shows as 0 rather than an earlier record's value.
        res(Record) = 0
        If Data(Record, 77) = "-" Then Exit Sub
        ' Six digits from most to least significant: "001234" gives 1234. Values up to 999999 are
        ' held exactly in a Single.
        Lon(1) = Data(Record, 77)
        Lon(2) = Data(Record, 78)
        Lon(3) = Data(Record, 79)
        Lon(4) = Data(Record, 80)
        Lon(5) = Data(Record, 81)
        Lon(6) = Data(Record, 82)
        Lon(1) = Lon(1) * 100000
        Lon(2) = Lon(2) * 10000
        Lon(3) = Lon(3) * 1000
        Lon(4) = Lon(4) * 100
        Lon(5) = Lon(5) * 10
        res(Record) = Lon(1) + Lon(2) + Lon(3) + Lon(4) + Lon(5) + Lon(6)

    End Sub

#End Region

#Region " Compute total dissolved solids "
    ''' <summary>
    ''' Same six-digit layout as resistivity, but without a reset, so a "-" leaves tds(Record) as it
    ''' was.
    ''' </summary>
    Private Sub Convert_TDS()
        '27  0050 AVG  D            TOTAL DISSOLVED SOLIDS
        If Data(Record, 52) = "-" Then Exit Sub
        Lon(1) = Data(Record, 52)
        Lon(2) = Data(Record, 53)

        Lon(3) = Data(Record, 54)
        Lon(4) = Data(Record, 55)
        Lon(5) = Data(Record, 56)
        Lon(6) = Data(Record, 57)
        Lon(1) = Lon(1) * 100000
        Lon(2) = Lon(2) * 10000
        Lon(3) = Lon(3) * 1000
        Lon(4) = Lon(4) * 100
        Lon(5) = Lon(5) * 10
        tds(Record) = Lon(1) + Lon(2) + Lon(3) + Lon(4) + Lon(5) + Lon(6)
    End Sub

#End Region

#Region " Compute Electrical Conductivity uS/cm"
    ''' <summary>
    ''' Six-digit reading in columns 46 to 51, for example "012500" gives 12500. A "-" leaves
    ''' ec(Record) unchanged.
    ''' </summary>
    Private Sub Convert_EC()

        If Data(Record, 46) = "-" Then Exit Sub

        Lon(1) = Data(Record, 46)
        Lon(2) = Data(Record, 47)
        Lon(3) = Data(Record, 48)
        Lon(4) = Data(Record, 49)
        Lon(5) = Data(Record, 50)
        Lon(6) = Data(Record, 51)
        Lon(1) = Lon(1) * 100000
        Lon(2) = Lon(2) * 10000
        Lon(3) = Lon(3) * 1000
        Lon(4) = Lon(4) * 100
        Lon(5) = Lon(5) * 10
        ec(Record) = Lon(1) + Lon(2) + Lon(3) + Lon(4) + Lon(5) + Lon(6)
    End Sub

#End Region


#End Region

#Region "DD_MM_DDDD"

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SerialPort1.Close()
    End Sub

    Private Sub DD_MM_BUTTON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DD_MM_BUTTON.Click
        ' Keeps the two position formats exclusive, whichever button was clicked.
        If DD_MM_BUTTON.Checked Then
            DD_DD_BUTTON.Checked = False
            ' SelectedIndex is -1 with nothing selected, so the checks below must come before any
            ' Data lookup, and before Record is set: a negative Record would block the record
            ' list and every save and export.
            If Maxrecord < 0 Then Exit Sub
            If CheckedListBox1.SelectedIndex < 0 Then Exit Sub
            Record = CheckedListBox1.SelectedIndex
            Convert_to_digilat()

            LAT_BOX.Text = ""
            If DD_MM_BUTTON.Checked Then
                ' Degrees-minutes built straight from the logged characters: hemisphere, two
                ' degree digits, then minutes with four decimals, e.g. "N 51°28.1234'".
                LAT_BOX.Text = Data(Record, 17) & " " & _
                                            Data(Record, 18) & Data(Record, 19) & "°" & _
                                            Data(Record, 20) & Data(Record, 21) & "." & _
                                           Data(Record, 22) & Data(Record, 23) & Data(Record, 24) & Data(Record, 25) & "'"
            End If
            If DD_MM_BUTTON.Checked = False And Data(Record, 18) <> "-" Then LAT_BOX.Text = Data(Record, 17) & " " & Format(Digilat(Record), "#0.00000") & "°"

            LON_BOX.Text = ""
            If DD_MM_BUTTON.Checked Then
                ' Longitude uses three degree digits, e.g. "W 003°12.3456'".
                LON_BOX.Text = Data(Record, 26) & " " & _
                                            Data(Record, 27) & Data(Record, 28) & Data(Record, 29) & "°" & _
                                             Data(Record, 30) & Data(Record, 31) & "." & _
                                            Data(Record, 32) & Data(Record, 33) & Data(Record, 34) & Data(Record, 35) & "'"
            End If
            If DD_MM_BUTTON.Checked = False And Data(Record, 31) <> "-" Then LON_BOX.Text = Data(Record, 26) & " " & Format(Digilon(Record), "##0.00000") & "°"


        Else
            If DD_MM_BUTTON.Checked = False Then
            End If
        End If


    End Sub
#End Region


#Region "DD_DD_DDDDD"

    Private Sub DD_DD_BUTTON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DD_DD_BUTTON.Click
        If DD_DD_BUTTON.Checked Then
            DD_MM_BUTTON.Checked = False
            If Maxrecord < 0 Then Exit Sub
            If CheckedListBox1.SelectedIndex < 0 Then Exit Sub
            Record = CheckedListBox1.SelectedIndex
            ' Refreshes Digilat and Digilon for the selected record before they are formatted.
            Convert_to_digilat()

            LAT_BOX.Text = ""
            If DD_MM_BUTTON.Checked Then
                LAT_BOX.Text = Data(Record, 17) & " " & _
                                            Data(Record, 18) & Data(Record, 19) & "°" & _
                                            Data(Record, 20) & Data(Record, 21) & "." & _
                                           Data(Record, 22) & Data(Record, 23) & Data(Record, 24) & Data(Record, 25) & "'"
            End If
            ' Decimal degrees to five places, still prefixed by the hemisphere letter because
            ' Digilat is unsigned. Only shown when column 18 is not "-".
            If DD_MM_BUTTON.Checked = False And Data(Record, 18) <> "-" Then LAT_BOX.Text = Data(Record, 17) & " " & Format(Digilat(Record), "#0.00000") & "°"

            LON_BOX.Text = ""
            If DD_MM_BUTTON.Checked Then
                LON_BOX.Text = Data(Record, 26) & " " & _
                                            Data(Record, 27) & Data(Record, 28) & Data(Record, 29) & "°" & _
                                        Data(Record, 30) & Data(Record, 31) & "." & _
                                             Data(Record, 32) & Data(Record, 33) & Data(Record, 34) & Data(Record, 35) & "'"
            End If
            ' Shown only when column 31 is not "-"; otherwise the box stays empty.
            If DD_MM_BUTTON.Checked = False And Data(Record, 31) <> "-" Then LON_BOX.Text = Data(Record, 26) & " " & Format(Digilon(Record), "##0.00000") & "°"


        Else
            If DD_DD_BUTTON.Checked = False Then
            End If
        End If


    End Sub
#End Region


    Private Sub GroupBox8_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox8.Enter
    End Sub



#Region "Clear boxes"
    Private Sub Clear_all_boxes()

        TEMP_BOX.Text = ""
        BARO_BOX.Text = ""
        DOPC_BOX.Text = ""
        DOmG_Box.Text = ""
        DO_ZERO_CAL_BOX.Text = ""
        DO_CAL_100_BOX.Text = ""
        EC_BOX.Text = ""
        RES_BOX.Text = ""
        EC_CAL_BOX.Text = ""
        TDS_BOX.Text = ""
        SAL_BOX.Text = ""
        SSG_BOX.Text = ""
        LAT_BOX.Text = ""
        LON_BOX.Text = ""
        ALT_BOX.Text = ""
        OSGB_BOX.Text = ""
        UTM_BOX.Text = ""
        EC_NOTE_BOX.Text = ""
        ' Repaints now so the emptied boxes show at once, not when the message loop next runs.
        Me.Refresh()


    End Sub

#End Region


#Region "Google_warning"
    Private Sub Google_warning()
        Beep()
        Google_warning_box.ShowDialog()
        Me.Refresh()
    End Sub
#End Region

#Region "Google_map_warning"
    Private Sub Google_map_warning()
        Beep()
        Google_Map_box.ShowDialog()

        ' ShowDialog blocks until the box closes. Cancel zeroes Temp2, and any other result leaves
        ' it as it was.
        If Google_Map_box.DialogResult = System.Windows.Forms.DialogResult.Cancel Then Temp2 = 0.0

        Me.Refresh()
    End Sub

#End Region
#End Region

End Class
