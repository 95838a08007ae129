''' <summary>
''' Uploads from the meter's stand-in, which tests/run starts beside the tests with
''' stubs/with-meter: it serves the .omf file named by METER_FILE, which each test writes first.
''' </summary>
Public Class UploadTests

    ''' <summary>
    ''' Writes what the meter holds (Nothing: a meter that does not answer) and clicks UPLOAD, then
    ''' Continue, then answers the dialogs that follow in turn.
    ''' </summary>
    Private Shared Sub Upload(ByVal form As OxiLink.Form1, ByVal meter As String, ByVal ParamArray after() As Action(Of Form))
        Dim file = Environment.GetEnvironmentVariable("METER_FILE")
        ' Without the stand-in the program would open this machine's own serial port.
        Assert.False(String.IsNullOrEmpty(file), "run the tests through tests/run, which starts the meter's stand-in")
        If meter Is Nothing Then IO.File.Delete(file) Else IO.File.WriteAllText(file, meter)
        Ui.Answer({CType(Sub(box) CType(box, OxiLink.Upload_Box).OK_Button.PerformClick(), Action(Of Form))}.Concat(after).ToArray())
        form.UPLOAD.PerformClick()
    End Sub

    <Fact>
    Public Sub Upload_fills_the_list_and_ticks_records_with_a_temperature()
        Ui.Run(Sub()
                   Dim form = Ui.StartForm()
                   Upload(form, Omf.File(Omf.Sample, Omf.Put(Omf.Sample, 12, "----")))
                   Assert.Equal({"0001: 15-Jun-2024 10:30:45", "0002: 15-Jun-2024 10:30:45"}, form.CheckedListBox1.Items.Cast(Of String)())
                   Assert.True(form.CheckedListBox1.GetItemChecked(0))
                   Assert.False(form.CheckedListBox1.GetItemChecked(1))
                   Assert.Equal("Raw Data File: Not Saved", form.FILE_NAME_BOX.Text)
                   form.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub Upload_of_an_empty_meter_says_no_records()
        Ui.Run(Sub()
                   Dim form = Ui.StartWith(Omf.Sample)
                   Upload(form, Omf.File())
                   Assert.Equal("No Records to Upload", form.FILE_NAME_BOX.Text)
                   Assert.Equal(0, form.CheckedListBox1.Items.Count)
                   form.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub Upload_without_a_meter_shows_Error_box()
        Ui.Run(Sub()
                   Dim form = Ui.StartForm()
                   Dim shown As String = Nothing
                   Upload(form, Nothing, Sub(box)
                                             shown = CType(box, OxiLink.Error_box).Label1.Text
                                             box.Close()
                                         End Sub)
                   Assert.StartsWith("Could not find", shown)
                   form.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub Unsaved_upload_is_offered_for_saving_before_the_next_upload()
        Ui.Run(Sub()
                   Dim form = Ui.StartForm()
                   Dim records = Omf.File(Omf.Sample, Omf.NoPosition(Omf.Sample))
                   Upload(form, records)
                   ' A save that fails, as on a full disk, is reported and offered again next time.
                   Dim shown As String = Nothing
                   Ui.Answer(Ui.Choose(form.SaveFileDialog1, "/dev/full"),
                             Sub(box)
                                 shown = box.GetType().Name
                                 box.Close()
                             End Sub,
                             Sub(box) box.Close())
                   form.UPLOAD.PerformClick()
                   Assert.Equal("file_open_error", shown)
                   Dim saved = IO.Path.Combine(Ui.NewFolder(), "unsaved.omf")
                   Dim title As String = Nothing
                   Ui.Answer(Sub(d)
                                 title = d.Text
                                 Ui.Choose(form.SaveFileDialog1, saved)(d)
                             End Sub,
                             Sub(box) box.Close())
                   form.UPLOAD.PerformClick()
                   Assert.Equal("Raw data is not saved! Save to Disk now?", title)
                   Assert.Equal(records, IO.File.ReadAllText(saved))
                   form.Dispose()
               End Sub)
    End Sub

End Class
