Imports System.IO

Public Class PlaySystemSound
    ''' <summary>
    ''' Empty means nothing is picked yet, and the Add image blocks adding. It holds the combo item
    ''' text for a built-in sound, or the full file path for a custom one.
    ''' </summary>
    Dim strSoundSelected As String = "" ' Which sound these?
    ''' <summary>
    ''' Starts with a built-in sound so the player always has something loaded before the user picks
    ''' one.
    ''' </summary>
    Dim WAVAction As New Media.SoundPlayer(My.Resources.success_high)
    Dim intSound As Integer = 0 ' counter for animation
    ''' <summary>
    ''' Starts True to match RadSync, which is checked by default.
    ''' </summary>
    Dim boolSync As Boolean = True

    ' On closing, remove this window from top most
    ' Also stop a WAV file from playing
    Private Sub PlaySystemSound_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim lngReturnValue As Long
        lngReturnValue = SetTopMostWindow(Me.Handle, False)
        ' Stops any sound still playing so it does not continue after the dialog closes.
        WAVAction.Stop()
    End Sub
    ' On load, stop this window from top most
    ' Set the icon on the window on load
    Private Sub PlaySystemSound_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim lngReturnValue As Long
        lngReturnValue = SetTopMostWindow(Me.Handle, True)
        Me.Icon = ConvertBitmapToIcon(My.Resources.Speaker_48)
    End Sub
    ' Based on the selected from the combo box action, play that sound
    Private Sub cmbSuccess_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbSuccess.SelectionChangeCommitted
        lblPlaybackCustom.Visible = False
        If cmbSuccess.SelectedItem.ToString = "Success high" Then
            WAVAction = New Media.SoundPlayer(My.Resources.success_high)
            strSoundSelected = cmbSuccess.SelectedItem.ToString
            picSuccess.Focus()
        ElseIf cmbSuccess.SelectedItem.ToString = "Success low" Then
            WAVAction = New Media.SoundPlayer(My.Resources.success_low)
            strSoundSelected = cmbSuccess.SelectedItem.ToString
            picSuccess.Focus()
        ElseIf cmbSuccess.SelectedItem.ToString = "Beep" Then
            ' Beep and Question keep the current player, because the click handler plays them as
            ' system sounds.
            strSoundSelected = cmbSuccess.SelectedItem.ToString
            picSuccess.Focus()
        ElseIf cmbSuccess.SelectedItem.ToString = "Question" Then
            strSoundSelected = cmbSuccess.SelectedItem.ToString
            picSuccess.Focus()
          ElseIf cmbSuccess.SelectedItem.ToString = "Fail high" Then
            WAVAction = New Media.SoundPlayer(My.Resources.fail_high)
            strSoundSelected = cmbSuccess.SelectedItem.ToString
            picSuccess.Select()
        ElseIf cmbSuccess.SelectedItem.ToString = "Fail low" Then
            WAVAction = New Media.SoundPlayer(My.Resources.fail_low)
            strSoundSelected = cmbSuccess.SelectedItem.ToString
            picSuccess.Select()
        ElseIf cmbSuccess.SelectedItem.ToString = "Error high" Then
            strSoundSelected = cmbSuccess.SelectedItem.ToString
            WAVAction = New Media.SoundPlayer(My.Resources.error_high)
            picSuccess.Select()
        ElseIf cmbSuccess.SelectedItem.ToString = "Error low" Then
            strSoundSelected = cmbSuccess.SelectedItem.ToString
            WAVAction = New Media.SoundPlayer(My.Resources.error_low)
            picSuccess.Select()
        ElseIf cmbSuccess.SelectedItem.ToString = "Custom..." Then

            ' Open a custom sound from the user
            If OpenFileDialogSounds.ShowDialog() = DialogResult.OK Then
                Dim tmpOfdPath As String = OpenFileDialogSounds.FileName
                Dim tmpOfdName As String = OpenFileDialogSounds.SafeFileName
                Dim FileExtension As String = System.IO.Path.GetExtension(tmpOfdPath)
                ' Ensure the extension is a .wav file
                If FileExtension.ToLower = ".wav" Then
                    WAVAction.SoundLocation = tmpOfdPath ' Set the sound playlocation
                    lblPlaybackCustom.Visible = True
                    ' Display acrross the bottom what the sound file name is 
                    ' Provide ellipse if sound file name is long
                    If tmpOfdPath.Length > 35 Then
                        lblPlaybackCustom.Text = tmpOfdName
                    Else
                        lblPlaybackCustom.Text = tmpOfdPath
                    End If
                    ' Stores the full path, not the shown name, so the macro step can still find
                    ' the file.
                    strSoundSelected = tmpOfdPath  ' store the path to the sound file
                    picSuccess.Focus()
                Else
                    MsgBox("Your selected sound value is not a .wav.  Only .wav is supported.", MsgBoxStyle.Information, "Sound Value - Must be wav")
                End If
            End If
        End If
    End Sub
    ' Change the image to the hover of the add (check mark) - if there is a selected sound
    ' Change the image to missing a sound selected to add - if a sound is NOT selected
    Private Sub PBAdd_MouseEnter(sender As Object, e As EventArgs) Handles PBAdd.MouseEnter
        If strSoundSelected = "" Then
            PBAdd.Image = My.Resources.submit_fail
        Else
            PBAdd.Image = My.Resources.submit_ok
        End If
    End Sub
    ' Change the image to the check mark - if there is a selected system
    ' Change to the X - If no soudn in selected
    Private Sub PBAdd_MouseLeave(sender As Object, e As EventArgs) Handles PBAdd.MouseLeave
        If strSoundSelected = "" Then
            PBAdd.Image = My.Resources.submit_fail
        Else
            PBAdd.Image = My.Resources.submit_check
        End If
    End Sub
    ' Change to the image of the sound file playing on the hover of the play sound image
    Private Sub picSuccess_MouseEnter(sender As Object, e As EventArgs) Handles picSuccess.MouseEnter
        TimerSound.Start()
    End Sub
    ' Stop and reset the PLAY image for the sound file
    Private Sub picSuccess_MouseLeave(sender As Object, e As EventArgs) Handles picSuccess.MouseLeave
        TimerSound.Stop()
        picSuccess.Image = My.Resources.audiowav
    End Sub
    ' Add the action for the play system sound based on the sounds
    Private Sub PBAdd_Click(sender As Object, e As EventArgs) Handles PBAdd.Click
        ' If no sound is selected, alert the user of no sound to add - then refocus on the combo box
        If strSoundSelected = "" Then
            MsgBox("There is no sound selected so it can not be added.", MsgBoxStyle.Information, "Can not add the system sound action")
            cmbSuccess.Select()
        Else
            ' Set the global variable that contains the play user sound
            ' This is added to the play sound value in EditAddConditional.vb
            If boolSync Then
                ' The stored value is the sound name or the full file path followed by the mode
                ' suffix, e.g. "Fail low::ASYNC" or "C:\Sounds\x.wav::SYNC".
                strPlaySystemSound = strSoundSelected & "::SYNC"
            Else
                strPlaySystemSound = strSoundSelected & "::ASYNC"
            End If

            ' Writes straight into the edit form's value box, and then closes this dialog.
            EditAddConditional.txtcmb4Value.Text = strPlaySystemSound
            Me.Close()
        End If
    End Sub
    ' Play back the selected sound file when click on the picture
    Private Sub picSuccess_Click(sender As Object, e As EventArgs) Handles picSuccess.Click
        Try
            TimerSound.Enabled = True  ' Start the animation
            TimerSound.Start()
            ' Play beep or the default windows question.wav file
            If strSoundSelected.ToUpper = "BEEP" Then
                System.Media.SystemSounds.Beep.Play()
            ElseIf strSoundSelected.ToUpper = "QUESTION" Then
                System.Media.SystemSounds.Question.Play()
            Else  ' Play the WAV file
                ' The preview always uses Play, whatever the sync choice; a missing or invalid WAV
                ' file raises an error here, which is shown in a message box.
                WAVAction.Play()
            End If
            TimerSound.Stop() ' End the animation
            TimerSound.Enabled = False
            picSuccess.Image = My.Resources.audiowav
        Catch ex As Exception
            MsgBox("An error occured trying to playback the sound." & vbNewLine & "Here is the error:" & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "After Playback - Sound")
        End Try
    End Sub
    ' Set sync / async sound play
    Private Sub RadAsync_Click(sender As Object, e As EventArgs) Handles RadAsync.Click
        boolSync = False
        PBSync.Image = My.Resources.onetomany
    End Sub

    Private Sub RadSync_Click(sender As Object, e As EventArgs) Handles RadSync.Click
        boolSync = True
        PBSync.Image = My.Resources.onetoone
    End Sub
    ' Play a ducking play icon to represent active playing
    Private Sub TimerSound_Tick(sender As Object, e As EventArgs) Handles TimerSound.Tick
        intSound += 1

        Select Case intSound
            Case 1
                picSuccess.Image = My.Resources.audiowav
            Case 2
                picSuccess.Image = My.Resources.audiowav2
            Case 3
                picSuccess.Image = My.Resources.audiowav3
            Case 4
                picSuccess.Image = My.Resources.audiowav4
            Case 5
                picSuccess.Image = My.Resources.audiowav5
            Case 6
                picSuccess.Image = My.Resources.audiowav6
            Case 7
                picSuccess.Image = My.Resources.audiowav7
                ' Resetting on the last frame makes the next tick show frame 1 again, so the
                ' animation loops.
                intSound = 0
        End Select

        ' Tick itself never gets past 7, so this only catches a counter that was left out of
        ' range.
        If intSound > 7 Then
            intSound = 0
            picSuccess.Image = My.Resources.audiowav
        End If
    End Sub


End Class
