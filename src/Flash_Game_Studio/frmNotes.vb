Imports SettingsLib

Namespace Flash_Game_Studio
''' <summary>
''' Shows one game's notes; the window's title is the game's name and " Notes".
''' </summary>
Public Class frmNotes

    ''' <summary>
    ''' What was typed becomes the game's notes, in FlashList and in its .ini. The .ini keeps one
    ''' key per line, so the lines are stored joined by tabs, which the box does not take.
    ''' </summary>
    Private Sub frmNotes_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        For Each f As Custom.Flash In FlashList
            If f.Name & " Notes" = Me.Text Then
                f.Notes = TextBox1.Text
                Settings.Initialize(fData & f.Name & "/" & f.Name & ".ini")
                Settings.Edit("Notes", String.Join(vbTab, TextBox1.Lines))
            End If
        Next
    End Sub
End Class
End Namespace
