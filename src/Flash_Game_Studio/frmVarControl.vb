' A form for reading and writing variables in the Flash movie hosted by frmGame, and for freezing
' them at a fixed value. Button1 either reads a variable straight from the movie, or sets, freezes
' or unfreezes it through a Custom.FlashVar entry. tmrFreeze then writes the stored value of every
' frozen entry in the shared VarList back into the movie on each tick. On load, lbFrozen is filled
' with the names of the entries in VarList that are already frozen.
Namespace Flash_Game_Studio
Public Class frmVarControl

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim NewVar As New Custom.FlashVar
        Dim VarExists As Boolean = False

        ' The typed name must match an entry's Name exactly; a match means set, freeze and
        ' unfreeze act on that existing entry and its Frozen state rather than on a fresh one.
        For Each Var As Custom.FlashVar In VarList
            If Var.Name = tbVariable.Text Then
                NewVar = Var
                VarExists = True
                Exit For
            End If
        Next

        If VarExists = False Then
            NewVar = New Custom.FlashVar
            NewVar.Name = tbVariable.Text
            NewVar.Value = tbNewValue.Text
        End If

        If rbGet.Checked = True Then
            Dim oldValue As String
            Try
                oldValue = frmGame.Flash.GetVariable(tbVariable.Text)
                ' An empty result is reported as "does not exist", the same as a failed call; so a
                ' real variable whose value is empty also reads as missing.
                If oldValue <> "" Then
                    lbStatus.ForeColor = Color.DarkGreen
                    lbStatus.Text = tbVariable.Text & " = " & frmGame.Flash.GetVariable(tbVariable.Text)
                Else
                    lbStatus.ForeColor = Color.Red
                    lbStatus.Text = tbVariable.Text & " does not exist."
                End If
            Catch ex As Exception
                lbStatus.ForeColor = Color.Red
                lbStatus.Text = tbVariable.Text & " does not exist."
            End Try
        End If

        If rbSet.Checked = True Then
            Select Case cbFreeze.Checked
                Case True
                    ' If the name is already in the frozen list, the click returns without
                    ' changing the status label.
                    If lbFrozen.Items.Contains(tbVariable.Text) = True Then
                        Exit Sub
                    Else
                        ' Only the exact, case-sensitive text "True" or "False" becomes 1 or 0;
                        ' "true" is passed through as text.
                        If tbNewValue.Text = "True" Then
                            NewVar.FreezeValue(1)
                        ElseIf tbNewValue.Text = "False" Then
                            NewVar.FreezeValue(0)
                        Else
                            NewVar.FreezeValue(tbNewValue.Text)
                        End If
                        lbStatus.ForeColor = Color.DarkGreen
                        lbStatus.Text = NewVar.Name & " is being frozen to " & NewVar.Value
                    End If
                Case False
                    ' With freeze unchecked, clicking on an already frozen entry only unfreezes
                    ' it, and the typed value is not applied on that click.
                    If NewVar.Frozen = True Then
                        NewVar.Unfreeze(NewVar.Name)
                        lbStatus.ForeColor = Color.DarkGreen
                        lbStatus.Text = NewVar.Name & " has been unfrozen."
                    Else
                        If tbNewValue.Text = "True" Then
                            NewVar.SetValue(1)
                        ElseIf tbNewValue.Text = "False" Then
                            NewVar.SetValue(0)
                        Else
                            NewVar.SetValue(tbNewValue.Text)
                        End If
                        lbStatus.ForeColor = Color.DarkGreen
                        lbStatus.Text = NewVar.Name & " has been set to " & NewVar.Value
                    End If
            End Select
        End If

    End Sub

    Private Sub tmrFreeze_Tick(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) Handles tmrFreeze.Tick

        If VarList.Count = 0 Then
            Exit Sub
        End If

        ' Each tick overwrites whatever the game has done to a frozen variable with its stored
        ' Value, so the variable stays pinned until it is unfrozen.
        For Each var As Custom.FlashVar In VarList
            If var.Frozen = True Then
                frmGame.Flash.SetVariable(var.Name, var.Value)
            End If
        Next

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub rbSet_CheckedChanged(ByVal sender As System.Object, _
                                     ByVal e As System.EventArgs) Handles rbSet.CheckedChanged
        ' The GroupBox3 controls can only be used while set mode is chosen.
        If rbSet.Checked = True Then
            GroupBox3.Enabled = True
        Else
            GroupBox3.Enabled = False
        End If
    End Sub

    Private Sub lbFrozen_SelectedIndexChanged(ByVal sender As System.Object, _
                                              ByVal e As System.EventArgs) Handles lbFrozen.SelectedIndexChanged
        ' Picking a frozen name copies it into the variable box, so the next click acts on that
        ' entry.
        tbVariable.Text = lbFrozen.SelectedItem
    End Sub

    Private Sub frmVarControl_Load(ByVal sender As Object, _
                                  ByVal e As System.EventArgs) Handles MyBase.Load

        For Each var As Custom.FlashVar In VarList
            If var.Frozen = True Then
                lbFrozen.Items.Add(var.Name)
            End If
        Next

    End Sub
End Class
End Namespace
