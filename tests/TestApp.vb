Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Puts the program's data in a new temporary folder, closes every window the last test left,
''' closes each dialog the program opens (remembering its title and text), and raises the events
''' that only the system raises.
''' </summary>
Public Module TestApp
    Public ReadOnly Repo As String = RepoOf()
    Public Dialogs As New List(Of String)
    ''' <summary>
    ''' What the next dialog with a text box (an InputBox) is answered with; otherwise dialogs are
    ''' cancelled.
    ''' </summary>
    Public Answer As String

    Private Function RepoOf(<Runtime.CompilerServices.CallerFilePath> Optional ByVal Source As String = "") As String
        Return Path.GetFullPath(Path.GetDirectoryName(Source) & "/..")
    End Function
    Public Root As String
    Private WithEvents Closer As New Timer With {.Interval = 50}

    ''' <summary>
    ''' A fresh program: data in a new folder, the web hosts' stand-in as the proxy, no windows.
    ''' </summary>
    Public Sub Reset(Optional ByVal DisplaySplash As Boolean = False)
        Root = Path.Combine(Path.GetTempPath(), "fgs-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Root)
        GlobalInfo.fData = Root & "/Data/"
        GlobalInfo.fSettings = Root & "/Settings.ini"
        Restart()
        If DisplaySplash Then Exit Sub
        ' The settings of a program that has run before, with the splash turned off.
        GetType(frmMain).GetMethod("VerifyFiles", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Main, Nothing)
        SettingsLib.Settings.Edit("DisplaySplash", "False")
    End Sub

    ''' <summary>
    ''' The program closed and started again on the same data.
    ''' </summary>
    Public Sub Restart()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            f.Dispose()
        Next
        GlobalInfo.FlashList.Clear()
        GlobalInfo.VarList.Clear()
        GlobalInfo.SSList.Clear()
        GlobalInfo.ThumbList.Images.Clear()
        GlobalInfo.ContextCount = 0
        File.Delete(ErrorLog)
        Dialogs.Clear()
        Answer = Nothing
        StartWeb()
        Closer.Stop()
        Closer.Start()
    End Sub

    Public ReadOnly Property ErrorLog As String
        Get
            Return Application.StartupPath & "/Error_Log.txt"
        End Get
    End Property

    ''' <summary>
    ''' stubs/nginx.conf, the stand-in for the program's web hosts, as the proxy of every request.
    ''' </summary>
    Public Sub StartWeb()
        System.Net.WebRequest.DefaultWebProxy = New System.Net.WebProxy("http://127.0.0.1:18080")
        Try
            Using Probe As New System.Net.Sockets.TcpClient("127.0.0.1", 18080)
            End Using
        Catch ex As System.Net.Sockets.SocketException
            Process.Start("nginx", "-p """ & Repo & "/stubs/"" -c nginx.conf").WaitForExit()
        End Try
    End Sub

    Public ReadOnly Property Main As frmMain
        Get
            Return My.MyProject.Forms.frmMain
        End Get
    End Property

    Public ReadOnly Property Game As frmGame
        Get
            Return My.MyProject.Forms.frmGame
        End Get
    End Property

    ''' <summary>
    ''' Shows the main window as the program starts it: Load, then Shown.
    ''' </summary>
    Public Sub StartMain()
        Main.Show()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Writes a game into Data/ as frmManual does: its .swf, .png and .ini.
    ''' </summary>
    Public Sub AddGame(ByVal Name As String, Optional ByVal FavIndex As Integer = 0, Optional ByVal Notes As String = "")
        Dim Folder As String = GlobalInfo.fData & Name & "/"
        Directory.CreateDirectory(Folder)
        File.WriteAllText(Folder & Name & ".swf", "FWS")
        Using Img As New Bitmap(70, 70)
            Img.Save(Folder & Name & ".png", Imaging.ImageFormat.Png)
        End Using
        File.WriteAllText(Folder & Name & ".ini", String.Join(vbLf, {"Name|" & Name, "SWF|" & Folder & Name & ".swf", "Image|" & Folder & Name & ".png", "Width|500", "Height|400", "Favorited|" & (FavIndex > 0).ToString, "FavIndex|" & FavIndex, "Notes|" & Notes}) & vbLf)
    End Sub

    ''' <summary>
    ''' Holds keys down on the X display (xdotool), as a person does, for the given work.
    ''' </summary>
    Public Sub HoldKeys(ByVal Keys As String, ByVal Work As Action)
        Process.Start("xdotool", "keydown " & Keys).WaitForExit()
        Try
            Application.DoEvents()
            Work()
        Finally
            Process.Start("xdotool", "keyup " & Keys).WaitForExit()
            Application.DoEvents()
        End Try
    End Sub

    Public Function IniValue(ByVal IniFile As String, ByVal Key As String) As String
        For Each Line As String In File.ReadAllLines(IniFile)
            If Line.StartsWith(Key & "|") Then Return Line.Substring(Key.Length + 1)
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Waits for the window manager to bring the main window to the state.
    ''' </summary>
    Public Sub WaitForState(ByVal State As FormWindowState)
        Dim Until As Date = Now.AddSeconds(5)
        While Main.WindowState <> State AndAlso Now < Until
            Application.DoEvents()
        End While
    End Sub

    ''' <summary>
    ''' Raises a timer's Tick as the system does.
    ''' </summary>
    Public Sub Tick(ByVal Timer As Timer)
        Raise(Timer, "OnTick", EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Raises an event through its protected On method, as the system does.
    ''' </summary>
    Public Sub Raise(ByVal Target As Object, ByVal OnEvent As String, ByVal Args As EventArgs)
        Target.GetType.GetMethod(OnEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Target, {Args})
    End Sub

    Private Sub Closer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Closer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If f.Modal Then
                Dim Message = f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                Dialogs.Add(f.Text & If(Message Is Nothing, "", "|" & Message.GetValue(f)))
                Dim Box As TextBox = f.Controls.OfType(Of TextBox).FirstOrDefault
                If Answer IsNot Nothing AndAlso Box IsNot Nothing Then
                    Box.Text = Answer
                    Answer = Nothing
                    f.DialogResult = DialogResult.OK
                Else
                    f.Close()
                End If
            End If
        Next
    End Sub
End Module
