' Loads MMM_Settings.ini from the program's folder into the program's settings variables, one
' "key=value" line at a time, and returns True on success or False on failure. Each line is split
' at every "=", and a long ElseIf chain matches a field against the known key names. A match
' copies the line's other field into the matching variable, turning text into flags, numbers, key
' codes, a color or a font as needed. Quick-launch and macro-queue rows are placed after the
' chain, and only once their row counts are known. Any exception stops the read, logs an error
' event through EventArrayAdd and returns False.
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.Net.Sockets
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Text.RegularExpressions
Imports System.IO

Partial Module Module1

    ''' <summary>
    ''' Declared without an As clause, so it returns Object holding the Boolean True after a
    ''' complete read or False once anything throws. Keys absent from the file are never reset here,
    ''' so each setting keeps whatever value it had before the call. After a failure, values
    ''' assigned from earlier lines stay assigned and later lines are never seen.
    ''' </summary>
    Function Read_INI()

        ' One Try wraps the open, the parse and the final clearing step, so one exception abandons
        ' every remaining line. A missing MMM_Settings.ini throws from the TextFieldParser
        ' constructor before any setting changes, while a bad value halfway down leaves the first
        ' half of the file applied.
        Try
            ' This is logged before the file is opened, so the entry appears even when opening
            ' then fails. The message uses the same pipe-separated shape with embedded |evt|
            ' markers as the entry written in the Catch, differing in its leading field and its
            ' "info" category.
            EventArrayAdd("1|evt|Loading settings - pulling variables from MMM_Settings.ini|evt|2", "info")

            ' The path is built from the executable's folder rather than the current directory, so
            ' starting the program from another directory still finds the file beside it. Using
            ' disposes the parser and closes the file both on normal completion and when an
            ' exception leaves the block.
            Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(My.Application.Info.DirectoryPath & "\MMM_Settings.ini")
                ' Delimited mode splits a line at every delimiter, not only the first, so
                ' "LastSavedMacro=C:\a=b" arrives as the three fields "LastSavedMacro", "C:\a" and
                ' "b". Every single-value branch below keeps only the last of those pieces, "b" in
                ' this case.
                MyReader.TextFieldType = FileIO.FieldType.Delimited
                ' TextFieldParser trims white space around each field by default, so "ShowVersion
                ' = True" yields "ShowVersion" and "True" and still matches its branch. It also
                ' treats a field that begins with a double quote as quoted, and a quote that never
                ' closes raises MalformedLineException, which ends the read through the Catch.
                MyReader.SetDelimiters("=")
                Dim currentRow As String()

                'Loop through all fields in the file.

                Dim IK As New KeysConverter
                Dim ICF As New FontConverter
                ' ReadFields ignores blank lines, so they never produce an empty row. A bracketed
                ' section header, or any other line without "=", becomes a one-field row. Such a
                ' row matches a branch only if its whole text is a key name, and that branch then
                ' finds no value and assigns nothing.
                While Not MyReader.EndOfData
                    currentRow = MyReader.ReadFields()
                    ' currentField2 serves as the loop variable of every inner For Each below and
                    ' as scratch text for the font. currentField3 holds only the rejoined color
                    ' text.
                    Dim currentField2 As String, currentField3 As String
                    ' Every field of the row is tested as a key, not only the first. For
                    ' "StartupPath=IP", the first pass sets strStartupPath to "IP". The second
                    ' pass, with "IP" as currentField, then sets strLocalIP to "StartupPath". A
                    ' value that happens to spell a key name therefore also writes that key's
                    ' setting.
                    For Each currentField In currentRow
                        ' The inner loop copies each field that differs from the key, so the last
                        ' non-key field wins. "Version=Version" copies nothing and leaves
                        ' intVersion unchanged.
                        If currentField = "Version" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = "Version") Then
                                    ' Assigning text to a variable that is not a string relies on
                                    ' VB's implicit conversion. Text that cannot be converted
                                    ' throws InvalidCastException, and the Catch then skips every
                                    ' later line. Every plain numeric key below behaves the same
                                    ' way.
                                    intVersion = currentField2
                                End If
                            Next
                        ElseIf currentField = "MacroFont" Then
                            ' This undoes the split for the font value by rejoining fields 1 to 4
                            ' with "=". The row needs at least five fields: "MacroFont=a=b" throws
                            ' IndexOutOfRangeException and ends the read. "MacroFont=a=b=c=d=e=f"
                            ' passes "a=b=c=d" and drops "e" and "f".
                            currentField2 = currentRow(1) & "=" & currentRow(2) & "=" & currentRow(3) & "=" & currentRow(4)
                            ' GetFont turns the rejoined text into the font, and its return value
                            ' replaces fntFont without any check in this method.
                            fntFont = GetFont(currentField2)
                        ElseIf currentField = "MacroColor" Then
                            ' A key-only "MacroColor" line has just one field, so the current
                            ' color is kept rather than parsed from nothing.
                            If currentRow.Length > 1 Then
                                ' A custom color is saved as "Color [A=.., R=.., G=.., B=..]", which
                                ' the delimiter splits, so the fields after the key are rejoined.
                                currentField3 = String.Join("=", currentRow, 1, currentRow.Length - 1)
                                ' This handles the ARGB form. "MacroColor=Color [A=255, R=10,
                                ' G=20, B=30]" splits into "MacroColor", "Color [A", "255, R",
                                ' "10, G", "20, B" and "30]". The rejoin restores "Color [A=255,
                                ' R=10, G=20, B=30]", and groups 1 to 4 capture 255, 10, 20 and 30
                                ' in alpha, red, green, blue order. The \s* lets the pattern match
                                ' whether or not a space follows each comma.
                                Dim mArgb As Match = Regex.Match(currentField3, "A=(\d+),\s*R=(\d+),\s*G=(\d+),\s*B=(\d+)")
                                If mArgb.Success Then
                                    ' CInt converts each captured digit run. Color.FromArgb throws
                                    ' ArgumentException when a component is above 255, and a digit
                                    ' run too long for Integer overflows in CInt. Either case ends
                                    ' the read through the Catch.
                                    clrForeColor = Color.FromArgb(CInt(mArgb.Groups(1).Value), CInt(mArgb.Groups(2).Value), CInt(mArgb.Groups(3).Value), CInt(mArgb.Groups(4).Value))
                                Else
                                    ' This handles the named form. The first seven characters are
                                    ' exactly "Color [", so "Color [Red]" becomes "Red]" and,
                                    ' after the bracket is dropped, "Red". The removal goes by
                                    ' position and is not checked: text shorter than seven
                                    ' characters throws ArgumentOutOfRangeException, and text
                                    ' without the prefix still loses its first seven characters.
                                    currentField3 = currentField3.Remove(0, 7)
                                    currentField3 = currentField3.Replace("]", "")
                                    clrForeColor = Color.FromName(currentField3)
                                End If
                            End If
                        ElseIf currentField = "GlobalBackgroundColor" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    ' The background color is kept as raw text and is not
                                    ' converted here. A value stored in the "Color [A=.., R=..]"
                                    ' form is split at its "=" signs and only the last piece
                                    ' survives: "Color [A=255, R=1, G=2, B=3]" leaves "3]".
                                    strGlobalBackgroundColor = currentField2
                                End If
                            Next
                            'saves macro size
                        ElseIf currentField = "SaveSizeOnExit" Then
                            ' Flags in this style compare the value with the text "True". "False",
                            ' an empty value from "SaveSizeOnExit=" or any other word all give
                            ' False. Only a line with no "=" at all, which has no value field,
                            ' leaves the flag as it was.
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If currentField2 = "True" Then
                                        boolSaveSizeonExit = True
                                    Else
                                        boolSaveSizeonExit = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "LoadLastSavedMacro" Then
                            ' If the file holds two LoadLastSavedMacro lines, each is processed in
                            ' turn and the later line decides the flag.
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If currentField2 = "True" Then
                                        boolLoadLastSavedMacro = True
                                    Else
                                        boolLoadLastSavedMacro = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "LastSavedMacro" Then
                            ' The value is stored as raw text. A path containing "=" keeps only
                            ' its last segment: "LastSavedMacro=C:\m=1\x.mmmacro" leaves
                            ' "1\x.mmmacro".
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    strLastSavedMacro = currentField2
                                End If
                            Next
                            'playback macro
                        ElseIf currentField = "StopPlaybackOnError" Then
                            ' With several value fields, the flag is assigned once per non-key
                            ' field. "StopPlaybackOnError=True=False" sets it True and then False,
                            ' so the last piece decides.
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If currentField2 = "True" Then
                                        boolStopPlaybackOnError = True
                                    Else
                                        boolStopPlaybackOnError = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "ShowVersion" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If currentField2 = "True" Then
                                        boolShowVersion = True
                                    Else
                                        boolShowVersion = False
                                    End If
                                End If
                            Next

                            'Main form size and position
                        ElseIf currentField = "MainWindowHeight" Then
                            ' Window height, width and position use the implicit text conversion,
                            ' so a non-numeric value stops the read. Each of the four keys is read
                            ' on its own: a file holding only MainWindowX leaves the other three
                            ' at their earlier values.
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    intMainH = currentField2
                                End If
                            Next
                        ElseIf currentField = "MainWindowWidth" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    intMainW = currentField2
                                End If
                            Next

                        ElseIf currentField = "MainWindowX" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    intMainX = currentField2
                                End If
                            Next

                        ElseIf currentField = "MainWindowY" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    intMainY = currentField2
                                End If
                            Next

                            'general settings
                        ElseIf currentField = "OnTopEnabled" Then
                            ' This branch and the next three compare the inner field with the
                            ' literal key text instead of currentField. Inside each branch the two
                            ' are equal, so the result matches the other branches.
                            For Each currentField2 In currentRow
                                If (Not currentField2 = "OnTopEnabled") Then
                                    If currentField2 = "True" Then
                                        boolOnTopEnabled = True
                                    Else
                                        boolOnTopEnabled = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "MinimizetoSystemTray" Then
                            ' The key MinimizetoSystemTray feeds boolMinimizeToSystemTrayGlobal.
                            ' File keys and variable names differ in many branches, so a rename
                            ' must follow this mapping, not the spelling.
                            For Each currentField2 In currentRow
                                If (Not currentField2 = "MinimizetoSystemTray") Then
                                    If currentField2 = "True" Then
                                        boolMinimizeToSystemTrayGlobal = True
                                    Else
                                        boolMinimizeToSystemTrayGlobal = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "OnTopCheckboxRemoved" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = "OnTopCheckboxRemoved") Then
                                    If currentField2 = "True" Then
                                        boolOnTopCheckBoxRemoved = True
                                    Else
                                        boolOnTopCheckBoxRemoved = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "EnableEventLogging" Then
                            ' The logging flag changes only when this line is reached. The start
                            ' entry logged above was therefore issued under the flag's earlier
                            ' value.
                            For Each currentField2 In currentRow
                                If (Not currentField2 = "EnableEventLogging") Then
                                    If currentField2 = "True" Then
                                        boolEventLoggingEnabled = True
                                    Else
                                        boolEventLoggingEnabled = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "ExitAfterMacroEnd" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If currentField2 = "True" Then
                                        boolExitAfterMacro = True
                                    Else
                                        boolExitAfterMacro = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "EnableKeyDownCapture" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If currentField2 = "True" Then
                                        boolEnableKeyDown = True
                                    Else
                                        boolEnableKeyDown = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "DisableTrayBaloonNotification" Then
                            ' The key and variable names cross over here:
                            ' DisableTrayBaloonNotification fills
                            ' boolDisableTaskTrayBaloonNotification, while the next key,
                            ' DisableTaskTrayIcon, fills boolDisableTrayIcon.
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If currentField2 = "True" Then
                                        boolDisableTaskTrayBaloonNotification = True
                                    Else
                                        boolDisableTaskTrayBaloonNotification = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "DisableTaskTrayIcon" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If currentField2 = "True" Then
                                        boolDisableTrayIcon = True
                                    Else
                                        boolDisableTrayIcon = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "RunAtSystemStartup" Then
                            ' Only the flag is loaded here. The path it pairs with comes from the
                            ' separate StartupPath key, and the two lines can appear in either
                            ' order.
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If currentField2 = "True" Then
                                        boolRunatSystemStartup = True
                                    Else
                                        boolRunatSystemStartup = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "StartupPath" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    ' The startup path is kept as raw text and is subject to the
                                    ' same "="-split truncation as other paths.
                                    strStartupPath = currentField2
                                End If
                            Next
                        ElseIf currentField = "StartMinimized" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If currentField2 = "True" Then
                                        boolStartMinimized = True
                                    Else
                                        boolStartMinimized = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "AutoShrinkPlay" Then
                            ' AutoShrinkPlay and AutoShrinkRecord fill boolAutoOnPlay and
                            ' boolAutoOnRecord, independently of each other.
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If currentField2 = "True" Then
                                        boolAutoOnPlay = True
                                    Else
                                        boolAutoOnPlay = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "AutoShrinkRecord" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If currentField2 = "True" Then
                                        boolAutoOnRecord = True
                                    Else
                                        boolAutoOnRecord = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "AutoRelistOnPlay" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If currentField2 = "True" Then
                                        boolRelistOnPlay = True
                                    Else
                                        boolRelistOnPlay = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "DisableMousePlayback" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If currentField2 = "True" Then
                                        boolDisableMousePlayback = True
                                    Else
                                        boolDisableMousePlayback = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "DisableKeyDuplicates" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If currentField2 = "True" Then
                                        boolDisableKeyDuplicates = True
                                    Else
                                        boolDisableKeyDuplicates = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "ControlMouseCapture" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If currentField2 = "True" Then
                                        boolControlMouseCapture = True
                                    Else
                                        boolControlMouseCapture = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "RecordtoFile" Then
                            ' RecordtoFile, RecordtoFileAppend and RecordtoFilePath are loaded
                            ' independently. The append flag and the path are kept even when
                            ' RecordtoFile is False.
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If currentField2 = "True" Then
                                        boolRecordtoFile = True
                                    Else
                                        boolRecordtoFile = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "RecordtoFileAppend" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If currentField2 = "True" Then
                                        boolRecordtoFile_append = True
                                    Else
                                        boolRecordtoFile_append = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "RecordtoFilePath" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    strRecordtoFile_FilePath = currentField2
                                End If
                            Next
                        ElseIf currentField = "KeyCaptureRate" Then
                            ' Unlike most numeric settings, this one is guarded. A value that
                            ' IsNumeric rejects, such as "fast" or an empty value, becomes 150
                            ' instead of throwing. A missing KeyCaptureRate line leaves
                            ' intSleepLClick untouched, so 150 applies only when the key is
                            ' present with an unusable value.
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (IsNumeric(currentField2)) Then
                                        intSleepLClick = currentField2
                                    Else
                                        intSleepLClick = 150
                                    End If
                                End If
                            Next
                        ElseIf currentField = "MouseCaptureRate" Then
                            ' The same guard applies here with a fallback of 10. The file key says
                            ' Rate while the variable says Ratio.
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (IsNumeric(currentField2)) Then
                                        intMouseCaptureRatio = currentField2
                                    Else
                                        intMouseCaptureRatio = 10
                                    End If
                                End If
                            Next
                            'variables (data saves) - save current values
                        ElseIf currentField = "EnableVariableSaves" Then
                            ' This branch converts the text straight to Boolean instead of
                            ' comparing it with "True". "True", "False" and numbers convert, with
                            ' "0" giving False and "1" giving True. An empty value or a word such
                            ' as "yes" throws InvalidCastException, which stops the read and also
                            ' skips the clearing of the variable arrays at the end.
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2) Then
                                        boolEnableVariableSaves = True
                                    Else
                                        boolEnableVariableSaves = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "STRING" Then
                            ' STRING with no suffix fills slot 0, and STRING1 to STRING4 fill
                            ' slots 1 to 4. strMyVariable1 must already exist with at least five
                            ' elements; otherwise the assignment throws and the Catch ends the
                            ' read.
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    strMyVariable1(0) = currentField2
                                End If
                            Next
                        ElseIf currentField = "STRING1" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    strMyVariable1(1) = currentField2
                                End If
                            Next
                        ElseIf currentField = "STRING2" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    strMyVariable1(2) = currentField2
                                End If
                            Next
                        ElseIf currentField = "STRING3" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    strMyVariable1(3) = currentField2
                                End If
                            Next
                        ElseIf currentField = "STRING4" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    strMyVariable1(4) = currentField2
                                End If
                            Next
                            'data saves
                        ElseIf currentField = "INTEGER" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    ' INTEGER to INTEGER4 use the same slot numbering into
                                    ' intMyVariable1. Each value goes through implicit conversion
                                    ' to the array's element type, so a non-numeric saved value
                                    ' throws instead of being skipped.
                                    intMyVariable1(0) = currentField2
                                End If
                            Next
                        ElseIf currentField = "INTEGER1" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    intMyVariable1(1) = currentField2
                                End If
                            Next
                        ElseIf currentField = "INTEGER2" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    intMyVariable1(2) = currentField2
                                End If
                            Next
                        ElseIf currentField = "INTEGER3" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    intMyVariable1(3) = currentField2
                                End If
                            Next
                        ElseIf currentField = "INTEGER4" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    intMyVariable1(4) = currentField2
                                End If
                            Next
                            'decimal saves
                        ElseIf currentField = "DECIMAL" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    ' DECIMAL to DECIMAL4 fill decMyDecimal slots 0 to 4 in the
                                    ' same way, with the same need for at least five existing
                                    ' elements.
                                    decMyDecimal(0) = currentField2
                                End If
                            Next
                        ElseIf currentField = "DECIMAL1" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    decMyDecimal(1) = currentField2
                                End If
                            Next
                        ElseIf currentField = "DECIMAL2" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    decMyDecimal(2) = currentField2
                                End If
                            Next
                        ElseIf currentField = "DECIMAL3" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    decMyDecimal(3) = currentField2
                                End If
                            Next
                        ElseIf currentField = "DECIMAL4" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    decMyDecimal(4) = currentField2
                                End If
                            Next
                            'Others
                        ElseIf currentField = "ClearVariablesonPlayback" Then
                            ' This uses the direct Boolean conversion, like EnableVariableSaves,
                            ' so its value must be Boolean text or a number.
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2) Then
                                        boolClearVariablesonPlayback = True
                                    Else
                                        boolClearVariablesonPlayback = False
                                    End If
                                End If
                            Next


                            'sound options
                        ElseIf currentField = "Enable Sound Success" Then
                            ' The three sound switches also use the direct conversion. The three
                            ' sound file keys that follow keep their values as raw text.
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2) Then
                                        boolEnableSoundSuccess = True
                                    Else
                                        boolEnableSoundSuccess = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "Enable Sound Fail" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2) Then
                                        boolEnableSoundFail = True
                                    Else
                                        boolEnableSoundFail = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "Enable Sound Error" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2) Then
                                        boolEnableSoundError = True
                                    Else
                                        boolEnableSoundError = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "Sound Success" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    strSoundSuccess = currentField2
                                End If
                            Next
                        ElseIf currentField = "Sound Error" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    strSoundError = currentField2
                                End If
                            Next
                        ElseIf currentField = "Sound Fail" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    strSoundFail = currentField2
                                End If
                            Next
                            'remote connections
                        ElseIf currentField = "Enableremoteconnections" Then
                            ' The remote-connection flags go back to comparing with "True". Unlike
                            ' the sound switches, a misspelt value here gives False instead of
                            ' ending the load.
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2 = "True") Then
                                        boolRemoteEnabled = True
                                    Else
                                        boolRemoteEnabled = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "Enablewithprogramload" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2 = "True") Then
                                        boolenablewithprogramload_remote = True
                                    Else
                                        boolenablewithprogramload_remote = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "Enablelistening" Then
                            ' The key Enablelistening fills boolipport_remote; the mapping is not
                            ' evident from either name.
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2 = "True") Then
                                        boolipport_remote = True
                                    Else
                                        boolipport_remote = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "Enablereceivingwithprogramload" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2 = "True") Then
                                        boolEnablereceivingwithprogramload_remote = True
                                    Else
                                        boolEnablereceivingwithprogramload_remote = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "Enablesendingfromthismmm" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2 = "True") Then
                                        boolenablesendingfromthismmm_remote = True
                                    Else
                                        boolenablesendingfromthismmm_remote = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "Enablesendingwithprogramload" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2 = "True") Then
                                        boolenablesendingwithprogramload_remote = True
                                    Else
                                        boolenablesendingwithprogramload_remote = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "Connectionlistenable" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2 = "True") Then
                                        boolConnectionListEnable_remote = True
                                    Else
                                        boolConnectionListEnable_remote = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "IP" Then
                            ' IP and PORT take the text after the key without any validation here.
                            ' An IPv6 address contains no "=" and survives the split whole.
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    strLocalIP = currentField2
                                End If
                            Next
                        ElseIf currentField = "PORT" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    strLocalPort = currentField2
                                End If
                            Next
                        ElseIf currentField = "Connectionlist" Then
                            ' The whole connection list arrives as one value, as does the node
                            ' list below. Any "=" inside either list would leave only the text
                            ' after the last one.
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    strConnectionList = currentField2
                                End If
                            Next
                        ElseIf currentField = "Nodelist" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    strNodeList = currentField2
                                End If
                            Next
                        ElseIf currentField = "Delimiter" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    ' Any delimiter text is taken as written, except for one token
                                    ' form. Because the parser trims fields, a value written as "
                                    ' | " would come back as "|". The token "[SPACE]|[SPACE]"
                                    ' survives the parse and is expanded here to space, bar,
                                    ' space.
                                    strDelim = currentField2
                                    If strDelim = "[SPACE]|[SPACE]" Then
                                        strDelim = " | "
                                    End If
                                End If
                            Next

                            'ignore keyboard/mouse input checkboxes
                        ElseIf currentField = "DisableKeyboardCapture" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2 = "True") Then
                                        boolDisableKeyboardCapture = True
                                    Else
                                        boolDisableKeyboardCapture = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "DisableMouseClickCapture" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2 = "True") Then
                                        boolDisableMouseClickCapture = True
                                    Else
                                        boolDisableMouseClickCapture = False
                                    End If
                                End If
                            Next
                            'mmmacro file association
                        ElseIf currentField = ".mmmacroFileAssociation" Then
                            ' The leading dot is part of the key text and must appear exactly so
                            ' in the file.
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2 = "True") Then
                                        boolmmmfileassociation = True
                                    Else
                                        boolmmmfileassociation = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "RunMacroOnOpen" Then
                            ' RunMacroOnOpen and EditMacroOnOpen are loaded independently; nothing
                            ' in this method stops both being True.
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2 = "True") Then
                                        boolRunMacroonOpen = True
                                    Else
                                        boolRunMacroonOpen = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "EditMacroOnOpen" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2 = "True") Then
                                        boolEditMacroonOpen = True
                                    Else
                                        boolEditMacroonOpen = False
                                    End If
                                End If
                            Next
                            'hide menu
                        ElseIf currentField = "HideMenu" Then
                            ' The four Hide keys each set their own flag, with the usual "True"
                            ' comparison and no dependence on one another.
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2 = "True") Then
                                        boolHideMenu = True
                                    Else
                                        boolHideMenu = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "HideTopPanel" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2 = "True") Then
                                        boolHideTopPanel = True
                                    Else
                                        boolHideTopPanel = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "HideBottomPanel" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2 = "True") Then
                                        boolHideBottomPanel = True
                                    Else
                                        boolHideBottomPanel = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "HideBottomBar" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2 = "True") Then
                                        boolHideBottomBar = True
                                    Else
                                        boolHideBottomBar = False
                                    End If
                                End If
                            Next
                            'disable drag and drop
                        ElseIf currentField = "DisableDragandDrop" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2 = "True") Then
                                        boolDisableDragandDrop = True
                                    Else
                                        boolDisableDragandDrop = False
                                    End If
                                End If
                            Next
                            'multikey capture
                        ElseIf currentField = "MultikeyOn" Then
                            ' MultikeyOn and every Ignore key set only their own flag. No flag is
                            ' derived from another here, so IgnoreShift=True does not set the left
                            ' or right Shift variants.
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2 = "True") Then
                                        boolMultiKeyON = True
                                    Else
                                        boolMultiKeyON = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "IgnoreShift" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2 = "True") Then
                                        boolIgnore_Shift = True
                                    Else
                                        boolIgnore_Shift = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "IgnoreShiftL" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2 = "True") Then
                                        boolIgnore_ShiftL = True
                                    Else
                                        boolIgnore_ShiftL = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "IgnoreShiftR" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2 = "True") Then
                                        boolIgnore_shiftR = True
                                    Else
                                        boolIgnore_shiftR = False
                                    End If
                                End If
                            Next

                        ElseIf currentField = "IgnoreCtrl" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2 = "True") Then
                                        boolIgnore_Ctrl = True
                                    Else
                                        boolIgnore_Ctrl = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "IgnoreCtrlL" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2 = "True") Then
                                        boolIgnore_CtrlL = True
                                    Else
                                        boolIgnore_CtrlL = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "IgnoreCtrlR" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2 = "True") Then
                                        boolIgnore_CtrlR = True
                                    Else
                                        boolIgnore_CtrlR = False
                                    End If
                                End If
                            Next

                        ElseIf currentField = "IgnoreAlt" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2 = "True") Then
                                        boolIgnore_Alt = True
                                    Else
                                        boolIgnore_Alt = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "IgnoreAltL" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2 = "True") Then
                                        boolIgnore_AltL = True
                                    Else
                                        boolIgnore_AltL = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "IgnoreAltR" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2 = "True") Then
                                        boolIgnore_AltR = True
                                    Else
                                        boolIgnore_AltR = False
                                    End If
                                End If
                            Next
                            'hotkey modifiers
                        ElseIf currentField = "HotkeyMouseMod" Then
                            ' The modifier settings take their text through implicit conversion.
                            ' They are read separately from the key settings further down, so a
                            ' hotkey's key and modifier may sit anywhere in the file.
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    intHKMouse_cmb = currentField2
                                End If
                            Next
                        ElseIf currentField = "HotkeyRecordMod" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    intHKRecord_cmb = currentField2
                                End If
                            Next
                        ElseIf currentField = "HotkeyStopMod" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    intHKStop_cmb = currentField2
                                End If
                            Next
                        ElseIf currentField = "HotkeyStopPlaybackMod" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    intHKStopPlay_cmb = currentField2
                                End If
                            Next
                        ElseIf currentField = "HotkeyPauseMod" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    intHKPause_cmb = currentField2
                                End If
                            Next
                        ElseIf currentField = "HotkeyPlayMod" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    intHKPlay_cmb = currentField2
                                End If
                            Next
                        ElseIf currentField = "HotkeyMasterKillMod" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    intHKMasterKill_cmb = currentField2
                                End If
                            Next
                        ElseIf currentField = "HotkeyClearMod" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    intHKClear_cmb = currentField2
                                End If
                            Next

                            'hotkeys
                        ElseIf currentField = "HotkeyMasterKill" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    ' KeysConverter turns a key name such as "F5" into a Keys
                                    ' value, and text it does not recognize throws, ending the
                                    ' load. Its result comes back as Object and is converted on
                                    ' assignment to the variable's type.
                                    keyHotKey_MasterKill = IK.ConvertFromString(currentField2)
                                End If
                            Next
                        ElseIf currentField = "HotkeyPlaybackFaster" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    ' HotkeyPlaybackFaster and HotkeyPlaybackSlower have no
                                    ' matching ...Mod key among the modifier settings above, only
                                    ' a key and an enable flag.
                                    keyHotKey_PlaybackUp = IK.ConvertFromString(currentField2)
                                End If
                            Next
                        ElseIf currentField = "HotkeyPlaybackSlower" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    keyHotKey_PlaybackDown = IK.ConvertFromString(currentField2)
                                End If
                            Next
                        ElseIf currentField = "HotkeyMouse" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    keyHotKey_Mouse = IK.ConvertFromString(currentField2)
                                End If
                            Next
                        ElseIf currentField = "HotkeyRecord" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    keyHotKey_Record = IK.ConvertFromString(currentField2)
                                End If
                            Next
                        ElseIf currentField = "HotkeyStop" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    keyHotKey_stop = IK.ConvertFromString(currentField2)
                                End If
                            Next
                        ElseIf currentField = "HotkeyPause" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    keyHotKey_pause = IK.ConvertFromString(currentField2)
                                End If
                            Next
                        ElseIf currentField = "HotkeyPlay" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    keyHotKey_Play = IK.ConvertFromString(currentField2)
                                End If
                            Next
                        ElseIf currentField = "HotkeyStopPlayback" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    keyHotKey_StopPlay = IK.ConvertFromString(currentField2)
                                End If
                            Next
                        ElseIf currentField = "HotkeyClear" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    keyHotKey_clear = IK.ConvertFromString(currentField2)
                                End If
                            Next

                            'hotkey enabled checkboxes
                        ElseIf currentField = "HotkeyMasterKillEnable" Then
                            ' Each hotkey has its own enable flag, read with the "True"
                            ' comparison. A disabled flag never clears the hotkey's key or
                            ' modifier values loaded elsewhere in this method.
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2 = "True") Then
                                        boolHotKey_MasterKill_Enabled = True
                                    Else
                                        boolHotKey_MasterKill_Enabled = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "HotkeyPlaybackFasterEnable" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2 = "True") Then
                                        boolHotKey_PlaybackUp_Enabled = True
                                    Else
                                        boolHotKey_PlaybackUp_Enabled = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "HotkeyPlaybackSlowerEnable" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2 = "True") Then
                                        boolHotkey_PlaybackDown_Enabled = True
                                    Else
                                        boolHotkey_PlaybackDown_Enabled = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "HotkeyMouseEnable" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2 = "True") Then
                                        boolHotkey_MouseCapture_Enabled = True
                                    Else
                                        boolHotkey_MouseCapture_Enabled = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "HotkeyRecordEnable" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2 = "True") Then
                                        boolHotkey_RecordMacro_Enabled = True
                                    Else
                                        boolHotkey_RecordMacro_Enabled = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "HotkeyStopEnable" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2 = "True") Then
                                        boolHotkey_StopMacro_Enabled = True
                                    Else
                                        boolHotkey_StopMacro_Enabled = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "HotkeyPauseEnable" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2 = "True") Then
                                        boolHotkey_PauseMacro_Enabled = True
                                    Else
                                        boolHotkey_PauseMacro_Enabled = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "HotkeyPlayEnable" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2 = "True") Then
                                        boolHotkey_PlayMacro_Enabled = True
                                    Else
                                        boolHotkey_PlayMacro_Enabled = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "HotkeyStopPlaybackEnabled" Then
                            ' This key ends in "Enabled" while the other hotkey switches end in
                            ' "Enable", and the file must match that spelling.
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2 = "True") Then
                                        boolHotkey_StopPlayback_Enabled = True
                                    Else
                                        boolHotkey_StopPlayback_Enabled = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "HotkeyClearEnable" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2 = "True") Then
                                        boolHotkey_ClearMacro_Enabled = True
                                    Else
                                        boolHotkey_ClearMacro_Enabled = False
                                    End If
                                End If
                            Next

                            'disable auto updates
                        ElseIf currentField = "DisableUpdateNotification" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2 = "True") Then
                                        ' The update notification and update check flags are
                                        ' loaded independently, so either can be True without the
                                        ' other.
                                        boolDisableUpdateNotification = True
                                    Else
                                        boolDisableUpdateNotification = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "DisableUpdateCheck" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2 = "True") Then
                                        boolDisableUpdateCheck = True
                                    Else
                                        boolDisableUpdateCheck = False
                                    End If
                                End If
                            Next
                            'delete reg on exit
                        ElseIf currentField = "DeleteRegOnExit" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2 = "True") Then
                                        ' Loading this flag, like the INI and registry flags that
                                        ' follow, only sets the variable; nothing in this method
                                        ' acts on it.
                                        boolDeleteRegOnExit = True
                                    Else
                                        boolDeleteRegOnExit = False
                                    End If
                                End If
                            Next
                            'delete ini on exit
                        ElseIf currentField = "DeleteINIonExit" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2 = "True") Then
                                        boolDeleteIniOnExit = True
                                    Else
                                        boolDeleteIniOnExit = False
                                    End If
                                End If
                            Next
                            'never write to registry
                        ElseIf currentField = "NeverWriteToReg" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2 = "True") Then
                                        boolNeverWritetoRegistry = True
                                    Else
                                        boolNeverWritetoRegistry = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "NeverWriteToReg" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2 = "True") Then
                                        boolNeverWritetoRegistry = True
                                    Else
                                        boolNeverWritetoRegistry = False
                                    End If
                                End If
                            Next
                            'quick launch rows;
                        ElseIf currentField = "QuickLaunchRows" Then
                            ' Only the count is recorded here. The rows themselves are placed by
                            ' the block after the ElseIf chain, which reads intQ_temp.
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    intQ_temp = currentField2
                                End If
                            Next
                        ElseIf currentField = "MacroQueueEnabled" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    ' The queue switches and the loop value are read independently
                                    ' of MacroQueueRows and its rows, so they can come before or
                                    ' after them.
                                    If (currentField2 = "True") Then
                                        boolMacroQueue = True
                                    Else
                                        boolMacroQueue = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "MacroQueueStartupEnabled" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2 = "True") Then
                                        boolMacroQueue_Startup = True
                                    Else
                                        boolMacroQueue_Startup = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "MacroQueueLoopEnabled" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2 = "True") Then
                                        boolMacroQueue_Loop = True
                                    Else
                                        boolMacroQueue_Loop = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "MacroQueueLoopValue" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    ' The loop value goes through implicit conversion with no
                                    ' fallback, unlike the capture rates, so a non-numeric value
                                    ' throws.
                                    intMQ_Loop = currentField2
                                End If
                            Next

                            'macro queue rows; stored in strMQ_Row() array
                        ElseIf currentField = "MacroQueueRows" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    ' As with the quick-launch count, this value sets intMQ_temp,
                                    ' which the block after the chain uses to size and fill
                                    ' strMQ_Row.
                                    intMQ_temp = currentField2
                                End If
                            Next

                            'events
                        ElseIf currentField = "Events All" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    ' The event settings are copied through implicit conversion
                                    ' with no range checks. Keys with inner spaces still match
                                    ' because trimming affects only the ends of each field.
                                    intstrEvent_All = currentField2
                                End If
                            Next
                        ElseIf currentField = "Events Info" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    intstrEvent_info = currentField2
                                End If
                            Next
                        ElseIf currentField = "Events Warning" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    intstrEvent_war = currentField2
                                End If
                            Next
                        ElseIf currentField = "Events Error" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    intstrEvent_err = currentField2
                                End If
                            Next
                        ElseIf currentField = "Events Macro" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    intstrEvent_macro = currentField2
                                End If
                            Next
                        ElseIf currentField = "Events Recording" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    intstrEvent_record = currentField2
                                End If
                            Next
                        ElseIf currentField = "Events Log Entry Limit" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    intEventLogEntryLimit = currentField2
                                End If
                            Next
                        ElseIf currentField = "EventLogOutputToFile" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2 = "True") Then
                                        ' EventLogOutputToFile, EventLogOverWrite and
                                        ' EventLogOutputFile are loaded independently. The
                                        ' overwrite flag and path are kept even when output to
                                        ' file is False.
                                        boolEventLogWriteOut = True
                                    Else
                                        boolEventLogWriteOut = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "EventLogOverWrite" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    If (currentField2 = "True") Then
                                        boolEventLogWriteOutOverwrite = True
                                    Else
                                        boolEventLogWriteOutOverwrite = False
                                    End If
                                End If
                            Next
                        ElseIf currentField = "EventLogOutputFile" Then
                            For Each currentField2 In currentRow
                                If (Not currentField2 = currentField) Then
                                    strEventLogWriteOutFile = currentField2
                                End If
                            Next

                        End If

                        ' This runs for every field of every row, after the ElseIf chain. While
                        ' intQ_temp is still -1 nothing happens, so QuickLaunchRowN lines that
                        ' come before QuickLaunchRows in the file are skipped without notice.
                        If intQ_temp <> -1 Then
                            ' The resize happens on the first field seen once the count is known,
                            ' which is the QuickLaunchRows key itself, since this block runs in
                            ' the same pass. ReDim without Preserve discards old contents, and
                            ' boolQFound stops later fields from wiping rows already read. This
                            ' method does not reset boolQFound, so if it is still True on a later
                            ' call the array keeps its earlier size.
                            If boolQFound = False Then
                                ' ReDim sets the upper bound to intQ_temp: QuickLaunchRows=3
                                ' yields four elements, indices 0 to 3, and the loop below fills
                                ' at most 0 to 2.
                                ReDim strQL_Row(intQ_temp)
                                boolQFound = True
                            End If

                            ' The loop matches the field against QuickLaunchRow0 up to
                            ' QuickLaunchRow(count-1), so with a count of 3 a QuickLaunchRow3 line
                            ' is ignored. A count of 0 makes the loop run zero times, and each
                            ' field costs up to count string comparisons.
                            For k = 0 To intQ_temp - 1 Step 1
                                ' The expected key is built per index, so k = 2 gives
                                ' "QuickLaunchRow2"; a key written as "QuickLaunchRow02" never
                                ' matches.
                                If currentField = "QuickLaunchRow" & k Then
                                    For Each currentField2 In currentRow
                                        If (Not currentField2 = currentField) Then
                                            ' The last non-key field becomes the row text, so a
                                            ' row containing "=" keeps only the piece after its
                                            ' final "=". If a row appears twice, the later line's
                                            ' text replaces the earlier one.
                                            strQL_Row(k) = currentField2
                                        End If
                                    Next
                                End If
                            Next

                        End If

                        ' Macro-queue rows follow the same rules. MacroQueueRows must come before
                        ' MacroQueueRow0 onward, strMQ_Row is resized once under boolMQFound to
                        ' intMQ_temp plus one elements, and only indices below the count are
                        ' filled.
                        If intMQ_temp <> -1 Then
                            If boolMQFound = False Then
                                ReDim strMQ_Row(intMQ_temp)
                                boolMQFound = True
                            End If

                            For k = 0 To intMQ_temp - 1 Step 1
                                ' For example, MacroQueueRows=2 accepts MacroQueueRow0 and
                                ' MacroQueueRow1 and ignores MacroQueueRow2.
                                If currentField = "MacroQueueRow" & k Then
                                    For Each currentField2 In currentRow
                                        If (Not currentField2 = currentField) Then
                                            strMQ_Row(k) = currentField2
                                        End If
                                    Next
                                End If
                            Next
                        End If

                    Next
                End While
            End Using

            ' This runs only after the whole file has been parsed. Values just loaded from the
            ' STRING, INTEGER and DECIMAL lines are wiped whenever boolEnableVariableSaves ends up
            ' False, whether it was set that way by the file or kept from before because the key
            ' was absent. strMyBoolean is cleared as well, although no key in this method fills
            ' it.
            If boolEnableVariableSaves = False Then
                ' Array.Clear resets each element to its type's default: Nothing for reference
                ' types, and zero or False for value types. Each array must exist, since a Nothing
                ' array throws ArgumentNullException, which lands in the Catch.
                Array.Clear(strMyVariable1, 0, strMyVariable1.Length)
                Array.Clear(intMyVariable1, 0, intMyVariable1.Length)
                Array.Clear(strMyBoolean, 0, strMyBoolean.Length)
                Array.Clear(decMyDecimal, 0, decMyDecimal.Length)
            End If


        Catch Ex As Exception
            ' Any exception from opening, parsing, conversion or clearing ends up here. Ex.Message
            ' is placed between the fixed prefix and the trailing |evt| field, and the entry uses
            ' the "err" category.
            EventArrayAdd("3|evt|Loading settings - pulling variables failed.  An error occured: " & Ex.Message & "|evt|2", "err")
            ' Callers receive False. Variables assigned before the failure, including boolQFound
            ' and boolMQFound, are left as they were at that point.
            Return False
        End Try

        ' This is reached only when the whole file was read and the optional clearing step
        ' finished without an exception.
        Return True


    End Function
End Module
