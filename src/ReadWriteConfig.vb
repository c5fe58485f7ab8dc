''' <summary>
''' Reads and writes keys of the INI-style configuration file (KMSConfig.ini) with plain file
''' reading and writing. A section starts at a line "[name]"; a key is a line "name=value".
''' </summary>
Module ReadWriteConfig

    ''' <summary>
    ''' The value of key in [section] of file, or defaultvalue when the file, the section or the key
    ''' is not there. Section and key names are matched without regard to case.
    ''' </summary>
    Public Function GetFromINI(ByVal section As String, ByVal key As String, ByVal defaultvalue As String, ByVal file As String) As String
        Dim line As String
        Dim insection As Boolean = False

        If file = "" OrElse Not IO.File.Exists(file) Then Return defaultvalue

        For Each line In IO.File.ReadAllLines(file)
            line = Trim(line)
            If Left(line, 1) = "[" Then
                insection = (StrComp(line, "[" & section & "]", CompareMethod.Text) = 0)
            ElseIf insection And InStr(line, "=") > 0 Then
                If StrComp(Trim(Left(line, InStr(line, "=") - 1)), key, CompareMethod.Text) = 0 Then
                    Return Mid(line, InStr(line, "=") + 1)
                End If
            End If
        Next
        Return defaultvalue
    End Function

    ''' <summary>
    ''' Writes key=value into [section] of file, replacing an old value of the key and adding the
    ''' section or the key when missing. True when the file was written.
    ''' </summary>
    Public Function AddToINI(ByVal section As String, ByVal key As String, ByVal value As String, ByVal file As String) As Boolean
        Dim lines As New List(Of String)
        Dim i As Integer
        Dim sectionstart As Integer = -1
        Dim insertat As Integer

        Try
            If IO.File.Exists(file) Then lines.AddRange(IO.File.ReadAllLines(file))

            For i = 0 To lines.Count - 1
                If StrComp(Trim(lines(i)), "[" & section & "]", CompareMethod.Text) = 0 Then
                    sectionstart = i
                    Exit For
                End If
            Next

            If sectionstart < 0 Then
                lines.Add("[" & section & "]")
                lines.Add(key & "=" & value)
            Else
                ' The key goes after the last line of its section, blank lines at its end aside.
                insertat = sectionstart + 1
                For i = sectionstart + 1 To lines.Count - 1
                    If Left(Trim(lines(i)), 1) = "[" Then Exit For
                    If InStr(lines(i), "=") > 0 AndAlso StrComp(Trim(Left(lines(i), InStr(lines(i), "=") - 1)), key, CompareMethod.Text) = 0 Then
                        lines(i) = key & "=" & value
                        IO.File.WriteAllLines(file, lines)
                        Return True
                    End If
                    If Trim(lines(i)) <> "" Then insertat = i + 1
                Next
                lines.Insert(insertat, key & "=" & value)
            End If

            IO.File.WriteAllLines(file, lines)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function TextFromTrueFalse(ByVal value As Boolean) As String
        If value Then Return "true" Else Return "false"
    End Function

    Public Function TrueFalseFromText(ByVal text As String) As Boolean
        Return StrComp(text, "true", CompareMethod.Text) = 0
    End Function

End Module
