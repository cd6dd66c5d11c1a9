' Copies what the user enters for the fourth value slot into either the main field (str4value) or
' the else-branch field (str4Evalue), chosen by boolElse, and animates progress text and images
' for slot 3 while a size calculation or hash is flagged. The text and process-combo handlers both
' restart TimerConditionalText, and clicking the preview box stops it. TimerProcessRunning uses
' intProcess as a frame counter shared between its two animations. It stops itself once
' boolProcess_calculateSize and boolProcess_hash are both false.
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.IO
Imports System.Security.Cryptography

Partial Public Class EditAddConditional
    Inherits System.Windows.Forms.Form

    Public Delegate Sub settextcallback(ByVal [text] As String)

    ''' <summary>
    ''' Every change to the textbox restarts TimerConditionalText and rewrites slot 4 for the
    ''' current branch, so the stored value always mirrors the latest text rather than accumulating
    ''' edits.
    ''' </summary>
    Private Sub txtcmb4Value_TextChanged(sender As Object, e As EventArgs) Handles txtcmb4Value.TextChanged
        TimerConditionalText.Start()
        ' When bool4IntReq is set, non-numeric text is kept only if it contains %RETURN% (in any
        ' case); any other non-numeric text stores 0. For example 'abc' stores 0, while
        ' '%return%+2' is kept as typed.
        If bool4IntReq = True Then
            If Not IsNumeric(txtcmb4Value.Text) Then
                If txtcmb4Value.Text.ToUpper.Contains("%RETURN%") Then
                    ' Only the exact text %RETURN%+1 (case-insensitive) raises the warning, and
                    ' the value is still stored afterwards.
                    If txtcmb4Value.Text.ToUpper = "%RETURN%+1" Then
                        MsgBox("%RETURN%+1 will cause a loop.  %RETURN% is the value of the last completed line.  The +1 will continue to loop the current line." & vbNewLine & vbNewLine & "This can cause an infinite loop on the line this statement is executed if not broken out by a condition.", MsgBoxStyle.Information, "RETURN LOOP WARNING")
                    End If
                    If boolElse = True Then
                        str4Evalue = txtcmb4Value.Text
                    Else
                        str4value = txtcmb4Value.Text
                    End If
                Else
                    ' Invalid text is replaced by 0 rather than rejected, so within this branch
                    ' the slot holds a number or a %RETURN% expression.
                    If boolElse = True Then
                        str4Evalue = 0
                    Else
                        str4value = 0
                    End If
                End If
            Else
                ' For the five DEFINE ... VARIABLE actions the typed text is appended to the
                ' stored prefix (str4Value0 or str4Evalue0) instead of replacing it. Because the
                ' prefix is re-added on each change, the result is prefix plus current text, not a
                ' growing string.
                If cmb_4.Text = "DEFINE STRING VARIABLE" Or cmb_4.Text = "DEFINE INTEGER VARIABLE" Or cmb_4.Text = "DEFINE PIXEL RANGE VARIABLE" Or cmb_4.Text = "DEFINE DECIMAL VARIABLE" Or cmb_4.Text = "DEFINE BOOLEAN VARIABLE" Then
                    If boolElse = True Then
                        str4Evalue = str4Evalue0 & txtcmb4Value.Text
                    Else
                        str4value = str4Value0 & txtcmb4Value.Text
                    End If
                Else
                    If boolElse = True Then
                        str4Evalue = txtcmb4Value.Text
                    Else
                        str4value = txtcmb4Value.Text
                    End If
                End If
            End If
        Else
            ' This applies the same prefix rule without the numeric check; the five DEFINE actions
            ' are tested in a different order but form the same set.
            If cmb_4.Text = "DEFINE STRING VARIABLE" Or cmb_4.Text = "DEFINE INTEGER VARIABLE" Or cmb_4.Text = "DEFINE DECIMAL VARIABLE" Or cmb_4.Text = "DEFINE BOOLEAN VARIABLE" Or cmb_4.Text = "DEFINE PIXEL RANGE VARIABLE" Then
                If boolElse = True Then
                    str4Evalue = str4Evalue0 & txtcmb4Value.Text
                Else
                    str4value = str4Value0 & txtcmb4Value.Text
                End If
            Else
                If boolElse = True Then
                    str4Evalue = txtcmb4Value.Text
                Else
                    str4value = txtcmb4Value.Text
                End If
            End If
        End If
    End Sub

    Private Sub rtxtConditionalText_Click(sender As Object, e As EventArgs) Handles rtxtConditionalText.Click
        TimerConditionalText.Stop()
    End Sub

    ''' <summary>
    ''' Picking a process writes its name as the slot-4 value for the current branch, overwriting
    ''' whatever the textbox stored there.
    ''' </summary>
    Private Sub cmb4_Processes_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb4_Processes.SelectedIndexChanged
        TimerConditionalText.Start()
        If boolElse = True Then
            str4Evalue = cmb4_Processes.Text
        Else
            str4value = cmb4_Processes.Text
        End If
    End Sub

    Private Sub TimerProcessRunning_Tick(sender As Object, e As EventArgs) Handles TimerProcessRunning.Tick
        ' Slot 3 is read for the active branch so that a numeric result already placed there is
        ' not overwritten by the size-progress message.
        Dim strWaitFor3 As String = ""
        If boolElse = True Then
            strWaitFor3 = str3Evalue
        Else
            strWaitFor3 = str3value
        End If
        If boolProcess_calculateSize = True Then
            ' intProcess cycles 0, 1, 2, 3 and then back to 0. The message gets one, two, three
            ' and then no trailing dots, and the collect and yin-yang images advance in step.
            If intProcess = 0 Then
                If Not IsNumeric(strWaitFor3) Then
                    If boolElse = True Then
                        str3Evalue = "Gathering directory info.  May take awhile for large root trees."
                    Else
                        str3value = "Gathering directory info.  May take awhile for large root trees."
                    End If
                End If
                pbCurrentSize.Image = My.Resources.collect0
                PBYing.Image = My.Resources.Yin_Yang_24
                intProcess += 1
            ElseIf intProcess = 1 Then
                If Not IsNumeric(strWaitFor3) Then
                    If boolElse = True Then
                        str3Evalue = "Gathering directory info.  May take awhile for large root trees.."
                    Else
                        str3value = "Gathering directory info.  May take awhile for large root trees.."
                    End If
                End If
                pbCurrentSize.Image = My.Resources.collect1
                PBYing.Image = My.Resources.Yin_Yang_241
                intProcess += 1
            ElseIf intProcess = 2 Then
                If Not IsNumeric(strWaitFor3) Then
                    If boolElse = True Then
                        str3Evalue = "Gathering directory info.  May take awhile for large root trees..."
                    Else
                        str3value = "Gathering directory info.  May take awhile for large root trees..."
                    End If
                End If
                pbCurrentSize.Image = My.Resources.collect2
                PBYing.Image = My.Resources.Yin_Yang_242
                intProcess += 1
            Else
                If Not IsNumeric(strWaitFor3) Then
                    If boolElse = True Then
                        str3Evalue = "Gathering directory info.  May take awhile for large root trees"
                    Else
                        str3value = "Gathering directory info.  May take awhile for large root trees"
                    End If
                End If
                pbCurrentSize.Image = My.Resources.Collect_24
                PBYing.Image = My.Resources.Yin_Yang_243
                intProcess = 0
            End If
        End If

        ' The hash animation has five frames, 0 to 4, with one to four dots and then none, and it
        ' writes its text even when slot 3 is numeric. If both flags are set, both blocks advance
        ' intProcess on the same tick, so frames are skipped.
        If boolProcess_hash = True Then
            If intProcess = 0 Then
                If boolElse = True Then
                    str3Evalue = "Calculating hash."
                Else
                    str3value = "Calculating hash."
                End If
                PBYing.Image = My.Resources.Yin_Yang_24
                intProcess += 1
            ElseIf intProcess = 1 Then
                If boolElse = True Then
                    str3Evalue = "Calculating hash.."
                Else
                    str3value = "Calculating hash.."
                End If
                PBYing.Image = My.Resources.Yin_Yang_241
                intProcess += 1
            ElseIf intProcess = 2 Then
                If boolElse = True Then
                    str3Evalue = "Calculating hash..."
                Else
                    str3value = "Calculating hash..."
                End If
                PBYing.Image = My.Resources.Yin_Yang_242
                intProcess += 1
            ElseIf intProcess = 3 Then
                If boolElse = True Then
                    str3Evalue = "Calculating hash...."
                Else
                    str3value = "Calculating hash...."
                End If
                PBYing.Image = My.Resources.Yin_Yang_243
                intProcess += 1
            Else
                If boolElse = True Then
                    str3Evalue = "Calculating hash"
                Else
                    str3value = "Calculating hash"
                End If
                PBYing.Image = My.Resources.Yin_Yang_24
                intProcess = 0
            End If
        End If

        ' Once neither flag is set, the timer stops itself and resets the spinner image.
        ' intProcess keeps the frame it reached, so the next run may start mid-cycle.
        If boolProcess_calculateSize = False And boolProcess_hash = False Then
            TimerProcessRunning.Stop()
            PBYing.Image = My.Resources.Yin_Yang_24
        End If
    End Sub

    ''' <summary>
    ''' The tooltip on the adapter list is hidden on click only when ToolTipPop is active.
    ''' </summary>
    Private Sub cmbNetAdapters_Click(sender As Object, e As EventArgs) Handles cmbNetAdapters.Click
        If ToolTipPop.Active Then
            ToolTipPop.Hide(cmbNetAdapters)
        End If
    End Sub
End Class
