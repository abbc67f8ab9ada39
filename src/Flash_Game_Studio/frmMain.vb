' Designer partial for the main form, holding fields for a downloader, a counter, the window
' position, a sort column and ad flags, and freeing its components when disposed.
Namespace Flash_Game_Studio
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets this form's methods handle the downloader's events through Handles clauses.
    ''' </summary>
    Private WithEvents WC As New WebFileDownloader

    Private TimeRunning As Integer = 0
    Dim WindowLoc As New Point
    Private sortColumn As Integer = -1
    Private loadAd As Boolean = False, showAd As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base form dispose even if disposing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
