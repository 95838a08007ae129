''' <summary>The record list and the readings of the selected record, as Form1 shows them.</summary>
Public Class RecordTests

    ''' <summary>
    ''' The texts of the eighteen reading and reference boxes, in a fixed order.
    ''' Unit_flags_and_missing_readings picks one by index, so this order must stay.
    ''' </summary>
    Private Shared Function Boxes(ByVal form As OxiLink.Form1) As String()
        Return {form.TEMP_BOX.Text, form.BARO_BOX.Text, form.DOPC_BOX.Text, form.DOmG_Box.Text, form.DO_ZERO_CAL_BOX.Text,
                form.DO_CAL_100_BOX.Text, form.EC_BOX.Text, form.RES_BOX.Text, form.EC_CAL_BOX.Text, form.EC_NOTE_BOX.Text,
                form.TDS_BOX.Text, form.SAL_BOX.Text, form.SSG_BOX.Text, form.LAT_BOX.Text, form.LON_BOX.Text,
                form.ALT_BOX.Text, form.OSGB_BOX.Text, form.UTM_BOX.Text}
    End Function

    <Fact>
    Public Sub Check_Uncheck_All_unticks_and_ticks_every_record()
        Ui.Run(Sub()
                   ' The middle record has temperature "----" and loads unticked. The first click
                   ' unticks everything even from that mixed state, and the second ticks all three
                   ' records, the one with the missing reading included.
                   Dim form = Ui.StartWith(Omf.Sample, Omf.Put(Omf.Sample, 12, "----"), Omf.Sample)
                   Assert.False(form.CheckedListBox1.GetItemChecked(1))
                   Ui.Click(form.CheckAllBox)
                   Assert.Equal(0, form.CheckedListBox1.CheckedItems.Count)
                   Ui.Click(form.CheckAllBox)
                   Assert.Equal(3, form.CheckedListBox1.CheckedItems.Count)
                   form.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub Selecting_a_record_shows_its_readings_and_references()
        Ui.Run(Sub()
                   Dim form = Ui.StartWith(Omf.NoPosition(Omf.Sample), Omf.Sample)
                   ' Index 1 has a position, so all eighteen boxes fill, the grid and UTM
                   ' references included.
                   form.CheckedListBox1.SelectedIndex = 1
                   Assert.Equal({"21.5°C", "1013 mb", "098.2 %", "08.45 mg/L", "01-Jun-2024", "02-Jun-2024", "12,500 uS/cm",
                                 "80 Ohm.cm", "03-Jun-2024", "25°C", "6,250 mg/L", "07.12 PSU", "05.2 st", "N 51°30.0420'",
                                 "W 000°07.4760'", "00035 M", "TQ 301 797", "30U 699568 5709428"}, Boxes(form))
                   ' The record without a position empties both reference boxes instead of keeping
                   ' the previous record's values.
                   form.CheckedListBox1.SelectedIndex = 0
                   Assert.Equal("", form.OSGB_BOX.Text)
                   Assert.Equal("", form.UTM_BOX.Text)
                   form.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub Position_format_buttons_switch_the_selected_record()
        Ui.Run(Sub()
                   Dim form = Ui.StartWith(Omf.Sample)
                   ' Switching with no record selected must not stop a later selection showing.
                   form.DD_DD_BUTTON.PerformClick()
                   form.CheckedListBox1.SelectedIndex = 0
                   ' 30.0420 minutes / 60 = 0.50070 and 7.4760 / 60 = 0.12460, shown to five
                   ' decimals with N and W kept as letters.
                   Assert.Equal("N 51.50070°", form.LAT_BOX.Text)
                   Assert.Equal("W 0.12460°", form.LON_BOX.Text)
                   ' DD_MM switches the record already shown back to degrees and decimal minutes.
                   form.DD_MM_BUTTON.PerformClick()
                   Assert.Equal("N 51°30.0420'", form.LAT_BOX.Text)
                   Assert.Equal("W 000°07.4760'", form.LON_BOX.Text)
                   form.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub French_then_English_switches_captions_dialogs_and_month_names()
        Ui.Run(Sub()
                   Dim form = Ui.StartForm()
                   ' French unchecks English_Button and changes captions on other forms too, such
                   ' as File_Corrupt_Box.
                   form.French_Button.PerformClick()
                   Assert.False(form.English_Button.Checked)
                   Assert.Equal("Téléverser données de le DO Meter", form.UPLOAD.Text)
                   Assert.Equal("DÉFAUT d'ouverture de fichier!", OxiLink.My.MyProject.Forms.File_Corrupt_Box.Text)
                   Dim path = IO.Path.Combine(Ui.NewFolder(), "february.omf")
                   ' The file's single record is dated 01-Feb-2025, so the list must show the
                   ' French month abbreviation Fev.
                   IO.File.WriteAllText(path, Omf.File(Omf.Put(Omf.Sample, 0, "010225")))
                   ' The handler checks the French title of the open dialog and then chooses the
                   ' file.
                   Ui.Answer(Sub(d)
                                 Assert.Equal("Ouvrir le fichier de données brutes", d.Text)
                                 Ui.Choose(form.OpenFileDialog1, path)(d)
                             End Sub)
                   form.OPEN_FILE.PerformClick()
                   Assert.Equal("0001: 01-Fev-2025 10:30:45", form.CheckedListBox1.Items(0))
                   form.English_Button.PerformClick()
                   Assert.Equal("Upload Data From DO Meter", form.UPLOAD.Text)
                   Assert.Equal("Check / Un-Check All", form.CheckAllBox.Text)
                   form.Dispose()
               End Sub)
    End Sub

    <Theory>
    <InlineData(83, "1", 1, "101.3 mmHg")>
    <InlineData(86, "1", 11, "07.00 ppt")>
    <InlineData(85, "0", 9, "None (ABS)")>
    <InlineData(85, "1", 9, "20°C")>
    <InlineData(46, "------", 6, "------ uS/cm")>
    <InlineData(46, "------", 8, "")>
    <InlineData(42, "----", 4, "")>
    <InlineData(89, "--", 4, "-- --- --")>
    Public Sub Unit_flags_and_missing_readings(ByVal at As Integer, ByVal text As String, ByVal box As Integer, ByVal shown As String)
        ' Each row puts text at one offset of the sample and checks one box by its Boxes index.
        ' Flag 83 set to 1 shows 1013 as 101.3 mmHg, and flag 86 switches salinity to the ppt
        ' field 0700. Flag 85 sets the EC reference: 0 none, 1 20°C, and the sample's 2 gives
        ' 25°C. Dashes at 46 blank the EC calibration date, dashes at 42 blank the DO zero date,
        ' and dashes in that date's month at 89 show it as -- --- --.
        Ui.Run(Sub()
                   Dim form = Ui.StartWith(Omf.Put(Omf.Sample, at, text))
                   form.CheckedListBox1.SelectedIndex = 0
                   Assert.Equal(shown, Boxes(form)(box))
                   form.Dispose()
               End Sub)
    End Sub

    ' Expected values worked out apart: UTM to 1 m, the grid ones within 200 m of OSGB36.
    <Theory>
    <InlineData("N57284500W004135000", "NH 665 449", "30V 426535 6370832")>
    <InlineData("N52378000E001175000", "TG 227 087", "31U 384380 5832483")>
    <InlineData("N58124600W006233400", "NB 421 328", "29V 653416 6454803")>
    <InlineData("N58145000W007595000", "NA 484 438", "29V 559198 6456059")>
    <InlineData("N50100000E009000000", "Out of Area", "32U 500000 5557162")>
    Public Sub Grid_and_UTM_references_of_known_positions(ByVal position As String, ByVal grid As String, ByVal utm As String)
        ' The text at 17 replaces both latitude and longitude. 9°00' E is the central meridian of
        ' UTM zone 32 (6°E to 12°E), so its easting is exactly the 500000 false easting, while
        ' that point lies outside the grid and shows Out of Area.
        Ui.Run(Sub()
                   Dim form = Ui.StartWith(Omf.Put(Omf.Sample, 17, position))
                   form.CheckedListBox1.SelectedIndex = 0
                   Assert.Equal(grid, form.OSGB_BOX.Text)
                   Assert.Equal(utm, form.UTM_BOX.Text)
                   form.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub Position_boxes_are_unticked_when_no_record_has_a_position()
        Ui.Run(Sub()
                   ' A lone record without a position leaves the latitude, longitude and altitude
                   ' boxes unticked.
                   Dim form = Ui.StartWith(Omf.NoPosition(Omf.Sample))
                   Assert.False(form.LAT_CheckBox.Checked Or form.LON_CheckBox.Checked Or form.ALT_CheckBox.Checked)
                   form.Dispose()
               End Sub)
    End Sub

End Class
