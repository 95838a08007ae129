''' <summary>
''' Checks that Form1, made and shown on its own STA thread through Ui.Run and Ui.StartForm, opens
''' with English selected, English captions, images on all three language buttons and tooltips
''' filled in.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub Form1_starts_in_English_with_flags_and_tooltips()
        Ui.Run(Sub()
                   Dim form = Ui.StartForm()
                   Assert.True(form.Visible)
                   Assert.True(form.English_Button.Checked)
                   Assert.Equal("Upload Data From DO Meter", form.UPLOAD.Text)
                   Assert.Equal("Open Raw Data File", form.OPEN_FILE.Text)
                   Assert.NotNull(form.French_Button.Image)
                   Assert.NotNull(form.German_Button.Image)
                   Assert.NotNull(form.English_Button.Image)
                   ' Only the opening word and "Google" are checked, so the rest of the tooltip's
                   ' wording may change freely.
                   Assert.StartsWith("Export", form.ToolTip1.GetToolTip(form.SAVE_GOOGLE))
                   Assert.Contains("Google", form.ToolTip1.GetToolTip(form.SAVE_GOOGLE))
                   Assert.NotEqual("", form.ToolTip8.GetToolTip(form.CheckedListBox1))
                   ' Disposed inside the body, on the thread that created the form.
                   form.Dispose()
               End Sub)
    End Sub

End Class
