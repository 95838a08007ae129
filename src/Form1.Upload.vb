' Uploads stored records from a meter over a serial port into the form's Data array, and warns
' about unsaved data when the form closes or a new upload starts. Filesaved is the shared flag:
' Form1_Load sets it to 1, a completed transfer sets it to 0, and both failure paths set it back
' to 1, so within this code FormClosing and UPLOAD_Click call DATA_NOT_SAVED only after a
' successful transfer. UPLOAD_Click finds the meter by probing each port, reads a record count,
' pulls fixed-length records byte by byte, checks a trailer, then rebuilds the list through
' Fill_Checkbox. Every message is chosen by whichever language button is checked.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Filesaved = 0 Then
            DATA_NOT_SAVED()
        End If
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Starting as saved means closing before any upload gives no prompt.
        Filesaved = 1
        On Error Resume Next
    End Sub

    Private Sub UPLOAD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UPLOAD.Click
        If Filesaved = 0 Then
            DATA_NOT_SAVED()
        End If
        Upload_Box.ShowDialog()
        If Upload_Box.DialogResult = System.Windows.Forms.DialogResult.Cancel Then Exit Sub
        If Upload_Box.DialogResult = System.Windows.Forms.DialogResult.OK Then Upload_Box.Hide()
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        Clear_all_boxes()
        On Error Resume Next
        CharX = "" : CharY = ""
        ' Protocol sizes used below: the meter's four-digit count is subtracted from TOTAL_MEM,
        ' and SENT_LENGTH is the last byte index of each record.
        METER_VER = 2
        TOTAL_MEM = 2999
        SENT_LENGTH = 104

        ' open comm port and find the meter
        Dim s As String
        ' A port counts as the meter when, after sending "V", the next two bytes both read as 36;
        ' any other port is closed again before the next one is tried.
        For Each s In My.Computer.Ports.SerialPortNames
            SerialPort1.PortName = s
            If SerialPort1.IsOpen = False Then
                SerialPort1.Open()
                SerialPort1.WriteLine("V")
                SerialPort1.ReadTimeout = 200
                CharX = SerialPort1.ReadByte() : CharY = SerialPort1.ReadByte()
                If CharX = "36" And CharY = "36" Then
                    GoTo Meter_found
                Else : SerialPort1.Close()
                End If
            End If
        Next
' Reached when no port answers, and also by the jump from Transfer_failed.
Meter_not_found:
        Filesaved = 1
        Me.Cursor = Cursors.Arrow
        Beep()
        Error_box.ShowDialog()
        SerialPort1.Close()
        If English_Button.Checked = True Then Error_box.Label1.Text = "Could not find Drarefen DO Meter" & vbCrLf & _
            "Ensure Meter is connected, switched on" & vbCrLf & _
            "and displaying the 'USB CONNECTED' message"
        If French_Button.Checked = True Then Error_box.Label1.Text = "Drarefen DO Meter introuvable" & vbCrLf & _
            "Vérifier que le Meter est connecté et allumé," & vbCrLf & _
            "et que le message 'USB CONNECTÉ' est affiché"
        If German_Button.Checked = True Then Error_box.Label1.Text = "Drarefen DO Meter nicht gefunden" & vbCrLf & _
            "Sicherstellen, dass Meter angeschlossen und eingeschaltet ist" & vbCrLf & _
            "und die Mitteilung 'USB ANGESCHLOSSEN' angezeigt wird"
        Exit Sub

' Entered when a record read throws, such as a timeout under the 2000 ms limit, or when the
' trailer check fails.
Transfer_failed:
        On Error Resume Next
        Filesaved = 1
        Me.Cursor = Cursors.Arrow
        If English_Button.Checked = True Then Error_box.Label1.Text = "        There was a problem with the data transfer" & vbCrLf & _
            "        Please try again"
        If French_Button.Checked = True Then Error_box.Label1.Text = "Un problème est survenu durant le transfert des données" & vbCrLf & _
            "Veuillez réessayer"
        If German_Button.Checked = True Then Error_box.Label1.Text = "Ein Problem trat während der Datenübertragung auf" & vbCrLf & _
            "Probieren Sie es noch mal"
        ProgressBar1.Visible = False : TextBox1.Text = "" : TextBox1.Visible = False
        SerialPort1.Close()
        GoTo Meter_not_found

Meter_found:
        Max_d4 = Chr(SerialPort1.ReadByte())
        Max_d3 = Chr(SerialPort1.ReadByte())
        Max_d2 = Chr(SerialPort1.ReadByte())
        Max_d1 = Chr(SerialPort1.ReadByte())
        'Store value for largest record number
        SerialPort1.ReadTimeout = 2000
        ' Digits 2, 9, 9, 5 give 2995, so Maxrecord is 2999 - 2995 = 4 and records 0 to 4 are
        ' read; a count of 3000 gives -1 and the transfer is skipped.
        Maxrecord = TOTAL_MEM - (CSng(Max_d4) * 1000 + CSng(Max_d3) * 100 + CSng(Max_d2) * 10 + CSng(Max_d1))
        ProgressBar1.Visible = True : TextBox1.Visible = True
        ProgressBar1.Value = 0
        CheckedListBox1.Items.Clear()
        FILE_NAME_BOX.Text = ""
        FILE_NAME_BOX.Refresh()
        If Maxrecord < 0 Then GoTo Transfer_done

        'Start counters
        On Error GoTo Transfer_failed
        For xx = 0 To Maxrecord
            ' Guarded because a single record gives Maxrecord 0, which would divide by zero.
            If Maxrecord > 0 Then ProgressBar1.Value = CSng(xx / Maxrecord * 100)
            If English_Button.Checked = True Then TextBox1.Text = "Uploading " & xx + 1 & " of " & vbCrLf & Maxrecord + 1 & " Records"
            If French_Button.Checked = True Then TextBox1.Text = "Téléversement des archives" & vbCrLf & xx + 1 & " de " & Maxrecord + 1
            If German_Button.Checked = True Then TextBox1.Text = xx + 1 & " von " & Maxrecord + 1 & vbCrLf & "Datensätzen hochgeladen"
            GroupBox8.Refresh() : TextBox1.Refresh()
            ' Each record is SENT_LENGTH + 1 = 105 bytes, stored one character per column of Data.
            For yy = 0 To SENT_LENGTH
                Temp1 = SerialPort1.ReadByte()
                Data(xx, yy) = Chr(Temp1)
            Next yy
        Next xx
        ' Two trailer bytes of 36 must follow the last record; only then is the data marked
        ' unsaved.
        CharX = SerialPort1.ReadByte() : CharY = SerialPort1.ReadByte()
        If Not CharX = "36" Or Not CharY = "36" Then GoTo Transfer_failed
        Filesaved = 0

Transfer_done:
        Beep()
        'Serial port connected, sucessful file
        SerialPort1.Close()
        ProgressBar1.Visible = False
        TextBox1.Visible = False
        TextBox1.Text = ""
        Fill_Checkbox()
        If English_Button.Checked = True Then FILE_NAME_BOX.Text = "Raw Data File: Not Saved"
        If French_Button.Checked = True Then FILE_NAME_BOX.Text = "Fichier données brutes. Non sauvegardé"
        If German_Button.Checked = True Then FILE_NAME_BOX.Text = "Rohdaten-Datei: Nicht gespeichert"
        ' Replaces the language-specific label when the meter reported no records.
        If Maxrecord < 0 Then FILE_NAME_BOX.Text = "No Records to Upload"
        Me.Cursor = Cursors.Arrow
        On Error Resume Next
    End Sub
End Class
