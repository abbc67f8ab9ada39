' Logs every exception the application framework reports as unhandled, writing its message to
' debug output and to GlobalInfo's error log.
Namespace My
    Partial Friend Class MyApplication
        Private Sub MyApplication_UnhandledException(ByVal sender As Object, _
                            ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) _
                            Handles Me.UnhandledException
            Debug.WriteLine(e.Exception.Message)
            ' Passes a fixed "Unhandled" category, only the message (no stack trace), and the
            ' current local time as text.
            GlobalInfo.Write_Error("Unhandled", e.Exception.Message, My.Computer.Clock.LocalTime.ToString)

        End Sub
    End Class
End Namespace
