Module basFunctions

    Public Function RegLoad(ByVal sName As String, ByVal sDefault As String) As String
        ' Saved per user under APP_NAME; the default is returned when nothing was saved yet.
        Return GetSetting(APP_NAME, "Settings", sName, sDefault)
    End Function

    Public Sub RegSave(ByVal sName As String, ByVal sValue As String)
        SaveSetting(APP_NAME, "Settings", sName, sValue)
    End Sub

    Public Function Seconds_Counter() As Double
        ' Seconds from a monotonic clock, so the count does not wrap at midnight and does not
        ' follow changes to the system date.
        Return Stopwatch.GetTimestamp() / Stopwatch.Frequency
    End Function

    Public Function GetFileContents(ByVal sPath As String, ByRef sErrInfo As String) As String
        Try
            Return System.IO.File.ReadAllText(sPath)
        Catch ex As Exception
            sErrInfo = ex.Message
            Return ""
        End Try
    End Function

    Public Sub SaveTextToFile(ByVal sText As String, ByVal sPath As String, ByRef sErrInfo As String, ByVal bAppend As Boolean, ByVal bUnicode As Boolean)
        ' Appends to the file or replaces its contents, as UTF-16 when bUnicode is set, else
        ' as UTF-8 without a byte order mark.
        Dim enc As System.Text.Encoding = New System.Text.UTF8Encoding(False)
        If bUnicode Then enc = System.Text.Encoding.Unicode
        Try
            If bAppend Then
                System.IO.File.AppendAllText(sPath, sText, enc)
            Else
                System.IO.File.WriteAllText(sPath, sText, enc)
            End If
        Catch ex As Exception
            sErrInfo = ex.Message
        End Try
    End Sub

    Public Function ReplaceAnyCase(ByVal sText As String, ByVal sFind As String, ByVal sReplacement As String) As String
        If Len(sText) = 0 Or Len(sFind) = 0 Then Return sText
        Return Replace(sText, sFind, sReplacement, 1, -1, CompareMethod.Text)
    End Function

    Public Sub MakeADir(ByVal sPath As String)
        ' Creates the folder and any missing parents. Failure is left to the caller's check.
        On Error Resume Next
        System.IO.Directory.CreateDirectory(sPath)
    End Sub

    Public Function I(ByVal sText As String) As String
        Return LCase(sText)
    End Function

    Public Function Get_Part(ByVal sText As String, ByVal sDelimiter As String, ByVal n As Integer) As String
        ' The n-th piece (1-based) of sText split at sDelimiter, or "" past the last piece.
        Dim f() As String = Split(sText, sDelimiter)
        If n < 1 Or n > f.Length Then Return ""
        Return f(n - 1)
    End Function

    Public Function Filename_Only(ByVal sPath As String) As String
        ' Both "\" and "/" divide a path.
        Dim p As Integer = Math.Max(InStrRev(sPath, "\"), InStrRev(sPath, "/"))
        Return Mid(sPath, p + 1)
    End Function

    Public Function GetFileExtension(ByVal sFilename As String) As String
        Dim p As Integer = InStrRev(sFilename, ".")
        If p = 0 Then Return ""
        Return Mid(sFilename, p + 1)
    End Function

    Public Function Date_String() As String
        Return Format(Now, "yyyyMMdd")
    End Function

    Public Function Hour_String() As String
        Return Format(Now, "HH")
    End Function

    Public Function Date_String_Div() As String
        Return Now.ToString("yyyy'-'MM'-'dd")
    End Function

    Public Function Time_String_Div() As String
        Return Now.ToString("HH':'mm':'ss")
    End Function

    Public Function Last_Char(ByVal sText As String) As String
        Return Right(sText, 1)
    End Function

    Public Function Rem_Last_Char(ByVal sText As String) As String
        If Len(sText) = 0 Then Return ""
        Return Left(sText, Len(sText) - 1)
    End Function

    Public Sub OpenURL(ByVal sURL As String)
        ' Hands the address to the desktop shell, which opens it in the default browser.
        System.Diagnostics.Process.Start(sURL)
    End Sub

End Module
