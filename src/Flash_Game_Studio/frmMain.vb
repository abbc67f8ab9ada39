Namespace Flash_Game_Studio
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ErrorLogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ManualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UpdateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RenlalinSoftwareToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TechSupportToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PlayToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoginBrowser As System.Windows.Forms.WebBrowser
    Friend WithEvents StartupUpdateCheck As System.Windows.Forms.Timer
    Friend WithEvents lbDirSize As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BackupSavesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RestoreSavesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents bwBackupSaves As System.ComponentModel.BackgroundWorker
    Friend WithEvents bwRestoreSaves As System.ComponentModel.BackgroundWorker
    Friend WithEvents StreamToFGS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbFilter As System.Windows.Forms.TextBox
    Friend WithEvents DorraNixToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents bwAdd As System.ComponentModel.BackgroundWorker
    Friend WithEvents lvFlash As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents wbAd As System.Windows.Forms.WebBrowser
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel

    ''' <summary>
    ''' The field initializer builds this before the constructor body runs, so it exists before
    ''' InitializeComponent. WithEvents lets its events be handled with Handles clauses.
    ''' </summary>
    Private WithEvents WC As New WebFileDownloader

    ''' <summary>
    ''' Starts at zero for each new form instance.
    ''' </summary>
    Private TimeRunning As Integer = 0
    ''' <summary>
    ''' Point is a structure, so this starts at (0, 0) rather than Nothing. Dim at class level makes
    ''' the field Private.
    ''' </summary>
    Dim WindowLoc As New Point
    ''' <summary>
    ''' -1 matches no column, since ListView column indices start at 0, so no column counts as
    ''' already sorted until one is chosen.
    ''' </summary>
    Private sortColumn As Integer = -1
    ''' <summary>
    ''' Both flags start False for each new form instance.
    ''' </summary>
    Private loadAd As Boolean = False, showAd As Boolean = False

    ''' <summary>
    ''' InitializeComponent creates and lays out every control declared above. Until it returns
    ''' those fields are Nothing, so any setup that touches controls must come after it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even when disposing the component container throws,
        ' so the form's own window handle is still released.
        Try
            ' When disposing is False the call comes from the finalizer, where other managed
            ' objects may already have been finalized, so the container is left alone. components
            ' is Nothing if nothing was ever added to it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
