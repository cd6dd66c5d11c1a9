' Implements four macro actions of the Main form, each taking a "::"-separated argument string:
' speaking text through System.Speech, writing text to a file, loading file contents into macro
' variables, and capturing a screen rectangle or an image file into a bitmap variable. Each action
' reports problems through EventArrayAdd entries, strErrorBack and boolRunErrors, and returns True
' or False to its caller. Input from file works in two steps. Condition_RUN_InputFromFile checks
' that the file exists and has Condition_Run_InputFromFile_ReadFile declare the variables. It then
' records or clears the refresh fields, whose stored last-write time lets a refreshing read skip
' an unchanged file. The NAME::value lines written by the %variables% output option use the same
' format that the reader's "variables" mode parses.
Imports System.IO
Imports System.Drawing.Imaging

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refresh state for input from file, set or cleared by Condition_RUN_InputFromFile after each
    ''' read.
    ''' </summary>
    Dim boolFindInFileRefesh As Boolean
    Dim strFindInFileFILE As String
    Dim strFindInFileVAR As String
    ''' <summary>
    ''' Last write time seen for the refreshed file, kept as text.
    ''' Condition_Run_InputFromFile_ReadFile compares against it and updates it. A non-refresh read
    ''' resets it to empty.
    ''' </summary>
    Dim strFindinFileLWTime As String
    ''' <summary>
    ''' Parses "text::option::option..." where options are a gender (MALE, FEMALE, NEUTRAL), an age
    ''' (ADULT, SENIOR, NOTSET, TEEN, CHILD), SYNC or ASYNC, and a numeric rate; unrecognised words
    ''' are ignored. Returns False with strErrorBack set if anything throws, otherwise True.
    ''' Example: "Hello::FEMALE::TEEN::5::ASYNC" speaks "Hello" with female teen voice hints at rate
    ''' 5 without waiting for playback to finish.
    ''' </summary>
    Public Function Condition_RUN_TexttoSpeech(ByVal strValue As String) As Boolean
        Try
            'read input for pos::sentense text
            Dim strFullText As String = ""
            ' Defaults are a male adult voice, rate 0 and synchronous playback (True here means
            ' the call blocks until speech ends).
            Dim stringgender As String = "MALE"
            ' Age code: 1 adult, 2 senior, 3 not set, 4 teen, 5 child. The voice selection below
            ' switches on these same numbers.
            Dim speeedagesel As Integer = 1
            Dim speedrate As Integer = 0
            Dim boolasyncsync As Boolean = True
            Dim strSpeedArr() As String = Split(strValue, "::")
            If strSpeedArr.Count > 1 Then 'there is more than one element with "::" - so we have more than the text we will spell and one segment is the age or speed
                strFullText = strSpeedArr(0)
                ' The loop also visits the first segment. Text that is itself an option word or a
                ' number, such as "FEMALE" or "3", therefore also sets that option.
                For Each strSpeedItem As String In strSpeedArr
                    If Not IsNumeric(strSpeedItem) Then
                        Select Case strSpeedItem.ToUpper
                            Case "MALE"
                                stringgender = strSpeedItem.ToUpper
                            Case "NEUTRAL"
                                stringgender = strSpeedItem.ToUpper
                            Case "FEMALE"
                                stringgender = strSpeedItem.ToUpper
                            Case "ADULT"
                                speeedagesel = 1
                            Case "SENIOR"
                                speeedagesel = 2
                            Case "CHILD"
                                speeedagesel = 5
                            Case "TEEN"
                                speeedagesel = 4
                            Case "NOTSET"
                                speeedagesel = 3
                            Case "SYNC"
                                boolasyncsync = True
                            Case "ASYNC"
                                boolasyncsync = False
                        End Select
                    Else
                        ' Only -10 to 10 are accepted, the range SpeechSynthesizer.Rate takes.
                        ' Other numbers are ignored and the rate keeps its previous value.
                        If CInt(strSpeedItem) >= -10 AndAlso CInt(strSpeedItem) <= 10 Then
                            speedrate = CInt(strSpeedItem)
                        End If
                    End If
                Next
            Else
                ' Without "::" every option keeps its default and the whole value is spoken.
                strFullText = strValue 'there is only one element - the text
            End If
            'Read text
            Dim speechSynth As New Speech.Synthesis.SpeechSynthesizer
            ' Any gender other than MALE and FEMALE, including NEUTRAL, falls to the neutral
            ' branch. SelectVoiceByHints picks the closest installed voice, so the hints do not
            ' guarantee a matching voice.
            If stringgender = "MALE" Then
                Select Case speeedagesel
                    Case 1
                        speechSynth.SelectVoiceByHints(Speech.Synthesis.VoiceGender.Male, Speech.Synthesis.VoiceAge.Adult)
                    Case 2
                        speechSynth.SelectVoiceByHints(Speech.Synthesis.VoiceGender.Male, Speech.Synthesis.VoiceAge.Senior)
                    Case 3
                        speechSynth.SelectVoiceByHints(Speech.Synthesis.VoiceGender.Male, Speech.Synthesis.VoiceAge.NotSet)
                    Case 4
                        speechSynth.SelectVoiceByHints(Speech.Synthesis.VoiceGender.Male, Speech.Synthesis.VoiceAge.Teen)
                    Case 5
                        speechSynth.SelectVoiceByHints(Speech.Synthesis.VoiceGender.Male, Speech.Synthesis.VoiceAge.Child)
                End Select
            ElseIf stringgender = "FEMALE" Then
                Select Case speeedagesel
                    Case 1
                        speechSynth.SelectVoiceByHints(Speech.Synthesis.VoiceGender.Female, Speech.Synthesis.VoiceAge.Adult)
                    Case 2
                        speechSynth.SelectVoiceByHints(Speech.Synthesis.VoiceGender.Female, Speech.Synthesis.VoiceAge.Senior)
                    Case 3
                        speechSynth.SelectVoiceByHints(Speech.Synthesis.VoiceGender.Female, Speech.Synthesis.VoiceAge.NotSet)
                    Case 4
                        speechSynth.SelectVoiceByHints(Speech.Synthesis.VoiceGender.Female, Speech.Synthesis.VoiceAge.Teen)
                    Case 5
                        speechSynth.SelectVoiceByHints(Speech.Synthesis.VoiceGender.Female, Speech.Synthesis.VoiceAge.Child)
                End Select
            Else
                Select Case speeedagesel
                    Case 1
                        speechSynth.SelectVoiceByHints(Speech.Synthesis.VoiceGender.Neutral, Speech.Synthesis.VoiceAge.Adult)
                    Case 2
                        speechSynth.SelectVoiceByHints(Speech.Synthesis.VoiceGender.Neutral, Speech.Synthesis.VoiceAge.Senior)
                    Case 3
                        speechSynth.SelectVoiceByHints(Speech.Synthesis.VoiceGender.Neutral, Speech.Synthesis.VoiceAge.NotSet)
                    Case 4
                        speechSynth.SelectVoiceByHints(Speech.Synthesis.VoiceGender.Neutral, Speech.Synthesis.VoiceAge.Teen)
                    Case 5
                        speechSynth.SelectVoiceByHints(Speech.Synthesis.VoiceGender.Neutral, Speech.Synthesis.VoiceAge.Child)
                End Select
            End If

            ' The output device and rate are set before the prompt is spoken so they apply to it.
            speechSynth.SetOutputToDefaultAudioDevice()
            speechSynth.Rate = speedrate
            Dim builder As New Speech.Synthesis.PromptBuilder
            builder.AppendText(strFullText)
            If boolasyncsync Then
                ' Speak blocks until the prompt finishes, so the synthesizer can be disposed
                ' straight after it.
                speechSynth.Speak(builder)
                speechSynth.Dispose()
            Else
                ' In async mode the synthesizer must outlive this method, so disposal waits for
                ' SpeakCompleted to avoid cutting playback off. The handler is attached before
                ' SpeakAsync starts so the completion event cannot be missed.
                AddHandler speechSynth.SpeakCompleted, Sub(sender, e) speechSynth.Dispose()
                speechSynth.SpeakAsync(builder)
            End If

        Catch ex As Exception
            ' strErrorBack is a shared field that carries the message back to the caller.
            strErrorBack = " - Condition execution error: " & ex.Message
            EventArrayAdd("3|evt|Macro action - Text to Speech - Unexpected Error: '" & ex.Message & "'|evt|1", "err")
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Expects "file::mode::text" and returns False with an error event when there are fewer than
    ''' three segments. Only the third segment is written: "C:\log.txt::APPEND::hello::world"
    ''' appends just "hello". File write failures are logged and flag boolRunErrors, but the method
    ''' still returns True. Only parsing or unexpected errors return False.
    ''' </summary>
    Public Function Condition_RUN_OutputtoFile(ByVal strValue As String) As Boolean
        Try
            'commands in this order  !!!!  Optional
            'path to file::path to append with file::We want to  append something !!!!!
            Dim strVal() As String = Split(strValue, "::")
            If strVal.Count < 3 Then
                EventArrayAdd("3|evt|Macro action - Output to File: No output text.  Syntax should be [file::append::text].  Aborting action...|evt|1", "err")
                boolRunErrors = True
                Return False
            End If
            Dim strFileName As String = strVal(0)
            ' The parent directory's full path is used only to build the log messages below.
            Dim diFile As IO.DirectoryInfo = My.Computer.FileSystem.GetFileInfo(strFileName).Directory
            Dim strFileLoc As String = diFile.FullName

            'Check for append/overwrite
            Dim boolAppend As Boolean 'default overwrites file
            Dim boolInsertNewLine As Boolean
            ' After the three-segment check above, this condition always holds.
            If Not strVal.Count < 2 Then
                If strVal(1).ToUpper = "APPEND" Then
                    boolAppend = True
                ElseIf strVal(1).ToUpper() = "APPEND_NEWLINE" Then
                    boolAppend = True
                    boolInsertNewLine = True
                ElseIf strVal(1).ToUpper = "OVERWRITE" Then
                    boolAppend = False
                Else
                    boolAppend = False
                    ' An unknown mode falls back to overwrite with a warning rather than aborting.
                    EventArrayAdd("2|evt|Macro action - Output to File: Unknown option '" & strVal(1) & "' assuming OVERWRITE...|evt|2", "warning")
                End If
            End If

            'get the text to append
            Dim strVarText As String
            If strVal.Count >= 3 Then
                strVarText = strVal(2)
                ' An empty text is still written, so an overwrite with empty text leaves the file
                ' empty.
                If strVarText = "" Then
                    EventArrayAdd("2|evt|Macro action - Output to File: No value for the output text.  Assuming no output|evt|2", "warning")
                End If
            Else
                EventArrayAdd("2|evt|Macro action - Output to File: No value for the output text.  Assuming no output|evt|2", "warning")
                strVarText = ""
            End If

            If boolInsertNewLine Then
                ' APPEND_NEWLINE puts the line break after the text, so successive appends land on
                ' separate lines.
                strVarText = strVarText & vbNewLine
            End If
            'append the file
            Try
                If boolAppend Then
                    ' WriteAllText with append True creates a missing file. Both branches
                    ' therefore write the same way and differ only in the log message.
                    If My.Computer.FileSystem.FileExists(strFileName.ToLower) Then
                        EventArrayAdd("43|evt|Macro action - Output to File: File Exists - Appending to file '" & strFileLoc & "\" & strFileName & "'|evt|2", "macro")
                        My.Computer.FileSystem.WriteAllText(strFileName, strVarText, True)
                    Else
                        EventArrayAdd("43|evt|Macro action - Output to File: File not found - Creating a new file' " & strFileLoc & "\" & strFileName & "'|evt|2", "macro")
                        My.Computer.FileSystem.WriteAllText(strFileName, strVarText, True)
                    End If
                Else
                    If My.Computer.FileSystem.FileExists(strFileName.ToLower) Then
                        EventArrayAdd("43|evt|Macro action - Output to File: File Exists - Overwritting the file '" & strFileLoc & "\" & strFileName & "'|evt|2", "macro")
                    Else
                        EventArrayAdd("43|evt|Macro action - Output to File: File not found - Creating a new file '" & strFileLoc & "\" & strFileName & "'|evt|2", "macro")
                    End If
                    ' In overwrite mode, the literal %variables% (any case) writes the ten
                    ' built-in variables, one NAME::%NAME% line each, after running them through
                    ' Condition_ConvertVariables. These lines match the NAME::value format that
                    ' the "variables" mode of Condition_Run_InputFromFile_ReadFile reads back.
                    If strVarText.ToLower() = "%variables%" Then
                        Dim strNewVars As String = "STRING::%STRING%" & vbNewLine
                        strNewVars = strNewVars & "STRING1::%STRING1%" & vbNewLine
                        strNewVars = strNewVars & "STRING2::%STRING2%" & vbNewLine
                        strNewVars = strNewVars & "STRING3::%STRING3%" & vbNewLine
                        strNewVars = strNewVars & "STRING4::%STRING4%" & vbNewLine
                        strNewVars = strNewVars & "INTEGER::%INTEGER%" & vbNewLine
                        strNewVars = strNewVars & "INTEGER1::%INTEGER1%" & vbNewLine
                        strNewVars = strNewVars & "INTEGER2::%INTEGER2%" & vbNewLine
                        strNewVars = strNewVars & "INTEGER3::%INTEGER3%" & vbNewLine
                        ' The last entry has no trailing line break.
                        strNewVars = strNewVars & "INTEGER4::%INTEGER4%"
                        strVarText = Condition_ConvertVariables(strNewVars, "")
                    End If
                    ' Overwrite replaces the whole file content with strVarText.
                    My.Computer.FileSystem.WriteAllText(strFileName, strVarText, False)
                End If
            Catch ex As Exception
                ' Write errors are caught here, so the outer method still returns True. The
                ' failure shows only through this event and boolRunErrors.
                EventArrayAdd("3|evt|Macro action - Output to File:  File write failed with: '" & ex.Message & "'|evt|1", "err")
                boolRunErrors = True
            End Try
        Catch ex As Exception
            strErrorBack = " - Condition execution error: " & ex.Message
            EventArrayAdd("3|evt|Macro action - Output to File - Unexpected Error: '" & ex.Message & "'|evt|1", "err")
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Returns False only when the file is missing; other errors set strErrorBack and
    ''' boolRunErrors, yet the method still returns True. Passing "variables" as strVariable loads
    ''' NAME::value lines; any other name loads the whole file into that one variable.
    ''' </summary>
    Private Function Condition_RUN_InputFromFile(ByVal boolRefresh As Boolean, ByVal strVariable As String,
                                                    ByVal strInput As String, Optional ByVal boolReadFullFile As Boolean = False) As Boolean
        Try
            If My.Computer.FileSystem.FileExists(strInput) Then
                'read the file from strInput
                Condition_Run_InputFromFile_ReadFile(strInput, strVariable, boolRefresh, boolReadFullFile)
            Else
                EventArrayAdd("2|evt|Macro action - Input From File: The file " & strInput & " does not exist.  Aborting action...|evt|2", "war")
                Return False
            End If
            ' In refresh mode the file and variable are remembered alongside the write time
            ' ReadFile stored. A non-refresh call clears all four fields, so the next refresh read
            ' sees an empty stored time and reads the file again.
            If boolRefresh Then
                boolFindInFileRefesh = True
                strFindInFileFILE = strInput
                strFindInFileVAR = strVariable
            Else
                boolFindInFileRefesh = False
                strFindInFileVAR = ""
                strFindinFileLWTime = ""
                strFindInFileFILE = ""
            End If
        Catch ex As Exception
            strErrorBack = " - Condition Input From File - Unexpected Error: " & ex.Message
            boolRunErrors = True
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Chooses between two modes by strVariable. The exact name "variables" declares one variable
    ''' per line; any other name stores the whole file text in one variable. With boolRefresh set,
    ''' work is done only when the file's last write time text differs from strFindinFileLWTime,
    ''' which is then updated. Returns False on any exception.
    ''' </summary>
    Private Function Condition_Run_InputFromFile_ReadFile(ByVal strInput As String, ByVal strVariable As String,
                                                          ByVal boolRefresh As Boolean, Optional ByVal boolReadFullFile As Boolean = False) As Boolean
        Try
            Dim strData As String = ""
            ' The comparison is case-sensitive, so "Variables" takes the whole-file branch.
            If strVariable = "variables" Then
                If boolRefresh Then
                    Dim strLastWriteTimeCLocal As String
                    If My.Computer.FileSystem.FileExists(strInput) Then
                        ' GetLastWriteTime returns a DateTime; assigning it to a String converts
                        ' it to text, and the change check compares those texts.
                        strLastWriteTimeCLocal = File.GetLastWriteTime(strInput)
                        If strLastWriteTimeCLocal <> strFindinFileLWTime Then
                            strFindinFileLWTime = strLastWriteTimeCLocal
                            'the file is modified - > redefine the variables
                            'OK  -  lets spell what is in the file
                            For Each line As String In File.ReadLines(strInput)
                                ' Each line is "NAME::VALUE" and only the second segment becomes
                                ' the value, so "a::b::c" gives the value "b".
                                Dim strLineParts() As String = Split(line, "::")
                                Dim strVarValue As String
                                If strLineParts.Length > 1 Then
                                    strVarValue = strLineParts(1)
                                Else
                                    ' The first line without "::", including a blank line, ends
                                    ' reading; later lines are not processed.
                                    Exit For
                                End If
                                ' An empty name, as in the line "::5", makes strVar(0) throw. The
                                ' outer Catch turns that into False with an error event.
                                Dim strVar As String = strLineParts(0)
                                'At least check if it is a variable
                                If strVar(0) <> "%" Then

                                    ' Names are normalised to %NAME%: "count" becomes "%count%",
                                    ' "%count" becomes "%count%", and "%count%" stays as it is.
                                    strVar = strVar.Insert(0, "%")

                                    strVar = strVar.Insert(strVar.Length, "%")
                                Else
                                    If strVar(strVar.Length - 1) <> "%" Then
                                        strVar = strVar.Insert(strVar.Length, "%")
                                    End If
                                End If
                                ' The value goes through Condition_ConvertVariables before it is
                                ' declared. The declaration result is not checked, so one failure
                                ' does not stop the loop.
                                Condition_RUN_DeclareVariables(strVar, Condition_ConvertVariables(strVarValue, ""), "")
                            Next

                        End If
                    End If
                Else
                    ' Without refresh, the file is read and every line re-declared on each call,
                    ' using the same line rules as the refresh branch above.
                    For Each strNode As String In File.ReadLines(strInput)
                        Dim strNodeParts() As String = Split(strNode, "::")
                        Dim strVarValue As String
                        If strNodeParts.Length > 1 Then
                            strVarValue = strNodeParts(1)
                        Else
                            Exit For
                        End If
                        Dim strVar As String = strNodeParts(0)
                        'At least check if it is a variable
                        If strVar(0) <> "%" Then

                            strVar = strVar.Insert(0, "%")

                            strVar = strVar.Insert(strVar.Length, "%")
                        Else
                            If strVar(strVar.Length - 1) <> "%" Then
                                strVar = strVar.Insert(strVar.Length, "%")
                            End If
                        End If

                        Condition_RUN_DeclareVariables(strVar, Condition_ConvertVariables(strVarValue, ""), "")
                    Next

                End If
            Else
                ' Whole-file mode: the full text, line breaks included, becomes the value of one
                ' variable.
                If boolRefresh = False Then
                    strData = My.Computer.FileSystem.ReadAllText(strInput)
                    Dim strInputData As String = strData
                    Dim strVariable2 = strVariable
                    ' An empty strVariable makes strVariable2(0) throw, which the outer Catch
                    ' handles.
                    If strVariable2(0) <> "%" Then
                        strVariable2 = strVariable2.Insert(0, "%")
                        strVariable2 = strVariable2.Insert(strVariable2.Length, "%")
                    Else
                        If strVariable2(strVariable2.Length - 1) <> "%" Then
                            strVariable2 = strVariable2.Insert(strVariable2.Length, "%")
                        End If
                    End If
                    ' Only this non-refresh path reports whether the declaration succeeded. The
                    ' refresh path below declares silently.
                    If Condition_RUN_DeclareVariables(strVariable2, Condition_ConvertVariables(strInputData, ""), "") = True Then
                        EventArrayAdd("42|evt|Macro action - Variable (" & strVariable2 & " = " & strInputData & ")|evt|2", "macro")
                    Else
                        strErrorBack = " - Condition Input From File: Could not define the variable.  The variable '" & strVariable2 & "' could not be defined"
                        boolRunErrors = True
                    End If

                Else
                    If My.Computer.FileSystem.FileExists(strInput) Then
                        Dim strLastWriteTimeTMP As String = File.GetLastWriteTime(strInput)
                        ' When the write time is unchanged, nothing is read and the variable keeps
                        ' its previous value.
                        If strLastWriteTimeTMP <> strFindinFileLWTime Then
                            strFindinFileLWTime = strLastWriteTimeTMP
                            strData = My.Computer.FileSystem.ReadAllText(strInput)

                            Dim strInputData As String = strData
                            Dim strVariable2 = strVariable
                            If strVariable2(0) <> "%" Then
                                strVariable2 = strVariable2.Insert(0, "%")
                                strVariable2 = strVariable2.Insert(strVariable2.Length, "%")
                            Else
                                If strVariable2(strVariable2.Length - 1) <> "%" Then
                                    strVariable2 = strVariable2.Insert(strVariable2.Length, "%")
                                End If
                            End If

                            Condition_RUN_DeclareVariables(strVariable2, Condition_ConvertVariables(strInputData, ""), "")
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            strErrorBack = " - Condition Input From File - Unexpected Error: " & ex.Message
            EventArrayAdd("3|evt|Macro action - Input From File - Unexpected Error: '" & ex.Message & "'|evt|1", "err")
            boolRunErrors = True
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Expects "[to variable ]NAME::at location RECT[::save image to PATH]" or "NAME::from image
    ''' PATH[::save image to PATH]". RECT is either "[X:10 Y:20 W:300 H:200]" or four
    ''' space-separated numbers such as "10 20 300 200". The captured or loaded bitmap is declared
    ''' as a variable together with its X and Y origin. Format, path and unexpected errors return
    ''' False with strErrorBack set; a failed declaration returns False with only an error event.
    ''' </summary>
    Public Function Condition_Run_PixelRangeCapture(ByVal strValue As String) As Boolean
        Try
            Dim strFormatGuide As String = "Check your format Is '%VARIABLE%::At Location [X:X Y:Y W:W H:H]'"
            If Not strValue.Contains("::") Then

                strErrorBack = " - Format Error 1 (not split) - " & strFormatGuide

                Return False

            End If
            Dim strImageVarImagePath() As String = Split(strValue, "::")
            If strImageVarImagePath.Count < 2 Then

                strErrorBack = " - Format Error 2 (no variable) - " & strFormatGuide

                Return False

            End If
            Dim strVariable As String = strImageVarImagePath(0)
            Dim strImageLocationPath As String = strImageVarImagePath(1)
            Dim strImageSavePath As String = ""
            Dim boolAtLocation As Boolean
            If Not strImageVarImagePath.Count < 3 Then
                ' The prefix check ignores case, and Remove(0, 14) drops exactly the length of
                ' "save image to ". The image is saved as BMP whatever extension the path has.
                If strImageVarImagePath(2).ToLower().StartsWith("save image to ") Then
                    strImageSavePath = strImageVarImagePath(2)
                    strImageSavePath = strImageSavePath.Remove(0, 14)
                End If

            End If
            ' 12 is the length of "to variable "; the leading phrase is optional.
            If strVariable.ToLower.StartsWith("to variable ") Then
                strVariable = strVariable.Remove(0, 12)
            End If
            strVariable = strVariable.Trim
            If strVariable = "" Then

                strErrorBack = " - Format Error 2 (no variable) - " & strFormatGuide

                Return False

            End If

            ' The name is normalised to %NAME%, as the file reader does for its variables.
            If Not strVariable.StartsWith("%") Then
                strVariable = "%" & strVariable
            End If
            If Not strVariable.EndsWith("%") Then
                strVariable = strVariable & "%"
            End If

            If strImageLocationPath.ToLower.StartsWith("at location ") Then
                ' The prefix is removed from a lowercased copy, so the rest of the value is
                ' lowercased too, including a from-image file path.
                strImageLocationPath = strImageLocationPath.ToLower.Replace("at location ", "")
                boolAtLocation = True
            Else
                If strImageLocationPath.ToLower.StartsWith("from image ") Then
                    strImageLocationPath = strImageLocationPath.ToLower.Replace("from image ", "")
                End If

            End If
            strImageLocationPath = strImageLocationPath.Trim

            Dim intX As Integer
            Dim intY As Integer
            Dim dimW As String
            Dim dimH As String
            Dim bitmapPRC As Bitmap

            If boolAtLocation Then

                ' Uppercasing lets the trimming below strip the X, Y, W and H letters as uppercase
                ' characters only.
                strImageLocationPath = strImageLocationPath.ToUpper
                Dim boolFalseFormat As Boolean
                ' If any of "[", "]" or ":" is missing, the plain "X Y W H" form is expected
                ' instead. In that form the first and last characters must be digits, so a
                ' negative X there fails as Format Error 4.
                If Not strImageLocationPath.Contains("[") Or Not strImageLocationPath.Contains("]") Or Not strImageLocationPath.Contains(":") Then
                    If strImageLocationPath.Contains(" ") Then
                        If IsNumeric(strImageLocationPath(0)) And IsNumeric(strImageLocationPath(strImageLocationPath.Length - 1)) Then
                            Dim strFrameElements() As String = Split(strImageLocationPath, " ")
                            ' Double spaces produce empty elements and change the count, so the
                            ' four numbers must be separated by single spaces.
                            If strFrameElements.Count <> 4 Then

                                strErrorBack = " - Format Error 2 (missing one or more X Y W H vars) - " & strFormatGuide

                                Return False

                            End If
                            If Not IsNumeric(strFrameElements(0)) Or Not IsNumeric(strFrameElements(1)) Or Not IsNumeric(strFrameElements(2)) Or Not IsNumeric(strFrameElements(3)) Then

                                strErrorBack = " - Format Error 3 (non numeric) - " & strFormatGuide

                                Return False

                            End If
                            intX = CInt(strFrameElements(0))
                            intY = CInt(strFrameElements(1))
                            dimW = strFrameElements(2)
                            dimH = strFrameElements(3)

                            ' dimW and dimH are strings compared numerically with 0, so "0" and
                            ' "00" are both rejected.
                            If dimW = 0 Or dimH = 0 Then

                                strErrorBack = " - Width or Height cannot be 0"

                                Return False

                            End If
                        Else
                            boolFalseFormat = True
                        End If
                    Else
                        boolFalseFormat = True
                    End If
                    If boolFalseFormat Then

                        strErrorBack = " - Format Error 4 (X Y W H) - " & strFormatGuide

                        Return False

                    End If
                Else
                    'OK, the format is [X:100 Y:100 W:500 H:500]
                    Dim arraySplitVar() As String = Split(strImageLocationPath, ":")
                    ' Worked example: "[X:10 Y:20 W:300 H:200]" splits on ":" into "[X", "10 Y",
                    ' "20 W", "300 H" and "200]". Trimming brackets and letters leaves "", 10, 20,
                    ' 300 and 200. Element 0 is expected to be empty, elements 1 to 4 give X, Y, W
                    ' and H by position, and anything after element 4 is ignored. The letters only
                    ' mark positions, so "[Y:10 X:20 ...]" still reads 10 as X.
                    Dim intStrElem = 0
                    For Each strElem As String In arraySplitVar
                        Dim strFrameElem = strElem
                        strFrameElem = strFrameElem.Trim
                        strFrameElem = strFrameElem.TrimStart("["c, "X"c, "Y"c, "W"c, "H"c, "]"c)
                        strFrameElem = strFrameElem.TrimEnd("["c, "X"c, "Y"c, "W"c, "H"c, "]"c)
                        ' Empty elements pass this check so the leading "[X" is accepted. The
                        ' position checks below reject an empty X, Y, W or H.
                        If Not IsNumeric(strFrameElem) And strFrameElem <> "" Then

                            strErrorBack = " - Format Error 5 (non numeric) - " & strFormatGuide

                            Return False

                        End If
                        If intStrElem = 1 Then
                            If strFrameElem = "" Then

                                strErrorBack = " - Format Error 6 (missing X) - " & strFormatGuide

                                Return False

                            End If
                            intX = CInt(strFrameElem)
                        ElseIf intStrElem = 2 Then
                            If strFrameElem = "" Then

                                strErrorBack = " - Format Error 7 (missing Y) - " & strFormatGuide

                                Return False

                            End If
                            intY = CInt(strFrameElem)
                        ElseIf intStrElem = 3 Then
                            If strFrameElem = "" Then

                                strErrorBack = " - Format Error 8 (missing W) - " & strFormatGuide

                                Return False

                            End If
                            dimW = CInt(strFrameElem)
                        ElseIf intStrElem = 4 Then
                            If strFrameElem = "" Then

                                strErrorBack = " - Format Error 9 (missing H) - " & strFormatGuide

                                Return False

                            End If
                            dimH = CInt(strFrameElem)

                        End If
                        intStrElem = intStrElem + 1
                    Next
                End If
                ' A zero width or height is rejected here. Negative values reach the Bitmap
                ' constructor, which throws, and the outer Catch reports the error.
                If dimW = 0 Or dimH = 0 Then

                    strErrorBack = " - Width or Height cannot be 0"

                    Return False

                End If
                'we got our frame - time to do the screenshot
                bitmapPRC = New Bitmap(CInt(dimW), CInt(dimH))
                ' CopyFromScreen copies the screen area starting at (X, Y) into the bitmap's
                ' top-left corner, so the bitmap holds exactly the W by H region. Using disposes
                ' the Graphics, while the bitmap stays alive for saving and declaration.
                Using graphicsPRC As Graphics = Graphics.FromImage(bitmapPRC)

                    graphicsPRC.CopyFromScreen(New Point(intX, intY), New Point(0, 0), New Size(CInt(dimW), CInt(dimH)))
                End Using

            Else
                'lets open the image and point it to the array
                strImageLocationPath = Condition_PathOnDisk(strImageLocationPath)
                ' The path is resolved through Condition_PathOnDisk before the existence check.
                If Not My.Computer.FileSystem.FileExists(strImageLocationPath) Then
                    strErrorBack = " - '" & strImageLocationPath & "' not found"
                    boolRunErrors = True
                    Return False
                Else
                    Dim bitmapImage As Bitmap = New Bitmap(strImageLocationPath)
                    ' Copying into a new bitmap and disposing the one loaded from disk releases
                    ' the file while the copy stays usable. A loaded image has no screen position,
                    ' so its origin is declared as 0,0.
                    bitmapPRC = New Bitmap(bitmapImage)
                    'dispose
                    bitmapImage.Dispose()
                    'pixel range
                    intX = 0
                    intY = 0
                End If
            End If
            'save image if we have to
            If strImageSavePath <> "" Then
                ' Saving requires the parent folder to exist. A missing folder returns False
                ' before any variable is declared.
                If My.Computer.FileSystem.DirectoryExists(My.Computer.FileSystem.GetParentPath(strImageSavePath)) Then
                    bitmapPRC.Save(strImageSavePath, ImageFormat.Bmp)

                    EventArrayAdd("1|evt|Image Capture saved: " & strImageSavePath & "|evt|1", "info")
                Else

                    strErrorBack = " - Save path: " & My.Computer.FileSystem.GetParentPath(strImageSavePath) & " does not exist"

                    Return False

                End If
            End If
            'Decalre a bitmap variable called VARIABLE that holds the X Y W H
            Dim strSimpleVarName As String
            ' The bitmap is handed over with its X, Y origin and the current strMyTime and
            ' strMyDate values.
            If Condition_RUN_DeclareBitmap(strVariable, bitmapPRC, intX, intY, strMyTime.ToString, strMyDate.ToString) = True Then
                strSimpleVarName = strVariable.Replace("%", "")
                EventArrayAdd("42|evt|Macro action - Variable %" & strSimpleVarName & "% has been declared successfully|evt|2", "macro")
                Return True
            Else
                strSimpleVarName = strVariable.Replace("%", "")
                EventArrayAdd("2|evt|Macro action - Variable %" & strSimpleVarName & "% failed to declare|evt|2", "err")
                Return False
            End If
        Catch ex As Exception

            ' Any exception, such as a bad bitmap size or a failed save, ends here and returns
            ' False.
            strErrorBack = " - An unexpected error has occured: " & ex.Message

            Return False

        End Try
    End Function
End Class
