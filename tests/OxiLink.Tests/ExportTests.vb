''' <summary>
''' The three exports, from records opened from an .omf file: a ticked record with a position, a
''' ticked one without, and an unticked one ("-" at 13).
''' </summary>
Public Class ExportTests

    ''' <summary>
    ''' The first record differs from the sample only in DO mg/L, 0840 at 42. The second is
    ''' 16-Jun-2024 11:00:00 with 18.0 C, DO 0700 and EC 010000, and it has no position. The third
    ''' is 17-Jun-2024 with temperature "----", so it loads unticked. The exports therefore expect
    ''' tags 0001 and 0002 only.
    ''' </summary>
    Private Shared ReadOnly Records() As String = {
        Omf.Put(Omf.Sample, 42, "0840"),
        Omf.NoPosition(Omf.Put(Omf.Put(Omf.Put(Omf.Put(Omf.Sample, 0, "160624110000"), 12, "18.0"), 42, "0700"), 46, "010000")),
        Omf.Put(Omf.Put(Omf.Sample, 0, "170624"), 12, "----")}

    ''' <summary>Clicks an export button with these records, answers the dialogs, returns the file.</summary>
    Private Shared Function Export(ByVal button As String, ByVal prepare As Action(Of OxiLink.Form1), ByVal ParamArray before() As Action(Of Form)) As String
        Return Export(Records, button, prepare, before)
    End Function

    ''' <summary>
    ''' The export runs inside Ui.Run and hands the file text out through the captured text, since
    ''' the lambda returns nothing. The save-path answer follows the before handlers, so a box that
    ''' opens ahead of the save dialog, such as the Google warning, gets its handler first. The file
    ''' is read only after PerformClick returns.
    ''' </summary>
    Private Shared Function Export(ByVal records() As String, ByVal button As String, ByVal prepare As Action(Of OxiLink.Form1), ByVal ParamArray before() As Action(Of Form)) As String
        Dim text As String = Nothing
        Ui.Run(Sub()
                   Dim form = Ui.StartWith(records)
                   prepare(form)
                   Dim path = IO.Path.Combine(Ui.NewFolder(), "export")
                   Ui.Answer(before.Concat({Ui.Choose(form.SaveFileDialog1, path)}).ToArray())
                   CType(form.Controls.Find(button, True)(0), Button).PerformClick()
                   text = IO.File.ReadAllText(path)
                   form.Dispose()
               End Sub)
        Return text
    End Function

    <Fact>
    Public Sub Excel_file_has_a_header_with_units_and_a_row_per_ticked_record()
        ' Decimal degrees turn 51°30.0420' into 51 + 30.042 / 60 = 51.50070 and 000°07.4760' W
        ' into -0.12460. Splitting on CR LF leaves an empty last element because the file ends
        ' with a line break.
        Dim lines = Export("SAVE_EXCEL", Sub(form) form.DD_DD_BUTTON.PerformClick()).Split({vbCrLf}, StringSplitOptions.None)
        ' Every row, the header included, is tab separated and ends with a tab. The second row has
        ' empty Lat and Lon because its record has no position, and the unticked third record gets
        ' no row.
        Assert.Equal({"Tag	Date	Time	Temp(C)	Baro(mb)	DO(% Sat)	DO(mg/L)	EC(uS/cm @25C)	RES(Ohms.cm)	TDS(mg/L)	SAL(PSU)	SSG(st)	Lat	Lon	Alt	",
                      "0001	15-Jun-2024	10:30:45	21.5	1013	098.2	08.40	012500	000080	006250	07.12	05.2	51.50070	-0.12460	00035	",
                      "0002	16-Jun-2024	11:00:00	18.0	1013	098.2	07.00	010000	000080	006250	07.12	05.2			00035	",
                      ""}, lines)
    End Sub

    <Fact>
    Public Sub Google_file_has_a_placemark_per_ticked_record_with_a_position_after_one_warning()
        Dim warned As String = Nothing
        ' Ticking OSGB_CheckBox adds the grid reference to each description. The before handler
        ' notes which box opened ahead of the save dialog and closes it so the export goes on.
        Dim kml = Export("SAVE_GOOGLE", Sub(form) form.OSGB_CheckBox.Checked = True,
                         Sub(box)
                             warned = box.GetType().Name
                             box.Close()
                         End Sub)
        Assert.Equal("Google_warning_box", warned)
        ' Splitting on the tag gives one more piece than there are placemarks, so 1 means only the
        ' ticked record with a position is mapped.
        Assert.Equal(1, kml.Split({"<Placemark>"}, StringSplitOptions.None).Length - 1)
        Assert.Contains("<name>Tag 0001: 15-Jun-2024 10:30:45</name>", kml)
        Assert.Contains("<b>Temp: </b>21.5 C<br><b>Baro: </b>1013mb<br><b>DO: </b>098.2%<br><b>DO: </b>08.40mg/L<br>", kml)
        Assert.Contains("<b>OSGB Grid Ref: </b>TQ 301 797<br>", kml)
        ' Coordinates go longitude first, then latitude and a zero altitude, each to seven
        ' decimals.
        Assert.Contains("<coordinates>-0.1246000,51.5007000,0</coordinates>", kml)
        Assert.EndsWith("</Folder>" & vbCrLf & "</Document>" & vbCrLf & "</kml>" & vbCrLf, kml)
    End Sub

    <Fact>
    Public Sub Text_report_has_header_positions_averages_extremes_calibration_and_listing()
        ' TextBox2, TextBox3 and TextBox4 fill the operator, company and site lines.
        Dim report = Export("SAVE_AS_TEXT", Sub(form)
                                                form.TextBox2.Text = "Ann"
                                                form.TextBox3.Text = "Acme"
                                                form.TextBox4.Text = "River"
                                                form.DD_DD_BUTTON.PerformClick()
                                            End Sub)
        ' Only the two ticked records count. Temperature gives 21.5 - 18.0 = 3.5 and (21.5 + 18.0)
        ' / 2 = 19.75, DO gives 1.40 and 7.70, and EC gives 2,500 and 11,250.0. The calibration
        ' dates are the sample's last three fields.
        For Each expected In {"Operator name: Ann" & vbCrLf & "Company name: Acme" & vbCrLf & "Site name: River",
                              "Start date and time: 15-Jun-2024  10:30:45" & vbCrLf & "Start position: Lat: N 51.50070° Lon: W 0.12460° ",
                              "End date and time: 16-Jun-2024  11:00:00",
                              "Total number of readings:  2 ",
                              "Highest readings", "Temp: 	21.5C		Tag: 0001		Date: 15-Jun-2024		Time: 10:30:45",
                              "DO: 		8.40mg/L	Tag: 0001", "EC: 		12,500uS/cm	Tag: 0001",
                              "Lowest readings", "Temp: 	18.0C		Tag: 0002		Date: 16-Jun-2024		Time: 11:00:00",
                              "DO: 		7.00mg/L	Tag: 0002", "EC: 		10,000uS/cm	Tag: 0002",
                              "Temp: 	3.5C			19.75C", "DO: 		1.40mg/L		7.70mg/L", "EC: 		2,500uS/cm		11,250.0uS/cm",
                              "DO Zero: 	01-Jun-2024" & vbCrLf & "DO 100%: 	02-Jun-2024" & vbCrLf & "EC: 		03-Jun-2024",
                              "Tag: 		0002" & vbCrLf & "Date:		16-Jun-2024"}
            Assert.Contains(expected, report)
        Next
        ' The unticked third record is left out of the listing.
        Assert.DoesNotContain("Tag: 		0003", report)
    End Sub

    <Fact>
    Public Sub Text_report_ranges_take_only_the_ticked_readings()
        ' A negative temperature after a two-digit SSG, and a first record without conductivity
        ' beside an unticked one that was shown (its resistivity converted) before the export.
        Dim report = Export({Omf.Put(Omf.Put(Omf.Put(Omf.Sample, 46, "000000"), 66, "253"), 77, "000000"),
                             Omf.Put(Omf.Put(Omf.Sample, 12, "----"), 77, "000040"),
                             Omf.Put(Omf.Sample, 12, "-2.5")},
                            "SAVE_AS_TEXT", Sub(form) form.CheckedListBox1.SelectedIndex = 1)
        ' Only records one and three count: 21.5 - (-2.5) = 24.0 and (21.5 - 2.5) / 2 = 9.50.
        Assert.Contains("Temp: 	24.0C			9.50C", report)
        ' The RES line names tag 0003 with 80, so the 40 of the unticked record shown before the
        ' export does not reach it.
        Assert.Contains("RES: 		80 R.cm	Tag: 0003", report)
    End Sub

    <Fact>
    Public Sub Google_Maps_warning_over_200_records_Cancel_ends_and_Continue_goes_on()
        Ui.Run(Sub()
                   Dim form = Ui.StartWith(Enumerable.Repeat(Omf.Sample, 201).ToArray())
                   Dim path = IO.Path.Combine(Ui.NewFolder(), "many.kml")
                   ' With 201 records the Google_Map_box opens first, and Cancel ends the export
                   ' before any save dialog, so no path is chosen and no file is written.
                   Ui.Answer(Sub(box) CType(box, OxiLink.Google_Map_box).Cancel_Button.PerformClick())
                   form.SAVE_GOOGLE.PerformClick()
                   Assert.False(IO.File.Exists(path))
                   Ui.Answer(Sub(box) CType(box, OxiLink.Google_Map_box).OK_Button.PerformClick(), Ui.Choose(form.SaveFileDialog1, path))
                   form.SAVE_GOOGLE.PerformClick()
                   ' 202 pieces means 201 placemarks, one per copy of the sample, each of which is
                   ' ticked and has a position.
                   Assert.Equal(202, IO.File.ReadAllText(path).Split({"<Placemark>"}, StringSplitOptions.None).Length)
                   form.Dispose()
               End Sub)
    End Sub

    <Theory>
    <InlineData("SAVE_EXCEL", "/no/such/folder/export")>
    <InlineData("SAVE_GOOGLE", "/no/such/folder/export")>
    <InlineData("SAVE_AS_TEXT", "/no/such/folder/export")>
    <InlineData("SAVE_RAW_DATA", "/no/such/folder/export")>
    <InlineData("SAVE_RAW_DATA", "/dev/full")>
    Public Sub A_path_that_cannot_be_written_shows_file_open_error(ByVal button As String, ByVal path As String)
        ' Every button gets a folder that does not exist, and raw data also gets /dev/full, where
        ' writes fail for lack of space. The second answer takes the box shown after the save
        ' dialog, and its type name is kept for the assertion made outside Ui.Run.
        Dim shown As String = Nothing
        Ui.Run(Sub()
                   Dim form = Ui.StartWith(Omf.Sample)
                   Ui.Answer(Ui.Choose(form.SaveFileDialog1, path),
                             Sub(box)
                                 shown = box.GetType().Name
                                 box.Close()
                             End Sub)
                   CType(form.Controls.Find(button, True)(0), Button).PerformClick()
                   form.Dispose()
               End Sub)
        Assert.Equal("file_open_error", shown)
    End Sub

End Class
