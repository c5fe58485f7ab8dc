''' <summary>
''' Shell helpers: open a file or web address with the desktop's own program for it, and file name
''' handling.
''' </summary>
Module Functions

    ''' <summary>
    ''' Window show states, numbered as Windows numbers them.
    ''' </summary>
    Public Enum EShellShowConstants
        essSW_SHOWDEFAULT = 10
    End Enum

    ''' <summary>
    ''' Opens file (a document or a web address) with the program the desktop uses for it. Where
    ''' there is none, the failure goes to the status log and the program goes on.
    ''' </summary>
    Public Sub ShellEx(ByVal file As String, ByVal show As EShellShowConstants, ByVal parameters As String, ByVal directory As String, ByVal verb As String, ByVal hwnd As Integer)
        Dim startinfo As New ProcessStartInfo(file, parameters)
        startinfo.UseShellExecute = True
        startinfo.Verb = verb
        startinfo.WorkingDirectory = directory
        ' The desktop's programs take the machine's own path separator.
        If IO.File.Exists(file) Then startinfo.FileName = file.Replace("\", IO.Path.DirectorySeparatorChar)
        Try
            Process.Start(startinfo)
        Catch ex As Exception
            ReportStatus("Cannot open " & file & ": " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The name without its last extension. Example: "clip3.wmv" gives "clip3".
    ''' </summary>
    Public Function RemoveFilenameExtension(ByVal filename As String) As String
        If InStrRev(filename, ".") = 0 Then Return filename
        Return Left(filename, InStrRev(filename, ".") - 1)
    End Function

End Module
