''' <summary>
''' Asks two yes/no questions in turn on one form, swapping its labels and button captions after the
''' first answer. intProgress tracks the stage: the first click records boolMany, and the second
''' records boolAuto and writes both to strConditionalDialogResult as text. FormClosing refuses to
''' close until the second answer sets boolComplete, so the caption close button cannot skip either
''' question.
''' </summary>
Public Class DialogYesNo
    Dim intProgress As Integer = 0
    Dim boolMany As Boolean
    Dim boolAuto As Boolean
    Dim boolComplete As Boolean
    Dim strText2 As String
    Dim strText3 As String
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Stage 0 is the first answer; either button runs the same swap to the second question.
        If intProgress = 0 Then
            boolMany = True
            intProgress = 1
            lblText.Text = strText2
            lblQuestion.Text = strText3
            OK_Button.Text = "YES"
            Cancel_Button.Text = "NO"
            boolComplete = False
        ElseIf intProgress = 1 Then
            boolAuto = True

            boolComplete = True
            ' Booleans concatenate as True or False, so YES then NO gives "True,False".
            strConditionalDialogResult = boolMany & "," & boolAuto
            Me.Close()
            Me.Dispose()
        End If

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        If intProgress = 0 Then
            boolMany = False
            intProgress = 1
            lblText.Text = strText2
            lblQuestion.Text = strText3
            OK_Button.Text = "YES"
            Cancel_Button.Text = "NO"
            boolComplete = False
        ElseIf intProgress = 1 Then
            boolComplete = True

            boolAuto = False
            strConditionalDialogResult = boolMany & "," & boolAuto
            Me.Close()
            Me.Dispose()
        End If

    End Sub

    Private Sub DialogYesNo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        intProgress = 0
        strText2 = "Input From File " & vbCrLf & vbCrLf & " - This file can be monitored for changes and automatically assigned to variables into MMM. "
        strText3 = "Monitor this file for changes?"
    End Sub

    Private Sub DialogYesNo_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If boolComplete = False Then
            ' Cancelling keeps the form open until both questions are answered.
            e.Cancel = True
        Else
            boolComplete = False
        End If
    End Sub
End Class
