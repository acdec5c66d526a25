''' <summary>
''' Writes caught errors to ErrorLog.txt beside the program. Logging never throws, so a failing
''' log cannot break the caller's error path.
''' </summary>
Module modErrorCatcher

    Public Sub ErrorLogger(ByVal strWhere As String, ByVal e As ErrObject)
        ExLogger(strWhere, e, Nothing)
    End Sub

    Public Sub ExLogger(ByVal strWhere As String, ByVal e As ErrObject, ByVal ex As Exception)
        Try
            Dim strLine As String = Now.ToString("dd.MM.yyyy HH:mm:ss") & vbTab & strWhere & vbTab & e.Number & vbTab & e.Description
            If ex IsNot Nothing Then strLine &= vbTab & ex.Message
            IO.File.AppendAllText(IO.Path.Combine(Application.StartupPath, "ErrorLog.txt"), strLine & vbCrLf)
        Catch
        End Try
    End Sub

End Module
