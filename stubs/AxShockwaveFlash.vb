' Stand-in for the Flash Player ActiveX control (AxShockwaveFlashObjects.AxShockwaveFlash), which
' cannot be had here. It plays nothing: it keeps the movie, frame, loop, quality and variables it
' is given, and paints the movie's file name and current frame so a person sees which game runs.
Namespace AxShockwaveFlashObjects
    Public Class AxShockwaveFlash
        Inherits System.Windows.Forms.Control
        Implements System.ComponentModel.ISupportInitialize

        Private ReadOnly Variables As New Dictionary(Of String, String)
        Private sMovie As String = ""
        Private iFrame As Integer = 0

        Public Property OcxState As System.Windows.Forms.AxHost.State
        Public Property [Loop] As Boolean = True
        Public Property Quality2 As String = "High"

        Public Property Movie As String
            Get
                Return sMovie
            End Get
            Set(ByVal value As String)
                sMovie = value
                iFrame = 0
                Invalidate()
            End Set
        End Property

        Public ReadOnly Property CurrentFrame As Integer
            Get
                Return iFrame
            End Get
        End Property

        Public Sub Play()
            Invalidate()
        End Sub

        Public Sub GotoFrame(ByVal FrameNum As Integer)
            If FrameNum < 0 Then Exit Sub
            iFrame = FrameNum
            Invalidate()
        End Sub

        Public Sub SetVariable(ByVal name As String, ByVal value As String)
            Variables(name) = value
        End Sub

        Public Function GetVariable(ByVal name As String) As String
            If Variables.ContainsKey(name) Then Return Variables(name)
            Return ""
        End Function

        Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
            e.Graphics.Clear(Color.Black)
            e.Graphics.DrawString(IO.Path.GetFileName(sMovie) & Environment.NewLine & "Frame " & iFrame, Font, Brushes.White, 10, 10)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
