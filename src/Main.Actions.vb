Imports Microsoft.VisualBasic.FileIO
Imports System.IO
Imports System.Threading

Partial Public Class Main
    Inherits Form

    ''' <summary>
    ''' Runs one macro action named by strAction with its argument strValue. Both are passed through
    ''' Condition_ConvertVariables first, and then the upper-cased action picks a branch. The Sub
    ''' returns nothing. Failures are reported by setting strErrorBack and boolRunErrors. Effects on
    ''' the running macro go through shared flags such as boolStop, boolExit, boolGotoEntry with
    ''' intGoto or strGoto, boolConditionalLoadMacro and boolConditionalAddMacro. Branches that end
    ''' with Exit Sub skip the UDP cleanup at the bottom. Every other branch reaches it, including
    ''' those whose exceptions the outer Try catches.
    ''' </summary>
    Private Sub Condition_ACTION_Run(ByVal strAction As String, Optional strValue As String = "", Optional boolFromAnotherAction As Boolean = False)
        '[PURPOSE]: Run the action

        If Module1.boolConditionTrue = False And boolFromAnotherAction = False Then
            ' The action only runs when the last condition left boolConditionTrue set, unless the
            ' caller passes boolFromAnotherAction to bypass that gate. Nothing is logged or
            ' flagged when the gate is closed.
            Exit Sub
        End If

        'exit if stop is initialized.
        If boolStop = True Then
            ' Once boolStop is set, whether by a STOP, EXIT or LOAD MACRO action below or by
            ' anything else, every later action returns here before any variable conversion or
            ' side effect.
            Exit Sub
        End If

        'run condition code
        strAction = Condition_ConvertVariables(strAction, "") 'run convert variables

        ' The value is converted after the action and receives the already converted action name
        ' as its second argument, so these two calls must stay in this order.
        strValue = Condition_ConvertVariables(strValue, strAction) 'run convert variables

        ' With boolDebugActionOFF set, only DEBUG actions run. Every other action returns silently
        ' after its variables were converted.
        If boolDebugActionOFF = True Then
            If strAction.ToUpper <> "DEBUG" Then Exit Sub
        End If

        ' Any exception thrown inside a branch, including the deliberate Throw statements below,
        ' lands in the Catch at the end. That Catch overwrites strErrorBack with an execution
        ' error text carrying the exception message and sets boolRunErrors.
        Try
            ' Case labels are compared against the upper-cased action, so macro text such as 'wait
            ' seconds' still matches. The shorthand prefixes in Case Else are tested on strAction
            ' itself and so stay case sensitive.
            Select Case strAction.ToUpper

                ' DO, RUN and NEXT do no work in this method. Returning here also skips the UDP
                ' cleanup at the end.
                Case "DO" 'return so the program advances to the next line.
                    Exit Sub

                Case "RUN" 'return so the program advances to the next line.
                    Exit Sub

                Case "NEXT" 'return so the program advances to the next line.
                    Exit Sub

                Case "NEXT FOR"
                    ' The loop bookkeeping for NEXT FOR is done by Condition_FOR_Next; this branch
                    ' only dispatches to it.
                    Condition_FOR_Next()

                Case "EXIT FOR"
                    EventArrayAdd("42|evt|Macro action - Running ACTION: " & strAction & " - Breaking FOR iteration|evt|2", "macro")
                    ' Breaking out works on the loop entry at intForReturnInc. Its end marker is
                    ' set to the text True, and its counter intFL_I is jumped to its limit
                    ' intFL_Y, so the loop reads as complete the next time it is checked.
                    strArrayEnd(intForReturnInc) = "True"
                    intFL_I(intForReturnInc) = intFL_Y(intForReturnInc)

                Case "THEN"
                    'clear the array
                    ifBlocks(intIfThen_Count) = False
                    ' THEN closes the current IF block. The ifBlocks slot at intIfThen_Count is
                    ' cleared and both the in-block and skip flags are reset, so the lines that
                    ' follow are no longer held back by that block.
                    boolIfThen = False
                    boolIfThen_Skip = False

                Case "CONTINUE"
                    EventArrayAdd("42|evt|Macro action - Running ACTION: " & strAction & "|evt|2", "macro")
                    ' CONTINUE only writes its log entry; returning also skips the UDP cleanup.
                    Exit Sub 'used for continue macro

                Case "STOP"
                    EventArrayAdd("42|evt|Macro action - Running ACTION: " & strAction & "|evt|2", "macro")
                    ' STOP does not return early, so the UDP cleanup below still runs. The
                    ' boolStop check at the top then blocks every later action.
                    boolStop = True

                Case "PAUSE"
                    EventArrayAdd("42|evt|Macro action - Running ACTION: " & strAction & " - Pause=" & boolPause & "|evt|2", "macro")
                    ' PAUSE toggles. The current boolPause picks which block runs:
                    ' Press_PBPause(0) is called, the flag is flipped and a 200 ms sleep follows.
                    ' The Exit Sub in each block matters, because the first block leaves boolPause
                    ' False and the second block would otherwise toggle it straight back.
                    If boolPause = True Then
                        Press_PBPause(0)
                        boolPause = False
                        Thread.Sleep(200)
                        Exit Sub
                    End If
                    If boolPause = False Then
                        Press_PBPause(0)
                        boolPause = True
                        Thread.Sleep(200)
                        Exit Sub
                    End If

                Case "SEND EMAIL"

                    EventArrayAdd("42|evt|Macro action - Running ACTION: " & strAction & "|evt|2", "macro")

                    ' SEND EMAIL takes three forms. A value starting SETUP:: configures the mail
                    ' server, and a value starting SEND:: sends from inline text. Any other value
                    ' that names an existing file is also handed to Condition_Run_Email. Both
                    ' prefixes are matched case-insensitively.
                    If strValue.ToUpper.StartsWith("SETUP::") Then

                        If Condition_Run_Email_Setup(strValue) = True Then
                            ' boolServerSetup records whether the last setup succeeded. A failed
                            ' setup only clears it; this branch sets no error flag for it.
                            boolServerSetup = True
                            EventArrayAdd("42|evt|SETUP EMAIL - Email setup successfully|evt|2", "macro")
                        Else
                            boolServerSetup = False
                        End If

                    ElseIf strValue.ToUpper.StartsWith("SEND::") Then

                        ' A send that returns False adds no log entry and sets no error flag in
                        ' this method.
                        If Condition_Run_Email(strValue) = True Then
                            EventArrayAdd("42|evt|SEND EMAIL - Email send successfully|evt|2", "macro")
                        End If

                    ElseIf My.Computer.FileSystem.FileExists(strValue) = True Then

                        If Condition_Run_Email(strValue) = True Then
                            EventArrayAdd("42|evt|SEND EMAIL - Email send successfully|evt|2", "macro")
                        End If

                    Else
                        ' A value that has neither prefix and is not an existing file is a format
                        ' error. This Exit Sub also skips the UDP cleanup.
                        strErrorBack = " - FAILED: Command format is incorrect"
                        boolRunErrors = True
                        Exit Sub
                    End If

                Case "OCR"
                    'the free version is limited.
                    If boolIsFreeVersion = True Then
                        ' In the free edition OCR runs are capped. Once ocrRunCount exceeds
                        ' VK_CAPITAL, the action fails with an error before Condition_Run_OCR is
                        ' called.
                        If ocrRunCount > VK_CAPITAL Then
                            strErrorBack = " - Exceeded maximum macro OCR runs for free version.  Go pro for unlimited OCR."
                            boolRunErrors = True
                            Exit Sub
                        End If
                    End If

                    EventArrayAdd("42|evt|Macro action - Running ACTION: " & strAction & "|evt|2", "macro")

                    If Condition_Run_OCR(strValue, False, "", "") Then
                        ' Only OCR runs that return True are counted, so failed attempts do not
                        ' use up the free edition's allowance.
                        ocrRunCount += 1
                    End If

                Case "KEYPRESS"
                    EventArrayAdd("42|evt|Macro action - Running ACTION: " & strAction & "|evt|2", "macro")
                    ' KEYPRESS accepts keys::duration. The text after the first :: becomes the
                    ' duration, while the full value, still holding its ::duration part, goes in
                    ' as the first argument. For 'abc::500' the call is
                    ' Condition_Run_Keypress('abc::500', '500').
                    Dim strSplit As String() = Split(strValue, "::")
                    Dim strDuration As String = ""
                    If strSplit.Count > 1 Then strDuration = strSplit(1)
                    Condition_Run_Keypress(strValue, strDuration)

                Case "KEYPRESS FROM FILE"
                    EventArrayAdd("42|evt|Macro action - Running ACTION: " & strAction & "|evt|2", "macro")
                    ' The literal FILE in the first argument selects file input in
                    ' Condition_Run_Keypress, and the path travels in the second argument.
                    Condition_Run_Keypress("FILE", strValue)

                Case "PLAY SYSTEM SOUND"
                    EventArrayAdd("42|evt|Macro action - Running ACTION: " & strAction & " - " & strValue & "|evt|2", "macro")
                    ' The value is NAME, NAME::SYNC or NAME::ASYNC. boolSync starts True, so a
                    ' missing mode plays synchronously, and an unrecognised mode only logs a
                    ' warning and keeps sync. Segments past the second are ignored.
                    Dim strSplit As String() = Split(strValue, "::")
                    Dim strResource As String
                    Dim boolSync As Boolean = True

                    If strSplit.Count = 1 Then
                        strResource = strValue
                    Else
                        strResource = strSplit(0)
                        If strSplit(1).ToUpper = "SYNC" Then
                            boolSync = True
                        ElseIf strSplit(1).ToUpper = "ASYNC" Then
                            boolSync = False
                        Else
                            EventArrayAdd("2|evt|Macro Action - Play System Sound (" & strSplit(1) & ") not identified.  Defaulting to SYNC mode|evt|2", "warning")
                        End If
                    End If

                    Try
                        ' BEEP and QUESTION play through SystemSounds and ignore the sync mode.
                        ' The six named embedded resources honour it. Any other text is treated as
                        ' a wave file path for My.Computer.Audio.Play.
                        Select Case strResource.ToUpper
                            Case "BEEP"
                                System.Media.SystemSounds.Beep.Play()
                            Case "QUESTION"
                                System.Media.SystemSounds.Question.Play()
                            Case "SUCCESS HIGH"
                                If boolSync = True Then
                                    ' WaitToComplete blocks this thread until the sound ends.
                                    ' Background returns at once, so the macro goes on during
                                    ' playback.
                                    My.Computer.Audio.Play(My.Resources.success_high, AudioPlayMode.WaitToComplete)
                                Else
                                    My.Computer.Audio.Play(My.Resources.success_high, AudioPlayMode.Background)
                                End If
                            Case "SUCCESS LOW"
                                'success_low
                                If boolSync = True Then
                                    My.Computer.Audio.Play(My.Resources.success_low, AudioPlayMode.WaitToComplete)
                                Else
                                    My.Computer.Audio.Play(My.Resources.success_low, AudioPlayMode.Background)
                                End If
                            Case "FAIL HIGH"
                                'fail_high
                                If boolSync = True Then
                                    My.Computer.Audio.Play(My.Resources.fail_high, AudioPlayMode.WaitToComplete)
                                Else
                                    My.Computer.Audio.Play(My.Resources.fail_high, AudioPlayMode.Background)
                                End If
                            Case "FAIL LOW"
                                'fail_low
                                If boolSync = True Then
                                    My.Computer.Audio.Play(My.Resources.fail_low, AudioPlayMode.WaitToComplete)
                                Else
                                    My.Computer.Audio.Play(My.Resources.fail_low, AudioPlayMode.Background)
                                End If
                            Case "ERROR HIGH"
                                'error_high
                                If boolSync = True Then
                                    My.Computer.Audio.Play(My.Resources.error_high, AudioPlayMode.WaitToComplete)
                                Else
                                    My.Computer.Audio.Play(My.Resources.error_high, AudioPlayMode.Background)
                                End If
                            Case "ERROR LOW"
                                'error_low
                                If boolSync = True Then
                                    My.Computer.Audio.Play(My.Resources.error_low, AudioPlayMode.WaitToComplete)
                                Else
                                    My.Computer.Audio.Play(My.Resources.error_low, AudioPlayMode.Background)
                                End If
                            Case Else
                                If boolSync = True Then
                                    ' An unknown name falls through to here as a file path. A
                                    ' missing or unplayable file raises an exception that is
                                    ' caught just below.
                                    My.Computer.Audio.Play(strResource, AudioPlayMode.WaitToComplete)
                                Else
                                    My.Computer.Audio.Play(strResource, AudioPlayMode.Background)
                                End If

                        End Select
                    Catch ex As Exception
                        ' Playback errors are caught locally, so strErrorBack names the resource
                        ' and the library message instead of the generic execution error.
                        strErrorBack = " - Failed to play '" & strResource & "' with this error: " & ex.Message
                        boolRunErrors = True
                    End Try

                Case "SET TITLE"
                    EventArrayAdd("42|evt|Macro action - Running ACTION: " & strAction & " - " & strValue & "|evt|2", "macro")
                    ' The test guards against a Nothing value; the converted text is otherwise
                    ' passed unchanged to SetText_metext, the same helper CLEAR uses to reset the
                    ' title.
                    If IsNothing(strValue) = False Then
                        SetText_metext(strValue)
                    End If

                Case "CLEAR"
                    EventArrayAdd("42|evt|Macro action - Running ACTION: " & strAction & " - Clearing macro list|evt|2", "macro")
                    ' CLEAR sets boollstClickPassClear before calling lstClick_Left_passinfo, so
                    ' the flag is already in place when that helper runs. The progress value, its
                    ' visibility and the percentage label are then reset with 0 and an empty
                    ' string.
                    boollstClickPassClear = True
                    lstClick_Left_passinfo(0)
                    PBStatusClicks_passinfo_value(0)
                    PBStatusClicks_passinfo_visible(0)
                    SetText_lblPerc("")
                    ' The title goes back to the edition's default text, chosen by
                    ' boolIsFreeVersion.
                    If boolIsFreeVersion = True Then
                        SetText_metext("Mini Mouse Macro")
                    Else
                        SetText_metext("Mini Mouse Macro Pro")
                    End If
                    ' The list no longer matches what was saved, so boolMacroSaved is cleared.
                    boolMacroSaved = False

                Case "EXIT"
                    EventArrayAdd("42|evt|Macro action - Running ACTION: " & strAction & "|evt|2", "macro")
                    ' EXIT sets both boolStop and boolExit and returns at once, skipping the UDP
                    ' cleanup.
                    boolStop = True
                    boolExit = True
                    Exit Sub

                Case "RESTART COMPUTER"
                    EventArrayAdd("42|evt|Macro action - Running ACTION: " & strAction & " - shutdown -r -t 00 |evt|2", "macro")
                    ' shutdown is started with a zero timeout (-t 00), so the restart begins
                    ' immediately. Process.Start returns as soon as the command is launched, and
                    ' this branch does not wait for it.
                    Process.Start("shutdown", "-r -t 00")

                Case "LOG OFF COMPUTER"
                    EventArrayAdd("42|evt|Macro action - Running ACTION: " & strAction & " - shutdown -l -t 00 |evt|2", "macro")
                    ' The -l switch logs off the current user, again with no delay.
                    Process.Start("shutdown", "-l -t 00")

                Case "SHUTDOWN COMPUTER"
                    EventArrayAdd("42|evt|Macro action - Running ACTION: " & strAction & " - shutdown -s -t 00 |evt|2", "macro")
                    ' The -s switch powers the machine off with no delay.
                    Process.Start("shutdown", "-s -t 00")

                Case "SELECT WINDOW BY NAME"
                    Try
                        ' AppActivate finds the window by its title text. A failure is only a
                        ' warning and does not set boolRunErrors, so the macro carries on.
                        AppActivate(strValue)
                    Catch ex As Exception
                        EventArrayAdd("2|evt|Macro Action - Select Window By Name FAILED (" & strValue & ") - Window could not be found|evt|2", "warning")
                    End Try

                Case "SELECT WINDOW BY PROCESS ID"
                    ' The value is converted to Integer implicitly. A non-numeric value throws
                    ' here, before any log entry, and the outer Catch reports it.
                    Dim intPID As Integer = strValue
                    EventArrayAdd("42|evt|Macro action - Running ACTION: " & strAction & "|evt|2", "macro")
                    EventArrayAdd("43|evt|Macro action - Window Process ID (" & intPID & ")|evt|2", "macro")
                    Try
                        ' A process id that cannot be activated is likewise only a warning.
                        AppActivate(intPID)
                    Catch ex As Exception
                        EventArrayAdd("2|evt|Macro Action - Select Window By Process ID FAILED (" & strValue & ") - Process could not be found|evt|2", "warning")
                    End Try

                Case "GOTO MACRO LINE"
                    EventArrayAdd("42|evt|Macro action - Running ACTION: " & strAction & " - Macro line(" & strValue & ")|evt|2", "macro")
                    'set the boolgoto to true, so the Main_Process knows where to go.
                    If boolRunErrors = True Then
                        Exit Sub
                    End If

                    ' Two numberings are in play. intCurrentLineValue and the logged GOTO line are
                    ' 1-based, while intGoto holds a 0-based index, which is why every log entry
                    ' prints intGoto + 1.
                    If IsNumeric(strValue) = False Then
                        strGoto = ""
                        If strValue.ToUpper = "UP" Then
                            intGoto = intCurrentLineValue - 2
                            EventArrayAdd("43|evt|Macro condition: UP from line: " & intCurrentLineValue & " = GOTO MACRO LINE " & intGoto + 1 & "|evt|2", "macro")
                        ElseIf strValue.ToUpper.StartsWith("UP ") Then
                            Dim strLineNumber As String
                            Dim strSplit As String() = Split(strValue, " ")
                            ' UP n needs exactly one space. Text that splits into anything other
                            ' than two words falls back to plain UP.
                            If strSplit.Count = 2 Then
                                If IsNumeric(strSplit(1)) = True Then
                                    intGoto = intCurrentLineValue - (CDbl(strSplit(1)) + 1)
                                    EventArrayAdd("43|evt|Macro condition: UP " & strSplit(1) & " from line: " & intCurrentLineValue & " = GOTO MACRO LINE " & intGoto + 1 & "|evt|2", "macro")
                                Else
                                    ' A non-numeric count is resolved as a variable. If the result
                                    ' is still not numeric, it becomes a named target in strGoto
                                    ' instead of an offset.
                                    strLineNumber = Condition_ConvertVariables(strSplit(1), "")

                                    If IsNumeric(strLineNumber) = True Then
                                        intGoto = intCurrentLineValue - (CDbl(strLineNumber) + 1)
                                        EventArrayAdd("43|evt|Macro condition: UP " & strSplit(1) & " from line: " & intCurrentLineValue & " = GOTO MACRO LINE " & intGoto + 1 & "|evt|2", "macro")
                                    Else
                                        ' strGoto carries a named target in upper case. The
                                        ' numeric forms leave it empty, so their intGoto index
                                        ' applies.
                                        strGoto = strLineNumber.ToUpper
                                    End If
                                End If
                            Else
                                intGoto = intCurrentLineValue - 2
                            End If
                        ElseIf strValue.ToUpper = "DOWN" Then
                            intGoto = intCurrentLineValue
                            EventArrayAdd("43|evt|Macro condition: DOWN from line: " & intCurrentLineValue & " = GOTO MACRO LINE " & intGoto + 1 & "|evt|2", "macro")
                        ElseIf strValue.ToUpper.StartsWith("DOWN ") Then
                            Dim strLineNumber As String
                            Dim strSplit As String() = Split(strValue, " ")
                            If strSplit.Count = 2 Then
                                If IsNumeric(strSplit(1)) = True Then
                                    intGoto = intCurrentLineValue + (CInt(strSplit(1)) - 1)
                                    EventArrayAdd("43|evt|Macro condition: DOWN " & strSplit(1) & " from line: " & intCurrentLineValue & " = GOTO MACRO LINE " & intGoto + 1 & "|evt|2", "macro")
                                Else
                                    strLineNumber = Condition_ConvertVariables(strSplit(1), "")

                                    If IsNumeric(strLineNumber) = True Then
                                        intGoto = intCurrentLineValue + (CInt(strLineNumber) - 1)
                                        EventArrayAdd("43|evt|Macro condition: DOWN " & strSplit(1) & " from line: " & intCurrentLineValue & " = GOTO MACRO LINE " & intGoto + 1 & "|evt|2", "macro")
                                    Else
                                        strGoto = strLineNumber.ToUpper
                                    End If
                                End If
                            Else
                                ' More than one word after DOWN falls back to a single step down.
                                intGoto = intCurrentLineValue
                                EventArrayAdd("43|evt|Macro condition: DOWN from line: " & intCurrentLineValue & " = GOTO MACRO LINE " & intGoto + 1 & "|evt|2", "macro")
                            End If
                        Else
                            ' Any other text is taken as a named target and stored upper-cased.
                            strGoto = strValue.ToUpper
                        End If

                        ' boolGotoEntry is raised for every non-numeric form, including the
                        ' named-target ones.
                        boolGotoEntry = True
                    Else
                        strGoto = ""
                        boolGotoEntry = True
                        ' A plain number is a 1-based line. '5' gives intGoto 4, and '0' or a
                        ' negative number is clamped to the first line.
                        intGoto = CDbl(strValue) - 1
                        If intGoto < 0 Then intGoto = 0
                    End If

                Case "LOAD MACRO"
                    EventArrayAdd("42|evt|Macro action - Running ACTION: " & strAction & " - Loading Macro(" & strValue & ") |evt|2", "macro")
                    If My.Computer.FileSystem.FileExists(strValue) Then

                        ' The path travels in strPassValue, and boolConditionalLoadMacro marks the
                        ' pending load.
                        strPassValue = strValue
                        boolConditionalLoadMacro = True
                        boolStop = True 'stop the current macro because the conditions need to be shifted and the loaded conditions need to be set as the current array
                        Exit Sub
                    Else
                        ' A missing file is only a warning. boolRunErrors stays clear and the
                        ' current macro carries on.
                        EventArrayAdd("2|evt|Macro action - Load Macro FAILED (" & strValue & ") - File not found|evt|2", "warning")
                    End If

                Case "LOAD MACRO FROM URL"
                    ' Not ... = False is simply a True test of UpdateCheck. UpdateCheck has to
                    ' report the URL reachable before the load is handed over.
                    If Not UpdateCheck(strValue) = False Then
                        strPassValue = strValue
                        boolConditionalLoadMacro = True
                        boolStop = True 'stop the current macro because the conditions need to be shifted and the loaded conditions need to be set as the current array
                        Exit Sub
                    Else
                        EventArrayAdd("2|evt|Macro action - Load Macro FAILED (" & strValue & ") - Url not found or not reachable|evt|2", "warning")
                        ' Unlike LOAD MACRO from a file, an unreachable URL counts as a run error.
                        strErrorBack = " - Load Macro: URL not found or not reachable (" & strValue & ")"
                        boolRunErrors = True
                    End If

                Case "ADD MACRO FROM URL"
                    If Not UpdateCheck(strValue) = False Then
                        ' The text that NextUpdateInfo returns for the URL is passed in
                        ' strPassValue. The rows are added through lstClick_Left_passinfo with
                        ' boollstClickPassAddRows set, and a jump to intReturn is queued.
                        strPassValue = NextUpdateInfo(strValue) 'reads and retrieves the next update info then passes to update macros
                        boollstClickPassAddRows = True
                        lstClick_Left_passinfo(0)
                        strGoto = ""
                        boolGotoEntry = True
                        intGoto = intReturn
                        ' boolConditionalAddMacro marks the pending add. Unlike the load actions,
                        ' boolStop is not set, so the current run continues through the queued
                        ' jump. strGoto is cleared so the numeric intReturn applies.
                        boolConditionalAddMacro = True
                    Else
                        EventArrayAdd("2|evt|Macro action - Add Macro FAILED (" & strValue & ") - Url not found or not reachable|evt|2", "warning")
                        strErrorBack = " - Add Macro: URL not found or not reachable (" & strValue & ")"
                        boolRunErrors = True
                    End If

                Case "ADD MACRO FROM FILE"
                    EventArrayAdd("42|evt|Macro action - Running ACTION: " & strAction & " - File(" & strValue & ")|evt|2", "macro")

                    ' The file is read whole with no existence check, so a missing or unreadable
                    ' file throws and the outer Catch reports it. The rows are then added and the
                    ' jump queued exactly as for the URL form.
                    strPassValue = My.Computer.FileSystem.ReadAllText(strValue)
                    boollstClickPassAddRows = True
                    lstClick_Left_passinfo(0)
                    strGoto = ""
                    boolGotoEntry = True
                    intGoto = intReturn
                    boolConditionalAddMacro = True

                Case "DELETE FILE"
                    'delete file?
                    If My.Computer.FileSystem.FileExists(strValue) = True Then
                        EventArrayAdd("42|evt|Macro action - Delete File (" & strValue & ")|evt|2", "macro")
                        ' OnlyErrorDialogs with DeletePermanently removes the file without the
                        ' recycle bin and without a confirmation prompt. Only error dialogs can
                        ' appear.
                        My.Computer.FileSystem.DeleteFile(strValue, UIOption.OnlyErrorDialogs, RecycleOption.DeletePermanently)
                    Else
                        ' A missing file is only a warning here, unlike FILE DELETE below, which
                        ' throws.
                        EventArrayAdd("2|evt|Macro action - Delete File FAILED (" & strValue & ") - File not found|evt|2", "warning")
                    End If

                Case "DELETE FOLDER"
                    'delete folder?
                    If My.Computer.FileSystem.DirectoryExists(strValue) = True Then
                        EventArrayAdd("42|evt|Macro action - Delete Folder (" & strValue & ")|evt|2", "macro")
                        ' The folder is deleted permanently together with everything in it.
                        My.Computer.FileSystem.DeleteDirectory(strValue, UIOption.OnlyErrorDialogs, RecycleOption.DeletePermanently)
                    Else
                        EventArrayAdd("2|evt|Macro action - Delete Folder FAILED (" & strValue & ") - Folder not found|evt|2", "warning")
                    End If

                Case "FILE DELETE"
                    'FILE DELETE
                    Dim boolRecycle As Boolean = False
                    Dim boolAllArgs As Boolean = False
                    Dim boolShowUI As Boolean = False
                    ' FILE DELETE accepts path::flags, with RECYCLE and UI in any order. Only the
                    ' first segment is the path, and it is trimmed. Flags are compared upper-cased
                    ' but untrimmed, so ' UI' with a space is not recognised.
                    If strValue.Contains("::") Then
                        Dim strSplit As String() = Split(strValue, "::")
                        If strSplit.Count > 1 Then
                            strValue = strSplit(0).Trim
                            'analyse the sections
                            For Each strSubValue As String In strSplit
                                Select Case strSubValue.ToUpper
                                    Case "RECYCLE"
                                        boolRecycle = True
                                    Case "UI"
                                        boolShowUI = True
                                End Select
                            Next
                        End If
                    End If

                    'delete file
                    If My.Computer.FileSystem.FileExists(strValue) = True Then

                        ' The four calls cover each flag combination. UI shows all shell dialogs,
                        ' and RECYCLE sends the file to the recycle bin instead of deleting it
                        ' permanently.
                        If boolShowUI = True Then
                            If boolRecycle = True Then
                                My.Computer.FileSystem.DeleteFile(strValue, UIOption.AllDialogs, RecycleOption.SendToRecycleBin)
                            Else
                                My.Computer.FileSystem.DeleteFile(strValue, UIOption.AllDialogs, RecycleOption.DeletePermanently)
                            End If
                        Else
                            If boolRecycle = True Then
                                My.Computer.FileSystem.DeleteFile(strValue, UIOption.OnlyErrorDialogs, RecycleOption.SendToRecycleBin)
                            Else
                                My.Computer.FileSystem.DeleteFile(strValue, UIOption.OnlyErrorDialogs, RecycleOption.DeletePermanently)
                            End If
                        End If

                        ' The log entry is written only after the delete returns, so a failed
                        ' delete leaves no success entry.
                        EventArrayAdd("42|evt|Macro action - File Delete (FILE: " & strValue & ")|evt|2", "macro")

                        'if file not found then try folder
                    ElseIf My.Computer.FileSystem.DirectoryExists(strValue) = True Then

                        ' A path that is not a file is tried as a folder, with the same flag
                        ' handling.
                        If boolShowUI = True Then
                            If boolRecycle = True Then
                                My.Computer.FileSystem.DeleteDirectory(strValue, UIOption.AllDialogs, RecycleOption.SendToRecycleBin)
                            Else
                                My.Computer.FileSystem.DeleteDirectory(strValue, UIOption.AllDialogs, RecycleOption.DeletePermanently)
                            End If
                        Else
                            If boolRecycle = True Then
                                My.Computer.FileSystem.DeleteDirectory(strValue, UIOption.OnlyErrorDialogs, RecycleOption.SendToRecycleBin)
                            Else
                                My.Computer.FileSystem.DeleteDirectory(strValue, UIOption.OnlyErrorDialogs, RecycleOption.DeletePermanently)
                            End If
                        End If

                        ' When the path is neither a file nor a folder, the Throw below reports a
                        ' path-not-found message through the outer Catch.
                        EventArrayAdd("42|evt|Macro action - File Delete (DIRECTORY: " & strValue & ")|evt|2", "macro")

                    Else
                        'throw error
                        Throw New System.Exception("File Delete FAILED (" & strValue & ") - path not found")
                    End If

                Case "FILE COPY"
                    'FILE COPY
                    If strValue.Contains("::") Then

                        ' FILE COPY expects SOURCE::DESTINATION followed by any of OVERWRITE, UI,
                        ' NOCREATE and RECURSIVE. Source and destination are trimmed. Flags are
                        ' matched upper-cased but untrimmed, and every segment, source and
                        ' destination included, is checked against the flag names.
                        Dim strSplit As String() = Split(strValue, "::")

                        Dim strSource As String
                        Dim strDestination As String
                        Dim boolOverWrite As Boolean = False
                        Dim boolShowUI As Boolean = False
                        Dim boolNoCreate As Boolean = False
                        Dim boolNoCreateSkip As Boolean = False
                        Dim boolRecursive As Boolean = False

                        ' Splitting a value that contains :: always yields at least two parts, so
                        ' this test holds whenever the outer one did.
                        If strSplit.Count > 1 Then
                            strSource = strSplit(0).Trim
                            strDestination = strSplit(1).Trim

                            Dim strFileName As String
                            Dim strDirectoryPath As String
                            Dim strFileNameSource As String

                            For Each strSubValue As String In strSplit
                                Select Case strSubValue.ToUpper
                                    Case "OVERWRITE"
                                        ' Without OVERWRITE, CopyFile runs with overwrite False
                                        ' and throws when the target file exists. The UI overloads
                                        ' leave that choice to the shell dialogs and ignore
                                        ' OVERWRITE.
                                        boolOverWrite = True
                                    Case "UI"
                                        boolShowUI = True
                                    Case "NOCREATE"
                                        boolNoCreate = True
                                    Case "RECURSIVE"
                                        boolRecursive = True
                                End Select
                            Next

                            'SOURCE IS FILE
                            If My.Computer.FileSystem.FileExists(strSource) = True Then
                                ' For a single source file the destination decides the target. An
                                ' existing file is copied onto, and an existing folder gets the
                                ' source file name appended. A missing path is skipped under
                                ' NOCREATE and created otherwise.
                                strFileNameSource = Path.GetFileName(strSource)

                                'DESTINATION IS FILE
                                If My.Computer.FileSystem.FileExists(strDestination) = True Then
                                    ' Copying onto an existing file replaces it only with
                                    ' OVERWRITE or through the UI dialogs.
                                    If boolShowUI = True Then
                                        My.Computer.FileSystem.CopyFile(strSource, strDestination, UIOption.AllDialogs)
                                    Else
                                        My.Computer.FileSystem.CopyFile(strSource, strDestination, boolOverWrite)
                                    End If

                                    'DESTINATION IS FOLDER
                                ElseIf My.Computer.FileSystem.DirectoryExists(strDestination) = True Then
                                    'append only a file name
                                    If boolShowUI = True Then
                                        ' Inside an existing folder the copy keeps the source file
                                        ' name, so a.txt copied into folder becomes folder\a.txt.
                                        My.Computer.FileSystem.CopyFile(strSource, strDestination & "\" & strFileNameSource, UIOption.AllDialogs)
                                    Else
                                        My.Computer.FileSystem.CopyFile(strSource, strDestination & "\" & strFileNameSource, boolOverWrite)
                                    End If

                                    'DESTINATION NOT FOUND - THEN CREATE FILE or SKIP
                                Else
                                    ' - IF NOCREATE: then skip
                                    If boolNoCreate = True Then
                                        ' NOCREATE only records the skip here. The single warning
                                        ' entry for it is written after the branch.
                                        boolNoCreateSkip = True
                                        ' - ELSE: create the file/folder
                                    Else
                                        '[SECTION]: create the file/folder.
                                        'folder
                                        If strDestination.EndsWith("\") = True Then
                                            'create dir
                                            My.Computer.FileSystem.CreateDirectory(strDestination)
                                            ' A trailing backslash marks the destination as a
                                            ' folder. It is created and logged, and after a 50 ms
                                            ' pause the file is copied into it under its own name.
                                            EventArrayAdd("42|evt|Macro action - File Copy: Directory created:'" & strDestination & "'|evt|2", "macro")
                                            Thread.Sleep(50)
                                            If boolShowUI = True Then
                                                My.Computer.FileSystem.CopyFile(strSource, strDestination & "\" & strFileNameSource, UIOption.AllDialogs)
                                            Else
                                                My.Computer.FileSystem.CopyFile(strSource, strDestination & "\" & strFileNameSource, boolOverWrite)
                                            End If
                                            ' strValue is reused to carry the final target path
                                            ' into the success log below. In the existing file and
                                            ' folder cases above it still holds the whole action
                                            ' value.
                                            strValue = strDestination & "\" & strFileNameSource
                                            'file
                                        Else
                                            'assume it's a file
                                            strDirectoryPath = Path.GetDirectoryName(strDestination)
                                            ' Any other missing destination is treated as a file
                                            ' path and rebuilt from its directory and file name
                                            ' parts.
                                            strFileName = Path.GetFileName(strDestination)
                                            'create the file
                                            If boolShowUI = True Then
                                                My.Computer.FileSystem.CopyFile(strSource, strDirectoryPath & "\" & strFileName, UIOption.AllDialogs)
                                            Else
                                                My.Computer.FileSystem.CopyFile(strSource, strDirectoryPath & "\" & strFileName, boolOverWrite)
                                            End If
                                            strValue = strDirectoryPath & "\" & strFileName
                                        End If

                                        'EventArrayAdded (macro log) below if not skip.
                                    End If

                                End If

                                ' Each single-file copy writes one entry: a warning when NOCREATE
                                ' skipped it, otherwise the success line with strValue.
                                If boolNoCreateSkip = True Then
                                    EventArrayAdd("2|evt|Macro action - File Copy skipped because dest does not exist and NOCREATE set (" & strDestination & ")|evt|2", "warning")
                                Else
                                    EventArrayAdd("42|evt|Macro action - File Copy (" & strValue & ")|evt|2", "macro")
                                End If

                                'SOURCE IS FOLDER
                            ElseIf My.Computer.FileSystem.DirectoryExists(strSource) = True Then

                                '[SECTION]: IF RECURSIVE THEN
                                If boolRecursive = True Then
                                    ' RECURSIVE copies the whole tree through
                                    ' Condition_CopyDirectory. A destination that is an existing
                                    ' file is rejected with an exception, which the outer Catch
                                    ' reports.
                                    If My.Computer.FileSystem.FileExists(strDestination) = True Then
                                        Throw New System.Exception("The source is a directory and the destination is a file.")
                                    End If

                                    If My.Computer.FileSystem.DirectoryExists(strDestination) = True Then
                                        ' Both branches make the same call. Existing and missing
                                        ' destination folders are both left to
                                        ' Condition_CopyDirectory, which also receives the
                                        ' NOCREATE flag.
                                        Condition_CopyDirectory(strSource, strDestination, boolShowUI, boolOverWrite, boolNoCreate, False)
                                    Else
                                        Condition_CopyDirectory(strSource, strDestination, boolShowUI, boolOverWrite, boolNoCreate, False)
                                    End If

                                    '[SECTION]: ELSE RECURSIVE is turned off so copy all files in source
                                Else

                                    ' Without RECURSIVE only the files at the top level of the
                                    ' source folder are copied. Each file has its own Try, so a
                                    ' failure is logged as an error and the remaining files are
                                    ' still copied.
                                    For Each strSourceFile As String In My.Computer.FileSystem.GetFiles(strSource)

                                        Try
                                            strFileNameSource = Path.GetFileName(strSourceFile)

                                            'check destination
                                            'DESTINATION IS FILE
                                            If My.Computer.FileSystem.FileExists(strDestination) = True Then
                                                If boolShowUI = True Then
                                                    ' Each source path is rebuilt from the folder and
                                                    ' the file name. If the destination is one existing
                                                    ' file, every source file is copied onto that same
                                                    ' file in turn.
                                                    My.Computer.FileSystem.CopyFile(strSource & "\" & strFileNameSource, strDestination, UIOption.AllDialogs)
                                                Else
                                                    My.Computer.FileSystem.CopyFile(strSource & "\" & strFileNameSource, strDestination, boolOverWrite)
                                                End If
                                                'DESTINATION IS FOLDER
                                            ElseIf My.Computer.FileSystem.DirectoryExists(strDestination) = True Then
                                                If boolShowUI = True Then
                                                    My.Computer.FileSystem.CopyFile(strSource & "\" & strFileNameSource, strDestination & "\" & strFileNameSource, UIOption.AllDialogs)
                                                Else
                                                    My.Computer.FileSystem.CopyFile(strSource & "\" & strFileNameSource, strDestination & "\" & strFileNameSource, boolOverWrite)
                                                End If
                                                'DESTINATION NOT FOUND - THEN CREATE FILE or SKIP
                                            Else
                                                ' - IF NOCREATE: then skip
                                                If boolNoCreate = True Then
                                                    ' The skip flag is reset after logging further down,
                                                    ' so each file is judged on its own.
                                                    boolNoCreateSkip = True
                                                    ' - ELSE: create the file/folder
                                                Else
                                                    '[SECTION]: create the file/folder.
                                                    'folder
                                                    If strDestination.EndsWith("\") = True Then
                                                        'create dir
                                                        My.Computer.FileSystem.CreateDirectory(strDestination)
                                                        ' The folder is created for the first file. The next
                                                        ' file then finds it existing and takes the
                                                        ' existing-folder path.
                                                        EventArrayAdd("42|evt|Macro action - File Copy: Directory created:'" & strDestination & "'|evt|2", "macro")
                                                        Thread.Sleep(50)
                                                        If boolShowUI = True Then
                                                            My.Computer.FileSystem.CopyFile(strSource & "\" & strFileNameSource, strDestination & "\" & strFileNameSource, UIOption.AllDialogs)
                                                        Else
                                                            My.Computer.FileSystem.CopyFile(strSource & "\" & strFileNameSource, strDestination & "\" & strFileNameSource, boolOverWrite)
                                                        End If
                                                    Else
                                                        If boolShowUI = True Then
                                                            ' A missing destination without a trailing backslash
                                                            ' is still used as a folder name for each file.
                                                            My.Computer.FileSystem.CopyFile(strSource & "\" & strFileNameSource, strDestination & "\" & strFileNameSource, UIOption.AllDialogs)
                                                        Else
                                                            My.Computer.FileSystem.CopyFile(strSource & "\" & strFileNameSource, strDestination & "\" & strFileNameSource, boolOverWrite)
                                                        End If
                                                    End If
                                                End If
                                            End If

                                            'setup log
                                            If boolNoCreateSkip = True Then
                                                'reset the NoCreateSkip so the next loop is correct.
                                                boolNoCreateSkip = False
                                                'add to event log
                                                EventArrayAdd("2|evt|Macro action - File Copy skipped because dest does not exist and NOCREATE set (" & strDestination & ")|evt|2", "warning")
                                            Else
                                                ' The destination and file name are joined without a
                                                ' separator in this log text only. The copy itself
                                                ' used the joined path with a backslash.
                                                EventArrayAdd("42|evt|Macro action - File Copy (" & strSourceFile & " " & strDestination & strFileNameSource & ")|evt|2", "macro")
                                            End If

                                        Catch ex As Exception
                                            EventArrayAdd("3|evt|Macro action - File Copy: " & ex.Message & "|evt|1", "err")
                                            ' A failed file sets boolRunErrors but does not stop
                                            ' the loop or fill strErrorBack.
                                            boolRunErrors = True
                                        End Try
                                    Next

                                End If

                            End If

                        End If
                    Else
                        ' A value with no :: at all is a syntax error. A source that is neither a
                        ' file nor a folder ends the branch with no error and no log entry.
                        strErrorBack = " - FILE COPY: There is a syntax error.  The syntax is SOURCE::DESTINATION::ARGS.  Try again using the 'Add Condition' tool."
                        boolRunErrors = True
                    End If

                Case "FILE MOVE"
                    'FILE MOVE
                    If strValue.Contains("::") Then

                        ' FILE MOVE uses the same segment layout and flags as FILE COPY but calls
                        ' MoveFile and MoveDirectory, so the source is gone after a successful
                        ' move.
                        Dim strSplit As String() = Split(strValue, "::")

                        Dim strSource As String
                        Dim strDestination As String
                        Dim boolOverWrite As Boolean = False
                        Dim boolShowUI As Boolean = False
                        Dim boolNoCreate As Boolean = False
                        Dim boolNoCreateSkip As Boolean = False
                        Dim boolRecursive As Boolean = False

                        If strSplit.Count > 1 Then
                            strSource = strSplit(0).Trim
                            strDestination = strSplit(1).Trim

                            Dim strFileName As String
                            Dim strDirectoryPath As String
                            Dim strFileNameSource As String

                            For Each strSubValue As String In strSplit
                                Select Case strSubValue.ToUpper
                                    Case "OVERWRITE"
                                        boolOverWrite = True
                                    Case "UI"
                                        boolShowUI = True
                                    Case "NOCREATE"
                                        boolNoCreate = True
                                    Case "RECURSIVE"
                                        boolRecursive = True
                                End Select
                            Next

                            'SOURCE IS FILE
                            If My.Computer.FileSystem.FileExists(strSource) = True Then
                                strFileNameSource = Path.GetFileName(strSource)

                                'DESTINATION IS FILE
                                If My.Computer.FileSystem.FileExists(strDestination) = True Then
                                    If boolShowUI = True Then
                                        My.Computer.FileSystem.MoveFile(strSource, strDestination, UIOption.AllDialogs)
                                    Else
                                        ' As with copy, an existing target file is replaced only
                                        ' with OVERWRITE or through the UI dialogs.
                                        My.Computer.FileSystem.MoveFile(strSource, strDestination, boolOverWrite)
                                    End If

                                    'DESTINATION IS FOLDER
                                ElseIf My.Computer.FileSystem.DirectoryExists(strDestination) = True Then
                                    'append only a file name
                                    If boolShowUI = True Then
                                        My.Computer.FileSystem.MoveFile(strSource, strDestination & "\" & strFileNameSource, UIOption.AllDialogs)
                                    Else
                                        ' Moving into an existing folder keeps the source file
                                        ' name.
                                        My.Computer.FileSystem.MoveFile(strSource, strDestination & "\" & strFileNameSource, boolOverWrite)
                                    End If

                                    'DESTINATION NOT FOUND - THEN CREATE FILE or SKIP
                                Else
                                    ' - IF NOCREATE: then skip
                                    If boolNoCreate = True Then
                                        ' The NOCREATE skip is logged once, after the branch.
                                        boolNoCreateSkip = True
                                        ' - ELSE: create the file/folder
                                    Else
                                        '[SECTION]: create the file/folder.
                                        'folder
                                        If strDestination.EndsWith("\") = True Then
                                            'create dir
                                            My.Computer.FileSystem.CreateDirectory(strDestination)
                                            EventArrayAdd("42|evt|Macro action - File Move: Directory created:'" & strDestination & "'|evt|2", "macro")
                                            Thread.Sleep(50)
                                            If boolShowUI = True Then
                                                My.Computer.FileSystem.MoveFile(strSource, strDestination & "\" & strFileNameSource, UIOption.AllDialogs)
                                            Else
                                                My.Computer.FileSystem.MoveFile(strSource, strDestination & "\" & strFileNameSource, boolOverWrite)
                                            End If
                                            ' strValue carries the final target path into the
                                            ' success log below.
                                            strValue = strDestination & "\" & strFileNameSource
                                            'file
                                        Else
                                            'assume it's a file
                                            strDirectoryPath = Path.GetDirectoryName(strDestination)
                                            strFileName = Path.GetFileName(strDestination)
                                            'create the file
                                            If boolShowUI = True Then
                                                My.Computer.FileSystem.MoveFile(strSource, strDirectoryPath & "\" & strFileName, UIOption.AllDialogs)
                                            Else
                                                My.Computer.FileSystem.MoveFile(strSource, strDirectoryPath & "\" & strFileName, boolOverWrite)
                                            End If
                                            strValue = strDirectoryPath & "\" & strFileName
                                        End If

                                        'EventArrayAdded (macro log) below if not skip.
                                    End If

                                End If

                                If boolNoCreateSkip = True Then
                                    EventArrayAdd("2|evt|Macro action - File Move skipped because dest does not exist and NOCREATE set (" & strDestination & ")|evt|2", "warning")
                                Else
                                    ' In the existing file and folder cases strValue still holds
                                    ' the whole action value here.
                                    EventArrayAdd("42|evt|Macro action - File Move (" & strValue & ")|evt|2", "macro")
                                End If

                                'SOURCE IS FOLDER
                            ElseIf My.Computer.FileSystem.DirectoryExists(strSource) = True Then

                                '[SECTION]: IF RECURSIVE THEN
                                If boolRecursive = True Then
                                    ' RECURSIVE moves the whole folder in one MoveDirectory call,
                                    ' after rejecting an existing file as the destination.
                                    If My.Computer.FileSystem.FileExists(strDestination) = True Then
                                        Throw New System.Exception("The source is a directory and the destination is a file.")
                                    End If

                                    If My.Computer.FileSystem.DirectoryExists(strDestination) = False Then
                                        ' NOCREATE matters only when the destination folder is
                                        ' missing; then nothing is moved and a warning is logged.
                                        If boolNoCreate = True Then
                                            EventArrayAdd("2|evt|Macro action - File Move skipped because dest does not exist and NOCREATE set (" & strDestination & ")|evt|2", "warning")
                                            boolNoCreateSkip = True
                                        End If
                                    End If

                                    If boolNoCreateSkip = False Then
                                        If boolShowUI = True Then
                                            My.Computer.FileSystem.MoveDirectory(strSource, strDestination, UIOption.AllDialogs)
                                        Else
                                            Try
                                                ' Failures are rethrown as plain exceptions to the
                                                ' outer Catch. The framework's partial-failure
                                                ' message, recognised by its text, is replaced with
                                                ' one that suggests the OVERWRITE flag.
                                                My.Computer.FileSystem.MoveDirectory(strSource, strDestination, boolOverWrite)
                                            Catch ex As Exception
                                                If ex.Message.Contains("on some files and directories. See the Data property of the exception") Then
                                                    Throw New System.Exception("Could not complete the move on some files and directories. Do they exist? ::OVERWRITE")
                                                Else
                                                    Throw New System.Exception(ex.Message)
                                                End If
                                            End Try
                                        End If
                                    End If

                                    If boolNoCreateSkip = True Then
                                        EventArrayAdd("2|evt|Macro action - File Move skipped because dest does not exist and NOCREATE set (" & strDestination & ")|evt|2", "warning")
                                    Else
                                        EventArrayAdd("42|evt|Macro action - File Move (" & strValue & ")|evt|2", "macro")
                                    End If

                                    '[SECTION]: ELSE RECURSIVE is turned off so move all files in source
                                Else

                                    ' Without RECURSIVE each top-level file is moved separately,
                                    ' each with its own Try, so a failure does not stop the rest.
                                    For Each strSourceFile As String In My.Computer.FileSystem.GetFiles(strSource)

                                        Try
                                            strFileNameSource = Path.GetFileName(strSourceFile)

                                            'check destination
                                            'DESTINATION IS FILE
                                            If My.Computer.FileSystem.FileExists(strDestination) = True Then
                                                If boolShowUI = True Then
                                                    My.Computer.FileSystem.MoveFile(strSource & "\" & strFileNameSource, strDestination, UIOption.AllDialogs)
                                                Else
                                                    ' If the destination is one existing file, each
                                                    ' source file is moved onto it in turn. With
                                                    ' OVERWRITE each later file replaces the one before.
                                                    My.Computer.FileSystem.MoveFile(strSource & "\" & strFileNameSource, strDestination, boolOverWrite)
                                                End If
                                                'DESTINATION IS FOLDER
                                            ElseIf My.Computer.FileSystem.DirectoryExists(strDestination) = True Then
                                                If boolShowUI = True Then
                                                    My.Computer.FileSystem.MoveFile(strSource & "\" & strFileNameSource, strDestination & "\" & strFileNameSource, UIOption.AllDialogs)
                                                Else
                                                    My.Computer.FileSystem.MoveFile(strSource & "\" & strFileNameSource, strDestination & "\" & strFileNameSource, boolOverWrite)
                                                End If
                                                'DESTINATION NOT FOUND - THEN CREATE FILE or SKIP
                                            Else
                                                ' - IF NOCREATE: then skip
                                                If boolNoCreate = True Then
                                                    boolNoCreateSkip = True
                                                    ' - ELSE: create the file/folder
                                                Else
                                                    '[SECTION]: create the file/folder.
                                                    'folder
                                                    If strDestination.EndsWith("\") = True Then
                                                        'create dir
                                                        My.Computer.FileSystem.CreateDirectory(strDestination)
                                                        EventArrayAdd("42|evt|Macro action - File Move: Directory created:'" & strDestination & "'|evt|2", "macro")
                                                        Thread.Sleep(50)
                                                        If boolShowUI = True Then
                                                            My.Computer.FileSystem.MoveFile(strSource & "\" & strFileNameSource, strDestination & "\" & strFileNameSource, UIOption.AllDialogs)
                                                        Else
                                                            My.Computer.FileSystem.MoveFile(strSource & "\" & strFileNameSource, strDestination & "\" & strFileNameSource, boolOverWrite)
                                                        End If
                                                    Else
                                                        If boolShowUI = True Then
                                                            My.Computer.FileSystem.MoveFile(strSource & "\" & strFileNameSource, strDestination & "\" & strFileNameSource, UIOption.AllDialogs)
                                                        Else
                                                            My.Computer.FileSystem.MoveFile(strSource & "\" & strFileNameSource, strDestination & "\" & strFileNameSource, boolOverWrite)
                                                        End If
                                                    End If
                                                End If
                                            End If

                                            'setup log
                                            If boolNoCreateSkip = True Then
                                                'reset the NoCreateSkip so the next loop is correct.
                                                boolNoCreateSkip = False
                                                'add to event log
                                                EventArrayAdd("2|evt|Macro action - File Move skipped because dest does not exist and NOCREATE set (" & strDestination & ")|evt|2", "warning")
                                            Else
                                                EventArrayAdd("42|evt|Macro action - File Move (" & strSourceFile & " " & strDestination & strFileNameSource & ")|evt|2", "macro")
                                            End If

                                        Catch ex As Exception
                                            ' Per-file failures are logged and flagged, but
                                            ' strErrorBack is left unchanged.
                                            EventArrayAdd("3|evt|Macro action - File Move: " & ex.Message & "|evt|1", "err")
                                            boolRunErrors = True
                                        End Try
                                    Next

                                End If

                            End If

                        End If
                    Else
                        ' As with FILE COPY, a source that exists as neither file nor folder ends
                        ' the branch silently; only a value without :: is reported.
                        strErrorBack = " - FILE MOVE: There is a syntax error.  The syntax is SOURCE::DESTINATION::ARGS.  Try again using the 'Add Condition' tool."
                        boolRunErrors = True
                    End If

                Case "FILE CREATE"
                    'FILE CREATE
                    Dim boolNoOverWrite As Boolean = False
                    Dim boolShowUI As Boolean = False
                    Dim boolNoCreate As Boolean = False
                    Dim boolMB As Boolean = False
                    Dim boolKB As Boolean = False
                    Dim boolBYTE As Boolean = False
                    ' FILE CREATE takes path::options. lngSize defaults to 1, so a unit flag with
                    ' no number gives one unit: path::K writes 1024 zero bytes.
                    Dim lngSize As Long = 1
                    Dim strData As String = ""

                    If strValue.Contains("::") Then

                        Dim strSplit As String() = Split(strValue, "::")

                        If strSplit.Count > 1 Then
                            ' The first segment is the path, trimmed. The other segments are
                            ' options, compared upper-cased but untrimmed.
                            strValue = strSplit(0).Trim

                            ' Skip(1) keeps the path out of the option check, so a path is never
                            ' read as an option.
                            For Each strSubValue As String In strSplit.Skip(1)
                                Dim strSubValueUpper As String = strSubValue.ToUpper
                                Select Case strSubValueUpper
                                    Case "NOOVERWRITE"
                                        boolNoOverWrite = True
                                    Case "NOCREATE"
                                        boolNoCreate = True
                                    Case "UI"
                                        boolShowUI = True
                                    Case "M"
                                        boolMB = True
                                    Case "B"
                                        boolBYTE = True
                                    Case "K"
                                        boolKB = True
                                    Case Else
                                        If IsNumeric(strSubValueUpper) = True Then
                                            ' A number sets the size and clears any text read
                                            ' earlier. Text read after a number keeps the size but
                                            ' wins when writing. So the order of options matters:
                                            ' path::hello::5::K writes 5 KB of zero bytes, while
                                            ' path::5::K::hello writes hello.
                                            lngSize = strSubValueUpper
                                            strData = ""
                                        Else
                                            strData = strSubValue
                                            ' The two characters \n in the content become a line
                                            ' break.
                                            strData = strData.Replace("\n", vbNewLine)
                                        End If
                                End Select
                            Next

                        End If

                    End If

                    Dim objEncoder As New System.Text.ASCIIEncoding()
                    Dim fsNew As FileStream
                    ' A missing parent folder is created unless NOCREATE is set. With NOCREATE the
                    ' action ends with a warning and no file.
                    Dim strSplitDirectoryPath As String = Path.GetDirectoryName(strValue)

                    'create directory if it doesn't exist
                    If Directory.Exists(strSplitDirectoryPath) = False Then
                        If boolNoCreate = False Then
                            System.IO.Directory.CreateDirectory(strSplitDirectoryPath)
                            EventArrayAdd("42|evt|Macro action - File Create directory created:'" & strSplitDirectoryPath & "'|evt|2", "macro")
                        Else
                            EventArrayAdd("2|evt|Macro action - File Create skipped because destination doesn't exist and NOCREATE set (" & strSplitDirectoryPath & ")|evt|2", "warning")
                            Exit Sub
                        End If
                    End If

                    'skip the file if noOverwrite is set
                    If boolNoOverWrite = True Then
                        ' With NOOVERWRITE an existing file is left untouched. Without it,
                        ' File.Create truncates any existing file to zero length.
                        If My.Computer.FileSystem.FileExists(strValue) = True Then
                            EventArrayAdd("2|evt|Macro action - File Create skipped because destination exist's and NOOVERWRITE set (" & strSplitDirectoryPath & ")|evt|2", "warning")
                            Exit Sub
                        End If
                    End If

                    If boolShowUI = True Then
                        fsNew = File.Create(strValue, 3)
                    Else
                        fsNew = File.Create(strValue)
                    End If

                    ' Content, when present, takes precedence over any size option.
                    If strData <> "" Then
                        'write the content
                        Dim data As Byte() = New System.Text.UTF8Encoding(True).GetBytes(strData)
                        ' Content is encoded as UTF-8. GetBytes returns only the encoded text,
                        ' with no byte order mark in front.
                        fsNew.Write(data, 0, data.Length)
                    Else

                        ' Without content, a size is only written with a unit flag, checked in the
                        ' order M, K, B. A number without a unit leaves an empty file.
                        If boolMB = True Then
                            ' Sizes of 1024 MB or more take a separate path. The FileStream is
                            ' closed, and the file is rewritten through an ASCII StreamWriter, one
                            ' character for each zero byte of a newly allocated array of lngSize
                            ' MB.
                            If lngSize > 1023 Then

                                fsNew.Close()

                                ' 1024 ^ 2 is a Double in Visual Basic, so the array bound is
                                ' computed in floating point before conversion. For 1024 MB the
                                ' array holds 1073741824 bytes.
                                Dim arrBytes As Byte() = New Byte((1024 ^ 2) * lngSize - 1) {}
                                EventArrayAdd("42|evt|Macro action - File Create (>=1GB):'" & strValue & "'|evt|2", "macro")

                                Using fs As New System.IO.StreamWriter(strValue, False, System.Text.Encoding.ASCII)
                                    For Each singleByte As Byte In arrBytes
                                        fs.Write(Chr(singleByte))
                                    Next
                                    fs.Flush()
                                End Using

                            Else
                                ' Below 1024 MB the content is a string of zero characters: 2 MB
                                ' is 2 * 1048576 = 2097152 characters. ASCII encoding maps each
                                ' character to one zero byte, so the byte count equals the string
                                ' length passed to Write.
                                Dim strTextFileContents As String = New String(Convert.ToChar(0), (1024 ^ 2) * lngSize)
                                fsNew.Write(objEncoder.GetBytes(strTextFileContents), 0, strTextFileContents.Length)
                            End If
                        ElseIf boolKB = True Then
                            ' K writes 1024 zero bytes per unit, so 5 gives 5120 bytes.
                            Dim strTextFileContents As String = New String(Convert.ToChar(0), 1024 * lngSize)
                            fsNew.Write(objEncoder.GetBytes(strTextFileContents), 0, strTextFileContents.Length)
                        ElseIf boolBYTE = True Then
                            ' B writes exactly lngSize zero bytes.
                            Dim strTextFileContents As String = New String(Convert.ToChar(0), lngSize)
                            fsNew.Write(objEncoder.GetBytes(strTextFileContents), 0, strTextFileContents.Length)
                        End If
                    End If

                    EventArrayAdd("42|evt|Macro action - File Create created:'" & strValue & "'|evt|2", "macro")

                    ' The stream is closed after the log entry. Close flushes what was written to
                    ' disk.
                    fsNew.Close()

                Case "FILE HASH"

                    '[FILE HASH]
                    If strValue.Contains("::") Then

                        ' FILE HASH takes SOURCE::options. SOURCE is a file or folder, and the
                        ' options pick the algorithm, where the result goes and how it is written.
                        Dim strSplit As String() = Split(strValue, "::")

                        Dim strSource As String
                        ' The defaults are SHA512, the %HASH% variable as destination, every file
                        ' matched, and \n as the append format.
                        Dim strHashType As String = "SHA512"
                        Dim strDestination As String = "%HASH%"
                        Dim boolOverWrite As Boolean = False
                        Dim boolNoCreate As Boolean = False
                        Dim boolShowUI As Boolean = False
                        ' boolWildCardMatch starts True and turns False only when a WILDCARD other
                        ' than * is given. Each enumerated file sets it back to True, so a pattern
                        ' that matches nothing leaves it False and the action ends with warnings
                        ' further down.
                        Dim boolWildCardMatch As Boolean = True
                        Dim strWildCard As String = "*"
                        Dim boolAppend As Boolean = False
                        Dim strAppendLineBreak As String = "\n"
                        Dim boolRecursive As Boolean
                        Dim boolSourceIsDirectory As Boolean

                        If strSplit.Count > 1 Then
                            strSource = strSplit(0).Trim

                            ' Skip(1) keeps the source segment out of the option check.
                            For Each strSubValue As String In strSplit.Skip(1)
                                Dim strSubValueUpper As String = strSubValue.ToUpper
                                Select Case strSubValueUpper
                                    Case "MD5"
                                        strHashType = "MD5"
                                    Case "SHA1"
                                        strHashType = "SHA1"
                                    Case "SHA256"
                                        strHashType = "SHA256"
                                    Case "SHA384"
                                        strHashType = "SHA384"
                                    Case "SHA512"
                                        strHashType = "SHA512"
                                    Case "NOOVERWRITE"
                                        ' NOOVERWRITE sets boolOverWrite. Further down, that flag
                                        ' being True is what makes an existing destination file be
                                        ' skipped.
                                        boolOverWrite = True
                                    Case "APPEND"
                                        boolAppend = True
                                    Case "NOCREATE"
                                        boolNoCreate = True
                                    Case "RECURSIVE"
                                        boolRecursive = True
                                    Case "UI"
                                        boolShowUI = True
                                    ' Other option text is matched in this order: a %NAME%
                                    ' variable destination, then one- or two-character append
                                    ' formats such as F, then the three-character forms F\N and
                                    ' \NF, then longer formats that end or start with \N, then a
                                    ' WILDCARD= pattern, and finally anything else as a
                                    ' destination path.
                                    Case "\n"
                                        strAppendLineBreak = "\n"
                                    Case Else
                                        If strSubValueUpper.StartsWith("%") And strSubValueUpper.EndsWith("%") Then
                                            strDestination = ""
                                            ' A variable destination is stored upper-cased. A path
                                            ' destination keeps its case as typed.
                                            strDestination = strSubValueUpper
                                        ElseIf strSubValueUpper.Length <= 2 And strSubValueUpper.Length >= 1 Then
                                            ' Any other one- or two-character option becomes the
                                            ' append format, so a destination path that short
                                            ' would be read as a format.
                                            strAppendLineBreak = strSubValue
                                        ElseIf strSubValueUpper.Length = 3 And strSubValueUpper.Contains("F") Then
                                            If strSubValueUpper = "F\N" Then
                                                strAppendLineBreak = strSubValue
                                            ElseIf strSubValueUpper = "\NF" Then
                                                strAppendLineBreak = strSubValue
                                            End If
                                        ElseIf strSubValueUpper.EndsWith("\N") Then
                                            If strSubValueUpper.EndsWith("F\N") Then
                                                strAppendLineBreak = strSubValue
                                            ElseIf strSubValueUpper.StartsWith("F") Then
                                                strAppendLineBreak = strSubValue
                                            End If
                                        ElseIf strSubValueUpper.StartsWith("\N") Then
                                            If strSubValueUpper.StartsWith("\NF") Then
                                                strAppendLineBreak = strSubValue
                                            ElseIf strSubValueUpper.EndsWith("F") Then
                                                strAppendLineBreak = strSubValue
                                            End If
                                        ElseIf strSubValueUpper.StartsWith("WILDCARD=") Then
                                            ' Only the first = splits off the pattern, so the
                                            ' pattern itself may contain =.
                                            Dim strSplit2 As String() = Split(strSubValue, "=", 2)
                                            If strSplit2.Count = 2 Then
                                                strWildCard = strSplit2(1)
                                                If strWildCard = "*" Then
                                                    boolWildCardMatch = True
                                                Else
                                                    boolWildCardMatch = False
                                                End If
                                            Else
                                                EventArrayAdd("2|evt|Macro action - File Hash bad WILDCARD '" & strSubValueUpper & "' defaulting to '*'|evt|2", "warning")
                                                boolWildCardMatch = True
                                            End If
                                        Else
                                            strDestination = ""
                                            strDestination = strSubValue
                                        End If

                                End Select
                            Next
                        Else

                            'file hash work is done in the sub processing target below
                            strSource = strValue

                        End If

                        ' The lists start with one empty slot and grow by one per hash, while
                        ' intHashIncrement fills them from index 0. They therefore always end with
                        ' one unfilled entry: two files give [h1, h2, Nothing]. The write loop
                        ' below skips that entry.
                        Dim strFileHashList As String() = New String(0) {}
                        Dim strFileNameList As String() = New String(0) {}
                        Dim strFileHash As String
                        Dim intHashIncrement As Integer = 0
                        'check if source is file or folder
                        If My.Computer.FileSystem.DirectoryExists(strSource) = True Then
                            Dim directorysource As New DirectoryInfo(strSource)
                            boolSourceIsDirectory = True

                            'process file hash
                            If boolRecursive = True Then
                                'all sub directories
                                For Each strSourceFile As String In My.Computer.FileSystem.GetFiles(strSource, FileIO.SearchOption.SearchAllSubDirectories, strWildCard)

                                    ' RECURSIVE searches all subfolders with the pattern;
                                    ' otherwise only the top level is searched. Each hash comes
                                    ' from Condition_RUN_FileHash with the chosen algorithm and
                                    ' destination, and strHashCurrentValue holds the latest one as
                                    ' the loop runs.
                                    If My.Computer.FileSystem.FileExists(strSourceFile) Then

                                        ' make path into object
                                        Dim fileinfosource As FileInfo = My.Computer.FileSystem.GetFileInfo(strSourceFile)

                                        strFileHash = Condition_RUN_FileHash(strSourceFile, strDestination, strHashType, True)

                                        ReDim Preserve strFileHashList(strFileHashList.Length)
                                        ReDim Preserve strFileNameList(strFileNameList.Length)
                                        strFileHashList(intHashIncrement) = strFileHash
                                        ' Only the file name, without its folder, is kept for the
                                        ' F formats. Files with the same name in different
                                        ' subfolders therefore print the same name.
                                        strFileNameList(intHashIncrement) = fileinfosource.Name
                                        intHashIncrement += 1
                                        strHashCurrentValue = strFileHash

                                    End If
                                    boolWildCardMatch = True
                                Next
                            Else
                                'check if root only
                                For Each strSourceFile As String In My.Computer.FileSystem.GetFiles(strSource, FileIO.SearchOption.SearchTopLevelOnly, strWildCard)

                                    If My.Computer.FileSystem.FileExists(strSourceFile) Then

                                        ' make path into object
                                        Dim fileinfosource As FileInfo = My.Computer.FileSystem.GetFileInfo(strSourceFile)

                                        strFileHash = Condition_RUN_FileHash(strSourceFile, strDestination, strHashType, True)

                                        ReDim Preserve strFileHashList(strFileHashList.Length)
                                        ReDim Preserve strFileNameList(strFileNameList.Length)
                                        strFileHashList(intHashIncrement) = strFileHash
                                        strFileNameList(intHashIncrement) = fileinfosource.Name
                                        intHashIncrement += 1
                                        strHashCurrentValue = strFileHash

                                    End If
                                    boolWildCardMatch = True
                                Next
                            End If

                            'check if source is file
                        ElseIf My.Computer.FileSystem.FileExists(strSource) = True Then

                            'wildcard check on file
                            If strWildCard <> "*" Then
                                ' A wildcard has no meaning for a single file, so it is dropped
                                ' with a warning and the file is hashed.
                                EventArrayAdd("2|evt|Macro action - File Hash WILDCARD matching only applies to a source folder.  Not applying wildcard.|evt|2", "warning")
                                boolWildCardMatch = True
                            End If

                            'process file hash
                            If My.Computer.FileSystem.FileExists(strSource) Then

                                ' make path into object
                                Dim fileinfosource As FileInfo = My.Computer.FileSystem.GetFileInfo(strSource)

                                strFileHash = Condition_RUN_FileHash(strSource, strDestination, strHashType, True)

                                ReDim Preserve strFileHashList(strFileHashList.Length)
                                ReDim Preserve strFileNameList(strFileNameList.Length)
                                strFileHashList(intHashIncrement) = strFileHash
                                strFileNameList(intHashIncrement) = fileinfosource.Name
                                intHashIncrement += 1
                                strHashCurrentValue = strFileHash

                            End If
                        Else
                            ' A source that is neither a folder nor a file ends the action with an
                            ' error before anything is written.
                            strErrorBack = " - FILE HASH: The source '" & strSource & "' does not exist"
                            boolRunErrors = True
                            Exit Sub
                        End If

                        ' For a folder source, these warning entries are the only outcome when the
                        ' pattern matched no file.
                        If boolWildCardMatch = False Then
                            EventArrayAdd("2|evt|Macro action - File Hash: No files were matched against the wildcard '" & strWildCard & "'|evt|2", "macro")

                            EventArrayAdd("2|evt|Macro action - File Hash: The wildcard can be a combination of valid literal path and wildcard (* and ?) characters, but it doesn't support regular expressions|evt|2", "macro")

                            Exit Sub
                        End If

                        '[SECTION]: define the %HASH% variable or write to the destination \ append value
                        intHashIncrement = -1
                        ' The index is reset to -1 and bumped first in each pass, so it tracks the
                        ' position in the hash list. The same index reads the matching name from
                        ' strFileNameList.
                        For Each strHashValue As String In strFileHashList 'go through the list of file hashes

                            intHashIncrement += 1

                            'skip empty entries
                            If strHashValue = Nothing Then
                            Else

                                ' strHashCurrentValue is set for every hash. After the loop it
                                ' holds the last hash, or the last formatted append text.
                                strHashCurrentValue = strHashValue 'define the variable for the source
                                strFileHash = strHashValue

                                ' A %NAME% destination other than %HASH% is declared through
                                ' Condition_RUN_DeclareVariables with the type hash, once per
                                ' file.
                                If strDestination.StartsWith("%") And strDestination.EndsWith("%") Then
                                    If strDestination = "%HASH%" Then 'the default value for %HASH%
                                        strHashCurrentValue = strFileHash
                                    Else
                                        'create or update the user defined hash variable.
                                        Condition_RUN_DeclareVariables(strDestination, strFileHash, "hash")

                                    End If

                                ElseIf strDestination = strSource Then
                                    'check folder
                                    If boolSourceIsDirectory = True Then

                                        ' Hashing a folder into itself is rejected as an error.
                                        ' When a single file names itself as its destination,
                                        ' nothing is written.
                                        strErrorBack = " - File Hash skipped because SOURCE cannot be DESTINATION"
                                        boolRunErrors = True
                                        Exit Sub

                                    End If
                                Else

                                    'define the file name
                                    Dim strSplitFileNameDestination As String = Path.GetFileName(strDestination)
                                    Dim strSplitDirectoryPath As String = Path.GetDirectoryName(strDestination)
                                    Dim fsNew As FileStream

                                    '[SECTION]: DESTINATION IS A FOLDER
                                    If My.Computer.FileSystem.DirectoryExists(strDestination) = True Then

                                        ' Into an existing folder, results are written only with
                                        ' APPEND. An empty file named after the hash, or 'name
                                        ' hash' with the F format, is created there. Without
                                        ' APPEND nothing is written for that file.
                                        If boolAppend = True Then
                                            If strAppendLineBreak.ToUpper = "F" Then
                                                'this makes the filename current hash txt file and appends the filehash
                                                fsNew = File.Create(My.Computer.FileSystem.CombinePath(strDestination, strFileNameList(intHashIncrement) & " " & strFileHash), 3)
                                            Else
                                                fsNew = File.Create(My.Computer.FileSystem.CombinePath(strDestination, strFileHash), 3)
                                            End If

                                        End If

                                    Else
                                        'check the folder exists - create folder maybe
                                        If strDestination.EndsWith("\") Then
                                            'create folder
                                            If boolNoCreate = False Then
                                                ' A missing folder destination, marked by a trailing
                                                ' backslash, is created unless NOCREATE is set.
                                                ' NOCREATE ends the whole action, so any later
                                                ' hashes are not processed.
                                                System.IO.Directory.CreateDirectory(strDestination)
                                                EventArrayAdd("42|evt|Macro action - File Hash directory created:'" & strDestination & "'|evt|2", "macro")

                                                If boolAppend = True Then
                                                    If strAppendLineBreak.ToUpper = "F" Then
                                                        'this makes the filename current hash txt file and appends the filehash
                                                        fsNew = File.Create(My.Computer.FileSystem.CombinePath(strDestination, strFileNameList(intHashIncrement) & " " & strFileHash), 3)
                                                    Else
                                                        fsNew = File.Create(My.Computer.FileSystem.CombinePath(strDestination, strFileHash), 3)
                                                    End If

                                                End If

                                            Else
                                                EventArrayAdd("2|evt|Macro action - File Hash skipped because destination doesn't exist and NOCREATE set (" & strDestination & ")|evt|2", "warning")
                                                Exit Sub
                                            End If
                                        Else
                                            'destination is a file - create it if missing
                                            If My.Computer.FileSystem.FileExists(strDestination) = False Then

                                                ' A missing destination file is created empty and
                                                ' closed at once, so the existence check below then
                                                ' finds it.
                                                If boolShowUI = True Then
                                                    fsNew = File.Create(strDestination, 3)
                                                Else
                                                    fsNew = File.Create(strDestination)
                                                End If
                                                fsNew.Close()

                                            End If

                                            If My.Computer.FileSystem.FileExists(strDestination) Then
                                                If boolOverWrite = True Then
                                                    ' The skip applies to this hash only; the loop
                                                    ' continues with the next one.
                                                    EventArrayAdd("2|evt|Macro action - File Hash skipped because destination exist's and NOOVERWRITE set (" & strDestination & ")|evt|2", "warning")
                                                Else

                                                    ' With APPEND the hash is decorated by the format
                                                    ' and added to the end of the file. Without APPEND
                                                    ' the file is rewritten with just this hash, so for
                                                    ' a folder source only the last file's hash remains.
                                                    If boolAppend = True Then
                                                        'define \n options
                                                        Dim strLineBreakUpper As String = strAppendLineBreak.ToUpper
                                                        Dim strLineBreakText As String
                                                        ' The short formats work like this: \N puts a line
                                                        ' break before the hash, and F writes 'name hash'.
                                                        ' F\N writes 'name hash' followed by a line break,
                                                        ' and \NF writes a line break followed by 'name
                                                        ' hash'.
                                                        If strLineBreakUpper = "\N" Then
                                                            strHashCurrentValue = vbNewLine & strHashCurrentValue
                                                        ElseIf strLineBreakUpper.ToUpper = "F" Then
                                                            strHashCurrentValue = strFileNameList(intHashIncrement) & " " & strHashCurrentValue
                                                        ElseIf strLineBreakUpper.Length = 3 And strLineBreakUpper.Contains("F") Then
                                                            If strLineBreakUpper = "F\N" Then
                                                                strHashCurrentValue = strFileNameList(intHashIncrement) & " " & strHashCurrentValue & vbNewLine
                                                            ElseIf strLineBreakUpper = "\NF" Then
                                                                strHashCurrentValue = vbNewLine & strFileNameList(intHashIncrement) & " " & strHashCurrentValue
                                                            End If

                                                        ElseIf strLineBreakUpper.EndsWith("\N") Then
                                                            'F\N
                                                            If strLineBreakUpper.EndsWith("F\N") Then
                                                                ' Longer forms ending in F\N use the text before
                                                                ' F\N, upper-cased, as a prefix. With --F\N the line
                                                                ' is -- then the name, the hash and a line break,
                                                                ' with no space between name and hash.
                                                                strLineBreakText = strLineBreakUpper.Replace("F\N", "")
                                                                strHashCurrentValue = strLineBreakText & strFileNameList(intHashIncrement) & strHashCurrentValue & vbNewLine
                                                            ElseIf strLineBreakUpper.StartsWith("F") Then
                                                                ' A form starting with F and ending in \N puts its
                                                                ' middle text between name and hash. F: \N gives the
                                                                ' name, ': ', the hash and a line break.
                                                                strLineBreakText = strAppendLineBreak.Remove(0, 1)
                                                                strLineBreakText = strLineBreakText.Replace("\N", "")
                                                                strHashCurrentValue = strFileNameList(intHashIncrement) & strLineBreakText & strHashCurrentValue & vbNewLine
                                                            End If
                                                        ElseIf strLineBreakUpper.StartsWith("\N") Then
                                                            If strLineBreakUpper.StartsWith("\NF") Then
                                                                ' Forms starting with \NF put their remaining text,
                                                                ' upper-cased, between the name and the hash, after
                                                                ' a leading line break.
                                                                strLineBreakText = strLineBreakUpper.Replace("\NF", "")
                                                                strHashCurrentValue = vbNewLine & strFileNameList(intHashIncrement) & strLineBreakText & strHashCurrentValue
                                                            ElseIf strLineBreakUpper.EndsWith("F") Then
                                                                ' Forms starting with \N and ending in F put their
                                                                ' middle text before the name. \N# F gives a line
                                                                ' break, '# ', the name and the hash.
                                                                strLineBreakText = strLineBreakUpper.Replace("\N", "")
                                                                strLineBreakText = strLineBreakText.Remove(strLineBreakText.Length - 1, 1)
                                                                strHashCurrentValue = vbNewLine & strLineBreakText & strFileNameList(intHashIncrement) & strHashCurrentValue
                                                            End If
                                                        Else
                                                            ' Any other format text is put directly in front of
                                                            ' the hash.
                                                            strHashCurrentValue = strAppendLineBreak & strHashCurrentValue
                                                        End If

                                                        'append information
                                                        My.Computer.FileSystem.WriteAllText(strDestination, strHashCurrentValue, True)

                                                        'overwrite information
                                                    Else
                                                        My.Computer.FileSystem.WriteAllText(strDestination, strHashCurrentValue, False)

                                                    End If

                                                End If

                                            End If

                                        End If

                                    End If

                                End If

                            End If

                        Next

                    Else
                        ' A value without :: is a syntax error, so even a bare path needs at least
                        ' one option.
                        strErrorBack = " - FILE HASH: There is a syntax error.  The syntax is SOURCE::ALGORITHM::ARGS.  Try again using the 'Add Condition' tool."
                        boolRunErrors = True
                    End If

                Case "RUN VIA CMD /C"
                    EventArrayAdd("42|evt|Macro action - Running ACTION: " & strAction & " - CMD /C " & strValue & "|evt|2", "macro")
                    'Run the cmd.exe cmd /c string
                    Try
                        ' Any exception in this branch, such as cmd.exe failing to start, is
                        ' swallowed by the inner Catch and sets no error flag.
                        Dim strSplit As String()
                        Dim strElement As String
                        Dim strSubValue As String
                        Dim boolPassToStdOut As Boolean
                        Dim boolPassToStdErr As Boolean

                        ' Segments equal to OUTPUT or ERROR, in any case, are flags. The last
                        ' other non-empty segment becomes the command.
                        If strValue.ToUpper.Contains("::") Then

                            strSplit = Split(strValue, "::")

                            For Each strElement In strSplit
                                If strElement.ToUpper = "OUTPUT" Then
                                    boolPassToStdOut = True
                                ElseIf strElement.ToUpper = "ERROR" Then
                                    boolPassToStdErr = True
                                Else
                                    If strElement <> "" Then strSubValue = strElement
                                End If
                            Next

                            ' Without OUTPUT the command is the whole value, flags and ::
                            ' included. ERROR then has no effect, because the no-pipe path below
                            ' is taken.
                            If boolPassToStdOut = False Then
                                strSubValue = strValue
                            End If

                        Else
                            strSubValue = strValue
                        End If

                        strValue = "/C " & strSubValue

                        'no pipe:
                        If boolPassToStdOut = False Then
                            ' Without OUTPUT, cmd.exe is started and not waited on, and the macro
                            ' moves on at once.
                            Process.Start("cmd.exe", strValue)

                            'pipe stdout to strStdOut:
                        Else
                            Dim cmd As New Process()
                            Dim startInfo As New ProcessStartInfo("cmd.exe", strValue)
                            Dim strStdOut As String

                            ' Redirecting output requires UseShellExecute False. ReadToEnd on
                            ' standard output blocks until the command closes it, so with OUTPUT
                            ' the macro waits for the command.
                            startInfo.UseShellExecute = False
                            startInfo.RedirectStandardOutput = True
                            startInfo.RedirectStandardError = boolPassToStdErr
                            cmd.StartInfo = startInfo
                            cmd.Start()
                            ' Standard error is read alongside, so neither pipe fills while the other is read.
                            Dim tskStdErr = If(boolPassToStdErr, cmd.StandardError.ReadToEndAsync(), Nothing)

                            Using srOutput As StreamReader = cmd.StandardOutput
                                strStdOut = srOutput.ReadToEnd
                            End Using

                            If boolPassToStdOut = True Then
                                ' The captured text is stored in the STDOUT string variable. With
                                ' ERROR, STDERR is filled the same way from the stderr task.
                                If Condition_RUN_DeclareVariables("STDOUT", strStdOut, "string") = True Then
                                    EventArrayAdd("42|evt|Macro action - Variable (STDOUT = " & strStdOut & ")|evt|2", "macro")
                                Else
                                    strErrorBack = " - Condition Define String Variable: Could not define the variable.  The variable 'STDOUT' is not a valid variable"
                                    boolRunErrors = True
                                End If
                            End If

                            If boolPassToStdErr = True Then
                                ' Result blocks until the stderr read task has finished.
                                If Condition_RUN_DeclareVariables("STDERR", tskStdErr.Result, "string") = True Then
                                    EventArrayAdd("42|evt|Macro action - Variable (STDERR = " & tskStdErr.Result & ")|evt|2", "macro")
                                Else
                                    strErrorBack = " - Condition Define String Variable: Could not define the variable.  The variable 'STDERR' is not a valid variable"
                                    boolRunErrors = True
                                End If
                            End If

                        End If

                    Catch ex As Exception

                    End Try

                Case "RUN VIA CMD /K"
                    EventArrayAdd("42|evt|Macro action - Running ACTION: " & strAction & " - CMD /K " & strValue & "|evt|2", "macro")
                    'Run the cmd.exe cmd /k string
                    strValue = "/K " & strValue
                    ' /K keeps the command window open after the command ends. The process is not
                    ' waited on.
                    Process.Start("cmd.exe", strValue)

                Case "RUN PROGRAM"
                    ' RUN PROGRAM is path or path::arguments. Segments past the second are
                    ' ignored.
                    Dim strSplit As String() = Split(strValue, "::")
                    If strSplit.Count = 1 Then
                        Process.Start(strValue)
                    Else
                        Process.Start(strSplit(0), strSplit(1))
                    End If

                Case "KILL PROCESS NAME"
                    Dim boolKill As Boolean
                    For Each strProcess As Process In System.Diagnostics.Process.GetProcesses
                        ' ProcessName is compared exactly and case-sensitively, and it carries no
                        ' .exe extension: 'app' matches a running app.exe, but 'app.exe' does not.
                        ' Every matching process is sent a kill.
                        If strProcess.ProcessName.ToString = strValue Then
                            ' A process that cannot be killed throws to the outer Catch, which
                            ' ends the loop with any later matches left running.
                            strProcess.Kill()
                            boolKill = True
                        End If
                    Next

                    If boolKill = True Then
                        EventArrayAdd("42|evt|Macro action - Kill Process (" & strValue & ") - KILL SENT|evt|2", "macro")
                    Else
                        ' Not finding the process is logged as an ordinary entry, not as a warning
                        ' or an error.
                        EventArrayAdd("42|evt|Macro action - Kill Process (" & strValue & ") - Process not found|evt|2", "macro")
                    End If

                Case "KILL PROCESS ID"
                    Dim boolKill As Boolean
                    For Each strProcess As Process In System.Diagnostics.Process.GetProcesses
                        ' The id is compared as text, so the value must be the exact digits, with
                        ' no spaces or leading zeros.
                        If strProcess.Id.ToString = strValue Then
                            strProcess.Kill()
                            boolKill = True
                        End If
                    Next

                    If boolKill = True Then
                        EventArrayAdd("42|evt|Macro action - Kill Process ID (" & strValue & ") - KILL SENT|evt|2", "macro")
                    Else
                        EventArrayAdd("42|evt|Macro action - Kill Process ID (" & strValue & ") - Process not found|evt|2", "macro")
                    End If

                Case "WAIT MILLISECONDS"
                    EventArrayAdd("42|evt|Macro action - Thread sleeping for " & strValue & " milliseconds|evt|2", "macro")
                    ' CInt rounds the value, and a non-numeric value throws to the outer Catch.
                    ' STOP cannot cut this sleep short.
                    Thread.Sleep(CInt(strValue))

                Case "WAIT SECONDS"
                    EventArrayAdd("42|evt|Macro action - Thread sleeping for " & strValue & " seconds|evt|2", "macro")
                    ' Waits longer than two seconds run as whole-second steps of 999 ms, with a
                    ' boolStop check before each, so STOP takes effect within about a second. CInt
                    ' rounds half to even: '2.5' gives 2 steps and '3.5' gives 4.
                    If CDbl(strValue) > 2 Then
                        Dim intSeconds As Integer = CInt(strValue)

                        For intSec As Integer = 1 To intSeconds
                            If boolStop = True Then
                                ' Returning on stop also skips the UDP cleanup below.
                                Exit Sub
                            End If
                            Thread.Sleep(999)
                        Next
                    Else
                        ' Waits of two seconds or less are one sleep that cannot be interrupted:
                        ' '1.5' sleeps 1500 ms.
                        Thread.Sleep(CInt(strValue * 1000))
                    End If

                Case "WAIT MINUTES"
                    EventArrayAdd("42|evt|Macro action - Thread sleeping for " & strValue & " minutes|evt|2", "macro")

                    ' Minutes become whole seconds, then steps of 990 ms with a stop check before
                    ' each. '1.5' gives 90 steps, about 89 seconds in all.
                    Dim intSeconds As Integer = CInt(strValue * 60)
                    Dim intSecondsStored As Integer = intSeconds
                    For intSec As Integer = 1 To intSecondsStored
                        If boolStop = True Then
                            Exit Sub
                        End If
                        Thread.Sleep(990)
                    Next

                Case "WAIT HOURS"
                    EventArrayAdd("42|evt|Macro action - Thread sleeping for " & strValue & " hours|evt|2", "macro")

                    ' Hours work the same way: '2' gives 7200 steps of 990 ms, with boolStop
                    ' checked before each.
                    Dim intSeconds As Integer = CInt(strValue * 60 * 60)
                    Dim intSecondsStored As Integer = intSeconds
                    For intSec As Integer = 1 To intSecondsStored
                        If boolStop = True Then
                            Exit Sub
                        End If
                        Thread.Sleep(990)
                    Next

                Case "DOWNLOAD FROM URI"
                    EventArrayAdd("42|evt|Macro action - Running ACTION: " & strAction & " - URI(" & strValue & ")|evt|2", "macro")
                    strConditionalDisplay = "Download from URI"

                    Dim strSplit As String()
                    Dim strUri As String
                    Dim strLocalDestination As String
                    Dim strArg3 As String

                    ' DOWNLOAD FROM URI expects LOCALFOLDER::URI, folder first, then an optional
                    ' third and fourth segment. With three segments the third is WAIT, NO_WAIT or
                    ' an extra argument. With four, the third is the extra argument and the fourth
                    ' is WAIT, where any other word means no wait.
                    strSplit = Split(strValue, "::")

                    If strSplit.Count >= 1 Then
                        strUri = strSplit(1)
                        strLocalDestination = strSplit(0)

                        If strSplit.Count = 3 Then

                            If strSplit(2).ToUpper = "WAIT" Then
                                ' boolWait is shared state. A three-segment value whose third part
                                ' is neither WAIT nor NO_WAIT leaves it as an earlier action set
                                ' it.
                                boolWait = True
                            ElseIf strSplit(2).ToUpper = "NO_WAIT" Then
                                boolWait = False
                            Else
                                strArg3 = strSplit(2)
                            End If

                        ElseIf strSplit.Count = 4 Then

                            strArg3 = strSplit(2)

                            If strSplit(3).ToUpper = "WAIT" Then
                                boolWait = True
                            Else
                                boolWait = False
                            End If

                        Else
                            ' Two segments always mean no wait.
                            boolWait = False
                        End If

                        ' The local folder must already exist, and UpdateCheck must report the URI
                        ' reachable, before the download is requested.
                        If My.Computer.FileSystem.DirectoryExists(strLocalDestination) Then

                            strConditionalDisplay = "Download from URI - checking URI reachable"
                            'check uri exists
                            If UpdateCheck(strUri) = True Then
                                EventArrayAdd("43|evt|Macro action - URI (" & strUri & ") is reachable.  Starting download|evt|2", "macro")

                                'begin the download
                                strConditionalDisplay = strValue
                                ' The download is not performed in this branch. The whole value
                                ' goes into strConditionalDisplay, and
                                ' boolConditionalStartDownload is raised as the request.
                                boolConditionalStartDownload = True

                                'create pause
                                Thread.Sleep(500)

                                If boolWait = True Then

                                    ' With WAIT, after the 500 ms pause and a further 1000 ms, the
                                    ' thread polls boolConditionalDownloadingNow every 150 ms. If
                                    ' that flag is still False by then, the loop ends at once
                                    ' without waiting.
                                    Thread.Sleep(1000)

                                    Do While boolConditionalDownloadingNow = True
                                        Thread.Sleep(150)
                                    Loop

                                End If

                            Else
                                EventArrayAdd("43|evt|Macro action - URI (" & strUri & ") is NOT reachable|evt|2", "macro")
                                ' An unreachable URI is a run error, and so is a missing local
                                ' folder.
                                strErrorBack = " - Condition Download from URI: Could not hit " & strUri
                                boolRunErrors = True
                            End If

                        Else
                            strErrorBack = " - Condition Download from URI: Could not find local destination " & strLocalDestination
                            boolRunErrors = True
                        End If
                    End If

                Case "SEND UDP PACKET STRING"
                    EventArrayAdd("42|evt|Macro action - Running ACTION: " & strAction & " - UDP Packet String(" & strValue & ")|evt|2", "macro")
                    ' The converted value is sent as the packet text through SendPacketString.
                    SendPacketString(True, False, strValue)

                Case "MOUSE MOVEMENT"
                    'MOUSE MOVEMENT | X-200:Z
                    If strValue.Contains("-") Then
                        ' Only a value containing a dash is passed on, as in 200-300:5 for X-Y:Z.
                        ' A value without one is a syntax error.
                        Condition_RUN_MouseMovement(strValue)
                    Else
                        strErrorBack = " - Condition MOUSE MOVEMENT: There is a syntax error.  The format is MOUSE MOVEMENT | X-Y:Z.  Try declaring the action again using the 'Add Condition' tool."
                        boolRunErrors = True
                    End If

                Case "MOUSE CLICK"
                    'left click at 0 with 0 time delay
                    'left click at %VariableName% with % time delay
                    strValue = strValue.ToLower
                    ' MOUSE CLICK reads a phrase by deleting its fixed words from the lower-cased
                    ' value. For 'left click at 100 200 3 times with 50 ms delay', the removals
                    ' leave 'left 100 200 3 50': button, X, Y, click count and delay in ms.
                    Dim strValueTrimmed As String = ""
                    strValueTrimmed = strValue.Replace(" click at", "") 'left 2 with 2 ms delay
                    Dim strClickLMR As String
                    Dim strXpos As String
                    Dim strYpos As String
                    Dim strClickX As String = "0"
                    Dim strClickDelay As String = "0"
                    Dim boolMultiClick As Boolean = False
                    Dim boolMouseLockDuringMultiClick As Boolean = False
                    Dim boolFirstClick As Boolean = True
                    Dim boolDebugDisplay As Boolean = False
                    ' times must be present for the count to apply. Without it the count token is
                    ' still read, but it is replaced by 1 further down.
                    If strValueTrimmed.Contains("times") Then
                        strValueTrimmed = strValueTrimmed.Replace(" times", "")
                        boolMultiClick = True
                    End If
                    strValueTrimmed = strValueTrimmed.Replace(" with", "") ' 10 ms delay
                    strValueTrimmed = strValueTrimmed.Replace(" ms delay", "") '2 (value) this is the delay.
                    'if contains and lock the mouse then set boolmouselock = true
                    If strValueTrimmed.Contains(" and lock the mouse") Then
                        ' The optional phrases are stripped before splitting so they do not turn
                        ' into extra tokens.
                        strValueTrimmed = strValueTrimmed.Replace(" and lock the mouse", "")
                        boolMouseLockDuringMultiClick = True
                    End If
                    'if contains show debug output
                    If strValueTrimmed.Contains(" show debug output") Then
                        strValueTrimmed = strValueTrimmed.Replace(" show debug output", "")
                        boolDebugDisplay = True
                    End If

                    Dim strSplit As String() = Split(strValueTrimmed.ToLower.Trim, " ")
                    ' Fewer than three tokens means no button and position were given. The branch
                    ' then does nothing and sets no error.
                    If strSplit.Count < 3 Then
                    Else
                        strClickLMR = strSplit(0)
                        strXpos = strSplit(1)
                        strYpos = strSplit(2)

                        ' An x in either coordinate keeps that axis of the current cursor
                        ' position, so 'left click at x 300' moves the cursor only vertically.
                        If strXpos = "x" Then strXpos = System.Windows.Forms.Cursor.Position.X
                        If strYpos = "x" Then strYpos = System.Windows.Forms.Cursor.Position.Y

                        If boolDebugDisplay = True Then
                            EventArrayAdd("42|evt|Macro action - Moving mouse to Xpos:" & strXpos & " Ypos:" & strYpos & "|evt|2", "macro")
                        End If

                        'move the mouse to the coords
                        System.Windows.Forms.Cursor.Position = New Point(strXpos, strYpos)

                        'strClickX is the value of number of clicks
                        If strSplit.Count < 4 Then
                        Else
                            ' Count and delay are optional tokens. When they are missing, the
                            ' defaults of 0 clicks and 0 ms stay.
                            strClickX = strSplit(3)
                        End If

                        'strClickDelay is the delay in ms between clicks
                        If strSplit.Count < 5 Then
                        Else
                            strClickDelay = strSplit(4)
                        End If

                        'single click unless times was passed
                        If boolMultiClick = False Then
                            ' A single click is forced when times was absent, whatever count token
                            ' was given.
                            strClickX = 1
                        End If

                        Dim sw As New System.Diagnostics.Stopwatch
                        ' The stopwatch times the whole click loop, delays included, for the
                        ' summary entry.
                        sw.Start()
                        'execute the mouse click
                        For i As Integer = 1 To strClickX
                            'if the mouse is locked then move it back to the coords after the first click
                            If boolMouseLockDuringMultiClick = True Then
                                ' With lock, the cursor is moved back to the target before every
                                ' click after the first, undoing any movement in between.
                                If boolFirstClick = False Then
                                    If boolDebugDisplay = True Then
                                        EventArrayAdd("42|evt|Macro action - Moving mouse to Xpos:" & strXpos & " Ypos:" & strYpos & "|evt|2", "macro")
                                    End If
                                    System.Windows.Forms.Cursor.Position = New Point(strXpos, strYpos)
                                Else
                                    boolFirstClick = False
                                End If
                            End If

                            Select Case strClickLMR
                                Case "left"
                                    If boolDebugDisplay = True Then
                                        EventArrayAdd("42|evt|Macro action - Performing " & i & " of " & strClickX & " " & strClickLMR & " click|evt|2", "macro")
                                    End If
                                    LeftClick()
                                Case "right"
                                    RightClick()
                                    If boolDebugDisplay = True Then
                                        EventArrayAdd("42|evt|Macro action - Performing " & i & " of " & strClickX & " " & strClickLMR & " click|evt|2", "macro")
                                    End If
                                Case "middle"

                                    MiddleClick()

                                    If boolDebugDisplay = True Then
                                        EventArrayAdd("42|evt|Macro action - Performing " & i & " of " & strClickX & " " & strClickLMR & " click|evt|2", "macro")
                                    End If
                                Case Else
                                    'run error log because the mouse keyword is invalid
                                    strErrorBack = " - " & strClickLMR & " Is Not a valid mouse press.  It must be LEFT, Right, Or MIDDLE."
                                    ' Any other button word is an error that ends the loop. The
                                    ' summary entry below is still written.
                                    boolRunErrors = True
                                    Exit For
                            End Select

                            ' The delay follows every click, including the last one. A non-numeric
                            ' delay throws to the outer Catch.
                            If CInt(strClickDelay) > 0 Then
                                If boolDebugDisplay = True Then
                                    EventArrayAdd("42|evt|Macro action - Delaying for " & strClickDelay & " ms|evt|2", "macro")
                                End If
                                Thread.Sleep(CInt(strClickDelay))
                            End If
                        Next

                        sw.Stop()
                        ' The summary shows the requested count, not how many clicks were made
                        ' before an early exit.
                        EventArrayAdd("42|evt|Macro action - Finished Mouse Click (" & strClickX & " clicks in " & sw.Elapsed.TotalSeconds & " seconds)|evt|2", "macro")
                    End If

                Case "MOVE MOUSE TO CURSOR"
                    Dim intX As Integer = System.Windows.Forms.Cursor.Position.X
                    Dim intY As Integer = System.Windows.Forms.Cursor.Position.Y

                    ' The cursor is set to its own position and its clip rectangle is cleared, so
                    ' this action releases any cursor confinement without moving the pointer.
                    System.Windows.Forms.Cursor.Position = New Point(intX, intY)
                    System.Windows.Forms.Cursor.Clip = System.Drawing.Rectangle.Empty

                Case "DEFINE PIXEL RANGE VARIABLE"
                    EventArrayAdd("42|evt|Macro action - DEFINE PIXEL RANGE VARIABLE: (" & strValue & ")|evt|2", "macro")
                    'define pixel range variable
                    If Condition_Run_PixelRangeCapture(strValue) = False Then
                        boolRunErrors = True
                    End If

                Case "DEFINE BOOLEAN VARIABLE"
                    'DEFINE BOOLEAN VARIABLE
                    'format: %BOOLEAN(n)%::True
                    Dim strSplit As String() = Split(strValue, "::")
                    If strSplit.Count = 0 Then
                        strErrorBack = " - Condition Define Boolean Variable: Could not define the variable.  The format is %BOOLEAN(n)%::VariableText.  Try declaring the action again"
                        boolRunErrors = True
                    Else
                        ' DEFINE BOOLEAN needs NAME::VALUE, so a value without :: fails with a
                        ' format error.
                        If strSplit.Count = 1 Then
                            strErrorBack = " - Condition Define Boolean Variable: Could not define the variable.  The format is %BOOLEAN(n)%::VariableText.  Try declaring the action again"
                            boolRunErrors = True
                        Else
                            Dim strVariable As String = strSplit(0)
                            Dim strVariableValue As String = strSplit(1)
                            Dim strWarningText As String
                            ' A name without a leading % gets one on each side, and a name with
                            ' only a leading % gets a closing one: FLAG and %FLAG both become
                            ' %FLAG%. Each correction is logged as a warning. An empty name throws
                            ' at the index and the outer Catch reports it.
                            If strVariable(0) <> "%" Then
                                strWarningText = strVariable
                                strVariable = strVariable.Insert(0, "%")
                                strVariable = strVariable.Insert(strVariable.Length, "%")
                                EventArrayAdd("2|evt|Macro action - Variable '" & strWarningText & "' auto corrected to '" & strVariable & "'|evt|2", "warning")
                            Else
                                If strVariable(strVariable.Length - 1) <> "%" Then
                                    strWarningText = strVariable
                                    strVariable = strVariable.Insert(strVariable.Length, "%")
                                    EventArrayAdd("2|evt|Macro action - Variable '" & strWarningText & "' auto corrected to '" & strVariable & "'|evt|2", "warning")
                                End If
                            End If

                            ' The value is converted again before it is declared, and the log
                            ' entry shows the variable converted back to what it now holds.
                            If Condition_RUN_DeclareVariables(strVariable, Condition_ConvertVariables(strVariableValue, ""), "boolean") = True Then
                                EventArrayAdd("42|evt|Macro action - Variable (" & strVariable & "(" & strVariableValue & ") = " & Condition_ConvertVariables(strVariable, "") & "|evt|2", "macro")
                            Else
                                strErrorBack = " - Condition Define String Variable: Could not define the variable.  The variable '" & strVariable & "' is not a valid variable"
                                boolRunErrors = True
                            End If
                        End If
                    End If

                Case "DEFINE STRING VARIABLE"
                    'DEFINE STRING VARIABLE
                    'format: %STRING(n)%::VariableText
                    'format: %STRING(1)%::CAT FISH DOG::DELIM= ::LIMIT=999999
                    Dim strSplit As String() = Split(strValue, "::")
                    If strSplit.Count = 0 Then
                        strErrorBack = " - Condition Define String Variable: Could not define the variable.  The format is %STRING(n)%::VariableText.  Try declaring the action again"
                        boolRunErrors = True
                    Else
                        If strSplit.Count = 1 Then
                            strErrorBack = " - Condition Define String Variable: Could not define the variable.  The format is %STRING(n)%::VariableText.  Try declaring the action again"
                            boolRunErrors = True
                        Else
                            Dim strVariable As String = strSplit(0)
                            ' The value segment is converted before use, but the plain log entry
                            ' below prints it unconverted.
                            Dim strVariableValue As String = Condition_ConvertVariables(strSplit(1), "")
                            Dim strWarningText As String

                            If strVariable(0) <> "%" Then
                                strWarningText = strVariable
                                strVariable = strVariable.Insert(0, "%")
                                strVariable = strVariable.Insert(strVariable.Length, "%")
                                EventArrayAdd("2|evt|Macro action - Variable '" & strWarningText & "' auto corrected to '" & strVariable & "'|evt|2", "warning")
                            Else
                                If strVariable(strVariable.Length - 1) <> "%" Then
                                    strWarningText = strVariable
                                    strVariable = strVariable.Insert(strVariable.Length, "%")
                                    EventArrayAdd("2|evt|Macro action - Variable '" & strWarningText & "' auto corrected to '" & strVariable & "'|evt|2", "warning")
                                End If
                            End If

                            'split items
                            If strValue.Contains("::DELIM=") Then

                                ' DELIM mode splits one text into several variables. %STRING%::CAT
                                ' FISH DOG::DELIM= ::LIMIT=0 stores CAT in %STRING%, FISH in
                                ' %STRING1% and DOG in %STRING2%.
                                Dim strSplit2 As String() = Split(strValue, "::")

                                If strSplit2(0) = strSplit(0) Then
                                    Dim strDelim As String
                                    Dim strLimit As String
                                    'string to process
                                    Dim strProcess As String
                                    Dim strVariableModifier As String
                                    Dim intVariableModifier As Integer
                                    ' Segments starting DELIM= and LIMIT= set those options,
                                    ' matched case-sensitively. The name segment is skipped. Any
                                    ' other segment becomes the text to split, converted first,
                                    ' with the last such segment winning. The delimiter is the
                                    ' text after DELIM= up to any further =, so DELIM= followed by
                                    ' a space gives a space.
                                    For Each item As String In strSplit2
                                        If item.StartsWith("DELIM=") Then
                                            Dim strSplitDelim As String() = Split(item, "=")
                                            strDelim = strSplitDelim(1)
                                        ElseIf item.StartsWith("LIMIT=") Then
                                            Dim strSplitLimit As String() = Split(item, "=")
                                            strLimit = strSplitLimit(1)
                                        ElseIf item = strSplit(0) Then
                                            'variable
                                        Else
                                            strProcess = Condition_ConvertVariables(item, "")
                                        End If
                                    Next

                                    'check the variable format
                                    If strVariable(0) <> "%" Then
                                        strWarningText = strVariable
                                        strVariable = strVariable.Insert(0, "%")
                                        strVariable = strVariable.Insert(strVariable.Length, "%")
                                        EventArrayAdd("2|evt|Macro action - Variable '" & strWarningText & "' auto corrected to '" & strVariable & "'|evt|2", "warning")
                                    Else
                                        If strVariable(strVariable.Length - 1) <> "%" Then
                                            strWarningText = strVariable
                                            strVariable = strVariable.Insert(strVariable.Length, "%")
                                            EventArrayAdd("2|evt|Macro action - Variable '" & strWarningText & "' auto corrected to '" & strVariable & "'|evt|2", "warning")
                                        End If
                                    End If

                                    strVariableModifier = strVariable.Replace("%", "")
                                    intVariableModifier = 0
                                    ' When the name ends in a digit, CleanString of the name gives
                                    ' the number that later names count up from. Otherwise
                                    ' counting starts at 0, and the first extra row goes to the
                                    ' name with 1 appended.
                                    If IsNumeric(strVariableModifier(strVariableModifier.Length - 1)) = True Then
                                        intVariableModifier = CleanString(strVariableModifier)
                                    End If

                                    ' A missing or non-numeric LIMIT becomes 0 with a warning, and
                                    ' 0 means no limit.
                                    If IsNumeric(strLimit) = False Then
                                        EventArrayAdd("2|evt|Macro action - Value '" & strLimit & "' for LIMIT has been autocorrected to 0'|evt|2", "warning")
                                        strLimit = 0
                                    End If

                                    ' Text that does not contain the delimiter is an error, so a
                                    ' single value cannot be assigned in this mode.
                                    If strProcess.Contains(strDelim) Then
                                        Dim allData As String() = Split(strProcess, strDelim)
                                        Dim intRowCount As Integer = 0
                                        For Each row As String In allData
                                            If intRowCount = 0 Then
                                                If Condition_RUN_DeclareVariables(strVariable, row, "string") = True Then
                                                    EventArrayAdd("42|evt|Macro action - Variable (" & strVariable & " = " & row & ")|evt|2", "macro")
                                                Else
                                                    strErrorBack = " - Condition Define String Variable: Could not define the variable.  The variable '" & strVariable & "' is not a valid variable"
                                                    boolRunErrors = True
                                                End If
                                                If intVariableModifier = 0 Then
                                                    strVariableModifier = strVariableModifier.Replace("%", "")
                                                    strVariableModifier = "%" & strVariableModifier & intVariableModifier & "%"
                                                End If
                                            Else
                                                strVariableModifier = strVariableModifier.Replace("%", "")
                                                ' Each later row replaces the current number in the
                                                ' name with the next one, so %STRING1% becomes
                                                ' %STRING2%. The Replace acts on every occurrence of
                                                ' those digits in the name.
                                                strVariableModifier = strVariableModifier.Replace(intVariableModifier, intVariableModifier + 1)
                                                strVariableModifier = "%" & strVariableModifier & "%"
                                                If Condition_RUN_DeclareVariables(strVariableModifier, row, "string") = True Then
                                                    EventArrayAdd("42|evt|Macro action - Variable (" & strVariableModifier & " = " & row & ")|evt|2", "macro")
                                                Else
                                                    strErrorBack = " - Condition Define String Variable: Could not define the variable.  The variable '" & strVariableModifier & "' is not a valid variable"
                                                    boolRunErrors = True
                                                End If
                                                intVariableModifier += 1
                                            End If

                                            intRowCount += 1

                                            ' LIMIT counts rows, the first one included. LIMIT=2
                                            ' with CAT FISH DOG assigns CAT and FISH and then
                                            ' returns, which skips the UDP cleanup.
                                            If strLimit <> 0 Then
                                                If intRowCount = strLimit Then
                                                    EventArrayAdd("42|evt|Macro action - LIMIT (" & strLimit & ") reached.  Stopping variable assignments|evt|2", "macro")
                                                    Exit Sub
                                                End If
                                            End If
                                        Next
                                    Else
                                        strErrorBack = " - DELIM: " & strDelim & "' was not found in '" & strProcess & "' aborting this variable assignment."
                                        boolRunErrors = True
                                    End If
                                Else
                                    strErrorBack = " DELIM= was found however the action is formatted incorrectly.  Example:  %STRING%::CAT DOG FISH::DELIM= ::LIMIT=0"
                                    boolRunErrors = True
                                End If

                            Else

                                ' Without DELIM, the converted value is stored in the one named
                                ' variable.
                                If Condition_RUN_DeclareVariables(strVariable, strVariableValue, "string") = True Then
                                    EventArrayAdd("42|evt|Macro action - Variable (" & strVariable & " = " & strSplit(1) & ")|evt|2", "macro")

                                Else
                                    strErrorBack = " - Condition Define String Variable: Could not define the variable.  The variable '" & strVariable & "' is not a valid variable"
                                    boolRunErrors = True
                                End If
                            End If
                        End If
                    End If

                Case "DEFINE ARRAY VARIABLE"
                    'DEFINE ARRAY VARIABLE
                    'format: %ARRAY%.LISTTOARRAY(path)
                    'format: %ARRAY%::VariableText

                    Dim strSplit As String() = Split(strValue, "::")

                    If strSplit.Count = 0 Then
                        If strValue.ToUpper.StartsWith("%ARRAY%.") Then
                        Else
                            strErrorBack = " - Condition Define Array Variable: Could not define the variable.  The format is %ARRAY%::VariableText.  Try declaring the action again"
                            boolRunErrors = True
                        End If
                    Else
                        If strSplit.Count = 1 Then
                            ' A single segment is only accepted as a function call such as
                            ' %ARRAY%.LISTTOARRAY(path). The whole value is passed to
                            ' Condition_RUN_DeclareVariables with an empty value, once for each
                            ' dot-separated piece after the first.
                            If strValue.ToUpper.StartsWith("%ARRAY%.") Then
                                'eg: %ARRAY%.LISTTOARRAY(path)

                                Dim arrayDesign As String() = Split(strValue, ".")
                                If arrayDesign.Count > 1 Then
                                    Dim intArrayCount As Integer = 0

                                    For Each singleArray As String In arrayDesign

                                        If intArrayCount = 0 Then
                                            intArrayCount += 1

                                        Else

                                            If Condition_RUN_DeclareVariables(strValue, "", "array") = True Then
                                                EventArrayAdd("42|evt|Macro action - ARRAY function successfull|evt|2", "macro")
                                            Else
                                                strErrorBack = " - Condition Define Array Variable: The array function is invalid"
                                                boolRunErrors = True
                                            End If
                                        End If

                                    Next

                                Else
                                    'THROW ERROR
                                    strErrorBack = " - Condition Define Array Variable: The array function is invalid"
                                    boolRunErrors = True
                                End If

                            Else

                                'THROW ERROR
                                strErrorBack = " - Condition Define Array Variable: Could not define the variable.  The format is %ARRAY%::VariableText.  Try declaring the action again"
                                boolRunErrors = True

                            End If

                        Else
                            ' The NAME::VALUE form gets the same name auto-correction as the other
                            ' variable types, and then the converted value is declared as an
                            ' array.
                            Dim strVariable As String = strSplit(0)
                            Dim strVariableValue As String = strSplit(1)
                            Dim strWarningText As String

                            If strVariable(0) <> "%" Then
                                strWarningText = strVariable
                                strVariable = strVariable.Insert(0, "%")
                                strVariable = strVariable.Insert(strVariable.Length, "%")
                                EventArrayAdd("2|evt|Macro action - Variable '" & strWarningText & "' auto corrected to '" & strVariable & "'|evt|2", "warning")
                            Else
                                If strVariable(strVariable.Length - 1) <> "%" Then
                                    strWarningText = strVariable
                                    strVariable = strVariable.Insert(strVariable.Length, "%")
                                    EventArrayAdd("2|evt|Macro action - Variable '" & strWarningText & "' auto corrected to '" & strVariable & "'|evt|2", "warning")
                                End If
                            End If

                            If Condition_RUN_DeclareVariables(strVariable, Condition_ConvertVariables(strVariableValue, ""), "array") = True Then
                                EventArrayAdd("42|evt|Macro action - Variable (" & strVariable & " = " & strVariableValue & ")|evt|2", "macro")
                            Else
                                strErrorBack = " - Condition Define Array Variable: Could not define the variable.  The variable '" & strVariable & "' is not a valid variable"
                                boolRunErrors = True
                            End If
                        End If
                    End If

                Case "DEFINE INTEGER VARIABLE"
                    'DEFINE INTEGER VARIABLE
                    'format: %INTEGER(n)%::1
                    Dim strSplit As String() = Split(strValue, "::")
                    Dim strIncrement As String

                    If strSplit.Count = 0 Then
                        strErrorBack = " - Condition Define Integer Variable: Could not define the variable.  The format is %INTEGER(n)%::VariableNumber.  Try declaring the action again"
                        boolRunErrors = True
                        Exit Sub
                    Else
                        If strSplit.Count = 1 Then
                            strErrorBack = " - Condition Define Integer Variable: Could not define the variable.  The format is %INTEGER(n)%::VariableNumber.  Try declaring the action again"
                            boolRunErrors = True
                        Else
                            Dim strVariable As String = strSplit(0)
                            Dim strWarningText As String

                            ' Only the text after NAME:: is the value, so further :: are kept. For
                            ' %I%::a::b the value is a::b, found by removing the name's length
                            ' plus two characters.
                            If strSplit.Count = 2 Then
                                strIncrement = strSplit(1)
                            ElseIf strSplit.Count > 2 Then
                                strIncrement = strValue.Remove(0, strVariable.Length + 2)
                            End If

                            If strVariable(0) <> "%" Then
                                strWarningText = strVariable
                                strVariable = strVariable.Insert(0, "%")
                                strVariable = strVariable.Insert(strVariable.Length, "%")
                                EventArrayAdd("2|evt|Macro action - Variable '" & strWarningText & "' auto corrected to '" & strVariable & "'|evt|2", "warning")
                            Else
                                If strVariable(strVariable.Length - 1) <> "%" Then
                                    strWarningText = strVariable
                                    strVariable = strVariable.Insert(strVariable.Length, "%")
                                    EventArrayAdd("2|evt|Macro action - Variable '" & strWarningText & "' auto corrected to '" & strVariable & "'|evt|2", "warning")
                                End If
                            End If
                            ' strErrorBack is cleared so that a message set by
                            ' Condition_RUN_DeclareVariables survives. The generic text is used
                            ' only when that call left none.
                            strErrorBack = ""
                            If Condition_RUN_DeclareVariables(strVariable, strIncrement, "integer") = True Then
                                EventArrayAdd("42|evt|Macro action - Variable (" & strVariable & " = " & strIncrement & ")|evt|2", "macro")
                            Else
                                If strErrorBack = "" Then strErrorBack = " - Condition Define Integer Variable: Could not define the variable.  The variable '" & strVariable & "' is not a valid variable"
                                boolRunErrors = True
                            End If
                        End If
                    End If

                Case "DEFINE DECIMAL VARIABLE"
                    'DEFINE DECIMAL VARIABLE
                    'format: %DECIMAL(n)%::1.998
                    Dim strSplit As String() = Split(strValue, "::")
                    Dim strIncrement As String

                    If strSplit.Count = 0 Then
                        strErrorBack = " - Condition Define Decimal Variable: Could not define the variable.  The format is %DECIMAL(n)%::VariableNumber.  Try declaring the action again"
                        boolRunErrors = True
                        Exit Sub
                    Else
                        If strSplit.Count = 1 Then
                            strErrorBack = " - Condition Define Decimal Variable: Could not define the variable.  The format is %DECIMAL(n)%::VariableNumber.  Try declaring the action again"
                            boolRunErrors = True
                        Else
                            Dim strVariable As String = strSplit(0)
                            Dim strWarningText As String

                            ' The value is extracted exactly as for integers, so further ::
                            ' segments stay part of it.
                            If strSplit.Count = 2 Then
                                strIncrement = strSplit(1)
                            ElseIf strSplit.Count > 2 Then
                                strIncrement = strValue.Remove(0, strVariable.Length + 2)
                            End If

                            If strVariable(0) <> "%" Then
                                strWarningText = strVariable
                                strVariable = strVariable.Insert(0, "%")
                                strVariable = strVariable.Insert(strVariable.Length, "%")
                                EventArrayAdd("2|evt|Macro action - Variable '" & strWarningText & "' auto corrected to '" & strVariable & "'|evt|2", "warning")
                            Else
                                If strVariable(strVariable.Length - 1) <> "%" Then
                                    strWarningText = strVariable
                                    strVariable = strVariable.Insert(strVariable.Length, "%")
                                    EventArrayAdd("2|evt|Macro action - Variable '" & strWarningText & "' auto corrected to '" & strVariable & "'|evt|2", "warning")
                                End If
                            End If
                            ' As for integers, a message left by Condition_RUN_DeclareVariables
                            ' takes precedence over the generic text.
                            strErrorBack = ""
                            If Condition_RUN_DeclareVariables(strVariable, strIncrement, "decimal") = True Then
                                EventArrayAdd("42|evt|Macro action - Variable (" & strVariable & " = " & strIncrement & ")|evt|2", "macro")
                            Else
                                If strErrorBack = "" Then strErrorBack = " - Condition Define Decimal Variable: Could not define the variable.  The variable '" & strVariable & "' is not a valid variable"
                                boolRunErrors = True
                            End If
                        End If
                    End If

                Case "ENCRYPT FILE (AES)"
                    EventArrayAdd("42|evt|Macro action - Running ACTION: " & strAction & " - File(" & strValue & ")|evt|2", "macro")
                    strConditionalDisplay = "Encrypt File"
                    ' The first flag picks encrypt or decrypt, and the last picks a folder or a
                    ' single file. Condition_Run_EncryptDecrypt is called as a statement, so this
                    ' branch sets no error flag itself.
                    Condition_Run_EncryptDecrypt(True, strValue, False)

                Case "DECRYPT FILE (AES)"
                    EventArrayAdd("42|evt|Macro action - Running ACTION: " & strAction & " - File(" & strValue & ")|evt|2", "macro")
                    strConditionalDisplay = "Decrypt File"
                    Condition_Run_EncryptDecrypt(False, strValue, False)

                Case "ENCRYPT FOLDER (AES)"
                    EventArrayAdd("42|evt|Macro action - Running ACTION: " & strAction & " - Folder(" & strValue & ")|evt|2", "macro")
                    strConditionalDisplay = "Encrypt File"
                    Condition_Run_EncryptDecrypt(True, strValue, True)

                Case "DECRYPT FOLDER (AES)"
                    EventArrayAdd("42|evt|Macro action - Running ACTION: " & strAction & " - Folder(" & strValue & ")|evt|2", "macro")
                    strConditionalDisplay = "Decrypt File"
                    Condition_Run_EncryptDecrypt(False, strValue, True)

                Case "MESSAGE PROMPT"
                    EventArrayAdd("42|evt|Macro action - Running ACTION: " & strAction & " - Message(" & strValue & ")|evt|2", "macro")
                    ' MESSAGE PROMPT is message::title::timeout-or-style::style. The literal text
                    ' '\n', quotes included, becomes a line feed.
                    Dim strSplit As String() = Split(strValue, "::")
                    Dim strMessage As String = strSplit(0)
                    Dim strTitle As String = ""
                    Dim intTimeOut As Integer

                    If strSplit.Count > 1 Then
                        strTitle = strSplit(1)
                    End If

                    strMessage = strMessage.Replace("'\n'", vbLf)
                    If strSplit.Count > 2 Then
                        If IsNumeric(strSplit(2)) = False Then
                            ' A non-numeric third segment is the icon style. INFORMATION matches
                            ' as a prefix and the other styles exactly. Any other word is logged
                            ' and treated as a timeout of 0.
                            If strSplit(2).ToUpper.StartsWith("INFORMATION") Then
                                MsgBox(strMessage, MsgBoxStyle.Information, strTitle)
                                Exit Sub
                            ElseIf strSplit(2).ToUpper = "CRITICAL" Then
                                MsgBox(strMessage, MsgBoxStyle.Critical, strTitle)
                                Exit Sub
                            ElseIf strSplit(2).ToUpper = "EXCLAMATION" Then
                                MsgBox(strMessage, MsgBoxStyle.Exclamation, strTitle)
                                Exit Sub
                            ElseIf strSplit(2).ToUpper = "QUESTION" Then
                                MsgBox(strMessage, MsgBoxStyle.Question, strTitle)
                                Exit Sub
                            Else
                                EventArrayAdd("2|evt|Macro action - Message Prompt: The timeout value '" & strSplit(2) & "' is not numeric.  Auto correcting to '0'|evt|2", "war")
                                strSplit(2) = "0"
                            End If
                        End If
                        ' The implicit conversion to Integer rounds a fractional timeout.
                        intTimeOut = strSplit(2)

                        If intTimeOut > 0 Then
                            ' A positive timeout uses the WScript.Shell Popup, which closes by
                            ' itself after that many seconds.
                            Dim objWshShell As Object = CreateObject("WScript.Shell")
                            objWshShell.Popup(strMessage, intTimeOut, strTitle)
                            Exit Sub
                        Else
                            ' With a timeout of 0, the fourth segment may still choose the icon.
                            ' Otherwise the plain OK box below is shown.
                            If strSplit.Count > 3 Then
                                If strSplit(3).ToUpper.StartsWith("INFORMATION") Then
                                    MsgBox(strMessage, MsgBoxStyle.Information, strTitle)
                                    Exit Sub
                                ElseIf strSplit(3).ToUpper = "CRITICAL" Then
                                    MsgBox(strMessage, MsgBoxStyle.Critical, strTitle)
                                    Exit Sub
                                ElseIf strSplit(3).ToUpper = "EXCLAMATION" Then
                                    MsgBox(strMessage, MsgBoxStyle.Exclamation, strTitle)
                                    Exit Sub
                                ElseIf strSplit(3).ToUpper = "QUESTION" Then
                                    MsgBox(strMessage, MsgBoxStyle.Question, strTitle)
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If

                    ' MsgBox blocks the macro until the user closes the box.
                    MsgBox(strMessage, MsgBoxStyle.OkOnly, strTitle)

                Case "INPUT BOX"
                    EventArrayAdd("42|evt|Macro action - Running ACTION: " & strAction & "|evt|2", "macro")
                    ' INPUT BOX is message::title::VARIABLE, or message::title::anything::VARIABLE
                    ' for a yes/no question. The third segment is read before any count check, so
                    ' fewer than three segments throw to the outer Catch.
                    Dim strSplit As String() = Split(strValue, "::")
                    Dim strMessage As String = strSplit(0)
                    Dim strTitle As String = ""
                    Dim varType As String 'the variable the answer is stored in
                    Dim varReturn As String = "" 'the variable returned
                    If strSplit.Count > 1 Then
                        strTitle = strSplit(1)
                    End If

                    varType = strSplit(2).ToUpper
                    If strSplit.Count <= 3 Then
                        ' A cancelled input box returns an empty string. It is stored as it is,
                        ' unless the variable name contains INTEGER, in which case any non-numeric
                        ' answer becomes 0.
                        varReturn = InputBox(strMessage, strTitle, "", -1, -1)

                        If varType.Contains("INTEGER") = True Then
                            If IsNumeric(varReturn) = False Then
                                varReturn = "0"
                            End If
                        End If
                    Else

                        ' With four or more segments, the answer comes from a Yes/No box and the
                        ' variable name is the fourth segment, upper-cased. The stored text is YES
                        ' or NO.
                        varType = strSplit(3).ToUpper ' YESNO
                        Dim msgReturn As MsgBoxResult = MsgBox(strMessage, MsgBoxStyle.YesNo, strTitle)

                        If msgReturn = MsgBoxResult.Yes Then
                            varReturn = "YES"
                        Else
                            varReturn = "NO"
                        End If

                    End If

                    ' The variable name gets the same % auto-correction as the define actions and
                    ' is then declared with an empty type.
                    If varType(0) <> "%" Then
                        Dim strWarningText As String = varType
                        varType = varType.Insert(0, "%")
                        varType = varType.Insert(varType.Length, "%")
                        EventArrayAdd("2|evt|Macro action - Variable '" & strWarningText & "' auto corrected to '" & varType & "'|evt|2", "warning")
                    Else
                        If varType(varType.Length - 1) <> "%" Then
                            Dim strWarningText As String = varType
                            varType = varType.Insert(varType.Length, "%")
                            EventArrayAdd("2|evt|Macro action - Variable '" & strWarningText & "' auto corrected to '" & varType & "'|evt|2", "warning")
                        End If
                    End If

                    If Condition_RUN_DeclareVariables(varType, varReturn, "") = True Then
                        EventArrayAdd("42|evt|Macro action - InputBox (" & varType & "=" & varReturn & ")|evt|2", "macro")
                    Else
                        ' A failed declaration logs a warning and sets boolRunErrors but leaves
                        ' strErrorBack as it was.
                        EventArrayAdd("2|evt|Macro action - InputBox: The variable '" & varType & "' failed for this condition.  This variable is not valid|evt|2", "warning")
                        boolRunErrors = True
                    End If

                Case "COPY TO CLIPBOARD"
                    EventArrayAdd("42|evt|Macro action - Running ACTION: " & strAction & " - Object(" & strValue & ")|evt|2", "macro")

                    ' The clipboard requires a single-threaded apartment, so the text is set from
                    ' a new STA thread. The thread is not joined, so the action can return before
                    ' the text is on the clipboard.
                    Dim staThread As New System.Threading.Thread(Sub() Clipboard.SetText(strValue))
                    staThread.SetApartmentState(System.Threading.ApartmentState.STA)
                    staThread.Start()

                Case "PIXEL RANGE SAVE"
                    'PIXEL RANGE SAVE
                    'format: FROM VARIABLE name::AS FORMAT JPG::path
                    Dim strSplitValue As String() = Split(strValue, "::")
                    Dim imageType As System.Drawing.Imaging.ImageFormat = Imaging.ImageFormat.Bmp
                    Dim bmpImageCapture As System.Drawing.Bitmap
                    Dim strFileLocation As String

                    If strSplitValue.Count >= 2 Then
                        For Each strsubvalue As String In strSplitValue

                            strsubvalue = strsubvalue.Trim
                            If strsubvalue.ToUpper.StartsWith("FROM VARIABLE ") Then
                                ' The 14 characters removed are 'FROM VARIABLE ' with its trailing
                                ' space. The 10 removed further down are 'AS FORMAT '.
                                strsubvalue = strsubvalue.Remove(0, 14)
                                ' If no pixel range has been declared at all, any FROM VARIABLE
                                ' segment is an error.
                                If boolbmpCustomBmpVariablesIsDefined = True Then
                                    Try
                                        ' A numeric name indexes bmpCustomBmpVariables directly.
                                        ' Any other name is wrapped in % and converted first. A
                                        ' name already wrapped in % is refused by the Throw, which
                                        ' lands in the Catch below as an undeclared-variable
                                        ' error.
                                        If IsNumeric(strsubvalue) = True Then
                                            bmpImageCapture = bmpCustomBmpVariables(strsubvalue)
                                        Else
                                            If strsubvalue.StartsWith("%") = True And strsubvalue.EndsWith("%") = True Then
                                                Throw New System.Exception()
                                            End If
                                            bmpImageCapture = bmpCustomBmpVariables(Condition_ConvertVariables("%" & strsubvalue & "%", ""))
                                        End If
                                    Catch ex As Exception
                                        EventArrayAdd("3|evt|PIXEL RANGE SAVE: '" & strsubvalue & "' must be a declared pixel range|evt|1", "err")
                                        strErrorBack = " - The variable '" & strsubvalue & "' is not declared"
                                        boolRunErrors = True
                                        Exit Sub
                                    End Try
                                Else
                                    EventArrayAdd("3|evt|Macro action - PIXEL RANGE SAVE: '" & strsubvalue & "' must be a declared pixel range|evt|1", "err")
                                    strErrorBack = " - The variable '" & strsubvalue & "' is not declared"
                                    boolRunErrors = True
                                    Exit Sub
                                End If

                            ElseIf strsubvalue.ToUpper.StartsWith("AS FORMAT ") Then
                                strsubvalue = strsubvalue.Remove(0, 10)
                                strsubvalue = strsubvalue.ToUpper
                                Select Case strsubvalue
                                    Case "BMP"
                                        imageType = Imaging.ImageFormat.Bmp
                                    Case "JPEG"
                                        imageType = Imaging.ImageFormat.Jpeg
                                    Case "JPG"
                                        imageType = Imaging.ImageFormat.Jpeg
                                    Case "PNG"
                                        imageType = Imaging.ImageFormat.Png
                                    Case "GIF"
                                        imageType = Imaging.ImageFormat.Gif
                                    ' Unknown formats fall back to BMP with a warning.
                                    Case Else
                                        imageType = Imaging.ImageFormat.Bmp
                                        'correct the value to bmp and log warning.
                                        EventArrayAdd("2|evt|PIXEL RANGE SAVE: '" & strsubvalue & "' is not availabe as a format.  Defaulting to BMP...|evt|2", "war")
                                End Select
                            Else
                                ' Any segment that is neither of the two keywords must pass
                                ' IsValidFileNameOrPath, or the action ends with an error.
                                If IsValidFileNameOrPath(strsubvalue) = True Then
                                    strFileLocation = strsubvalue
                                Else
                                    'invalid
                                    EventArrayAdd("3|evt|Macro action - PIXEL RANGE SAVE: '" & strsubvalue & "' looks like it should be a path value but failed validation|evt|1", "err")
                                    strErrorBack = " - The value '" & strsubvalue & "' is not recognized"
                                    boolRunErrors = True
                                    Exit Sub
                                End If
                            End If
                        Next

                        ' A failed save is logged as an error entry but does not set
                        ' boolRunErrors.
                        If Condition_Run_PixelRangeSave(bmpImageCapture, strFileLocation, imageType) Then
                            EventArrayAdd("1|evt|Image Capture saved: " & strFileLocation & "|evt|1", "info")
                        Else
                            EventArrayAdd("3|evt|Image Capture failed to save: " & strFileLocation & "|evt|1", "err")
                        End If

                    Else
                        strErrorBack = " - The action is not formatted correctly"
                        boolRunErrors = True
                        Exit Sub
                    End If

                Case "PASTE FROM CLIPBOARD"
                    'PASTE FROM CLIPBOARD
                    Dim strClipBoardContents As String = "^{v}" 'this is Ctrl + V
                    EventArrayAdd("42|evt|Macro action - Paste Clipboard (" & strClipBoardContents & ")|evt|2", "macro")
                    ' SendWait blocks until the keystrokes are processed, and the paste goes to
                    ' whichever window has focus at that moment.
                    System.Windows.Forms.SendKeys.SendWait(strClipBoardContents)

                Case "INPUT FROM FILE"
                    'INPUT FROM FILE
                    'format: variable::refresh::filepath
                    'format: filepath
                    EventArrayAdd("42|evt|Macro action - Input from File: (" & strValue & ")|evt|2", "macro")
                    ' The whole value is lower-cased before splitting, so the variable name and
                    ' the path arrive in lower case. In every form, the last segment is passed
                    ' through Condition_PathOnDisk.
                    Dim strSplit As String() = Split(strValue.ToLower, "::")
                    strSplit(strSplit.Count - 1) = Condition_PathOnDisk(strSplit(strSplit.Count - 1))
                    Dim strVariableAssign As String
                    Dim strFilePath As String
                    Dim boolRefreshValue As Boolean
                    Dim varValue As String = ""

                    ' A single segment is a bare path that must exist. It is read into the
                    ' variable set named variables, without refresh.
                    If strSplit.Count = 1 Then
                        If My.Computer.FileSystem.FileExists(strSplit(0)) = True Then
                            strVariableAssign = "variables"
                            strFilePath = strSplit(0)
                            boolRefreshValue = False
                        Else
                            EventArrayAdd("3|evt|Macro action - Input From File: Format Error.  Syntax should be [variable::refresh::filepath].  Aborting action...|evt|1", "err")
                            boolRunErrors = True
                            Exit Sub
                        End If
                    Else
                        ' Three segments mean variable::refresh::path, where only the exact word
                        ' refresh in the middle turns refreshing on. Two segments are a format
                        ' error.
                        If strSplit.Count = 3 Then
                            'VARIABLE ASSIGN
                            'VARIABLE REFRESH
                            'FILE PATH

                            If strSplit(1) = "refresh" Then
                                boolRefreshValue = True 'otherwise false
                            Else
                                boolRefreshValue = False
                            End If
                            strVariableAssign = strSplit(0)
                            strFilePath = strSplit(2)
                        Else
                            If strSplit.Count < 3 Then
                                EventArrayAdd("3|evt|Macro action - Input From File: Format Error.  Syntax should be [variable::refresh::filepath].  Aborting action...|evt|1", "err")
                                boolRunErrors = True
                                Exit Sub
                            End If
                        End If
                    End If

                    If Condition_RUN_InputFromFile(boolRefreshValue, strVariableAssign, strFilePath, False) Then
                    End If

                Case "OUTPUT TO FILE"
                    EventArrayAdd("42|evt|Macro action - Output to File: (" & strValue & ")|evt|2", "macro")
                    ' OUTPUT TO FILE and TEXT TO SPEECH write no message text of their own; a
                    ' False result only sets boolRunErrors.
                    If Condition_RUN_OutputtoFile(strValue) = False Then
                        boolRunErrors = True
                    End If

                Case "TEXT TO SPEECH"
                    EventArrayAdd("42|evt|Macro action - Text to Speech: (" & strValue & ")|evt|2", "macro")
                    If Condition_RUN_TexttoSpeech(strValue) = False Then
                        boolRunErrors = True
                    End If

                Case "DRAW"

                    EventArrayAdd("42|evt|Macro action - DRAW: (" & strValue & ")|evt|2", "macro")

                    'run the draw
                    If strValue.ToUpper.Contains("::WAIT YES") Then
                        If Condition_RUN_Draw(strValue) = False Then
                            boolRunErrors = True
                        End If
                    Else
                        Dim staThread As New System.Threading.Thread(AddressOf Condition_RUN_Draw)
                        staThread.SetApartmentState(System.Threading.ApartmentState.STA)
                        staThread.Start(strValue)
                    End If

                Case "RUN MACRO INLINE"
                    EventArrayAdd("42|evt|Macro action - RUN MACRO INLINE: (" & strValue & ")|evt|2", "macro")
                    ' A False result from the inline macro run only sets the error flag here; no
                    ' message text is added in this branch.
                    If Condition_Run_MacroFile(strValue) = False Then
                        boolRunErrors = True
                    End If

                Case "REMOTE"
                    EventArrayAdd("42|evt|Macro action - Remote: (" & strValue & ")|evt|2", "macro")
                    If Condition_Run_Remote(strValue) = False Then
                        boolRunErrors = True

                        ' This exact error text from Condition_Run_Remote signals that remote
                        ' communication is disabled. It adds a warning that points at that
                        ' setting.
                        If strErrorBack = " - Remote Communication must be enabled within 'Settings - Remote'" Then
                            EventArrayAdd("2|evt|Remote - For any remote actions 'Remote Communication' must be enabled|evt|2", "war")
                        End If
                    End If

                Case "DEBUG"

                    EventArrayAdd("42|evt|Macro action - DEBUG (" & strValue & ")|evt|2", "macro")
                    ' DEBUG is the one action that still runs while boolDebugActionOFF is set.
                    If Condition_Run_Debug(strValue) = False Then
                        boolRunErrors = True
                    End If

                Case "MYSQL"
                    EventArrayAdd("42|evt|Macro action - MYSQL: (" & strValue & ")|evt|2", "macro")
                    If Condition_Run_Mysql(strValue) = False Then
                        boolRunErrors = True
                    End If

                Case "PIXEL CAPTURE"
                    EventArrayAdd("42|evt|Macro action - PIXEL CAPTURE: (" & strValue & ")|evt|2", "macro")
                    If Condition_Run_PixelCapture(strValue) = False Then
                        boolRunErrors = True
                    End If

                Case "PIXEL RANGE CAPTURE"
                    EventArrayAdd("42|evt|Macro action - PIXEL RANGE CAPTURE: (" & strValue & ")|evt|2", "macro")
                    If Condition_Run_PixelRangeCapture(strValue) = False Then
                        boolRunErrors = True
                    End If

                Case "MOUSE TO IMAGE"
                    EventArrayAdd("42|evt|Macro action - MOUSE TO IMAGE: (" & strValue & ")|evt|2", "macro")
                    ' Condition_Run_ImageDetection is called as a statement, so a failed image
                    ' search sets no error in this branch.
                    Condition_Run_ImageDetection(strValue, False)

                Case Else

                    ' An action starting INTEGER, STRING, ARRAY, BOOLEAN, DECIMAL or PIXEL RANGE
                    ' is moved whole into the value, and this method runs again with the matching
                    ' DEFINE action. The prefixes are case sensitive. The recursive call passes
                    ' through the condition gate, the stop check and variable conversion again.
                    If strAction.StartsWith("INTEGER") And strAction.Contains("") Then
                        '%INTEGER(n)% = 22
                        strValue = strAction
                        strAction = "DEFINE INTEGER VARIABLE"
                        Condition_ACTION_Run(strAction, strValue, False)
                    ElseIf strAction.StartsWith("STRING") And strAction.Contains("") Then
                        strValue = strAction
                        strAction = "DEFINE STRING VARIABLE"
                        Condition_ACTION_Run(strAction, strValue, False)
                    ElseIf strAction.StartsWith("ARRAY") And strAction.Contains("") Then
                        strValue = strAction
                        strAction = "DEFINE ARRAY VARIABLE"
                        Condition_ACTION_Run(strAction, strValue, False)
                    ElseIf strAction.StartsWith("BOOLEAN") And strAction.Contains("") Then
                        strValue = strAction
                        strAction = "DEFINE BOOLEAN VARIABLE"
                        Condition_ACTION_Run(strAction, strValue, False)
                    ElseIf strAction.StartsWith("DECIMAL") And strAction.Contains("") Then
                        strValue = strAction
                        strAction = "DEFINE DECIMAL VARIABLE"
                        Condition_ACTION_Run(strAction, strValue, False)
                    ElseIf strAction.StartsWith("PIXEL RANGE") And strAction.Contains("") Then
                        'PIXEL RANGE %MYPIXELRANGE =R 40B 100
                        strValue = strAction
                        strAction = "DEFINE PIXEL RANGE VARIABLE"
                        Condition_ACTION_Run(strAction, strValue, False)
                    Else
                        'no known action was given
                        strErrorBack = " - Invalid Action " & strAction
                        ' An unknown action sets strErrorBack here, but the outer Catch then
                        ' replaces it with the execution error text that carries this exception's
                        ' message.
                        Throw New Exception("Condition invalid action " & strAction)
                    End If

            End Select

        Catch ex As Exception
            ' Every exception not handled inside a branch ends here, so for such failures
            ' strErrorBack carries the exception message.
            strErrorBack = " - Condition execution error " & ex.Message
            boolRunErrors = True
        End Try

        'STOP ANY UDP SOCKET YOU MIGHT HAVE STARTED...as one is started if NON VOICE commands are run
        Try
            ' This runs after every action that did not return early. Errors while closing the UDP
            ' client are ignored.
            If udpclient Is Nothing = False Then
                EventArrayAdd("1|evt|System - Condition UDP socket found.  Closing now|evt|2", "info")
                udpclient.Close()
            End If
        Catch ex As Exception
        End Try

    End Sub

End Class
