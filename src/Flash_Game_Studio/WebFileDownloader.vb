Imports System.IO
Imports System.Net

Namespace Flash_Game_Studio
''' <summary>
''' Downloads one URL to a file, raising events as it learns the size, as the amount so far grows,
''' when it is done and when it fails.
''' </summary>
Public Class WebFileDownloader
    Public Event FileDownloadSizeObtained(ByVal iFileSize As Long)
    Public Event AmountDownloadedChanged(ByVal iNewProgress As Long)
    Public Event FileDownloadComplete()
    Public Event FileDownloadFailed(ByVal ex As Exception)

    Public Function DownloadFileWithProgress(ByVal URL As String, ByVal Location As String) As Boolean
        Try
            Using Response As WebResponse = WebRequest.Create(URL).GetResponse()
                ' ContentLength is -1 when the server does not say.
                RaiseEvent FileDownloadSizeObtained(Response.ContentLength)
                Using Source As Stream = Response.GetResponseStream(), Target As New FileStream(Location, FileMode.Create)
                    Dim Buffer(8191) As Byte
                    Dim Total As Long = 0
                    Dim Count As Integer = Source.Read(Buffer, 0, Buffer.Length)
                    While Count > 0
                        Target.Write(Buffer, 0, Count)
                        Total += Count
                        RaiseEvent AmountDownloadedChanged(Total)
                        Count = Source.Read(Buffer, 0, Buffer.Length)
                    End While
                End Using
            End Using
            RaiseEvent FileDownloadComplete()
            Return True
        Catch ex As Exception
            RaiseEvent FileDownloadFailed(ex)
            Return False
        End Try
    End Function
End Class
End Namespace
