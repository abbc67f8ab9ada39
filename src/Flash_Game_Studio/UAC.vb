' Helpers for checking administrator rights and the Windows version and for relaunching the
' program elevated.
Namespace Flash_Game_Studio
Module UAC

    Public Function IsAdmin() As Boolean
        Return My.User.IsInRole(ApplicationServices.BuiltInRole.Administrator)
    End Function

    Public Function IsVistaOrHigher() As Boolean
        ' Major version 6 and above covers Vista and later Windows releases.
        If System.Environment.OSVersion.Version.Major >= 6 Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Sub RestartAsAdmin()
        ' Answering No closes the program instead of letting it continue without rights.
        If MessageBox.Show("Administrative privileges are required to run from Program Files." & Environment.NewLine & Environment.NewLine & "Restart as admin now?", "Admin Privileges", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Application.Exit() : Exit Sub
        Dim exeInfo As New ProcessStartInfo
        exeInfo.FileName = Application.ExecutablePath
        exeInfo.Arguments = ""
        exeInfo.WindowStyle = ProcessWindowStyle.Normal
        ' The runas verb brings up the elevation prompt only when the shell starts the process, so
        ' UseShellExecute must be True.
        exeInfo.UseShellExecute = True
        exeInfo.Verb = "runas"  'Elevate the process
        Process.Start(exeInfo)  'Start the new app as admin
        Application.Exit()      'Close this instance
    End Sub

End Module
End Namespace
