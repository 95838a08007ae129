<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives Form1 as the program does: on a thread of its own, with the default form instances
''' that My.Forms keeps for that thread, and modal dialogs answered from a timer.
''' </summary>
Friend Module Ui

    ''' <summary>Runs body on a new STA thread and rethrows what it throws.</summary>
    Sub Run(ByVal body As Action)
        Dim failure As Exception = Nothing
        Dim thread As New Threading.Thread(Sub()
                                               Try
                                                   body()
                                               Catch ex As Exception
                                                   failure = ex
                                               End Try
                                           End Sub)
        thread.SetApartmentState(Threading.ApartmentState.STA)
        thread.IsBackground = True
        thread.Start()
        ' A dialog that nobody answers would wait for ever.
        If Not thread.Join(60000) Then Throw New TimeoutException("the form was still busy after a minute")
        If failure IsNot Nothing Then Throw New Exception(failure.ToString(), failure)
    End Sub

    ''' <summary>Form1 made and shown as the application makes it.</summary>
    Function StartForm() As OxiLink.Form1
        Dim form = OxiLink.My.MyProject.Forms.Form1
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>
    ''' Answers the next modal windows in turn, calling one act on each as it opens. The answers
    ''' are set up before the click that shows the first dialog.
    ''' </summary>
    Sub Answer(ByVal ParamArray acts() As Action(Of Form))
        If acts.Length = 0 Then Exit Sub
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       If f.Visible AndAlso f.Modal Then
                                           timer.Stop()
                                           acts(0)(f)
                                           Answer(acts.Skip(1).ToArray())
                                           Exit Sub
                                       End If
                                   Next
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>An answer that chooses path in a file dialog.</summary>
    Function Choose(ByVal dialog As FileDialog, ByVal path As String) As Action(Of Form)
        Return Sub(d)
                   dialog.FileName = path
                   d.Close()
               End Sub
    End Function

    ''' <summary>Clicks button and answers the file dialog that it shows with path.</summary>
    Sub ClickAndChoose(ByVal button As Button, ByVal dialog As FileDialog, ByVal path As String)
        Answer(Choose(dialog, path))
        button.PerformClick()
    End Sub

    ''' <summary>A new empty folder for a test's files.</summary>
    Function NewFolder() As String
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "oxilink-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>Form1 shown with these records, opened from an .omf file through OPEN_FILE.</summary>
    Function StartWith(ByVal ParamArray records() As String) As OxiLink.Form1
        Dim form = StartForm()
        Dim path = IO.Path.Combine(NewFolder(), "records.omf")
        IO.File.WriteAllText(path, Omf.File(records))
        ClickAndChoose(form.OPEN_FILE, form.OpenFileDialog1, path)
        Return form
    End Function

    ''' <summary>Clicks control as a user does: a check box changes, then raises Click.</summary>
    Sub Click(ByVal control As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub

End Module
