''' <summary>
''' Stand-in for the DO meter, which these machines lack. It plays the meter on its end of a
''' serial line (a pseudo-terminal that stubs/with-meter sets up): when "V" arrives it answers
''' "$$", the four count digits, each record's 105 characters and, when there are records, "$$",
''' all taken from the .omf raw data file named on its command line, which it reads afresh at each
''' request. Without that file it stays silent, as a meter that is not connected does.
''' Usage: MeterStandIn.exe LINE FILE
''' </summary>
Module MeterStandIn

    Sub Main(ByVal args() As String)
        ' One stream each way: Mono's FileStream would send its read buffer back on a write.
        Using received As New FileStream(args(0), FileMode.Open, FileAccess.Read, FileShare.ReadWrite),
              sent As New FileStream(args(0), FileMode.Open, FileAccess.Write, FileShare.ReadWrite)
            Do
                Dim b = received.ReadByte()
                If b < 0 Then Exit Do
                If b = AscW("V"c) AndAlso File.Exists(args(1)) Then
                    Dim reply = Text.Encoding.UTF8.GetBytes(Answer(File.ReadAllText(args(1))))
                    sent.Write(reply, 0, reply.Length)
                    sent.Flush()
                End If
            Loop
        End Using
    End Sub

    ''' <summary>
    ''' The meter's answer to "V" for an .omf file: "$,#," and the count digits each followed by
    ''' a comma, then the records, each character followed by a comma and each record by CR LF,
    ''' then "$$".
    ''' </summary>
    Function Answer(ByVal omf As String) As String
        Dim fields = omf.Substring(4).Replace(vbCrLf, "")
        Dim sent As New Text.StringBuilder("$$")
        For i = 0 To fields.Length - 2 Step 2
            If fields.Substring(i, 2) = "$$" Then Exit For
            sent.Append(fields(i))
        Next
        ' The count digits alone mean no records, and then the meter sends no closing "$$".
        If sent.Length > 6 Then sent.Append("$$")
        Return sent.ToString()
    End Function

End Module
