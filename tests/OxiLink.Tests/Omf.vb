''' <summary>Records and .omf raw data files in the layout that ../shared/NOTES.md describes.</summary>
Friend Module Omf

    ''' <summary>
    ''' 15-Jun-2024 10:30:45, 21.5 C, N 51°30.0420' W 000°07.4760' (Westminster), 35 M, DO 8.45 mg/L
    ''' and 98.2 %, EC 12500, TDS 6250, 7.12 PSU, 7.00 ppt, SSG 5.2, 1013 mb, RES 80, mb, EC at
    ''' 25°C, PSU, calibrated 01-, 02- and 03-Jun-2024.
    ''' </summary>
    Public ReadOnly Sample As String = "150624" & "103045" & "21.5C" & "N51300420" & "W000074760" & "00035M" &
        "0845" & "012500" & "006250" & "0712" & "0700" & "052" & "1013" & "0982" & "000080" & "0" & "0" & "2" & "0" &
        "010624" & "020624" & "030624"

    ''' <summary>record with text put in at position at (0-based).</summary>
    Function Put(ByVal record As String, ByVal at As Integer, ByVal text As String) As String
        Return record.Substring(0, at) & text & record.Substring(at + text.Length)
    End Function

    ''' <summary>Sample without a position: "-" from position 17 to 35.</summary>
    Function NoPosition(ByVal record As String) As String
        Return Put(record, 17, New String("-"c, 19))
    End Function

    ''' <summary>The .omf file of these records, as SAVE_RAW_DATA_Click writes it.</summary>
    Function File(ByVal ParamArray records() As String) As String
        Dim text As New Text.StringBuilder("$,#,")
        For Each c In (3000 - records.Length).ToString("0000")
            text.Append(c).Append(",")
        Next
        For Each record In records
            For Each c In record
                text.Append(c).Append(",")
            Next
            text.Append(vbCrLf)
        Next
        Return text.Append("$$" & vbCrLf).ToString()
    End Function

End Module
