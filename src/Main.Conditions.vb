' Evaluates one macro condition line and then runs the action attached to it. The line is split on
' strDelim into a line number, a keyword (IF, IF NOT, FOR or RUN ACTION), an object, a value, an
' operation and one to three result fields, with optional ELSE and AND tails. Parsing sets one
' local flag per object and per operation and checks the action name against a fixed list; then
' every evaluation block whose flag is set writes boolConditionTrue. A While loop repeats parsing
' and evaluation until the result is true, but only lines carrying CONTINUE or a NETWORK PACKET
' DETECTED object can take more than one pass, and Stop and Pause are honoured between passes.
' Nested IF ... THEN / ELSE / END IF levels are tracked in the shared ifBlocks array and
' intIfThen_Count, and the outcome is stored in shared fields before Condition_ACTION_Run, the
' ELSE text (by recursion) or the AND actions are run; exceptions are caught and turned into
' strErrorBack text with boolRunErrors set.
Imports System.Collections.ObjectModel
Imports System.Net
Imports Microsoft.VisualBasic.FileIO

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes the macro line in item and reports everything through shared form fields rather than a
    ''' return value. It calls itself for the text after ELSE, and that nested call repeats every
    ''' reset below, so any shared state the first call still needs has to be read before the
    ''' recursion happens. Errors never escape: the outer Try turns any exception into strErrorBack
    ''' text and sets boolRunErrors.
    ''' </summary>
    Private Sub RunConditionAction(item As Object, Optional boolAndItem As Boolean = False)
        Try
            Dim TempVariable As String
            ' The packet filter flags are form fields, not locals, and are cleared on entry so a
            ' filter chosen by an earlier line cannot apply to this one. The operation switch
            ' below sets at most one of them per line, because only one Case of a Select runs.
            boolPacketTypeTCP = False
            boolPacketTypeUDP = False
            boolPacketTypeICMP = False
            boolPacketCountTCP = False
            boolPacketCountUDP = False
            boolPacketCountICMP = False
            boolPacketCountTotal = False
            boolPacketSourcePortNumber = False
            boolPacketDestPortNumber = False
            boolNetworkPacket = False
            boolSourceAddress = False
            boolDestinationAddress = False
            boolPacketContainsString = False
            strPacketContainString = ""
            ' boolStarted False lets the network block call NetworkPacket on the first pass. This
            ' method sets it only here, to False, so whether later passes call NetworkPacket again
            ' depends on other code.
            boolStarted = False
            boolConditionCatch = False
            boolConditionTrue = False
            intPackCount = 0
            intPacketCount = 0
            ' A timeout of 0 is the default. The packet and packet-count operations overwrite it
            ' only when the part after '::' in the result field is numeric, and the end-of-pass
            ' network logic treats 0 and non-zero differently: 0 ends a plain packet test after
            ' one pass, non-zero keeps the wait operations running until the timeout text appears.
            intPacketTimeOut = 0
            ' Label text that several blocks below replace with their own, such as 'Calculating
            ' hash' or 'Mouse pos near', while they work.
            strConditionalDisplay = "Condition"
            ' Cleared on every call. The keyboard block compares only once this holds a non-empty
            ' value, so on the first pass of a line it can do no more than start the key capture.
            strPassValue = ""
            ' ElseOK and boolAND record whether the line had an ELSE tail or an AND tail. They are
            ' set during parsing and read after the loop: ElseOK decides whether a false result
            ' runs the ELSE text, boolAND whether the extra actions run.
            Dim ElseOK As Boolean
            Dim boolAND As Boolean
            ' strConditions holds the fields of the condition itself. strConditionsElse(1) keeps
            ' the text after the first ELSE, and strConditionsAnd keeps each AND-joined part,
            ' whose first element is the condition and whose later elements are extra actions.
            Dim strConditions() As String
            Dim strConditionsElse() As String
            Dim strConditionsAnd() As String
            ' Field count of the condition part. It selects how the fields map to action, object,
            ' value, operation and results, which field names the action to validate, and how
            ' Condition_ACTION_Run is called after the loop. The ELSE object sets it to -1 so that
            ' dispatch returns without running anything.
            Dim intStringCount As Integer
            Dim strAction As String
            Dim strObject As String
            Dim strCondition As String
            Dim strOperation As String
            Dim strResult As String
            Dim strResult2 As String
            Dim strResult3 As String
            ' Name of the action to validate, chosen from strResult or strResult2 by field count
            ' and object in the step after the operation switch.
            Dim strActionCheck As String
            '-------------- condition flags ----------------------
            Dim boolConditionFor As Boolean
            ' At most one of boolConditionIF, boolConditionIFNot, boolActionNoCondition and
            ' boolConditionFor is set by the keyword switch. The evaluation blocks test IF and IF
            ' NOT to decide which outcome makes the line true, and several of them treat anything
            ' that is not IF as IF NOT.
            Dim boolConditionIF As Boolean
            Dim boolConditionIFNot As Boolean
            Dim boolActionNoCondition As Boolean
            ' Set when CONTINUE appears in a result field, or by the ELSE object. It keeps the
            ' While loop polling instead of leaving after one pass, and a true result then leaves
            ' the loop at once.
            Dim boolContinueOnFail As Boolean
            ' One flag per object, set by the object switch. They are declared outside the While
            ' loop, so once set they stay set on later passes; every pass parses the same line, so
            ' each pass sets the same ones again.
            Dim boolCondition_File As Boolean
            Dim boolCondition_FileSize As Boolean
            Dim boolCondition_FileHash As Boolean
            Dim boolCondition_Folder As Boolean
            Dim boolCondition_FolderSize As Boolean
            Dim boolCondition_FolderFileCount As Boolean
            Dim boolCondition_Process As Boolean
            Dim boolCondition_Process_ID As Boolean
            Dim boolCondition_SystemTime As Boolean
            Dim boolCondition_SystemDate As Boolean
            Dim boolCondition_SystemTimeDate As Boolean
            Dim boolCondition_KeyBoard As Boolean
            Dim boolCondition_MousePosEquals As Boolean
            Dim boolCondition_MousePosNear As Boolean
            Dim boolCondition_NetworkHostPing As Boolean
            Dim boolReceivePacketString As Boolean
            Dim boolCondition_CP_Var_Integer As Boolean
            Dim boolCondition_CP_Var_String As Boolean
            Dim boolCondition_CP_Var_Decimal As Boolean
            Dim boolCondition_CP_Var_Boolean As Boolean
            Dim boolCondition_CP_Var_Pixel As Boolean
            Dim boolCondition_portscan As Boolean
            Dim boolCondition_PixelColor As Boolean
            Dim boolCondition_PixelRange As Boolean
            Dim boolCondition_ImageDetection As Boolean
            Dim boolCondition_Clipboard As Boolean
            Dim boolCondition_WindowTitle As Boolean
            Dim boolConditionIdle As Boolean
            Dim boolLastCondition As Boolean
            Dim boolCondition_OCR As Boolean
            '-------------- operation flags ----------------------
            Dim boolMatches As Boolean
            ' Operation flags set by the operation switch. Several spellings share one flag: '=',
            ' 'IS' and each of 'MD5 IS' to 'SHA512 IS' set boolOperation_Is, and the DATE and DATE
            ' & TIME forms of BEFORE and AFTER reuse the two time flags.
            Dim boolOperation_True As Boolean
            Dim boolOperation_False As Boolean
            Dim boolOperation_Exist As Boolean
            Dim boolOperation_NotExist As Boolean
            Dim boolOperation_Is As Boolean
            Dim boolOperation_IsNot As Boolean
            Dim boolOperation_BeforeCurrentTime As Boolean
            Dim boolOperation_AfterCurrentTime As Boolean
            Dim boolOperation_FileContains As Boolean
            ' Together with boolOperation_FileContains these pick the search scope: FILES CONTAINS
            ' STRING searches only the top level of a folder, FILES CONTAINS STRING -R searches it
            ' and every subfolder, and with neither set the value field names a single file.
            Dim boolOperation_Recurrsive As Boolean
            Dim boolOperation_Recurrsive_RecFolderFirst As Boolean
            Dim boolOperation_Equalto As Boolean
            Dim boolOperation_GreaterThan As Boolean
            Dim boolOperation_LessThan As Boolean
            Dim boolOperation_GreaterThanEqualto As Boolean
            Dim boolOperation_LessThanEqualTo As Boolean
            Dim boolOperation_Successful As Boolean
            Dim boolOperation_Unsuccessful As Boolean
            ' boolConditionOCR_String_found is also the flag the RECEIVE UDP PACKET STRING block
            ' checks, because STRING FOUND is the only operation that block evaluates.
            Dim boolConditionOCR_String_found As Boolean
            Dim boolConditionOCR_String_found_Lines As Boolean
            Dim boolOperation_Contains As Boolean
            Dim boolOperation_CaseIncensitive As Boolean
            Dim boolOperation_StartsWith As Boolean
            Dim boolOperation_EndsWith As Boolean
            Dim boolOperation_IsOpen As Boolean
            Dim boolOperation_IsClosed As Boolean
            Dim boolOperation_IsTheSame As Boolean
            Dim boolOperation_IsNotTheSame As Boolean
            Dim boolOperation_Multiply As Boolean
            Dim boolOperation_Divide As Boolean
            Dim boolOperation_Minus As Boolean
            Dim boolOperation_Addition As Boolean
            Dim boolOperation_Exponent As Boolean
            Dim boolOperation_Mod As Boolean
            Dim boolOperation_IsEven As Boolean
            Dim boolOperation_IsOdd As Boolean
            Dim boolOperation_TextIs As Boolean
            Dim boolOperation_TextContains As Boolean
            Dim boolOperation_FilePathIs As Boolean
            Dim boolOperation_FilePathContains As Boolean
            Dim boolOperation_ContainsSingleFile As Boolean
            Dim boolOperation_Changes As Boolean
            Dim boolOperation_MatchFull As Boolean
            Dim boolOperation_ImageFound As Boolean
            Dim boolOperation_ImageNotFound As Boolean
            '-------------- condition values ----------------------
            Dim strFilePath As String
            Dim strFileHashValue As String
            Dim strFolderPath As String
            Dim strProcessName As String
            Dim strProcessID As String
            Dim strSizeValue As String
            Dim lngFileCountValue As Long
            Dim strTimeValue As String
            Dim strDateValue As String
            Dim strTimeDateValue As String
            Dim strMousePosition As String
            Dim strPacketString As String
            Dim strStringVariable As String
            Dim strStringCompare As String
            Dim strBooleanVariable As String
            Dim strVariable As String
            Dim strIntegerVariable As String
            ' Numeric copy of strResult for INTEGER VARIABLE lines, filled only when IsNumeric
            ' accepts the text. The integer block then uses it directly instead of treating
            ' strResult as a variable name.
            Dim intPassValue As Integer
            Dim strDecimalVariable As String
            Dim decPassValue As Decimal
            Dim strPortScanValue As String
            Dim strPixelColorValue As String
            Dim strPixelRangeValue As String
            Dim strPixelVariable1 As String
            Dim strPixelVariable2 As String
            Dim strImageLocation As String
            Dim strClipboardValue As String
            Dim strWindowTitle As String
            Dim strConditionIdle As String
            Dim strLastConditionValue As String
            Dim strConditionOCR As String
            Dim strConditionImage As String
            Dim strPixelColorChanges As String
            ' intPixelChangeCount and intPixelChangeTimeout live outside the loop so a CHANGES
            ' pixel test parses its settings on the first pass and keeps them across the passes of
            ' a CONTINUE loop. The count goes back to 0 once a change is detected, which makes the
            ' next CHANGES line parse its own settings.
            Dim intPixelChangeCount As Integer
            Dim intPixelChangeTimeout As Integer
            ' Right-hand operands of the integer and decimal comparisons, held as strings. Being
            ' declared outside the loop, they keep the previous pass's value on any pass that does
            ' not assign them, for example under IS EVEN or IS ODD.
            Dim myint_var2 As String
            Dim mydec_var2 As String
            ' Each pass re-reads and re-parses the whole line, so variables named in it are
            ' converted again and may change between passes. The loop ends when a pass sets
            ' boolConditionTrue, or earlier through Exit While: after a single pass for lines
            ' without CONTINUE (other than network lines), on any parse or validation error, or on
            ' a network timeout.
            While boolConditionTrue = False
                ' Stop is checked before each pass and again while paused. Leaving through Exit
                ' Sub skips the result logging, the stored outcome and the action, so
                ' boolLastconditionsuccessful keeps its earlier value.
                If boolStop = True Then Exit Sub
                While boolPause = True
                    If boolStop = True Then Exit Sub
                    ' A paused macro is polled once a second, so a resume or stop can take up to a
                    ' second to be noticed.
                    System.Threading.Thread.Sleep(1000)
                End While
                '-------------- convert variable to variable data ----------------------
                TempVariable = item.ToString()  'tempVariable is the conditon - Only used for variable functions
                ' Line feeds are removed from the whole line before splitting; otherwise a
                ' trailing vbLf would stay in the last field and, for example, THEN followed by a
                ' line feed would not match THEN.
                If TempVariable.Contains(vbLf) Then
                    TempVariable = TempVariable.Replace(vbLf, "")
                End If
                ' A line that consists only of one of these variable names is replaced by the
                ' variable's contents first, so a string variable or the clipboard can hold a
                ' complete condition line that is then parsed as usual.
                If TempVariable.ToUpper = "%STRING%" Or TempVariable.ToUpper = "%STRING1%" Or TempVariable.ToUpper = "%STRING2%" Or TempVariable.ToUpper = "%STRING3%" Or TempVariable.ToUpper = "%STRING4%" Or TempVariable.ToUpper = "%CLIPBOARD%" Then
                    TempVariable = Condition_ConvertVariables(TempVariable, "")
                End If
                ' Exit Sub here also skips the result logging, so boolLastconditionsuccessful and
                ' boolAndElseConditionTrue keep the values left by the previous condition.
                If TempVariable.Contains(strDelim) = False Then Exit Sub    'This is a fail safe so If the condtion run is on an action line an action doesn't wrongfully run because of the loop
                '-------------- convert variable to variable data ----------------------

                If TempVariable.Contains(strDelim & "ELSE" & strDelim) Then
                    strConditionsElse = Split(TempVariable, strDelim & "ELSE" & strDelim)
                    ElseOK = True
                    ' AND may also appear inside the part before ELSE. Only the first
                    ' AND-separated piece is split into condition fields; every later piece
                    ' becomes an extra action run after the loop.
                    If strConditionsElse(0).IndexOf(strDelim & "AND" & strDelim, 0, StringComparison.CurrentCultureIgnoreCase) > -1 Then
                        boolAND = True
                        strConditionsAnd = Split(strConditionsElse(0), strDelim & "AND" & strDelim)
                        strConditions = Split(strConditionsAnd(0), strDelim)
                    Else
                        strConditions = Split(strConditionsElse(0), strDelim)
                    End If
                ElseIf TempVariable.IndexOf(strDelim & "AND" & strDelim, 0, StringComparison.CurrentCultureIgnoreCase) > -1 Then
                    boolAND = True
                    strConditionsAnd = Split(TempVariable, strDelim & "AND" & strDelim)
                    strConditions = Split(strConditionsAnd(0), strDelim)
                Else
                    strConditions = Split(TempVariable, strDelim)
                End If
                ' Writing the delimiter as |, the three layouts are: 1|RUN ACTION|WAIT SECONDS
                ' (three fields, value set to '0'), 1|RUN ACTION|WAIT SECONDS|5 (four fields) and
                ' 1|IF|FILE|C:\data\a.txt|EXIST|THEN (six fields). Any other count reads fields 4
                ' and 5 directly, so a line with two or five fields fails with an index error that
                ' the outer Catch reports as incorrectly formatted.
                intStringCount = strConditions.Count
                If intStringCount = 4 Then
                    ' In the short forms the object field keeps its original case, because after
                    ' the loop it is passed to Condition_ACTION_Run as the action name, with the
                    ' value field as its argument.
                    strAction = strConditions(1).ToUpper
                    strObject = strConditions(2)
                    strCondition = strConditions(3)
                ElseIf intStringCount = 3 Then
                    strAction = strConditions(1).ToUpper
                    strObject = strConditions(2)
                    strCondition = "0"
                Else
                    strAction = strConditions(1).ToUpper
                    ' Only the long form upper-cases the object, so the object switch and the many
                    ' object comparisons below can match it directly; the operation field is
                    ' upper-cased as well a few lines further down.
                    strObject = strConditions(2).ToUpper
                    If strObject = "KEYBOARD KEYPRESS" Or strObject = "RECEIVE UDP PACKET STRING" Then
                        '----- we want to ignore the convert Then this is "CONDITION | KEYPRESS | NOT %control+a%"
                        strCondition = strConditions(3)
                    Else
                        '-------------- convert variable to variable data ----------------------
                        If Len(strConditions(3)) > 10 And strConditions(3).Contains(".") Then
                            ' A value longer than ten characters that contains a dot keeps its
                            ' case. Splitting such a value on '.' always yields at least two
                            ' parts, so the assignment always happens. Shorter values, or values
                            ' without a dot, are upper-cased: notepad becomes NOTEPAD, while
                            ' notepad.exe (eleven characters) stays as typed. The string block
                            ' later reads this field the same way to run a variable function.
                            Dim strMathSplit As String() = Split(strConditions(3), ".")
                            Dim intMathCount As Integer = strMathSplit.Count
                            If intMathCount > 1 Then
                                strCondition = strConditions(3)
                            End If
                        Else
                            strCondition = strConditions(3).ToUpper
                        End If
                        '-------------- convert variable to variable data ----------------------
                    End If
                    strOperation = strConditions(4).ToUpper
                    ' For these objects and operations strResult is compared against text whose
                    ' case matters (hashes, strings, clipboard text, OCR text, file contents,
                    ' packet data), so it is kept as typed. For every other object the result is
                    ' upper-cased, which is why the action names checked further down are all
                    ' upper-case.
                    If strObject = "FILE HASH" Or strObject = "NETWORK PACKET DETECTED" Or strOperation = "FILE CONTAINS STRING" Or strOperation = "FILES CONTAINS STRING" Or strOperation = "FILES CONTAINS STRING -R" Or strObject = "PIXEL VARIABLE" Or strObject = "STRING VARIABLE" Or strObject = "INTEGER VARIABLE" Or strObject = "BOOLEAN VARIABLE" Or strObject = "CLIPBOARD" Or strObject = "OCR" Then
                        strResult = strConditions(5)    'this is so we preserve case for these objects
                    Else
                        strResult = strConditions(5).ToUpper
                    End If
                    ' Fields 6 and 7 are optional. Depending on the object they hold the action
                    ' and its argument, or an action after a compare value; the action check after
                    ' the operation switch decides which.
                    If intStringCount >= 7 Then
                        strResult2 = strConditions(6)
                    End If
                    If intStringCount >= 8 Then
                        strResult3 = strConditions(7)
                    End If
                End If

                ' ---------------------------------------------------------------------------------------------------------
                ' ---- IF / THEN blocks
                ' ---------------------------------------------------------------------------------------------------------
                If intIfThen_Count > -1 Then
                    ' A counter of -1 means no IF ... THEN level is open; at 0 or more,
                    ' ifBlocks(intIfThen_Count) True means the innermost level is being skipped.
                    ' END IF closes that level: it clears the flag, shrinks the array by one and
                    ' lowers the counter, then returns without evaluating anything. At counter 0
                    ' the array shrinks from one element to none.
                    If strObject.ToUpper = "END IF" Then
                        ifBlocks(intIfThen_Count) = False
                        ReDim Preserve ifBlocks(UBound(ifBlocks) - 1)
                        intIfThen_Count -= 1
                        Exit Sub
                    ElseIf strObject.ToUpper = "ELSE" Then
                        ' The value, operation and result fields become the text '0', which also
                        ' keeps the THEN and CONTINUE checks below from firing on this line. A
                        ' level whose parent is skipped stays skipped; otherwise its skip flag is
                        ' flipped, so the lines after ELSE run exactly when those before it were
                        ' skipped, and the other way round.
                        strCondition = 0
                        strOperation = 0
                        strResult = 0
                        ' With a parent level (counter above 0) the parent's flag wins: with
                        ' counter 1 and ifBlocks(0) True, ifBlocks(1) is forced to True whatever
                        ' it was before.
                        If intIfThen_Count > 0 Then 'there is an IF condition stack
                            If ifBlocks(intIfThen_Count - 1) = True Then 'if the parent is true
                                ifBlocks(intIfThen_Count) = True
                            Else
                                If ifBlocks(intIfThen_Count) = True Then
                                    ifBlocks(intIfThen_Count) = False			   'set this as false
                                Else
                                    ifBlocks(intIfThen_Count) = True
                                End If
                            End If
                        Else
                            If ifBlocks(intIfThen_Count) = True Then
                                ifBlocks(intIfThen_Count) = False			   'set this as false
                            Else
                                ifBlocks(intIfThen_Count) = True
                            End If
                        End If
                    ElseIf strConditions(strConditions.Count - 1).ToUpper = "THEN" Then   'if this is a conditional then
                        If ifBlocks(intIfThen_Count) = True Then
                            CustomVariablesAdd(True, False, True)
                            intIfThen_Count += 1
                            boolIfThen = True
                            boolIfThen_Skip = True
                            EventArrayAdd("42|evt|Macro condition - " & strConditions(0) & " IF | THEN (" & intIfThen_Count + 1 & ") |evt|2", "macro")
                            Exit Sub
                        End If
                    End If
                    ' Any other line inside a skipped level is logged and dropped here, before the
                    ' keyword, object or operation is checked. This is also the only place where a
                    ' skipped ELSE line is reported.
                    If ifBlocks(intIfThen_Count) = True Then
                        If strObject.ToUpper = "ELSE" Then
                            EventArrayAdd("42|evt|Macro condition - " & strConditions(0) & " ELSE skipped|evt|2", "macro")
                        Else
                            EventArrayAdd("42|evt|Macro condition - " & strConditions(0) & " skipped|evt|2", "macro")
                        End If
                        Exit Sub 'exit the condition of the IF
                    End If
                End If

                '-------------------------------------------------------------
                ' ---- Initiate - Object is NOT ACTION
                '-------------------------------------------------------------
                If strResult IsNot Nothing Then
                    ' CONTINUE is tested before THEN, so a line carrying both keeps polling but
                    ' does not open an IF level here. strResult2 and strResult3 are compared
                    ' exactly as written, so only an upper-case CONTINUE or THEN in those fields
                    ' is recognised.
                    If strResult = "CONTINUE" Or strResult2 = "CONTINUE" Or strResult3 = "CONTINUE" Then
                        boolContinueOnFail = True
                    ElseIf strResult.ToUpper = "THEN" Or strResult2 = "THEN" Or strResult3 = "THEN" Then   'if this is a conditional then
                        ' A THEN in any of the result fields opens an IF level: all three branches
                        ' register the level with the same call and raise intIfThen_Count, which
                        ' sits at -1 outside any block. The line is then evaluated normally, and
                        ' THEN also passes the action validation below as a valid action name.
                        boolIfThen = True
                        boolIfThen_Skip = True
                        If intIfThen_Count > -1 Then
                            If ifBlocks(intIfThen_Count) = True Then
                                CustomVariablesAdd(True, False, True)
                                intIfThen_Count += 1
                            Else    ' PARENT is false
                                CustomVariablesAdd(True, False, True)
                                intIfThen_Count += 1
                            End If
                        Else
                            CustomVariablesAdd(True, False, True)
                            intIfThen_Count += 1
                        End If
                        EventArrayAdd("42|evt|Macro condition - " & strConditions(0) & " IF | THEN (" & intIfThen_Count + 1 & ") |evt|2", "macro")
                    End If
                    ' ADD MACRO FROM FILE, whether named in the object or the result field, stores
                    ' field 0 (the line number) in intNextNumberItem before the line is evaluated.
                    If strResult = "ADD MACRO FROM FILE" Or strObject = "ADD MACRO FROM FILE" Then
                        intNextNumberItem = strConditions(0)
                    End If
                End If
                Select Case strAction.ToUpper
                    Case "IF" 'if
                        ' With the matching debug flag set, an IF, IF NOT or FOR line does nothing
                        ' at all: the method returns before logging, evaluation or action.
                        If boolDebugIf = True Then Exit Sub
                        boolConditionIF = True
                    Case "IF NOT" 'if not
                        If boolDebugifnot = True Then Exit Sub
                        boolConditionIFNot = True
                    ' RUN ACTION leaves the loop at once with a true result, so the object field
                    ' (short forms) or the result fields (long form) are run as an action with no
                    ' test.
                    Case "RUN ACTION"
                        boolActionNoCondition = True
                        boolConditionTrue = True
                        Exit While
                    ' FOR also counts as true without a test. TempVariable is overwritten with the
                    ' line number so that Condition_FOR_Run receives it after the loop.
                    Case "FOR"
                        If booldebugfor = True Then Exit Sub
                        boolConditionFor = True
                        boolConditionTrue = True
                        TempVariable = strConditions(0) 'store the line number so we can jump to it
                        Exit While
                    ' Any other keyword, including a misspelt one, sets the error text and leaves
                    ' the loop; the line is then logged as Condition FALSE.
                    Case Else
                        strErrorBack = " - Condition not valid: " & strAction & ". Visit https://docs.macrotool.example/conditions for valid condition syntax."
                        boolRunErrors = True
                        Exit While
                End Select
                ' -------------- convert variable to variable data ----------------------
                'strConditions(0) = line number
                'strConditions(1) = condition
                'strConditions(2) = object to test
                'strConditions(3) = value to compare
                'strConditions(4) = operation
                'strConditions(5) = action
                'strConditions(6) = action AND / ELSE
                'strConditions(7) = AND
                strCondition = Condition_ConvertVariables(strCondition, strObject)
                ' Variable names in the value, operation and result fields are replaced by their
                ' values only after the keyword checks above, so a variable that holds THEN or
                ' CONTINUE neither opens a level nor starts polling. The object is passed as
                ' context for the first three; strResult2 and strResult3 get the preceding result
                ' field instead.
                strOperation = Condition_ConvertVariables(strOperation, strObject)
                strResult = Condition_ConvertVariables(strResult, strObject)
                If intStringCount >= 7 Then strResult2 = Condition_ConvertVariables(strResult2, strResult)
                If intStringCount >= 8 Then strResult3 = Condition_ConvertVariables(strResult3, strResult2)
                ' -------------- convert variable to variable data ----------------------
                Select Case strObject.ToUpper
                    ' Each object copies the field it tests into its own variable. Most take the
                    ' value field (strCondition); FILE SIZE, FOLDER SIZE, FILE HASH, CLIPBOARD and
                    ' OCR also read strResult, and OCR takes its search text from the operation
                    ' field.
                    Case "FILE" : boolCondition_File = True : strFilePath = strCondition 'CONDITION::FILE::C:\Program Files (x86)\MiniMouseMacro\lic-agreement.txt::EXIST::THEN
                    Case "FILE SIZE" : boolCondition_FileSize = True : strSizeValue = strResult 'CONDITION::FILE SIZE::C:\Program Files (x86)\MiniMouseMacro\lic-agreement.txt::= number size::THEN
                    Case "FILE HASH" : boolCondition_FileHash = True : strFilePath = strCondition : strFileHashValue = strResult 'CONDITION::FILE HASH::C:\TEMP\test.txt::MD5 IS::FDE1A020B60FE8AEEB2B620213B9B789
                    Case "FOLDER" : boolCondition_Folder = True : strFolderPath = strCondition 'CONDITION::FOLDER::C:\Program Files (x86)\MiniMouseMacro::EXIST::THEN
                    Case "FOLDER SIZE" : boolCondition_FolderSize = True : strSizeValue = strResult 'CONDITION::FOLDER SIZE::C:\Program Files (x86)\MiniMouseMacro::EXIST::THEN
                    ' CLng throws for a non-numeric count; the exception reaches the outer Catch,
                    ' which reports it as an unexpected internal error with the conversion
                    ' message.
                    Case "FOLDER FILE COUNT" : boolCondition_FolderFileCount = True : lngFileCountValue = CLng(strResult) 'CONDITION::FOLDER FILE COUNT::C:\Program Files (x86)\MiniMouseMacro::EXIST::THEN
                    Case "PROCESS NAME" : boolCondition_Process = True : strProcessName = strCondition 'CONDITION::PROCESS NAME::Notepad::RUNNING::THEN
                    Case "PROCESS ID" : boolCondition_Process_ID = True : strProcessID = strCondition 'CONDITION::PROCESS ID::PROCESSID::RUNNING::THEN
                    Case "TIME" : boolCondition_SystemTime = True : strTimeValue = strCondition 'CONDITION | System | TIME | 22:24:13 | BEFORE CURRENT TIME | THEN
                    Case "DATE" : boolCondition_SystemDate = True : strDateValue = strCondition 'condition|system|date|23/02/2013|before current date|then
                    Case "TIME AND DATE" : boolCondition_SystemTimeDate = True : strTimeDateValue = strCondition 'condition|system|date|23/02/2013|before current date|then
                    Case "KEYBOARD KEYPRESS" : boolCondition_KeyBoard = True 'condition|keybaord|keypress|A|is pressed|then
                    Case "MOUSE POSITION EQUALS" : boolCondition_MousePosEquals = True : strMousePosition = strCondition 'CONDITION::Mouse::POSITION EQUALS::{X=949,Y=589}::TRUE::THEN
                    Case "MOUSE POSITION NEAR" : boolCondition_MousePosNear = True : strMousePosition = strCondition 'CONDITION::Mouse::POSITION NEAR::{X=949,Y=589}::TRUE::THEN
                    Case "NETWORK HOST PING REPLY" : boolCondition_NetworkHostPing = True 'CONDITION | Network Host | PING REPLY | host | TRUE / label
                    ' strAdapter is a form field; the adapter named here is the one passed to
                    ' NetworkPacket in the network block further down.
                    Case "NETWORK PACKET DETECTED" : boolNetworkPacket = True : strAdapter = strCondition 'CONDITION | NETWORK PACKET DETECTED | ADAPTER | PACKET TYPE (tcp / udp / icmp / all) | UPDATE MILLISECONDS | REPAT UNTIL (true / false) | REQUIRED PACKET COUNT
                    Case "RECEIVE UDP PACKET STRING" : boolReceivePacketString = True : strPacketString = strCondition
                    ' strVariable holds the converted value only for the log messages; the boolean
                    ' block re-reads the variable by name for the actual test.
                    Case "BOOLEAN VARIABLE" : boolCondition_CP_Var_Boolean = True : strBooleanVariable = strCondition : strVariable = Condition_ConvertVariables(strCondition, "") 'condition|cp_var_boolean|cp_var_Boolean|=|BOOLEAN|then
                    Case "PIXEL VARIABLE" : boolCondition_CP_Var_Pixel = True : strPixelVariable1 = strCondition : strPixelVariable2 = strResult
                    Case "STRING VARIABLE" : boolCondition_CP_Var_String = True : strStringVariable = strCondition : strStringCompare = strResult 'CONDITION | CP_VAR_STRING | %STRING% | IS | StringVar | THEN
                    ' intPassValue is set only when strResult is numeric; otherwise the integer
                    ' block treats strResult as a variable name. The implicit conversion to
                    ' Integer rounds half to even, so 7.5 becomes 8 and 6.5 becomes 6.
                    Case "INTEGER VARIABLE" : boolCondition_CP_Var_Integer = True : strIntegerVariable = strCondition : If IsNumeric(strResult) = True Then intPassValue = strResult
                    ' The decimal copy keeps any fraction; as with integers, a non-numeric result
                    ' is treated later as a variable name.
                    Case "DECIMAL VARIABLE" : boolCondition_CP_Var_Decimal = True : strDecimalVariable = strCondition : If IsNumeric(strResult) = True Then decPassValue = strResult
                    Case "TCP PORT OPEN" : boolCondition_portscan = True : strPortScanValue = strCondition
                    Case "DETECT IMAGE" : boolCondition_ImageDetection = True : strImageLocation = strCondition  'CONDITION | DETECT IMAGE | image location::((optional)X:X Y:X Width:X Height:X) | [IS/NOT] EXIST | THEN
                    Case "PIXEL COLOR" : boolCondition_PixelColor = True : strPixelColorValue = strCondition
                    Case "PIXEL RANGE" : boolCondition_PixelRange = True : strPixelRangeValue = strCondition
                    Case "CLIPBOARD" : boolCondition_Clipboard = True : strClipboardValue = strResult 'CONDITION::CLIPBOARD::IS::TEXT TO CAPTURE
                    Case "WINDOW TITLE" : boolCondition_WindowTitle = True : strWindowTitle = strCondition 'condition|window title|command prompt|exist|then
                    Case "IDLE" : boolConditionIdle = True : strConditionIdle = strCondition
                    Case "LAST CONDITION" : boolLastCondition = True : strLastConditionValue = strCondition
                    Case "OCR" : boolCondition_OCR = True : strConditionOCR = strOperation : strConditionImage = strResult
                    ' Reached only for an ELSE line that is not being skipped, or one outside any
                    ' IF block. The line counts as true, and intStringCount -1 makes the action
                    ' dispatch after the loop return without running anything.
                    Case "ELSE"
                        boolConditionTrue = True : boolContinueOnFail = True : intStringCount = -1
                        'CONDITION::IF::RECEIVE UDP PACKET STRING::EVENT_DATA::1234::CONTAINS::THEN::action1::else::action2::CONTINUE::then::action3
                        Exit While
                    ' An unknown object sets the error text and leaves the loop; the line is
                    ' logged as false.
                    Case Else
                        strErrorBack = " - Condition object invalid: " & strObject & ". Visit https://docs.macrotool.example/conditions for valid condition syntax."
                        boolRunErrors = True
                        Exit While
                End Select

                ' Each operation sets one flag. Network operations also read their numbers from
                ' strResult in the form value::timeout, where the timeout is optional.
                Select Case strOperation.ToUpper
                    Case "MATCHES" : boolMatches = True 'TEST CONDITIONAL VARIABLE-OBJECT::MATCHES/!MATCHES::string to compare/%string% variable::THEN
                    Case "IS TRUE" : boolOperation_True = True
                    Case "IS FALSE" : boolOperation_False = True 'condition|cp_var_boolean|%string%|IS|FALSE|THEN
                    Case "TRUE" : boolOperation_True = True
                    Case "FALSE" : boolOperation_False = True
                    Case "EXIST" : boolOperation_Exist = True 'TEST FILE|SIZE|etc.|EXIST/NOTEXIST):: c:\myimages\file.jpg :: THEN
                    Case "NOT EXIST" : boolOperation_NotExist = True
                    Case "FILE CONTAINS STRING" : boolOperation_FileContains = True
                    Case "FILES CONTAINS STRING" : boolOperation_Recurrsive = True : boolOperation_FileContains = True
                    Case "FILES CONTAINS STRING -R" : boolOperation_Recurrsive_RecFolderFirst = True : boolOperation_FileContains = True
                    Case "IS" : boolOperation_Is = True 'condition|cp_var_string|%string%| is |%string1%|file
                    Case "IS NOT" : boolOperation_IsNot = True
                    Case "IS BEFORE CURRENT TIME" : boolOperation_BeforeCurrentTime = True
                    Case "IS AFTER CURRENT TIME" : boolOperation_AfterCurrentTime = True
                    Case "IS BEFORE CURRENT DATE" : boolOperation_BeforeCurrentTime = True
                    Case "IS AFTER CURRENT DATE" : boolOperation_AfterCurrentTime = True
                    Case "IS BEFORE CURRENT DATE & TIME" : boolOperation_BeforeCurrentTime = True
                    Case "IS AFTER CURRENT DATE & TIME" : boolOperation_AfterCurrentTime = True
                    Case "GREATER THAN" : boolOperation_GreaterThan = True
                    Case "GREATER THAN EQUAL TO" : boolOperation_GreaterThanEqualto = True
                    Case "LESS THAN" : boolOperation_LessThan = True
                    Case "LESS THAN EQUAL TO" : boolOperation_LessThanEqualTo = True
                    Case "SUCCESSFUL" : boolOperation_Successful = True
                    Case "UNSUCCESSFUL" : boolOperation_Unsuccessful = True
                    Case "SOURCE ADDRESS"
                        boolSourceAddress = True
                        Dim ipSplit As String() = Split(strResult, "::")
                        If ipSplit.Count > 1 Then
                            ipSource = IPAddress.Parse(ipSplit(0))
                            If IsNumeric(ipSplit(1)) = True Then intPacketTimeOut = ipSplit(1)
                        Else
                            ipSource = IPAddress.Parse(strResult)
                        End If
                    Case "DESTINATION ADDRESS"
                        boolDestinationAddress = True
                        Dim ipSplit As String() = Split(strResult, "::")
                        If ipSplit.Count > 1 Then
                            ipDest = IPAddress.Parse(ipSplit(0))
                            If IsNumeric(ipSplit(1)) = True Then intPacketTimeOut = ipSplit(1)
                        Else
                            ipDest = IPAddress.Parse(strResult)
                        End If
                    ' PACKET CONTAINS STRING takes text::timeout; text without '::' is used whole
                    ' with no timeout. The text is cut at its first '::', so search text that
                    ' itself contains '::' cannot be given here.
                    Case "PACKET CONTAINS STRING"
                        boolPacketContainsString = True
                        Dim stringSplit As String() = Split(strResult, "::")
                        If stringSplit.Count > 1 Then
                            strPacketContainString = stringSplit(0)
                            If IsNumeric(stringSplit(1)) = True Then intPacketTimeOut = stringSplit(1)
                        Else
                            strPacketContainString = strResult
                        End If
                    ' The packet-type operations take only an optional timeout in strResult and
                    ' leave it at 0 when the text is not numeric.
                    Case "PACKET TYPE TCP" : boolPacketTypeTCP = True : If IsNumeric(strResult) = True Then intPacketTimeOut = strResult
                    Case "PACKET TYPE UDP" : boolPacketTypeUDP = True : If IsNumeric(strResult) = True Then intPacketTimeOut = strResult
                    Case "PACKET TYPE ICMP" : boolPacketTypeICMP = True : If IsNumeric(strResult) = True Then intPacketTimeOut = strResult
                    ' Packet counts take count::timeout, e.g. 50::3000 asks for 50 TCP packets
                    ' with a timeout of 3000. Unlike the timeout, the count part is stored in
                    ' intPacketCount without an IsNumeric check.
                    Case "PACKET COUNT TCP"
                        boolPacketCountTCP = True
                        Dim intSplit As String() = Split(strResult, "::")
                        If intSplit.Count > 1 Then
                            intPacketCount = intSplit(0)
                            If IsNumeric(intSplit(1)) = True Then intPacketTimeOut = intSplit(1)
                        Else
                            intPacketCount = strResult
                        End If
                    Case "PACKET COUNT UDP"
                        boolPacketCountUDP = True
                        Dim intSplit As String() = Split(strResult, "::")
                        If intSplit.Count > 1 Then
                            intPacketCount = intSplit(0)
                            If IsNumeric(intSplit(1)) = True Then intPacketTimeOut = intSplit(1)
                        Else
                            intPacketCount = strResult
                        End If
                    Case "PACKET COUNT ICMP"
                        boolPacketCountICMP = True
                        Dim intSplit As String() = Split(strResult, "::")
                        If intSplit.Count > 1 Then
                            intPacketCount = intSplit(0)
                            If IsNumeric(intSplit(1)) = True Then intPacketTimeOut = intSplit(1)
                        Else
                            intPacketCount = strResult
                        End If
                    Case "PACKET COUNT TOTAL"
                        boolPacketCountTotal = True
                        Dim intSplit As String() = Split(strResult, "::")
                        If intSplit.Count > 1 Then
                            intPacketCount = intSplit(0)
                            If IsNumeric(intSplit(1)) = True Then intPacketTimeOut = intSplit(1)
                        Else
                            intPacketCount = strResult
                        End If
                    ' Source and destination port operations share intPacketSourceDestPortNumber;
                    ' boolPacketSourcePortNumber or boolPacketDestPortNumber tells which side of
                    ' the packet the number applies to.
                    Case "PACKET SOURCE PORT NUMBER"
                        boolPacketSourcePortNumber = True
                        Dim intSplit As String() = Split(strResult, "::")
                        If intSplit.Count > 1 Then
                            intPacketSourceDestPortNumber = intSplit(0)
                            If IsNumeric(intSplit(1)) = True Then intPacketTimeOut = intSplit(1)
                        Else
                            intPacketSourceDestPortNumber = strResult
                        End If
                    Case "PACKET DEST PORT NUMBER"
                        boolPacketDestPortNumber = True
                        Dim intSplit As String() = Split(strResult, "::")
                        If intSplit.Count > 1 Then
                            intPacketSourceDestPortNumber = intSplit(0)
                            If IsNumeric(intSplit(1)) = True Then intPacketTimeOut = intSplit(1)
                        Else
                            intPacketSourceDestPortNumber = strResult
                        End If
                    ' Each hash operation only sets boolOperation_Is. The algorithm name is taken
                    ' later from the operation text itself, so the five cases differ only there.
                    Case "MD5 IS" : boolOperation_Is = True
                    Case "SHA1 IS" : boolOperation_Is = True
                    Case "SHA256 IS" : boolOperation_Is = True
                    Case "SHA384 IS" : boolOperation_Is = True
                    Case "SHA512 IS" : boolOperation_Is = True
                    Case "STRING FOUND" : boolConditionOCR_String_found = True
                    Case "STRING FOUND -L" : boolConditionOCR_String_found_Lines = True
                    Case "CONTAINS" : boolOperation_Contains = True
                    Case "CONTAINS -C" : boolOperation_Contains = True : boolOperation_CaseIncensitive = True
                    Case "STARTS WITH" : boolOperation_StartsWith = True
                    Case "ENDS WITH" : boolOperation_EndsWith = True
                    Case "IS OPEN" : boolOperation_IsOpen = True
                    Case "IS CLOSED" : boolOperation_IsClosed = True
                    Case "IS THE SAME" : boolOperation_IsTheSame = True
                    Case "IS NOT THE SAME" : boolOperation_IsNotTheSame = True
                    Case "IS EVEN" : boolOperation_IsEven = True
                    Case "IS ODD" : boolOperation_IsOdd = True
                    ' For INTEGER and DECIMAL VARIABLE lines these operators fall through to the
                    ' final Else of the comparison chain, which hands the operation text to the
                    ' math routine.
                    Case "*" : boolOperation_Multiply = True 'condition|math + variable|%integer%|=|10*5*5*2
                    Case "/" : boolOperation_Divide = True
                    Case "-" : boolOperation_Minus = True
                    Case "+" : boolOperation_Addition = True
                    Case "^" : boolOperation_Exponent = True
                    Case "%" : boolOperation_Mod = True
                    ' '=' and '!=' share the flags of IS and IS NOT, and '<', '<=', '>' and '>='
                    ' share those of the spelled-out comparisons, so both spellings behave the
                    ' same in every block.
                    Case "=" : boolOperation_Is = True
                    Case "!=" : boolOperation_IsNot = True
                    Case "<" : boolOperation_LessThan = True
                    Case "<=" : boolOperation_LessThanEqualTo = True
                    Case ">" : boolOperation_GreaterThan = True
                    Case ">=" : boolOperation_GreaterThanEqualto = True
                    ' TEXT IS -C sets the same flag as TEXT IS, so the clipboard block compares
                    ' both spellings the same way.
                    Case "TEXT IS" : boolOperation_TextIs = True 'condition|keyboard|keypress|d|text is|then
                    Case "TEXT IS -C" : boolOperation_TextIs = True 'condition|keyboard|keypress|d|text is|then
                    Case "TEXT CONTAINS" : boolOperation_TextContains = True
                    Case "FILE PATH IS" : boolOperation_FilePathIs = True
                    Case "FILE PATH CONTAINS" : boolOperation_FilePathContains = True
                    Case "CONTAINS A SINGLE FILE" : boolOperation_ContainsSingleFile = True
                    Case "IMAGE FOUND" : boolOperation_ImageFound = True
                    Case "IMAGE NOT FOUND" : boolOperation_ImageNotFound = True
                    ' Fallback for operations that carry parameters: any text containing CHANGES,
                    ' such as CHANGES::2::1500, selects the pixel change test and keeps the full
                    ' text for its parameters. Text starting with match, or exactly QUICK or FULL,
                    ' picks the match mode: match full and plain match mean full, any other match
                    ' text means quick. For OCR lines any other text is accepted as the text to
                    ' search for; for other objects it is an error.
                    Case Else
                        If strOperation.ToUpper.Contains("CHANGES") Then
                            boolOperation_Changes = True : strPixelColorChanges = strOperation
                        Else
                            If strOperation.ToLower.StartsWith("match") Then  'match = quicK / full
                                If strOperation.ToLower.Trim = "match quick" Then
                                    boolOperation_MatchFull = False
                                ElseIf strOperation.ToLower.Trim = "match full" Then
                                    boolOperation_MatchFull = True
                                ElseIf strOperation.ToLower.Trim = "match" Then
                                    boolOperation_MatchFull = True
                                Else
                                    boolOperation_MatchFull = False
                                End If
                            Else
                                If strOperation.ToUpper.Trim = "QUICK" Then
                                    boolOperation_MatchFull = False
                                ElseIf strOperation.ToUpper.Trim = "FULL" Then
                                    boolOperation_MatchFull = True
                                Else
                                    If strObject.ToUpper <> "OCR" Then
                                        strErrorBack = " - Condition operation invalid: " & strOperation & ". Visit https://docs.macrotool.example/conditions for valid condition syntax."
                                        boolRunErrors = True
                                        Exit While
                                    End If
                                End If
                            End If
                        End If
                End Select

                ' Picks the field that names the action to validate. Up to six fields, the result
                ' field is the action. With seven, objects whose result is a compare value (sizes,
                ' counts, hashes, variables, clipboard, packet strings, file searches) have their
                ' action in strResult2; OCR uses strResult for TRUE, FALSE, SUCCESSFUL and
                ' UNSUCCESSFUL and strResult2 otherwise. Eight or more always use strResult2.
                If intStringCount < 7 Then strActionCheck = strResult
                If intStringCount = 7 Then
                    If strObject = "NETWORK PACKET DETECTED" Or strOperation = "FILE CONTAINS STRING" Or strOperation = "FILES CONTAINS STRING" Or strOperation = "FILES CONTAINS STRING -R" Or strObject = "FILE HASH" Or strObject = "FOLDER FILE COUNT" Or strObject = "FOLDER SIZE" Or strObject = "PIXEL VARIABLE" Or strObject = "STRING VARIABLE" Or strObject = "INTEGER VARIABLE" Or strObject = "DECIMAL VARIABLE" Or strObject = "FILE SIZE" Or strObject = "RECEIVE UDP PACKET STRING" Or strObject = "CLIPBOARD" Then
                        strActionCheck = strResult2
                    ElseIf strObject = "OCR" Then
                        If boolOperation_True = True Then
                            strActionCheck = strResult
                        ElseIf boolOperation_False = True Then
                            strActionCheck = strResult
                        ElseIf boolOperation_Successful = True Then
                            strActionCheck = strResult
                        ElseIf boolOperation_Unsuccessful = True Then
                            strActionCheck = strResult
                        Else
                            strActionCheck = strResult2
                        End If
                    Else
                        strActionCheck = strResult
                    End If
                End If
                If intStringCount >= 8 Then strActionCheck = strResult2

                ' The action name must be one of these; each Case only validates and runs nothing
                ' here. THEN is accepted as an action, and an unknown name sets the error text and
                ' ends the loop with a false result.
                Select Case strActionCheck.ToUpper
                    Case "CONTINUE"

                    Case "SET TITLE"

                    Case "STOP"

                    Case "PAUSE"

                    Case "CLEAR"

                    Case "EXIT"

                    Case "EXIT FOR"

                    Case "NEXT FOR"

                    Case "SHUTDOWN COMPUTER"

                    Case "RESTART COMPUTER"

                    Case "LOG OFF COMPUTER"

                    Case "SELECT WINDOW BY NAME"

                    Case "SELECT WINDOW BY PROCESS ID"

                    Case "GOTO MACRO LINE"

                    Case "LOAD MACRO"

                    Case "ADD MACRO FROM FILE"

                    Case "DELETE FILE"

                    Case "FILE COPY"

                    Case "FILE CREATE"

                    Case "FILE MOVE"

                    Case "FILE DELETE"

                    Case "FILE HASH"

                    Case "DELETE FOLDER"

                    Case "RUN VIA CMD /C"

                    Case "RUN VIA CMD /K"

                    Case "RUN PROGRAM"

                    Case "KILL PROCESS NAME"

                    Case "KILL PROCESS ID"

                    Case "WAIT MILLISECONDS"

                    Case "WAIT SECONDS"

                    Case "WAIT MINUTES"

                    Case "WAIT HOURS"

                    Case "DOWNLOAD FROM URI"

                    Case "SEND UDP PACKET STRING"

                    Case "SEND EMAIL"

                    Case "DEFINE STRING VARIABLE"

                    Case "DEFINE ARRAY VARIABLE"

                    Case "DEFINE INTEGER VARIABLE"

                    Case "DEFINE BOOLEAN VARIABLE"

                    Case "DEFINE DECIMAL VARIABLE"

                    Case "DEFINE PIXEL RANGE VARIABLE"

                    Case "ENCRYPT FILE (AES)"

                    Case "DECRYPT FILE (AES)"

                    Case "ENCRYPT FOLDER (AES)"

                    Case "DECRYPT FOLDER (AES)"

                    Case "MESSAGE PROMPT"

                    Case "INPUT BOX"

                    Case "COPY TO CLIPBOARD"

                    Case "PASTE FROM CLIPBOARD"

                    Case "OUTPUT TO FILE"

                    Case "INPUT FROM FILE"

                    Case "DRAW"

                    Case "TEXT TO SPEECH"

                    Case "KEYPRESS"

                    Case "KEYPRESS FROM FILE"

                    Case "DEBUG"

                    Case "RUN MACRO INLINE"

                    Case "LOAD MACRO FROM URL"

                    Case "ADD MACRO FROM URL"

                    Case "REMOTE"

                    Case "PLAY SYSTEM SOUND"

                    Case "MYSQL"

                    Case "PIXEL CAPTURE"

                    Case "PIXEL RANGE CAPTURE"

                    Case "PIXEL RANGE SAVE"

                    Case "MOUSE TO IMAGE"

                    Case "MOUSE CLICK"

                    Case "MOUSE MOVEMENT"

                    Case "THEN"

                    Case "OCR"

                    Case Else
                        strErrorBack = " - Condition action is not valid.  This condition action is not found in the ACTION list of valid condition actions: " & strActionCheck & ". Visit https://docs.macrotool.example/conditions for valid actions."
                        boolRunErrors = True
                        Exit While
                End Select

                '-------------------------------------------------------------
                ' ---- Run the Condition
                '-------------------------------------------------------------

                If boolCondition_OCR Then
                    If Condition_Run_OCR(strCondition, True, strConditionOCR, strConditionImage) Then
                        If boolConditionIF Then   'if true of if not false
                            boolConditionTrue = True
                        End If
                    Else
                        If boolConditionIFNot Then
                            boolConditionTrue = True
                        End If
                    End If
                End If

                If boolCondition_portscan = True Then
                    Try
                        Dim timeout As Integer = 200
                        Dim strPortScanSplit As String() = Split(strPortScanValue, "::")
                        If strPortScanSplit.Count > 1 Then  'CONDITION | TCP PORT OPEN | 255.255.255.255::65535 | [is/is not] open| timeout
                            Dim strIP As String = strPortScanSplit(0)
                            Dim ipParsed As IPAddress
                            ' A host that is neither an IP address nor a valid host name according
                            ' to Uri.CheckHostName ends the loop with an error before any scan is
                            ' made.
                            If IPAddress.TryParse(strIP, ipParsed) = False Then
                                If System.Uri.CheckHostName(strIP) = UriHostNameType.Unknown Then
                                    strErrorBack = " - Condition TCP PORT OPEN: IP address is not valid IP or Hostname '" & strIP & "'"
                                    boolRunErrors = True
                                    Exit While
                                End If
                            End If
                            ' IsNumeric accepts fractions, and the implicit conversion to Integer
                            ' then rounds them, so 80.6 becomes port 81.
                            If IsNumeric(strPortScanSplit(1)) = False Then
                                strErrorBack = " '" & strPortScanSplit(1) & "' is not a valid value for the port number"
                                boolRunErrors = True
                                Exit While
                            End If
                            Dim port As Integer = strPortScanSplit(1)
                            ' An out-of-range port sets the error but does not leave the loop; no
                            ' scan runs and the line stays false for this pass.
                            If port > 65535 Or port < 1 Then
                                strErrorBack = " - Condition TCP PORT OPEN: Port value must be between 1 and 65535"
                                boolRunErrors = True
                            Else
                                ' A non-numeric timeout keeps the default of 200 and the scan
                                ' still runs, but with boolRunErrors now set the scan result is
                                ' not accepted, so the line stays false.
                                If strPortScanSplit.Count > 2 Then
                                    If IsNumeric(strPortScanSplit(2)) = False Then
                                        strErrorBack = " - Condition TCP PORT OPEN: Timeout value must me a number (defaulting to 200)"
                                        boolRunErrors = True
                                    Else
                                        timeout = strPortScanSplit(2)
                                    End If
                                End If
                                ' IS OPEN wants the scan to succeed; every other operation,
                                ' including IS CLOSED, wants it to fail. boolRunErrors is checked
                                ' again because the timeout check just above may have set it.
                                If boolOperation_IsOpen Then
                                    If Condition_RUN_PortScan(strIP, port, True, False, timeout) Then
                                        If boolRunErrors = False Then
                                            EventArrayAdd("43|evt|Macro condition - TCP Port IS OPEN|evt|2", "macro")
                                            boolConditionTrue = True
                                        End If
                                    End If
                                Else
                                    If Condition_RUN_PortScan(strIP, port, True, False, timeout) = False Then
                                        If boolRunErrors = False Then
                                            EventArrayAdd("43|evt|Macro condition - TCP Port IS CLOSED|evt|2", "macro")
                                            boolConditionTrue = True
                                        End If
                                    End If
                                End If
                            End If
                        Else
                            strErrorBack = " - Condition TCP PORT OPEN: Invalid values for IP_ADDRESS::PORT_NUMBER"
                            boolRunErrors = True
                            Exit While
                        End If
                    Catch ex As Exception
                        strErrorBack = " - Condition TCP PORT OPEN: " & ex.Message
                        boolRunErrors = True
                    End Try
                End If
                ' The variable name is resolved first: %BOOLEAN% to %BOOLEAN4% read slots 0 to 4
                ' of strMyBoolean directly, and any other name goes through
                ' Condition_ConvertVariables after upper-casing. The value is then tested as text.
                If boolCondition_CP_Var_Boolean = True Then
                    Dim mycp_var As String = strBooleanVariable
                    Dim mycp_VarContains As String = strVariable

                    If mycp_var.ToUpper = "%BOOLEAN%" Then
                        mycp_var = strMyBoolean(0)
                    ElseIf mycp_var.ToUpper = "%BOOLEAN1%" Then
                        mycp_var = strMyBoolean(1)
                    ElseIf mycp_var.ToUpper = "%BOOLEAN2%" Then
                        mycp_var = strMyBoolean(2)
                    ElseIf mycp_var.ToUpper = "%BOOLEAN3%" Then
                        mycp_var = strMyBoolean(3)
                    ElseIf mycp_var.ToUpper = "%BOOLEAN4%" Then
                        mycp_var = strMyBoolean(4)
                    Else
                        mycp_var = Condition_ConvertVariables(mycp_var.ToUpper, "")    'converts stringvars %boolean% to string value so we can save them
                    End If
                    mycp_VarContains = Condition_ConvertVariables(mycp_VarContains, "")
                    ' IS TRUE or TRUE accepts TRUE, ON, 1 or YES in any case; IS FALSE or FALSE
                    ' accepts FALSE, OFF, 0 or NO, and also an undefined value. In Visual Basic a
                    ' string compared with Nothing is equal when it is empty, so an empty variable
                    ' counts as not defined and is treated as false. Any other operation leaves
                    ' the IF result false, which the reversal step later turns true for IF NOT.
                    If boolOperation_True = True Then
                        If mycp_var <> Nothing Then
                            If mycp_var.ToUpper = "TRUE" Or mycp_var.ToUpper = "ON" Or mycp_var.ToUpper = "1" Or mycp_var.ToUpper = "YES" Then
                                EventArrayAdd("43|evt|Macro condition - BOOLEAN (" & strBooleanVariable & ") " & mycp_var & " = " & mycp_VarContains & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                    ElseIf boolOperation_False = True Then
                        If mycp_var = Nothing Then
                            boolConditionTrue = True
                            EventArrayAdd("43|evt|Macro condition - BOOLEAN (" & strBooleanVariable & ") NOT DEFINED = " & mycp_VarContains & "|evt|2", "macro")
                        Else
                            If mycp_var.ToUpper = "FALSE" Or mycp_var.ToUpper = "OFF" Or mycp_var.ToUpper = "0" Or mycp_var.ToUpper = "NO" Then
                                EventArrayAdd("43|evt|Macro condition - BOOLEAN (" & strBooleanVariable & ") " & mycp_var & " = " & mycp_VarContains & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                    End If
                End If

                ' Compares two stored bitmap variables named in the value and result fields. Both
                ' names are first looked for in strCustomBmpVariables, then wrapped in % if needed
                ' (PIX1 becomes %PIX1%) and converted to find their bitmaps in
                ' bmpCustomBmpVariables.
                If boolCondition_CP_Var_Pixel = True Then
                    ' With no pixel range variables defined at all the line is an error and stays
                    ' false.
                    If boolstrCustomBmpVariablesIsDefined = False Then
                        strErrorBack = " - No PIXEL RANGE variables are defined."
                        boolRunErrors = True
                    Else
                        Dim strcp_var1 As String = strPixelVariable1.ToUpper
                        Dim strcp_var2 As String = strPixelVariable2.ToUpper
                        Dim boolvariableExist As Boolean = True
                        Dim boolVar1Found As Boolean = False
                        Dim boolVar2Found As Boolean = False
                        ' Names are matched as substrings of the stored entries after
                        ' upper-casing. boolvariableExist is cleared only when both names are
                        ' found; otherwise the error below is raised.
                        For Each strCustomVariable As String In strCustomBmpVariables
                            If strCustomVariable.Contains(strcp_var1) Then
                                EventArrayAdd("43|evt|Macro condition - Pixel Range " & strcp_var1 & " variable is ok|evt|2", "macro")
                                boolVar1Found = True
                            End If
                            If strCustomVariable.Contains(strcp_var2) Then
                                EventArrayAdd("43|evt|Macro condition - Pixel Range " & strcp_var2 & " variable is ok|evt|2", "macro")
                                boolVar2Found = True
                            End If
                        Next
                        If boolVar1Found And boolVar2Found Then boolvariableExist = False
                        If boolvariableExist = False Then
                            If strcp_var1.StartsWith("%") = False Then strcp_var1 = "%" & strcp_var1
                            If strcp_var1.EndsWith("%") = False Then strcp_var1 = strcp_var1 & "%"
                            If strcp_var2.StartsWith("%") = False Then strcp_var2 = "%" & strcp_var2
                            If strcp_var2.EndsWith("%") = False Then strcp_var2 = strcp_var2 & "%"
                            Dim strcp_bmp1 As Bitmap = bmpCustomBmpVariables(Condition_ConvertVariables(strcp_var1, ""))
                            Dim strcp_bmp2 As Bitmap = bmpCustomBmpVariables(Condition_ConvertVariables(strcp_var2, ""))

                            ' PIXEL VARIABLE is not in the IF NOT reversal list further down, so
                            ' the result set in this block is final for both IF and IF NOT.
                            Dim boolmyCompare As Boolean = Condition_Run_CompareLiveBitmaps(strcp_bmp1, strcp_bmp2, False)
                            ' A match makes the condition true only under IF with the MATCHES
                            ' operation. A mismatch makes it true only under IF NOT with MATCHES.
                            If boolmyCompare = True Then
                                EventArrayAdd("43|evt|Macro condition - Pixel Range " & strcp_var1 & " matches " & strcp_var2 & "|evt|2", "macro")
                                If boolConditionIF AndAlso boolMatches = True Then
                                    boolConditionTrue = True
                                End If
                            Else
                                EventArrayAdd("43|evt|Macro condition - Pixel Range " & strcp_var1 & " failed to match " & strcp_var2 & "|evt|2", "macro")
                                If boolConditionIFNot Then
                                    If boolMatches = True Then
                                        boolConditionTrue = True
                                    End If
                                End If
                            End If
                        Else
                            strErrorBack = " - A PIXEL RANGE variable is not defined."
                            boolRunErrors = True
                        End If
                    End If
                End If

                If boolCondition_CP_Var_String = True Then 'CONDITION | CP_VAR_STRING | String var (%string%, etc.) | IS / CONTAINS | text to compare / %string% that has text | THEN/schema event
                    '-------------- convert variable to variable data ----------------------
                    'condition|cp_var_string|%string1%| is |%string2%|Then
                    'nestest variables: 
                    '		CONDITION::CP_Var::STRING VARIABLE::%STRING% is %STRING11%::FILE CONTAINS STRING::%INSTALLPATH%\installed.txt
                    '		where %STRING11% = var1
                    Dim mycp_var1 As String = strStringVariable
                    ' Only the left side is matched against the five fixed slot names. The right
                    ' side, which keeps its typed case for STRING VARIABLE, is converted as a
                    ' whole afterwards, so it may be literal text or a variable name.
                    Dim mycp_var2 As String = strStringCompare
                    If mycp_var1.ToUpper = "%STRING%" Then
                        mycp_var1 = strMyVariable1(0)
                    ElseIf mycp_var1.ToUpper = "%STRING1%" Then
                        mycp_var1 = strMyVariable1(1)
                    ElseIf mycp_var1.ToUpper = "%STRING2%" Then
                        mycp_var1 = strMyVariable1(2)
                    ElseIf mycp_var1.ToUpper = "%STRING3%" Then
                        mycp_var1 = strMyVariable1(3)
                    ElseIf mycp_var1.ToUpper = "%STRING4%" Then
                        mycp_var1 = strMyVariable1(4)
                    Else
                        mycp_var1 = Condition_ConvertVariables(mycp_var1.ToUpper, "")    'converts stringvars %String% to string value
                    End If
                    '-------------- convert variable to variable data ----------------------
                    '-------------- convert variable to variable function data ----------------------
                    If Len(strConditions(3)) > 10 And strConditions(3).Contains(".") Then
                        ' A value longer than ten characters containing a dot is treated as a
                        ' variable followed by a function: the part before the first dot is
                        ' converted as the variable, the whole text goes to
                        ' Condition_RUN_VariableFunctions, and its return replaces the left side.
                        Dim strMathSplit As String() = Split(strConditions(3), ".")
                        Dim intMathCount As Integer = strMathSplit.Count
                        If intMathCount > 1 Then
                            mycp_var1 = Condition_RUN_VariableFunctions(strConditions(3), Condition_ConvertVariables(strMathSplit(0), ""), "", "", "0", "0", "", False)
                        End If
                    End If
                    '-------------- convert variable to variable function data ----------------------
                    mycp_var2 = Condition_ConvertVariables(mycp_var2, "")
                    ' IS and IS NOT compare the full texts. CONTAINS -C upper-cases both sides
                    ' first, so 'Report Final' CONTAINS -C 'final' is true while plain CONTAINS is
                    ' false. STARTS WITH and ENDS WITH use helper functions. Any other operation
                    ' leaves the IF result false, which the reversal step turns into true for IF
                    ' NOT.
                    If boolOperation_Is = True Then  '=
                        If mycp_var1 = mycp_var2 Then
                            EventArrayAdd("43|evt|Macro condition - STRING " & mycp_var1 & " = " & mycp_var2 & "|evt|2", "macro")
                            boolConditionTrue = True
                        End If
                    ElseIf boolOperation_IsNot = True Then  'CONDITION | CP_VAR_STRING | %string1% | IS | %string1% | THEN       '!=
                        If mycp_var1 <> mycp_var2 Then
                            EventArrayAdd("43|evt|Macro condition - STRING " & mycp_var1 & " != " & mycp_var2 & "|evt|2", "macro")
                            boolConditionTrue = True
                        End If
                    ElseIf boolOperation_Contains = True Then
                        If boolOperation_CaseIncensitive Then
                            If mycp_var1.ToUpper.Contains(mycp_var2.ToUpper) Then
                                EventArrayAdd("43|evt|Macro condition - STRING '" & mycp_var1 & "' contains (no case) " & mycp_var2 & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        Else
                            If mycp_var1.Contains(mycp_var2) Then
                                EventArrayAdd("43|evt|Macro condition - STRING '" & mycp_var1 & "' contains " & mycp_var2 & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                    ElseIf boolOperation_StartsWith = True Then 'starts with
                        If stringfunctions.stringstartswith(mycp_var1, mycp_var2) = True Then
                            EventArrayAdd("43|evt|Macro condition - STRING '" & mycp_var1 & "' starts with " & mycp_var2 & "|evt|2", "macro")
                            boolConditionTrue = True
                        End If
                    ElseIf boolOperation_EndsWith = True Then 'ends with
                        If stringfunctions.stringendswith(mycp_var1, mycp_var2) = True Then
                            EventArrayAdd("43|evt|Macro condition - STRING '" & mycp_var1 & "' ends with " & mycp_var2 & "|evt|2", "macro")
                            boolConditionTrue = True
                        End If
                    End If
                End If

                '-------- Integer condition

                If boolCondition_CP_Var_Integer = True Then
                    '-------------- convert variable to variable data ----------------------
                    Dim Myint_var1 As String = strIntegerVariable
                    ' A name with neither a leading nor a trailing % is wrapped and a warning
                    ' logged, so INTEGER1 becomes %INTEGER1%. A name with only one of the two
                    ' signs is left as it is.
                    If Myint_var1.StartsWith("%") = False And Myint_var1.EndsWith("%") = False Then  'strobject
                        EventArrayAdd("2|evt|Macro condition - '" & Myint_var1 & "' auto corrected to '%" & Myint_var1 & "%'|evt|3", "war")
                        Myint_var1 = "%" & Myint_var1 & "%"
                    End If
                    Try
                        ' The right-hand value comes from intPassValue when strResult is numeric.
                        ' Otherwise, unless strResult holds '::' (a math expression for the final
                        ' Else branch) or the operation is IS EVEN or IS ODD, it is treated as a
                        ' variable name, wrapped in % if bare, converted and passed through CInt;
                        ' a non-numeric variable value throws InvalidCastException, reported by
                        ' the first Catch below.
                        If IsNumeric(strResult) = True Then
                            myint_var2 = intPassValue
                        Else
                            If strResult.Contains("::") = False Then
                                If boolOperation_IsEven = False And boolOperation_IsOdd = False Then
                                    If strResult.StartsWith("%") = False And strResult.EndsWith("%") = False Then  'strCondition
                                        EventArrayAdd("2|evt|Macro condition - '" & strResult & "' auto corrected to '%" & strResult & "%'|evt|3", "war")
                                        strResult = "%" & strResult & "%"
                                    End If
                                    myint_var2 = CInt(Condition_ConvertVariables(strResult, ""))
                                End If
                            End If
                        End If
                    Catch ex As InvalidCastException
                        strErrorBack = " - FAILURE to convert variable string to a number '" & strResult & "'. Check your variable values are numeric and the entry is correctly formatted "
                        boolRunErrors = True
                    Catch ex As Exception
                        strErrorBack = " - FAILURE to define math equation '" & strResult & "'.  Formatting may be incorrect. A correct example is '100::=::300'.  Each value is seperated via :: delim value. This error is unexpected: " & ex.Message
                        boolRunErrors = True
                    End Try
                    ' The left-hand value: %INTEGER% to %INTEGER4% read slots 0 to 4 of
                    ' intMyVariable1, and any other name is converted and passed through CInt,
                    ' which throws for non-numeric text and ends in the outer Catch.
                    Dim myint_1 As Integer
                    If Myint_var1.ToUpper = "%INTEGER%" Then
                        myint_1 = intMyVariable1(0)
                    ElseIf Myint_var1.ToUpper = "%INTEGER1%" Then
                        myint_1 = intMyVariable1(1)
                    ElseIf Myint_var1.ToUpper = "%INTEGER2%" Then
                        myint_1 = intMyVariable1(2)
                    ElseIf Myint_var1.ToUpper = "%INTEGER3%" Then
                        myint_1 = intMyVariable1(3)
                    ElseIf Myint_var1.ToUpper = "%INTEGER4%" Then
                        myint_1 = intMyVariable1(4)
                    Else
                        myint_1 = CInt(Condition_ConvertVariables(Myint_var1.ToUpper, ""))    'converts stringvars %Integer% to string value
                    End If
                    ' The right-hand text is converted once more, so a value that is itself a
                    ' variable name resolves one level further. An empty value is skipped because
                    ' an empty string equals Nothing in Visual Basic.
                    If myint_var2 <> Nothing Then myint_var2 = Condition_ConvertVariables(myint_var2, "")

                    ' Each comparison first flags an error when no right-hand value exists, then
                    ' still logs and compares, converting the text with CDbl. Example: %INTEGER%
                    ' holding 12, result 10 and GREATER THAN give 12 > 10, which is true.
                    If boolOperation_Is = True Then  'CONDITION | INTEGER VARIABLE | var1 | IS | int1 | THEN
                        If myint_var2 = Nothing Then
                            strErrorBack = " - FAILURE to convert variable string to a number '" & strResult & "'. Check your variable values are numeric and the entry is correctly formatted.  A correct example is '100::=::300'.  Each value is seperated via :: delim value"
                            boolRunErrors = True
                        End If
                        EventArrayAdd("43|evt|Macro condition - " & myint_1 & "=" & myint_var2 & "|evt|2", "macro")
                        If myint_1 = CDbl(myint_var2) Then boolConditionTrue = True
                    ElseIf boolOperation_IsNot = True Then  ' <>
                        If myint_var2 = Nothing Then
                            strErrorBack = " - FAILURE to convert variable string to a number '" & strResult & "'. Check your variable values are numeric and the entry is correctly formatted.  A correct example is '100::=::300'.  Each value is seperated via :: delim value"
                            boolRunErrors = True
                        End If
                        EventArrayAdd("43|evt|Macro condition - " & myint_1 & "=" & myint_var2 & "|evt|2", "macro")
                        If myint_1 <> CDbl(myint_var2) Then boolConditionTrue = True
                    ElseIf boolOperation_GreaterThan = True Then 'if the first value is > second
                        If myint_var2 = Nothing Then
                            strErrorBack = " - FAILURE to convert variable string to a number '" & strResult & "'. Check your variable values are numeric and the entry is correctly formatted.  A correct example is '100::=::300'.  Each value is seperated via :: delim value"
                            boolRunErrors = True
                        End If
                        EventArrayAdd("43|evt|Macro condition - " & myint_1 & ">" & myint_var2 & "|evt|2", "macro")
                        If myint_1 > CDbl(myint_var2) Then boolConditionTrue = True
                    ElseIf boolOperation_GreaterThanEqualto = True Then  '>=
                        If myint_var2 = Nothing Then
                            strErrorBack = " - FAILURE to convert variable string to a number '" & strResult & "'. Check your variable values are numeric and the entry is correctly formatted.  A correct example is '100::=::300'.  Each value is seperated via :: delim value"
                            boolRunErrors = True
                        End If
                        EventArrayAdd("43|evt|Macro condition - " & myint_1 & ">=" & myint_var2 & "|evt|2", "macro")
                        If myint_1 >= CDbl(myint_var2) Then boolConditionTrue = True
                    ElseIf boolOperation_LessThan = True Then
                        If myint_var2 = Nothing Then
                            strErrorBack = " - FAILURE to convert variable string to a number '" & strResult & "'. Check your variable values are numeric and the entry is correctly formatted.  A correct example is '100::=::300'.  Each value is seperated via :: delim value"
                            boolRunErrors = True
                        End If
                        EventArrayAdd("43|evt|Macro condition - " & myint_1 & "<" & myint_var2 & "|evt|2", "macro")
                        If myint_1 < CDbl(myint_var2) Then boolConditionTrue = True
                    ElseIf boolOperation_LessThanEqualTo = True Then  '=<
                        If myint_var2 = Nothing Then
                            strErrorBack = " - FAILURE to convert variable string to a number '" & strResult & "'. Check your variable values are numeric and the entry is correctly formatted.  A correct example is '100::=::300'.  Each value is seperated via :: delim value"
                            boolRunErrors = True
                        End If
                        EventArrayAdd("43|evt|Macro condition - " & myint_1 & "<=" & myint_var2 & "|evt|2", "macro")
                        If myint_1 <= CDbl(myint_var2) Then boolConditionTrue = True
                    ElseIf boolOperation_IsEven = True Then 'IS EVEN '61%2=0
                        EventArrayAdd("43|evt|Macro condition - " & myint_1 & " MOD 2 = 0 |evt|2", "macro")
                        If myint_1 Mod 2 = 0 Then boolConditionTrue = True
                    ElseIf boolOperation_IsOdd = True Then 'IS ODD '61%2=1
                        EventArrayAdd("43|evt|Macro condition - " & myint_1 & " MOD 2 - 1 |evt|2", "macro")
                        If myint_1 Mod 2 <> 0 Then
                            boolConditionTrue = True
                        End If
                    Else
                        ' Everything else, including the arithmetic operators, goes to
                        ' Condition_Run_DefineIntMath with the result text, the current value and
                        ' the operation text; only a return of -1 makes the line true.
                        If Condition_Run_DefineIntMath(strResult, myint_1, False, strOperation.ToUpper, False) = -1 Then boolConditionTrue = True
                    End If
                End If
                '-------- Integer condition End

                '-------- Decimal condition
                If boolCondition_CP_Var_Decimal = True Then
                    '-------------- convert variable that stores the value to data ----------------------
                    Dim Mydec_var1 As String = strDecimalVariable
                    ' The same name correction as in the integer block: DECIMAL2 is logged as a
                    ' warning and becomes %DECIMAL2%, while a name with one % sign is kept.
                    If Mydec_var1.StartsWith("%") = False And Mydec_var1.EndsWith("%") = False Then  'strobject
                        EventArrayAdd("2|evt|Macro condition - '" & Mydec_var1 & "' auto corrected to '%" & Mydec_var1 & "%'|evt|3", "war")
                        Mydec_var1 = "%" & Mydec_var1 & "%"
                    End If
                    Try
                        ' Decimal values take the integer path but keep their fraction: literal
                        ' numbers come from decPassValue and variable values pass through CDec,
                        ' which throws for non-numeric text into the InvalidCastException handler.
                        If IsNumeric(strResult) = True Then
                            mydec_var2 = decPassValue
                        Else
                            If strResult.Contains("::") = False Then
                                If boolOperation_IsEven = False And boolOperation_IsOdd = False Then
                                    If strResult.StartsWith("%") = False And strResult.EndsWith("%") = False Then  'strCondition
                                        EventArrayAdd("2|evt|Macro condition - '" & strResult & "' auto corrected to '%" & strResult & "%'|evt|3", "war")
                                        strResult = "%" & strResult & "%"
                                    End If
                                    mydec_var2 = CDec(Condition_ConvertVariables(strResult, ""))
                                End If
                            End If
                        End If
                    Catch ex As InvalidCastException
                        strErrorBack = " - FAILURE to convert variable string to a number '" & strResult & "'. Check your variable values are numeric and the entry is correctly formatted "
                        boolRunErrors = True
                    Catch ex As Exception
                        strErrorBack = " - FAILURE to define math equation '" & strResult & "'.  Formatting may be incorrect. A correct example is '100::=::300'.  Each value is seperated via :: delim value. This error is unexpected: " & ex.Message
                        boolRunErrors = True
                    End Try
                    Dim mydec_1 As Decimal
                    ' %DECIMAL% to %DECIMAL4% read slots 0 to 4 of decMyDecimal; any other name is
                    ' converted and passed through CDec.
                    If Mydec_var1.ToUpper = "%DECIMAL%" Then
                        mydec_1 = decMyDecimal(0)
                    ElseIf Mydec_var1.ToUpper = "%DECIMAL1%" Then
                        mydec_1 = decMyDecimal(1)
                    ElseIf Mydec_var1.ToUpper = "%DECIMAL2%" Then
                        mydec_1 = decMyDecimal(2)
                    ElseIf Mydec_var1.ToUpper = "%DECIMAL3%" Then
                        mydec_1 = decMyDecimal(3)
                    ElseIf Mydec_var1.ToUpper = "%DECIMAL4%" Then
                        mydec_1 = decMyDecimal(4)
                    Else
                        mydec_1 = CDec(Condition_ConvertVariables(Mydec_var1.ToUpper, ""))    'converts stringvars %Decimal% to string value
                    End If
                    ' As in the integer block, a non-empty right-hand text is converted once more
                    ' so a variable name inside it resolves.
                    If mydec_var2 <> Nothing Then mydec_var2 = Condition_ConvertVariables(mydec_var2, "")
                    '-------------- convert variable to variable data ----------------------

                    If boolOperation_Is = True Then
                        ' The comparisons convert the right side with CDbl, so the Decimal on the
                        ' left is compared as a Double. A missing right side sets the error text,
                        ' but the log and comparison still run.
                        If mydec_var2 = Nothing Then
                            strErrorBack = " - FAILURE to convert variable string to a number '" & strResult & "'. Check your variable values are numeric and the entry is correctly formatted.  A correct example is '100::=::300'.  Each value is seperated via :: delim value"
                            boolRunErrors = True
                        End If
                        EventArrayAdd("43|evt|Macro condition - " & mydec_1 & "=" & mydec_var2 & "|evt|2", "macro")
                        If mydec_1 = CDbl(mydec_var2) Then boolConditionTrue = True
                    ElseIf boolOperation_IsNot = True Then
                        If mydec_var2 = Nothing Then
                            strErrorBack = " - FAILURE to convert variable string to a number '" & strResult & "'. Check your variable values are numeric and the entry is correctly formatted.  A correct example is '100::=::300'.  Each value is seperated via :: delim value"
                            boolRunErrors = True
                        End If
                        EventArrayAdd("43|evt|Macro condition - " & mydec_1 & "=" & mydec_var2 & "|evt|2", "macro")
                        If mydec_1 <> CDbl(mydec_var2) Then boolConditionTrue = True
                    ElseIf boolOperation_GreaterThan = True Then 'if the first value is > second
                        If mydec_var2 = Nothing Then
                            strErrorBack = " - FAILURE to convert variable string to a number '" & strResult & "'. Check your variable values are numeric and the entry is correctly formatted.  A correct example is '100::=::300'.  Each value is seperated via :: delim value"
                            boolRunErrors = True
                        End If
                        EventArrayAdd("43|evt|Macro condition - " & mydec_1 & ">" & mydec_var2 & "|evt|2", "macro")
                        If mydec_1 > CDbl(mydec_var2) Then boolConditionTrue = True
                    ElseIf boolOperation_GreaterThanEqualto = True Then
                        If mydec_var2 = Nothing Then
                            strErrorBack = " - FAILURE to convert variable string to a number '" & strResult & "'. Check your variable values are numeric and the entry is correctly formatted.  A correct example is '100::=::300'.  Each value is seperated via :: delim value"
                            boolRunErrors = True
                        End If
                        EventArrayAdd("43|evt|Macro condition - " & mydec_1 & ">=" & mydec_var2 & "|evt|2", "macro")
                        If mydec_1 >= CDbl(mydec_var2) Then boolConditionTrue = True
                    ElseIf boolOperation_LessThan = True Then
                        If mydec_var2 = Nothing Then
                            strErrorBack = " - FAILURE to convert variable string to a number '" & strResult & "'. Check your variable values are numeric and the entry is correctly formatted.  A correct example is '100::=::300'.  Each value is seperated via :: delim value"
                            boolRunErrors = True
                        End If
                        EventArrayAdd("43|evt|Macro condition - " & mydec_1 & "<" & mydec_var2 & "|evt|2", "macro")
                        If mydec_1 < CDbl(mydec_var2) Then boolConditionTrue = True
                    ElseIf boolOperation_LessThanEqualTo = True Then
                        If mydec_var2 = Nothing Then
                            strErrorBack = " - FAILURE to convert variable string to a number '" & strResult & "'. Check your variable values are numeric and the entry is correctly formatted.  A correct example is '100::=::300'.  Each value is seperated via :: delim value"
                            boolRunErrors = True
                        End If
                        EventArrayAdd("43|evt|Macro condition - " & mydec_1 & "<=" & mydec_var2 & "|evt|2", "macro")
                        If mydec_1 <= CDbl(mydec_var2) Then boolConditionTrue = True
                    ElseIf boolOperation_IsEven = True Then 'IS EVEN '61%2=0
                        EventArrayAdd("43|evt|Macro condition - " & mydec_1 & " MOD 2 = 0 |evt|2", "macro")
                        If mydec_1 Mod 2 = 0 Then boolConditionTrue = True
                    ElseIf boolOperation_IsOdd = True Then 'IS ODD '61%2=1
                        EventArrayAdd("43|evt|Macro condition - " & mydec_1 & " MOD 2 - 1 |evt|2", "macro")
                        If mydec_1 Mod 2 = 1 Then boolConditionTrue = True
                    Else
                        ' Any other operation goes to Condition_Run_DefineDecMath; a return of -1
                        ' makes the line true, just as in the integer block.
                        If Condition_Run_DefineDecMath(strResult, mydec_1, False, strOperation.ToUpper, False) = -1 Then boolConditionTrue = True
                    End If
                End If
                '-------- Decimal condition End

                '----------------------------------------------------------------------
                ' ---- FILE HASH
                '----------------------------------------------------------------------
                If boolCondition_FileHash = True Then
                    ' The algorithm name is the operation text minus ' IS', so SHA256 IS gives
                    ' SHA256. The expected hash in strResult keeps its typed case and is compared
                    ' with = to the text Condition_RUN_FileHash returns. Under IF NOT each test is
                    ' inverted here, which is why FILE HASH is not in the later reversal list.
                    strConditionalDisplay = "Calculating hash"
                    Dim sAlgorithm As String = strOperation.ToUpper.Replace(" IS", "")
                    Dim myHash As String = Condition_RUN_FileHash(strFilePath, "", sAlgorithm, True)
                    EventArrayAdd("43|evt|Macro condition - " & strFileHashValue & "=" & myHash & "|evt|2", "macro")
                    If boolConditionIF Then
                        If boolOperation_Is = True Then
                            If strFileHashValue = myHash Then boolConditionTrue = True
                        End If
                        If boolOperation_IsNot = True Then
                            If strFileHashValue <> myHash Then boolConditionTrue = True
                        End If
                    Else
                        If boolOperation_Is = True Then
                            If strFileHashValue <> myHash Then boolConditionTrue = True
                        End If
                        If boolOperation_IsNot = True Then
                            If strFileHashValue = myHash Then boolConditionTrue = True
                        End If
                    End If
                End If
                '----------------------------------------------------------------------
                ' ---- FILE EXIST
                '----------------------------------------------------------------------
                If boolCondition_File = True Then
                    ' Condition_RUN_FileFolderExist is called with True for a file (the folder
                    ' block passes False). IF with EXIST and IF NOT with NOT EXIST are true when
                    ' the file is found; IF with NOT EXIST and IF NOT with EXIST are true when it
                    ' is missing.
                    If Condition_RUN_FileFolderExist(strFilePath, True) = True Then
                        If boolConditionIF = True Then
                            If boolOperation_Exist = True Then
                                EventArrayAdd("43|evt|Macro condition - " & strFilePath & ": Found|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                            If boolOperation_NotExist = True Then boolConditionTrue = False
                        End If
                        If boolConditionIFNot = True Then
                            If boolOperation_Exist = True Then boolConditionTrue = False
                            If boolOperation_NotExist = True Then
                                EventArrayAdd("43|evt|Macro condition - " & strFilePath & ": Found|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                    Else
                        If boolConditionIF = True Then
                            If boolOperation_Exist = True Then boolConditionTrue = False
                            If boolOperation_NotExist = True Then
                                EventArrayAdd("43|evt|Macro condition - " & strFilePath & ": Not Found|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolConditionIFNot = True Then
                            If boolOperation_Exist = True Then
                                EventArrayAdd("43|evt|Macro condition - " & strFilePath & ": Not Found|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                            If boolOperation_NotExist = True Then boolConditionTrue = False
                        End If
                    End If
                End If
                '----------------------------------------------------------------------
                '--- File contains string
                If boolOperation_FileContains = True Then
                    ' The value field is first resolved with Condition_PathOnDisk. FindInFiles is
                    ' called with ignoreCase False, so the search text in strResult, which keeps
                    ' its typed case, must match exactly; any matching file makes boolFound true.
                    strConditionalDisplay = "Searching string"
                    Dim info As ReadOnlyCollection(Of String)
                    strCondition = Condition_PathOnDisk(strCondition)
                    If boolOperation_Recurrsive = True Then
                        info = My.Computer.FileSystem.FindInFiles(strCondition, strResult, False, SearchOption.SearchTopLevelOnly)
                    ElseIf boolOperation_Recurrsive_RecFolderFirst = True Then
                        info = My.Computer.FileSystem.FindInFiles(strCondition, strResult, False, SearchOption.SearchAllSubDirectories)
                    Else
                        ' For a single file the folder and the name are separated because
                        ' FindInFiles searches folders: C:\logs\app.txt searches C:\logs at top
                        ' level with the name list {app.txt}. GetDirectoryInfo works on the path
                        ' text, so its Parent is the file's folder.
                        Dim myFileInfo = My.Computer.FileSystem.GetFileInfo(strCondition)
                        Dim strFileNameOnly As String = myFileInfo.Name
                        Dim myFolderInfo = My.Computer.FileSystem.GetDirectoryInfo(strCondition)
                        Dim strFolder As String = myFolderInfo.Parent.FullName.ToString
                        info = My.Computer.FileSystem.FindInFiles(strFolder, strResult, False, SearchOption.SearchTopLevelOnly, {strFileNameOnly})
                    End If
                    Dim boolFound As Boolean
                    If info.Count > 0 Then
                        boolFound = True
                    Else
                        boolFound = False
                    End If
                    ' Only IF is tested explicitly; any other keyword, which at this point means
                    ' IF NOT, is true when nothing was found.
                    If boolConditionIF = True Then
                        If boolFound = True Then
                            EventArrayAdd("43|evt|Macro condition - " & strFilePath & ": Found|evt|2", "macro")
                            boolConditionTrue = True
                        End If
                    Else
                        If boolFound = False Then
                            EventArrayAdd("43|evt|Macro condition - " & strFilePath & ": Not Found|evt|2", "macro")
                            boolConditionTrue = True
                        End If
                    End If
                End If 'boolOperation_FileContains
                '--- File contains string
                '----------------------------------------------------------------------

                '-------------------------------------------------------------
                ' ---- Folder Exist
                '-------------------------------------------------------------
                If boolCondition_Folder = True Then
                    ' Same pattern as the file block, with False so the path is checked as a
                    ' folder: IF with EXIST and IF NOT with NOT EXIST want it present, the other
                    ' two pairs want it absent.
                    If Condition_RUN_FileFolderExist(strFolderPath, False) = True Then
                        If boolConditionIF = True Then
                            If boolOperation_Exist = True Then
                                EventArrayAdd("43|evt|Macro condition - " & strFolderPath & ": Found|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                            If boolOperation_NotExist = True Then boolConditionTrue = False
                        End If
                        If boolConditionIFNot = True Then
                            If boolOperation_Exist = True Then boolConditionTrue = False
                            If boolOperation_NotExist = True Then
                                EventArrayAdd("43|evt|Macro condition - " & strFolderPath & ": Not Found|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                    Else
                        If boolConditionIF = True Then
                            If boolOperation_Exist = True Then boolConditionTrue = False
                            If boolOperation_NotExist = True Then
                                EventArrayAdd("43|evt|Macro condition - " & strFolderPath & ": Not Found|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolConditionIFNot = True Then
                            If boolOperation_Exist = True Then
                                EventArrayAdd("43|evt|Macro condition - " & strFolderPath & ": Not Found|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                            If boolOperation_NotExist = True Then boolConditionTrue = False
                        End If
                    End If
                End If
                '-------------------------------------------------------------
                ' ---- Process Exist - Name
                '-------------------------------------------------------------
                If boolCondition_Process = True Then
                    strConditionalDisplay = "Process exist"
                    ' Condition_RUN_ProcessExist takes True for a process name and False for a
                    ' process ID. The name was upper-cased at parse time unless it is longer than
                    ' ten characters and contains a dot, so notepad is passed as NOTEPAD but
                    ' notepad.exe as typed.
                    If Condition_RUN_ProcessExist(True, strCondition) = True Then
                        If boolConditionIF = True Then
                            If boolOperation_Exist = True Then
                                EventArrayAdd("43|evt|Macro condition - " & strCondition & ": Process running|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                            If boolOperation_NotExist = True Then boolConditionTrue = False
                        End If
                        If boolConditionIFNot = True Then
                            If boolOperation_Exist = True Then boolConditionTrue = False
                            If boolOperation_NotExist = True Then
                                EventArrayAdd("43|evt|Macro condition - " & strCondition & ": Process NOT running|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                    Else
                        If boolConditionIF = True Then
                            If boolOperation_Exist = True Then boolConditionTrue = False
                            If boolOperation_NotExist = True Then
                                boolConditionTrue = True
                                EventArrayAdd("43|evt|Macro condition - " & strCondition & ": Process NOT running|evt|2", "macro")
                            End If
                        End If
                        If boolConditionIFNot = True Then
                            If boolOperation_Exist = True Then
                                boolConditionTrue = True
                                EventArrayAdd("43|evt|Macro condition - " & strCondition & ": Process NOT running|evt|2", "macro")
                            End If
                            If boolOperation_NotExist = True Then boolConditionTrue = False
                        End If
                    End If
                End If
                '-------------------------------------------------------------
                ' ---- Process Exist - ID
                '-------------------------------------------------------------
                If boolCondition_Process_ID = True Then
                    strConditionalDisplay = "Process exist"
                    ' The ID variant maps the four keyword and operation pairs exactly as the name
                    ' variant does: IF with EXIST or IF NOT with NOT EXIST want a running process,
                    ' the other two want none.
                    If Condition_RUN_ProcessExist(False, strCondition) = True Then
                        If boolConditionIF = True Then
                            If boolOperation_Exist = True Then
                                boolConditionTrue = True
                                EventArrayAdd("43|evt|Macro condition - " & strCondition & ": PID running|evt|2", "macro")
                            End If
                            If boolOperation_NotExist = True Then boolConditionTrue = False
                        End If
                        If boolConditionIFNot = True Then
                            If boolOperation_Exist = True Then
                                boolConditionTrue = False
                            End If
                            If boolOperation_NotExist = True Then
                                boolConditionTrue = True
                                EventArrayAdd("43|evt|Macro condition - " & strCondition & ": PID NOT running|evt|2", "macro")
                            End If
                        End If
                    Else
                        If boolConditionIF = True Then
                            If boolOperation_Exist = True Then
                                boolConditionTrue = False
                            End If
                            If boolOperation_NotExist = True Then
                                boolConditionTrue = True
                                EventArrayAdd("43|evt|Macro condition - " & strCondition & ": PID NOT running|evt|2", "macro")
                            End If
                        End If
                        If boolConditionIFNot = True Then
                            If boolOperation_Exist = True Then
                                EventArrayAdd("43|evt|Macro condition - " & strCondition & ": PID NOT running|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                            If boolOperation_NotExist = True Then
                                boolConditionTrue = False
                            End If
                        End If
                    End If
                End If
                '-------------------------------------------------------------
                ' ---- File Size
                '-------------------------------------------------------------
                If boolCondition_FileSize = True Then
                    strConditionalDisplay = "File size"
                    ' strResult must convert with CLng for the call, so a non-numeric size throws
                    ' into the outer Catch. The Long size is then compared with the result text,
                    ' which Visual Basic converts to a number in each comparison: a size of 2048
                    ' against 1024 with GREATER THAN is true under IF and false under IF NOT.
                    Dim myFileSize As Long = Condition_RUN_FileFolderSize(True, strCondition, CLng(strResult))
                    If boolConditionIF = True Then
                        If boolOperation_Is = True Then
                            If myFileSize = strResult Then
                                EventArrayAdd("43|evt|Macro condition - " & myFileSize & " = " & strResult & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_IsNot = True Then
                            If myFileSize <> strResult Then
                                EventArrayAdd("43|evt|Macro condition - " & myFileSize & " not = " & strResult & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_Equalto = True Then
                            If myFileSize = strResult Then
                                EventArrayAdd("43|evt|Macro condition - " & myFileSize & " = " & strResult & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_GreaterThan = True Then
                            If myFileSize > strResult Then
                                EventArrayAdd("43|evt|Macro condition - " & myFileSize & " > " & strResult & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_LessThan = True Then
                            If myFileSize < strResult Then
                                EventArrayAdd("43|evt|Macro condition - " & myFileSize & " < " & strResult & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_GreaterThanEqualto = True Then
                            If myFileSize >= strResult Then
                                EventArrayAdd("43|evt|Macro condition - " & myFileSize & " >= " & strResult & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_LessThanEqualTo = True Then
                            If myFileSize <= strResult Then
                                EventArrayAdd("43|evt|Macro condition - " & myFileSize & " <= " & strResult & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                    End If
                    ' Under IF NOT each operator is replaced by its complement, e.g. 'not >' holds
                    ' when the size is at most the given value.
                    If boolConditionIFNot = True Then
                        If boolOperation_Is = True Then
                            If myFileSize <> strResult Then
                                EventArrayAdd("43|evt|Macro condition - " & myFileSize & " != " & strResult & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_IsNot = True Then
                            If myFileSize = strResult Then
                                EventArrayAdd("43|evt|Macro condition - " & myFileSize & " = " & strResult & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_Equalto = True Then
                            If myFileSize <> strResult Then
                                EventArrayAdd("43|evt|Macro condition - " & myFileSize & " != " & strResult & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_GreaterThan = True Then
                            If Not myFileSize > strResult Then
                                EventArrayAdd("43|evt|Macro condition - " & myFileSize & " not > " & strResult & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_LessThan = True Then
                            If Not myFileSize < strResult Then
                                EventArrayAdd("43|evt|Macro condition - " & myFileSize & " not < " & strResult & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_GreaterThanEqualto = True Then
                            If Not myFileSize >= strResult Then
                                EventArrayAdd("43|evt|Macro condition - " & myFileSize & " not >= " & strResult & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_LessThanEqualTo = True Then
                            If Not myFileSize <= strResult Then
                                EventArrayAdd("43|evt|Macro condition - " & myFileSize & " not <= " & strResult & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                    End If
                End If
                '-------------------------------------------------------------
                ' ---- FolderSize 
                '-------------------------------------------------------------
                If boolCondition_FolderSize = True Then
                    strConditionalDisplay = "Folder size"
                    ' The folder size is compared the same way as a file size; strResult again has
                    ' to pass CLng for the call, so a non-numeric size ends in the outer Catch.
                    Dim myFolderSize As Long = Condition_RUN_FileFolderSize(False, strCondition, CLng(strResult))
                    If boolConditionIF = True Then
                        If boolOperation_Is = True Then
                            If myFolderSize = strResult Then
                                EventArrayAdd("43|evt|Macro condition - " & myFolderSize & " = " & strResult & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_IsNot = True Then
                            If myFolderSize <> strResult Then
                                EventArrayAdd("43|evt|Macro condition - " & myFolderSize & " != " & strResult & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_Equalto = True Then
                            If myFolderSize = strResult Then
                                EventArrayAdd("43|evt|Macro condition - " & myFolderSize & " = " & strResult & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_GreaterThan = True Then
                            If myFolderSize > strResult Then
                                EventArrayAdd("43|evt|Macro condition - " & myFolderSize & " > " & strResult & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_LessThan = True Then
                            If myFolderSize < strResult Then
                                EventArrayAdd("43|evt|Macro condition - " & myFolderSize & " < " & strResult & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_GreaterThanEqualto = True Then
                            If myFolderSize >= strResult Then
                                EventArrayAdd("43|evt|Macro condition - " & myFolderSize & " >= " & strResult & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_LessThanEqualTo = True Then
                            If myFolderSize <= strResult Then
                                EventArrayAdd("43|evt|Macro condition - " & myFolderSize & " <= " & strResult & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                    End If
                    ' IF NOT uses the complement of each comparison, so GREATER THAN is true here
                    ' when the folder size is less than or equal to the given value.
                    If boolConditionIFNot = True Then
                        If boolOperation_Is = True Then
                            If myFolderSize <> strResult Then
                                EventArrayAdd("43|evt|Macro condition - " & myFolderSize & " != " & strResult & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_IsNot = True Then
                            If myFolderSize = strResult Then
                                EventArrayAdd("43|evt|Macro condition - " & myFolderSize & " = " & strResult & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_Equalto = True Then
                            If myFolderSize <> strResult Then
                                EventArrayAdd("43|evt|Macro condition - " & myFolderSize & " != " & strResult & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_GreaterThan = True Then
                            If Not myFolderSize > strResult Then
                                EventArrayAdd("43|evt|Macro condition - " & myFolderSize & " !> " & strResult & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_LessThan = True Then
                            If Not myFolderSize < strResult Then
                                EventArrayAdd("43|evt|Macro condition - " & myFolderSize & " !< " & strResult & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_GreaterThanEqualto = True Then
                            If Not myFolderSize >= strResult Then
                                EventArrayAdd("43|evt|Macro condition - " & myFolderSize & " !>= " & strResult & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_LessThanEqualTo = True Then
                            If Not myFolderSize <= strResult Then
                                EventArrayAdd("43|evt|Macro condition - " & myFolderSize & " !<= " & strResult & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                    End If
                End If
                '-------------------------------------------------------------
                ' ---- Folder file count
                '-------------------------------------------------------------
                If boolCondition_FolderFileCount = True Then
                    strConditionalDisplay = "Folder count"
                    ' The count from Condition_RUN_FolderFileCount is compared with the same
                    ' operator table; for this object strResult already passed CLng in the object
                    ' switch, so only a numeric count gets this far.
                    Dim myFolderFilecount As Long = Condition_RUN_FolderFileCount(strCondition)
                    If boolConditionIF = True Then
                        If boolOperation_Is = True Then
                            If myFolderFilecount = strResult Then
                                EventArrayAdd("43|evt|Macro condition - " & myFolderFilecount & " = " & strResult & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_IsNot = True Then
                            If myFolderFilecount <> strResult Then
                                EventArrayAdd("43|evt|Macro condition - " & myFolderFilecount & " != " & strResult & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_Equalto = True Then
                            If myFolderFilecount = strResult Then
                                EventArrayAdd("43|evt|Macro condition - " & myFolderFilecount & " = " & strResult & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_GreaterThan = True Then
                            If myFolderFilecount > strResult Then
                                EventArrayAdd("43|evt|Macro condition - " & myFolderFilecount & " > " & strResult & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_LessThan = True Then
                            If myFolderFilecount < strResult Then
                                EventArrayAdd("43|evt|Macro condition - " & myFolderFilecount & " < " & strResult & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_GreaterThanEqualto = True Then
                            If myFolderFilecount >= strResult Then
                                EventArrayAdd("43|evt|Macro condition - " & myFolderFilecount & " >= " & strResult & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_LessThanEqualTo = True Then
                            If myFolderFilecount <= strResult Then
                                EventArrayAdd("43|evt|Macro condition - " & myFolderFilecount & " <= " & strResult & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                    End If
                    ' IF NOT complements each comparison: with 5 files and LESS THAN 3, '5 !< 3'
                    ' holds and the line is true.
                    If boolConditionIFNot = True Then
                        If boolOperation_Is = True Then
                            If myFolderFilecount <> strResult Then
                                EventArrayAdd("43|evt|Macro condition - " & myFolderFilecount & " != " & strResult & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_IsNot = True Then
                            If myFolderFilecount = strResult Then
                                EventArrayAdd("43|evt|Macro condition - " & myFolderFilecount & " = " & strResult & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_Equalto = True Then
                            If myFolderFilecount <> strResult Then
                                EventArrayAdd("43|evt|Macro condition - " & myFolderFilecount & " != " & strResult & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_GreaterThan = True Then
                            If Not myFolderFilecount > strResult Then
                                EventArrayAdd("43|evt|Macro condition - " & myFolderFilecount & " !> " & strResult & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_LessThan = True Then
                            If Not myFolderFilecount < strResult Then
                                EventArrayAdd("43|evt|Macro condition - " & myFolderFilecount & " !< " & strResult & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_GreaterThanEqualto = True Then
                            If Not myFolderFilecount >= strResult Then
                                EventArrayAdd("43|evt|Macro condition - " & myFolderFilecount & " !>= " & strResult & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_LessThanEqualTo = True Then
                            If Not myFolderFilecount <= strResult Then
                                EventArrayAdd("43|evt|Macro condition - " & myFolderFilecount & " !<= " & strResult & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                    End If
                End If
                '-------------------------------------------------------------
                ' ---- Time 
                '-------------------------------------------------------------
                If boolCondition_SystemTime = True Then
                    Dim cdtime As DateTime
                    ' An unparsable value leaves cdtime at DateTime.MinValue, which is midnight,
                    ' so it counts as before any later time of day.
                    DateTime.TryParse(strTimeValue, cdtime)
                    ' Both times are rebuilt as hour:minute:second text and converted back into
                    ' DateTime, which gives both the same default date, so only the time of day is
                    ' compared. For a scheduled 22:24:13 at a current 21:00:00, IS AFTER CURRENT
                    ' TIME is true and IS BEFORE CURRENT TIME false.
                    Dim myCurrentTime As DateTime = CStr(TimeOfDay.Hour) & ":" & TimeOfDay.Minute & ":" & TimeOfDay.Second
                    Dim mySchedule As DateTime = CStr(cdtime.Hour) & ":" & cdtime.Minute & ":" & cdtime.Second
                    If boolConditionIF = True Then
                        If boolOperation_BeforeCurrentTime = True Then
                            If mySchedule < myCurrentTime Then
                                EventArrayAdd("43|evt|Macro condition - " & mySchedule & " < " & myCurrentTime & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_AfterCurrentTime = True Then
                            If mySchedule > myCurrentTime Then
                                EventArrayAdd("43|evt|Macro condition - " & mySchedule & " > " & myCurrentTime & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        ' IS compares to the second, so a single pass is true only when the line
                        ' runs in that exact second; with CONTINUE the loop polls every few
                        ' milliseconds until it does.
                        If boolOperation_Is = True Then
                            If mySchedule = myCurrentTime Then
                                EventArrayAdd("43|evt|Macro condition - " & mySchedule & " = " & myCurrentTime & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_IsNot = True Then
                            If mySchedule <> myCurrentTime Then
                                EventArrayAdd("43|evt|Macro condition - " & mySchedule & " != " & myCurrentTime & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                    End If
                    ' Under IF NOT each test is the complement of the IF form, so IS BEFORE
                    ' CURRENT TIME is true once the scheduled time is the current second or later.
                    If boolConditionIFNot = True Then
                        If boolOperation_BeforeCurrentTime = True Then
                            If Not mySchedule < myCurrentTime Then
                                EventArrayAdd("43|evt|Macro condition - " & mySchedule & " !< " & myCurrentTime & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_AfterCurrentTime = True Then
                            If Not mySchedule > myCurrentTime Then
                                EventArrayAdd("43|evt|Macro condition - " & mySchedule & " !> " & myCurrentTime & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_Is = True Then
                            If mySchedule <> myCurrentTime Then
                                EventArrayAdd("43|evt|Macro condition - " & mySchedule & " != " & myCurrentTime & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_IsNot = True Then
                            If mySchedule = myCurrentTime Then
                                EventArrayAdd("43|evt|Macro condition - " & mySchedule & " = " & myCurrentTime & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                    End If
                End If
                '-------------------------------------------------------------
                ' ---- Date 
                '-------------------------------------------------------------
                If boolCondition_SystemDate = True Then
                    Dim cdDate As DateTime
                    ' An unparsable date leaves cdDate at DateTime.MinValue, which is before every
                    ' current date.
                    DateTime.TryParse(strDateValue, cdDate)
                    ' Both dates are turned into short-date text and back, which drops the time,
                    ' so BEFORE and AFTER compare whole days. The text round trip uses the current
                    ' culture in both directions.
                    Dim mySchedule As Date = cdDate.ToShortDateString
                    Dim myCurrentTime As Date = Now.ToShortDateString
                    If boolConditionIF = True Then
                        If boolOperation_Is = True Then
                            If mySchedule = myCurrentTime Then
                                EventArrayAdd("43|evt|Macro condition - " & mySchedule & " = " & myCurrentTime & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_IsNot = True Then
                            If mySchedule <> myCurrentTime Then
                                EventArrayAdd("43|evt|Macro condition - " & mySchedule & " != " & myCurrentTime & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_BeforeCurrentTime = True Then
                            If mySchedule < myCurrentTime Then
                                EventArrayAdd("43|evt|Macro condition - " & mySchedule & " < " & myCurrentTime & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_AfterCurrentTime = True Then
                            If mySchedule > myCurrentTime Then
                                EventArrayAdd("43|evt|Macro condition - " & mySchedule & " > " & myCurrentTime & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                    End If
                    ' IF NOT complements the date tests the same way as the time tests: IS NOT is
                    ' true on the scheduled day, IS BEFORE CURRENT DATE from that day onward.
                    If boolConditionIFNot = True Then
                        If boolOperation_Is = True Then
                            If mySchedule <> myCurrentTime Then
                                EventArrayAdd("43|evt|Macro condition - " & mySchedule & " != " & myCurrentTime & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_IsNot = True Then
                            If mySchedule = myCurrentTime Then
                                EventArrayAdd("43|evt|Macro condition - " & mySchedule & " = " & myCurrentTime & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_BeforeCurrentTime = True Then
                            If Not mySchedule < myCurrentTime Then
                                EventArrayAdd("43|evt|Macro condition - " & mySchedule & " !< " & myCurrentTime & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_AfterCurrentTime = True Then
                            If Not mySchedule > myCurrentTime Then
                                EventArrayAdd("43|evt|Macro condition - " & mySchedule & " !> " & myCurrentTime & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                    End If
                End If
                '-------------------------------------------------------------
                ' ---- DateTime 
                '-------------------------------------------------------------
                If boolCondition_SystemTimeDate = True Then
                    ' ParseExact needs exactly HH:mm:ss in 24-hour form, a space, then ddMMMyyyy
                    ' with the month abbreviated in the current culture (Nothing as provider means
                    ' current culture); any other form throws into the outer Catch.
                    Dim mySchedulecdtime As Date = DateTime.ParseExact(strTimeDateValue, "HH:mm:ss ddMMMyyyy", Nothing)
                    Dim myCurrentDateTime As Date = Now
                    ' IS and IS NOT compare the CStr text of both values rather than the values,
                    ' so equality depends on both rendering identically; fractions of a second in
                    ' Now do not appear in that text.
                    Dim myCurrentTimeDateString As String = CStr(myCurrentDateTime)
                    Dim mySchedulecdtimeString As String = CStr(mySchedulecdtime)
                    If boolConditionIF = True Then
                        If boolOperation_Is = True Then
                            If mySchedulecdtimeString = myCurrentTimeDateString Then
                                EventArrayAdd("43|evt|Macro condition - " & mySchedulecdtimeString & " = " & myCurrentTimeDateString & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_IsNot = True Then
                            If mySchedulecdtimeString <> myCurrentTimeDateString Then
                                EventArrayAdd("43|evt|Macro condition - " & mySchedulecdtimeString & " != " & myCurrentTimeDateString & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        ' BEFORE and AFTER compare the DateTime values themselves, so the current
                        ' time's fractional seconds take part in these two tests.
                        If boolOperation_BeforeCurrentTime = True Then
                            If mySchedulecdtime < myCurrentDateTime Then
                                EventArrayAdd("43|evt|Macro condition - " & mySchedulecdtimeString & " < " & myCurrentTimeDateString & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_AfterCurrentTime = True Then
                            If mySchedulecdtime > myCurrentDateTime Then
                                EventArrayAdd("43|evt|Macro condition - " & mySchedulecdtimeString & " > " & myCurrentTimeDateString & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                    End If
                    If boolConditionIFNot = True Then
                        If boolOperation_Is = True Then
                            If mySchedulecdtimeString <> myCurrentTimeDateString Then
                                EventArrayAdd("43|evt|Macro condition - " & mySchedulecdtimeString & " != " & myCurrentTimeDateString & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_IsNot = True Then
                            If mySchedulecdtimeString = myCurrentTimeDateString Then
                                EventArrayAdd("43|evt|Macro condition - " & mySchedulecdtimeString & " = " & myCurrentTimeDateString & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_BeforeCurrentTime = True Then
                            If Not mySchedulecdtime < myCurrentDateTime Then
                                EventArrayAdd("43|evt|Macro condition - " & mySchedulecdtimeString & " !< " & myCurrentTimeDateString & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_AfterCurrentTime = True Then
                            If Not mySchedulecdtime > myCurrentDateTime Then
                                EventArrayAdd("43|evt|Macro condition - " & mySchedulecdtimeString & " !> " & myCurrentTimeDateString & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                    End If

                End If
                '-------------------------------------------------------------
                ' ---- Network - Ping
                '-------------------------------------------------------------
                If boolCondition_NetworkHostPing = True Then
                    strConditionalDisplay = "Network host"
                    ' My.Computer.Network.Ping reports whether the host replied. Under IF,
                    ' SUCCESSFUL wants a reply and UNSUCCESSFUL wants none.
                    If boolConditionIF = True Then
                        If My.Computer.Network.Ping(strCondition) = True Then
                            If boolOperation_Successful = True Then
                                EventArrayAdd("43|evt|Macro condition - " & strCondition & " ICMP reply|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        Else
                            If boolOperation_Unsuccessful = True Then
                                EventArrayAdd("43|evt|Macro condition - " & strCondition & " ICMP NO reply|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                    End If
                    ' Under IF NOT the flag is tested for being absent: with a reply the line is
                    ' true for any operation except SUCCESSFUL, without a reply for any operation
                    ' except UNSUCCESSFUL.
                    If boolConditionIFNot = True Then
                        If My.Computer.Network.Ping(strCondition) = True Then
                            If boolOperation_Successful = False Then
                                EventArrayAdd("43|evt|Macro condition - " & strCondition & " ICMP NO reply|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        Else
                            If boolOperation_Unsuccessful = False Then
                                EventArrayAdd("43|evt|Macro condition - " & strCondition & " ICMP reply|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                    End If
                End If
                '-------------------------------------------------------------
                ' ---- Mouse pos near
                '-------------------------------------------------------------
                If boolCondition_MousePosNear = True Then
                    strConditionalDisplay = "Mouse pos near"
                    ' Both the live position (the text of lblMouseXY) and the stored one must have
                    ' the {X=..,Y=..} form; any other text makes an index access fail and the
                    ' outer Catch reports a formatting error.
                    Dim StrmyMouseposlive As String = lblMouseXY.Text

                    Dim strLive1 As String() = Split(StrmyMouseposlive, "{X=")
                    Dim strLive2 As String() = Split(strLive1(1), ",Y=")
                    Dim strLive3 As String() = Split(strLive2(1), "}")
                    Dim mousex As Integer = Trim(strLive2(0))
                    Dim mousey As Integer = Trim(strLive3(0))

                    Dim str1 As String() = Split(strCondition, "{X=")
                    Dim str2 As String() = Split(str1(1), ",Y=")
                    Dim str3 As String() = Split(str2(1), "}")
                    Dim hitareax As Integer = 50
                    Dim hitareay As Integer = 50
                    'split strcondition
                    If strCondition.Contains("::") = True Then
                        ' The stored value may end with ::range or ::rangeX::rangeY, e.g.
                        ' {X=949,Y=589}::20::10. A single number changes only the X range; both
                        ' ranges default to 50 and non-numeric parts are ignored.
                        Dim mySplit As String() = Split(strCondition, "::")
                        If mySplit.Count = 2 Then
                            If IsNumeric(mySplit(1)) = True Then hitareax = CInt(mySplit(1))
                        ElseIf mySplit.Count >= 3 Then
                            If IsNumeric(mySplit(1)) = True Then hitareax = CInt(mySplit(1))
                            If IsNumeric(mySplit(2)) = True Then hitareay = CInt(mySplit(2))
                        End If
                    End If
                    ' The recorded coordinates come from the split parts; the '}' split removes
                    ' any '::' suffix from the Y value, so 589}::20 still gives 589.
                    Dim datax As Integer = Trim(str2(0))
                    Dim datay As Integer = Trim(str3(0))

                    If boolConditionIF = True Then  'if My screen pos = captured data and my screen is > or < +x or -x from captured data
                        If boolOperation_Is = True Then
                            ' On each axis the recorded value must lie within the hit area on
                            ' either side of the live one or equal to it. With live X 500 and
                            ' hitareax 50, a recorded X from 450 to 550 passes. Both axes must
                            ' pass.
                            If ((datax <= mousex AndAlso Not datax < mousex - hitareax) Or (datax > mousex AndAlso Not datax > mousex + hitareax)) AndAlso ((datay <= mousey AndAlso Not datay < mousey - hitareay) Or (datay > mousey AndAlso Not datay > mousey + hitareay)) Then
                                EventArrayAdd("43|evt|Macro condition - Mouse POS near HIT|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        ' IS NOT reuses the same window test with the outcome inverted, so it is
                        ' true when either axis is outside its range.
                        If boolOperation_IsNot = True Then
                            If ((datax <= mousex AndAlso Not datax < mousex - hitareax) Or (datax > mousex AndAlso Not datax > mousex + hitareax)) AndAlso ((datay <= mousey AndAlso Not datay < mousey - hitareay) Or (datay > mousey AndAlso Not datay > mousey + hitareay)) Then
                            Else
                                EventArrayAdd("43|evt|Macro condition - Mouse POS NOT near HIT|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                    End If
                    ' Under IF NOT the two operations swap: IS is true outside the window and IS
                    ' NOT inside it, matching IF with IS NOT and IF with IS.
                    If boolConditionIFNot = True Then
                        If boolOperation_Is = True Then
                            If ((datax <= mousex AndAlso Not datax < mousex - hitareax) Or (datax > mousex AndAlso Not datax > mousex + hitareax)) AndAlso ((datay <= mousey AndAlso Not datay < mousey - hitareay) Or (datay > mousey AndAlso Not datay > mousey + hitareay)) Then
                            Else
                                EventArrayAdd("43|evt|Macro condition - Mouse POS NOT near HIT|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_IsNot = True Then
                            If ((datax <= mousex AndAlso Not datax < mousex - hitareax) Or (datax > mousex AndAlso Not datax > mousex + hitareax)) AndAlso ((datay <= mousey AndAlso Not datay < mousey - hitareay) Or (datay > mousey AndAlso Not datay > mousey + hitareay)) Then
                                EventArrayAdd("43|evt|Macro condition - Mouse POS near HIT|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                    End If
                End If
                '-------------------------------------------------------------
                ' ---- Mouse pos
                '-------------------------------------------------------------
                If boolCondition_MousePosEquals = True Then
                    strConditionalDisplay = "Mouse pos"
                    ' Unlike the near test, this one takes no '::' ranges; the split parts are
                    ' only used by the greater and less comparisons.
                    Dim StrmyMouseposlive As String = lblMouseXY.Text

                    Dim strLive1 As String() = Split(StrmyMouseposlive, "{X=")
                    Dim strLive2 As String() = Split(strLive1(1), ",Y=")
                    Dim strLive3 As String() = Split(strLive2(1), "}")
                    Dim mousex As Integer = Trim(strLive2(0))
                    Dim mousey As Integer = Trim(strLive3(0))

                    Dim str1 As String() = Split(strCondition, "{X=")
                    Dim str2 As String() = Split(str1(1), ",Y=")
                    Dim str3 As String() = Split(str2(1), "}")
                    Dim datax As Integer = Trim(str2(0))
                    Dim datay As Integer = Trim(str3(0))

                    If boolConditionIF = True Then
                        If boolOperation_Is = True Then
                            ' IS compares the stored text with the live text exactly, character
                            ' for character, so {X=949,Y=589} matches only that exact spelling and
                            ' position.
                            If strCondition = StrmyMouseposlive Then
                                EventArrayAdd("43|evt|Macro condition - Mouse POS " & strCondition & " = " & StrmyMouseposlive & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_IsNot = True Then
                            If strCondition <> StrmyMouseposlive Then
                                EventArrayAdd("43|evt|Macro condition - Mouse POS " & strCondition & " != " & StrmyMouseposlive & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_Equalto = True Then
                            If strCondition = StrmyMouseposlive Then
                                EventArrayAdd("43|evt|Macro condition - Mouse POS " & strCondition & " = " & StrmyMouseposlive & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        ' GREATER THAN is true when the live position is right of and below the
                        ' stored one on both axes, LESS THAN when it is left of and above on both.
                        ' Screen Y grows downward, so 'greater' means further down.
                        If boolOperation_GreaterThan = True Then
                            If datax < mousex And datay < mousey Then
                                EventArrayAdd("43|evt|Macro condition - Mouse POS " & strCondition & " < " & StrmyMouseposlive & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_LessThan = True Then
                            If datax > mousex And datay > mousey Then
                                EventArrayAdd("43|evt|Macro condition - Mouse POS " & strCondition & " > " & StrmyMouseposlive & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        ' The EQUAL TO forms need only one axis: stored {X=100,Y=100} with live
                        ' {X=150,Y=90} fails GREATER THAN because of Y but passes GREATER THAN
                        ' EQUAL TO because of X.
                        If boolOperation_GreaterThanEqualto = True Then
                            If datax <= mousex Or datay <= mousey Then
                                EventArrayAdd("43|evt|Macro condition - Mouse POS " & strCondition & " <= " & StrmyMouseposlive & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_LessThanEqualTo = True Then
                            If datax >= mousex Or datay >= mousey Then
                                EventArrayAdd("43|evt|Macro condition - Mouse POS " & strCondition & " >= " & StrmyMouseposlive & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                    End If
                    ' Under IF NOT each test is the complement of the IF form; not GREATER THAN
                    ' becomes 'either stored axis at or beyond the live value'.
                    If boolConditionIFNot = True Then
                        If boolOperation_Is = True Then
                            If strCondition <> StrmyMouseposlive Then
                                EventArrayAdd("43|evt|Macro condition - Mouse POS " & strCondition & " != " & StrmyMouseposlive & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_IsNot = True Then
                            If strCondition = StrmyMouseposlive Then
                                EventArrayAdd("43|evt|Macro condition - Mouse POS " & strCondition & " = " & StrmyMouseposlive & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_Equalto = True Then
                            If strCondition <> StrmyMouseposlive Then
                                EventArrayAdd("43|evt|Macro condition - Mouse POS " & strCondition & " != " & StrmyMouseposlive & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_GreaterThan = True Then
                            If datax >= mousex Or datay >= mousey Then
                                EventArrayAdd("43|evt|Macro condition - Mouse POS " & strCondition & " !< " & StrmyMouseposlive & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_LessThan = True Then
                            If datax <= mousex Or datay <= mousey Then
                                EventArrayAdd("43|evt|Macro condition - Mouse POS " & strCondition & " !> " & StrmyMouseposlive & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_GreaterThanEqualto = True Then
                            If datax > mousex And datay > mousey Then
                                EventArrayAdd("43|evt|Macro condition - Mouse POS " & strCondition & " !<= " & StrmyMouseposlive & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                        If boolOperation_LessThanEqualTo = True Then
                            If datax < mousex And datay < mousey Then
                                EventArrayAdd("43|evt|Macro condition - Mouse POS " & strCondition & " !>= " & StrmyMouseposlive & "|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                    End If
                End If
                '-------------------------------------------------------------
                ' ---- Keyboard Pressed
                '-------------------------------------------------------------
                If boolCondition_KeyBoard = True Then
                    ' Sets the shared edit and keypress flags and clears both click-catch flags
                    ' before the BWKeyCaptureEvents worker may be started.
                    strConditionalDisplay = "Keyboard keypress"
                    boolFromEditAddConditional = True
                    boolConditionalKeyboardKeypress = True
                    boolFromEditEntry = True
                    boolFromEdit_Key = True
                    boolLClick_StopCatch = False
                    boolLClickcatch = False
                    ' The worker is started only when it is idle and no value is held yet, so
                    ' repeated passes of a CONTINUE loop do not start it again; start_Time records
                    ' when this capture began.
                    If BWKeyCaptureEvents.IsBusy = False Then
                        If strPassValue = "" Then
                            boolStartRunning = True
                            start_Time = Now
                            BWKeyCaptureEvents.RunWorkerAsync()
                        End If
                    End If
                    ' The comparison runs only once strPassValue is non-empty; since the method
                    ' empties it at the top, that happens on a later pass of a CONTINUE loop after
                    ' a value has been stored there. The value field keeps its typed case for this
                    ' object and is compared exactly.
                    If strPassValue <> "" Then
                        EventArrayAdd("43|evt|Macro condition - Keyboardpress= " & strPassValue & " : Value=" & strCondition & "|evt|2", "macro")
                        '---- main
                        If boolConditionIF = True Then
                            If boolOperation_Is = True Then
                                If strCondition = strPassValue Then
                                    boolConditionTrue = True
                                End If
                            End If
                            If boolOperation_IsNot = True Then
                                If strCondition <> strPassValue Then
                                    boolConditionTrue = True
                                End If
                            End If
                        Else
                            ' Anything that is not IF, here IF NOT, swaps the outcomes: IS is true
                            ' when the captured key differs, IS NOT when it is the same.
                            If boolOperation_Is = True Then
                                If strCondition <> strPassValue Then
                                    boolConditionTrue = True
                                End If
                            End If
                            If boolOperation_IsNot = True Then
                                If strCondition = strPassValue Then
                                    boolConditionTrue = True
                                End If
                            End If
                        End If
                        ' The held value is cleared after each comparison so the next pass waits
                        ' for a newly captured key instead of reusing this one.
                        strPassValue = ""
                    End If
                End If
                '-------------------------------------------------------------
                ' ---- System Notifications - Network 
                '-------------------------------------------------------------
                If boolNetworkPacket = True Then
                    ' The adapter list in mycomputerconnections is refreshed on every pass, before
                    ' NetworkPacket is called.
                    mycomputerconnections = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
                    If boolStarted = False Then
                        NETstart_Time = Now
                        ' NetworkPacket is called only while boolStarted is False; a False return
                        ' ends the loop with a false result. When boolConditionCatch is True
                        ' afterwards the line is true, and unless packets are being shown the
                        ' socket in socketz is shut down and closed, with any error from that
                        ' ignored.
                        If NetworkPacket(strAdapter) Then
                            If boolConditionCatch = True Then
                                boolConditionTrue = True
                                If boolShowNetworkPackets = False Then
                                    Try
                                        socketz.Shutdown(System.Net.Sockets.SocketShutdown.Both)
                                        socketz.Close()
                                        EventArrayAdd("1|evt|Network Socket closed during condition|evt|2", "info")
                                    Catch ex As Exception
                                    End Try
                                End If
                            End If
                        Else
                            Exit While
                        End If
                    End If
                End If
                '-------------------------------------------------------------
                ' ---- Run packet string
                '-------------------------------------------------------------
                If boolReceivePacketString = True Then
                    ' Only STRING FOUND is evaluated; with any other operation the IF result stays
                    ' false.
                    If boolConditionOCR_String_found = True Then
                        If ReceivePacketString(True, False, strPacketString) = True Then boolConditionTrue = True
                    End If
                End If
                '-------------------------------------------------------------
                ' ---- Image Detection
                '-------------------------------------------------------------
                If boolCondition_ImageDetection = True Then
                    Dim strImageLoation As String = strImageLocation
                    ' Only TRUE and IMAGE FOUND ask for the image to be present. With FALSE, IMAGE
                    ' NOT FOUND or any other operation, such as EXIST, boolOperation_ImageFound
                    ' stays False and the line is true when the image is absent.
                    If boolOperation_True = True Then boolOperation_ImageFound = True
                    If boolOperation_False = True Then boolOperation_ImageFound = False
                    ' The result is assigned in both directions, so this block alone decides the
                    ' outcome of the pass (IF NOT reverses it below).
                    Dim boolImageFound As Boolean = Condition_Run_ImageDetection(strImageLoation, True)
                    If boolOperation_ImageFound = True Then  'If exists = true
                        If boolImageFound = True Then   'Exist - image was found - true
                            boolConditionTrue = True
                        Else
                            boolConditionTrue = False
                        End If
                    Else  'if exists = false and it was found then 
                        If boolImageFound = True Then
                            boolConditionTrue = False
                        Else
                            boolConditionTrue = True
                        End If
                    End If
                End If
                '-------------------------------------------------------------
                ' ---- Pixel Color
                '-------------------------------------------------------------
                If boolCondition_PixelColor = True Or boolCondition_PixelRange = True Then
                    Try
                        ' IS THE SAME and IS NOT THE SAME set the IF result in both directions;
                        ' any operation other than these and CHANGES leaves it unchanged, and IF
                        ' NOT is handled by the reversal step below.
                        If boolOperation_IsTheSame = True Then  'must match
                            ' PIXEL RANGE passes its range text and the range flag; PIXEL COLOR
                            ' passes its colour text.
                            If Condition_RUN_PixelColor(If(boolCondition_PixelRange, strPixelRangeValue, strPixelColorValue), True, False, False, 1, 0, 0, boolCondition_PixelRange) = True Then
                                EventArrayAdd("43|evt|Macro condition - Pixel color MATCH|evt|2", "macro")
                                boolConditionTrue = True
                            Else
                                boolConditionTrue = False
                            End If
                        ElseIf boolOperation_IsNotTheSame = True Then  'must NOT match
                            If Condition_RUN_PixelColor(If(boolCondition_PixelRange, strPixelRangeValue, strPixelColorValue), False, True, False, 1, 0, 0, boolCondition_PixelRange) = True Then
                                EventArrayAdd("43|evt|Macro condition - Pixel color NOT MATCH|evt|2", "macro")
                                boolConditionTrue = True
                            Else
                                boolConditionTrue = False
                            End If
                        ElseIf boolOperation_Changes = True Then 'if this operator is a changes then we need to run it differently
                            ' CHANGES parameters are parsed only while intPixelChangeCount is 0,
                            ' that is on the first pass or after a detected change.
                            ' CHANGES::2::1500 gives 2 changes and a timeout of 1500;
                            ' CHANGES::2::1500::100 adds a delay of 100; a bare CHANGES, or any
                            ' other number of parts, gives 1 change, no timeout and no delay.
                            Dim changevalue As Integer
                            Dim timeoutvalue As Integer
                            Dim delayvalue As Integer = 0
                            ' Non-numeric parts are replaced with a warning: the change count by
                            ' 1, the timeout and the delay by 0.
                            If intPixelChangeCount = 0 Then 'is the value is empty then...
                                If strPixelColorChanges.Contains("::") = True Then  'changes::2::35
                                    Dim myPixChanges As String() = Split(strPixelColorChanges, "::")
                                    If myPixChanges.Count = 4 Then  'changes::X::1500::0
                                        If IsNumeric(myPixChanges(1)) = True Then
                                            changevalue = CInt(myPixChanges(1))
                                        Else
                                            EventArrayAdd("2|evt|Pixel Color - value for change number '" & myPixChanges(1) & "' is not numeric.  Auto correcting to '1'|evt|2", "war")
                                            changevalue = 1 'default to 1 change = true
                                        End If
                                        If IsNumeric(myPixChanges(2)) = True Then
                                            timeoutvalue = CInt(myPixChanges(2))
                                        Else
                                            EventArrayAdd("2|evt|Pixel Color - value for timeout '" & myPixChanges(2) & "' is not numeric.  Auto correcting to '0'|evt|2", "war")
                                            timeoutvalue = 0
                                        End If
                                        If IsNumeric(myPixChanges(3)) = True Then
                                            delayvalue = CInt(myPixChanges(3))
                                        Else
                                            EventArrayAdd("2|evt|Pixel Color - value for delay '" & myPixChanges(3) & "' is not numeric.  Auto correcting to '0'|evt|2", "war")
                                            delayvalue = 0
                                        End If

                                    ElseIf myPixChanges.Count = 3 Then  'changes::X::X
                                        If IsNumeric(myPixChanges(1)) = True Then
                                            changevalue = CInt(myPixChanges(1))
                                        Else
                                            EventArrayAdd("2|evt|Pixel Color - value for change number '" & myPixChanges(1) & "' is not numeric.  Auto correcting to '1'|evt|2", "war")
                                            changevalue = 1 'default to 1 change = true
                                        End If
                                        If IsNumeric(myPixChanges(2)) = True Then
                                            timeoutvalue = CInt(myPixChanges(2))
                                        Else
                                            EventArrayAdd("2|evt|Pixel Color - value for timeout '" & myPixChanges(2) & "' is not numeric.  Auto correcting to '0'|evt|2", "war")
                                            timeoutvalue = 0
                                        End If
                                    Else  'changes
                                        changevalue = 1
                                        timeoutvalue = 0
                                        delayvalue = 0
                                    End If
                                Else  'changes
                                    changevalue = 1
                                    timeoutvalue = 0
                                    delayvalue = 0
                                End If
                                intPixelChangeCount = changevalue
                                intPixelChangeTimeout = timeoutvalue
                            End If
                            ' delayvalue is a per-pass local set only when the parameters are
                            ' parsed, so later passes of a CONTINUE loop pass a delay of 0 while
                            ' the count and timeout persist.
                            Dim strPixelColor As String
                            If boolCondition_PixelColor = True Then
                                strPixelColor = strPixelColorValue
                            Else
                                strPixelColor = strPixelRangeValue
                            End If
                            ' On success the change count is reset to 0 so the next CHANGES line
                            ' parses its own parameters rather than inheriting these.
                            If Condition_RUN_PixelColor(strPixelColor, False, False, True, intPixelChangeTimeout, intPixelChangeCount, delayvalue, boolCondition_PixelRange) = True Then
                                boolConditionTrue = True
                                intPixelChangeCount = 0  'reset for next run
                                timeoutvalue = 0
                            Else
                                ' On failure in a CONTINUE loop that already has an error the
                                ' method returns at once, which skips the result logging and the
                                ' action; otherwise the pass simply stays false.
                                If boolContinueOnFail Then
                                    If boolRunErrors = True Then Exit Sub
                                End If
                                boolConditionTrue = False
                            End If
                        End If
                    Catch ex As OverflowException
                        ' An OverflowException, e.g. a number too large for Integer in the CHANGES
                        ' parameters or the colour text, gets a message showing the format
                        ' expected by the test in use.
                        If boolOperation_Changes = True Then
                            If boolCondition_PixelColor = True Then
                                strErrorBack = " - Overflow - Check your values for (At Location [X:X Y:X] | CHANGES::X::X)"
                            Else
                                strErrorBack = " - Overflow - Check your values for (At Location [X:X Y:X]::Size [W:X H:X] | CHANGES::X::X)"
                            End If
                        Else
                            strErrorBack = " - Overflow Error - Check your values for (Color [R=X , G=X B=X])::At Location [X:X Y:X])"
                        End If
                        boolRunErrors = True
                    Catch ex As Exception
                        ' Any other exception gets the format message for the same three cases:
                        ' pixel colour change, pixel range change, or a plain colour and location
                        ' test.
                        If boolOperation_Changes = True Then
                            If boolCondition_PixelColor = True Then
                                strErrorBack = " - Unhandled Format Error - Check your format is (At Location [X:X Y:X] | CHANGES::X::X)"
                            Else
                                strErrorBack = " - Unhandled Format Error - Check your format is (At Location [X:X Y:X]::Size [W:X H:X] | CHANGES::X::X)"
                            End If
                        Else
                            strErrorBack = " - Unhandled Format Error - Check your format is (Color [R=X , G=X B=X])::At Location [X:X Y:X])"
                        End If
                        boolRunErrors = True
                    End Try
                End If
                '-------------------------------------------------------------
                ' ---- Clipboard copied text Is
                '-------------------------------------------------------------
                If boolCondition_Clipboard = True Then
                    Try
                        ' TEXT IS and TEXT CONTAINS compare against %CLIPBOARD% with case kept,
                        ' since strResult keeps its typed case for CLIPBOARD. The FILE PATH forms
                        ' use %CLIPBOARD_LISTFILES% and ignore case. Any exception in this block
                        ' is ignored and leaves the result as it was.
                        If boolOperation_TextIs = True Then  'must match
                            Dim mymycliptext As String = Condition_ConvertVariables("%CLIPBOARD%", "")
                            If strClipboardValue = mymycliptext Then
                                EventArrayAdd("43|evt|Macro condition - Clipboard= " & mymycliptext & " Value=" & strClipboardValue & " : MATCH|evt|2", "macro")
                                boolConditionTrue = True
                            Else
                                boolConditionTrue = False
                            End If
                        ElseIf boolOperation_TextContains = True Then
                            Dim mymycliptext As String = Condition_ConvertVariables("%CLIPBOARD%", "")
                            If mymycliptext.Contains(strClipboardValue) = True Then
                                EventArrayAdd("43|evt|Macro condition - Clipboard= " & mymycliptext & " Value=" & strClipboardValue & " : Contains Text Match|evt|2", "macro")
                                boolConditionTrue = True
                            Else
                                boolConditionTrue = False
                            End If
                        ElseIf boolOperation_FilePathIs = True Then
                            ' FILE PATH IS needs the whole file list text to equal the value,
                            ' ignoring case; with several files copied the list text contains all
                            ' of them, so only FILE PATH CONTAINS can match one of them.
                            Dim mymycliptext As String = Condition_ConvertVariables("%CLIPBOARD_LISTFILES%", "")
                            If strClipboardValue.ToUpper = mymycliptext.ToUpper Then
                                EventArrayAdd("43|evt|Macro condition - Clipboard= " & mymycliptext & " Value=" & strClipboardValue & " : MATCH|evt|2", "macro")
                                boolConditionTrue = True
                            Else
                                boolConditionTrue = False
                            End If
                        ElseIf boolOperation_FilePathContains = True Then
                            Dim mymycliptext As String = Condition_ConvertVariables("%CLIPBOARD_LISTFILES%", "")
                            If mymycliptext.ToUpper.Contains(strClipboardValue.ToUpper) Then
                                EventArrayAdd("43|evt|Macro condition - Clipboard= " & mymycliptext & " Value=" & strClipboardValue & " : Containt Text Match|evt|2", "macro")
                                boolConditionTrue = True
                            Else
                                boolConditionTrue = False
                            End If
                        ElseIf boolOperation_ContainsSingleFile = True Then
                            ' The list is treated as a single file when it contains no CRLF, which
                            ' also holds for an empty list.
                            Dim mymycliptext As String = Condition_ConvertVariables("%CLIPBOARD_LISTFILES%", "")
                            If mymycliptext.Contains(vbCrLf) Then
                                boolConditionTrue = False
                            Else
                                EventArrayAdd("43|evt|Macro condition - Clipboard= " & mymycliptext & " Contains File Match|evt|2", "macro")
                                boolConditionTrue = True
                            End If

                        End If
                    Catch ex As Exception
                    End Try
                End If
                '-------------------------------------------------------------
                ' ---- IF NOT for the blocks that test the IF form only
                '-------------------------------------------------------------
                ' The variable, TCP port, packet string, image, pixel and clipboard blocks set the
                ' result of IF; under IF NOT it is reversed here unless the line had an error.
                If boolConditionIFNot = True And boolRunErrors = False Then
                    If boolCondition_CP_Var_Boolean Or boolCondition_CP_Var_String Or boolCondition_CP_Var_Integer Or boolCondition_CP_Var_Decimal Or boolCondition_portscan _
                        Or boolReceivePacketString Or boolCondition_ImageDetection Or boolCondition_PixelColor Or boolCondition_PixelRange Or boolCondition_Clipboard Then
                        boolConditionTrue = Not boolConditionTrue
                    End If
                End If
                '-------------------------------------------------------------
                ' ---- windowtitle
                '-------------------------------------------------------------
                Try
                    If boolCondition_WindowTitle = True Then
                        ' FindWindow gets Nothing as the class so only the title is matched, and a
                        ' value above 0 means a window was found. The title was upper-cased at
                        ' parse time unless it is longer than ten characters and contains a dot.
                        ' IF with EXIST and IF NOT with NOT EXIST are true when the window exists;
                        ' the other two pairs are true when it does not.
                        Dim windowClass As String = Nothing
                        Dim stringme As Integer = FindWindow(windowClass, strWindowTitle)
                        If stringme > 0 Then
                            If boolConditionIF = True Then
                                If boolOperation_Exist = True Then
                                    EventArrayAdd("43|evt|Macro condition - Window Title: " & strWindowTitle & " EXIST|evt|2", "macro")
                                    boolConditionTrue = True
                                End If
                            Else
                                If boolOperation_NotExist = True Then
                                    EventArrayAdd("43|evt|Macro condition - Window Title: " & strWindowTitle & " NOT EXIST|evt|2", "macro")
                                    boolConditionTrue = True
                                End If
                            End If
                        Else
                            If boolConditionIF = True Then
                                If boolOperation_NotExist = True Then
                                    EventArrayAdd("43|evt|Macro condition - Window Title: " & strWindowTitle & " NOT EXIST|evt|2", "macro")
                                    boolConditionTrue = True
                                End If
                            Else
                                If boolOperation_Exist = True Then
                                    EventArrayAdd("43|evt|Macro condition - Window Title: " & strWindowTitle & " EXIST|evt|2", "macro")
                                    boolConditionTrue = True
                                End If
                            End If
                        End If
                    End If
                Catch ex As Exception
                    strErrorBack = " - Error trying to cast FindWindow( " & strWindowTitle & "). Here is the error info: " & ex.Message
                    boolRunErrors = True
                End Try
                '-------------------------------------- windowtitle -- end
                '-------------------------------------------------------------
                ' ---- Idle
                '-------------------------------------------------------------
                If boolConditionIdle = True Then
                    ' The value is a number of seconds or number::options, e.g. 30::BREAK::NOKEYS.
                    ' BREAK and NOBREAK set the first flag, NOKEYS and NOMOUSE the next two,
                    ' PROCESSES passes 9999 as the process CPU figure, and the last numeric part
                    ' becomes the seconds. The value was upper-cased at parse time, so options may
                    ' be written in any case.
                    Dim boolPcMouseKeyboard As Boolean = False    'if nobreak keys mode and the keys are pressed then the idle time is reset
                    Dim boolPcKeys As Boolean = False
                    Dim boolPcMouse As Boolean = False
                    Dim intProcessCPUPercent As Integer = 0
                    If IsNumeric(strConditionIdle) = False Then
                        ' A value with '::' but no numeric part leaves strConditionIdle as
                        ' non-numeric text, and CInt below then throws into the outer Catch.
                        If strConditionIdle.Contains("::") = True Then
                            Dim myIdelSplit As String() = Split(strConditionIdle, "::")
                            If myIdelSplit.Count > 1 Then
                                For Each strIdleItem As String In myIdelSplit
                                    If strIdleItem.ToUpper = "BREAK" Then
                                        boolPcMouseKeyboard = True
                                    ElseIf strIdleItem.ToUpper = "NOBREAK" Then
                                        boolPcMouseKeyboard = False
                                    ElseIf strIdleItem.ToUpper = "NOKEYS" Then
                                        boolPcKeys = True
                                    ElseIf strIdleItem.ToUpper = "NOMOUSE" Then
                                        boolPcMouse = True
                                    ElseIf strIdleItem.ToUpper = "PROCESSES" Then
                                        intProcessCPUPercent = 9999
                                    ElseIf IsNumeric(strIdleItem) = True Then
                                        strConditionIdle = strIdleItem
                                    End If
                                Next
                            Else
                                boolRunErrors = True
                                strErrorBack = "- IDLE: Format parameter failure.  Should be 'IDLE | 5::BREAK'"
                            End If
                        Else
                            ' Plain text that is neither a number nor contains '::' ends the loop
                            ' as an error.
                            boolRunErrors = True
                            strErrorBack = "- IDLE: '" & strConditionIdle & "' must be a number"
                            Exit While
                        End If
                    End If
                    ' The seconds value may contain a fraction that IsNumeric accepted; CInt
                    ' rounds it, so 2.5 becomes 2.
                    Dim intIdelTime As Integer = CInt(strConditionIdle)
                    ' The cursor position is passed as the X and Y numbers joined as text, so X
                    ' 500 and Y 300 give 500300. Under IF, TRUE wants idle detected and FALSE
                    ' wants it not detected; under IF NOT the two outcomes are swapped.
                    If Condition_DetectIdleForX(intIdelTime, System.Windows.Forms.Cursor.Position.X & System.Windows.Forms.Cursor.Position.Y, boolPcMouseKeyboard, boolPcKeys, boolPcMouse, intProcessCPUPercent) = True Then
                        If boolConditionIF = True Then
                            If boolOperation_True = True Then
                                EventArrayAdd("43|evt|Macro condition - IDLE detected within '" & intIdelTime & "' seconds|evt|2", "macro")
                                boolConditionTrue = True
                            ElseIf boolOperation_False = True Then
                                EventArrayAdd("43|evt|Macro condition - IDLE NOT detected within '" & intIdelTime & "' seconds|evt|2", "macro")
                            End If
                        Else
                            If boolOperation_True = True Then
                                EventArrayAdd("43|evt|Macro condition - IDLE detected within '" & intIdelTime & "' seconds|evt|2", "macro")
                            ElseIf boolOperation_False = True Then
                                EventArrayAdd("43|evt|Macro condition - IDLE NOT detected within '" & intIdelTime & "' seconds|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        End If
                    Else
                        If boolConditionIF = True Then
                            If boolOperation_True = True Then
                                EventArrayAdd("43|evt|Macro condition - IDLE NOT detected within '" & intIdelTime & "' seconds|evt|2", "macro")
                            ElseIf boolOperation_False = True Then
                                EventArrayAdd("43|evt|Macro condition - IDLE detected within '" & intIdelTime & "' seconds|evt|2", "macro")
                                boolConditionTrue = True
                            End If
                        Else
                            If boolOperation_True = True Then
                                EventArrayAdd("43|evt|Macro condition - IDLE NOT detected within '" & intIdelTime & "' seconds|evt|2", "macro")
                                boolConditionTrue = True
                            ElseIf boolOperation_False = True Then
                                EventArrayAdd("43|evt|Macro condition - IDLE detected within '" & intIdelTime & "' seconds|evt|2", "macro")
                            End If
                        End If
                    End If
                End If
                '-------------------------------------------------------------
                ' ---- Condition Last
                '-------------------------------------------------------------
                If boolLastCondition = True Then
                    ' Reads boolLastconditionsuccessful, which each earlier run of this method
                    ' stores once its loop ends. SUCCESSFUL, IS and TRUE want it true;
                    ' UNSUCCESSFUL, IS NOT and FALSE want it false.
                    If boolOperation_Successful = True Then
                        If boolLastconditionsuccessful = True Then
                            boolConditionTrue = True
                        End If
                    ElseIf boolOperation_Unsuccessful = True Then
                        If boolLastconditionsuccessful = False Then
                            boolConditionTrue = True
                        End If
                    ElseIf boolOperation_Is = True Then
                        If boolLastconditionsuccessful = True Then
                            boolConditionTrue = True
                        End If
                    ElseIf boolOperation_IsNot = True Then
                        If boolLastconditionsuccessful = False Then
                            boolConditionTrue = True
                        End If
                    ElseIf boolOperation_True = True Then
                        If boolLastconditionsuccessful = True Then
                            boolConditionTrue = True
                        End If
                    ElseIf boolOperation_False = True Then
                        If boolLastconditionsuccessful = False Then
                            boolConditionTrue = True
                        End If
                    End If
                    ' Anything other than IF reverses the result, so an unrecognised operation,
                    ' which leaves the result false, becomes true under IF NOT.
                    If boolConditionIF = False Then  'if if not condition then reverse the true condition
                        If boolConditionTrue = True Then
                            boolConditionTrue = False
                        Else
                            boolConditionTrue = True
                        End If
                    End If
                    EventArrayAdd("43|evt|Macro condition - Last Condition Evaluation '" & CStr(boolLastconditionsuccessful) & "'|evt|2", "macro")
                End If
                '-------------------------------------------------------------
                ' ---- Network Catagory
                '-------------------------------------------------------------
                If boolNetworkPacket = True Then
                    'if it's not an infinate wait loop then
                    If strOperation <> "PACKET COUNT TCP" And
                        strOperation <> "PACKET COUNT UDP" And
                        strOperation <> "PACKET COUNT ICMP" And
                        strOperation <> "PACKET COUNT TOTAL" And
                        strOperation <> "PACKET CONTAINS STRING" And
                        strOperation <> "SOURCE ADDRESS" And
                        strOperation <> "DESTINATION ADDRESS" And
                        strOperation <> "PACKET SOURCE PORT NUMBER" And
                        strOperation <> "PACKET DEST PORT NUMBER" Then
                        ' For network operations outside the list above, without CONTINUE a single
                        ' pass ends the loop when no timeout was given (0); with a timeout the
                        ' loop repeats until strErrorBack holds the timeout text, which is then
                        ' logged and cleared.
                        If boolContinueOnFail = False Then 'If Continue Then if the timeout value was not zero and timeout value was reached
                            If intPacketTimeOut = 0 Then Exit While 'end while loop
                            If strErrorBack = " - The timeout value was passed.  Condition skipped... " Then
                                EventArrayAdd("43|evt|Macro condition - Network Packet Detect: Timeout Value Reached - Condition = FALSE|evt|2", "macro")
                                strErrorBack = ""
                                Exit While 'end while loop
                            End If
                        End If
                    Else
                        ' The listed wait operations repeat until the line is true; with a
                        ' non-zero timeout they also stop when strErrorBack holds the timeout
                        ' text. With a timeout of 0 nothing here ends the loop, so only a true
                        ' result or Stop does.
                        If intPacketTimeOut <> 0 Then  'else it is an infinate wait loop and if the timeout = 0 and the timeout value was reached
                            If strErrorBack = " - The timeout value was passed.  Condition skipped... " Then 'then end the loop
                                EventArrayAdd("43|evt|Macro condition - Network Packet Detect: Timeout Value Reached - Condition = FALSE|evt|2", "macro")
                                strErrorBack = ""
                                Exit While 'end while loop
                            End If
                        End If 'intPacketTimeOut <> 0
                    End If
                Else
                    ' All other objects: without CONTINUE the loop is left after this single pass
                    ' whatever the result; with CONTINUE it keeps polling, and a receive-packet
                    ' timeout message ends it.
                    If boolContinueOnFail = False Then
                        Exit While
                    End If
                    ' The receive-packet timeout text stays in strErrorBack here, unlike the
                    ' network timeout above, which is cleared.
                    If strErrorBack = " - Condition Receive Packet String:  Timout value reached " Then
                        EventArrayAdd("43|evt|Macro condition - Network Packet Detect: Timeout Value Reached - Condition = FALSE|evt|2", "macro")
                        Exit While
                    End If
                End If
                '-------------------------------------------------------------
                ' ---- Reset the conditiontrue variable
                '-------------------------------------------------------------
                If boolConditionTrue = True Then
                    ' In a CONTINUE loop a true result leaves at once; boolAndElseConditionTrue
                    ' mirrors the result of every pass.
                    If boolContinueOnFail = True Then Exit While
                    boolAndElseConditionTrue = True
                Else
                    boolAndElseConditionTrue = False
                End If
                ' A 3 ms pause between passes keeps a CONTINUE loop from spinning at full speed;
                ' network lines skip it.
                If boolNetworkPacket = False Then System.Threading.Thread.Sleep(3)
                If boolStop = True Then Exit Sub    'If In thread userabort
            End While

            If boolStop = True Then Exit Sub    'If In thread userabort
            ' The packet timeout is cleared only here, after the loop, so it applies to every pass
            ' of this line and not to the next line.
            intPacketTimeOut = 0 'reset to 0 if this was set.

            '-------------------------------------------------------------
            ' ---- results counted here
            '-------------------------------------------------------------
            If boolConditionTrue = True Then
                ' boolLastconditionsuccessful is what a later LAST CONDITION line reads, and
                ' boolAndElseConditionTrue is set to the same outcome.
                boolLastconditionsuccessful = True
                boolAndElseConditionTrue = True
                ' A FOR line hands its line number (kept in TempVariable), object, value,
                ' operation and result to Condition_FOR_Run.
                If boolConditionFor = True Then
                    EventArrayAdd("43|evt|Macro condition - FOR Condition|evt|2", "macro")
                    Condition_FOR_Run(TempVariable, strObject, strCondition, strOperation, strResult) 'condition for run checks to see if the run count is > than the number of times we want to run it > then continue
                End If
                EventArrayAdd("43|evt|Macro condition - Condition TRUE|evt|2", "macro")
            Else
                boolLastconditionsuccessful = False
                boolAndElseConditionTrue = False
                EventArrayAdd("43|evt|Macro condition - Condition FALSE|evt|2", "macro")
            End If
            '------------------------------------------------------------
            ' ---- Else after condition Then Macro statement
            '-------------------------------------------------------------
            If ElseOK = True Then   '--- the condition was FALSE and else then skipped the next condition.
                ' Only a false result with an ELSE tail takes this path: the IF ... THEN flags are
                ' cleared, the text after ELSE is run as a line of its own by calling this method
                ' again, with its first field in the line-number position, and the method returns,
                ' so neither this line's action nor its AND actions run.
                If boolConditionTrue = False Then   'if FALSE then
                    ElseOK = False
                    If boolIfThen Then
                        boolIfThen_Skip = False
                        boolIfThen = False
                    End If
                    RunConditionAction(strConditionsElse(1), False)
                    Exit Sub
                End If
            End If
            '------------------------------------------------------------
            ' ---- Running an Action upon a true condition below
            '-------------------------------------------------------------
            If intStringCount = 4 Then
                ' boolConditionTrue is not tested at this point; the outcome has already been
                ' stored in boolLastconditionsuccessful and boolAndElseConditionTrue. Four fields
                ' pass the object as the action with the value as its argument, e.g. WAIT SECONDS
                ' with 5.
                Condition_ACTION_Run(strObject, strCondition, False)
            ElseIf intStringCount = 3 Then  'only 3 items needed
                Condition_ACTION_Run(strObject, "", False)
            Else    'if it is 5 or more
                ' The ELSE object arrives here with its count set to -1 and returns without
                ' running an action.
                If strObject.ToUpper = "ELSE" Then
                    Exit Sub
                Else    'run the action on TRUE
                    ' Up to six fields the result field is the action; PROCESS NAME and PROCESS ID
                    ' also pass the process as its argument, every other object passes none.
                    If intStringCount < 7 Then
                        If strObject = "PROCESS NAME" Or strObject = "PROCESS ID" Then  'pass strResult, strCondition
                            Condition_ACTION_Run(strResult, strCondition, False)
                        Else
                            Condition_ACTION_Run(strResult, "", False)
                        End If
                    ElseIf intStringCount = 7 Then
                        ' With seven fields, objects whose result field is a compare value run
                        ' strResult2 alone, as in the validation step, plus lines using STRING
                        ' FOUND. OCR runs strResult2 when that was the validated name, and all
                        ' other objects run strResult with strResult2 as its argument.
                        If strObject = "NETWORK PACKET DETECTED" Or strOperation = "FILE CONTAINS STRING" Or strOperation = "FILES CONTAINS STRING" Or strOperation = "FILES CONTAINS STRING -R" Or strObject = "FILE HASH" Or strObject = "FOLDER FILE COUNT" Or strObject = "FOLDER SIZE" _
                            Or strObject = "PIXEL VARIABLE" Or strObject = "STRING VARIABLE" Or strObject = "INTEGER VARIABLE" Or strObject = "DECIMAL VARIABLE" Or strObject = "FILE SIZE" _
                            Or strOperation = "STRING FOUND" Or strObject = "CLIPBOARD" Then
                            Condition_ACTION_Run(strResult2, "", False)
                        ElseIf strObject = "OCR" And strActionCheck = strResult2 Then
                            Condition_ACTION_Run(strResult2, "", False)
                        Else
                            Condition_ACTION_Run(strResult, strResult2, False)
                        End If
                    ElseIf intStringCount >= 8 Then
                        ' Eight or more fields run strResult2 as the action with strResult3 as its
                        ' argument.
                        Condition_ACTION_Run(strResult2, strResult3, False)
                    End If
                End If
            End If

            If boolAND Then
                ' results only marks that the first AND part, the condition itself, has been
                ' skipped.
                Dim results As Integer = 0

                For Each item1 As String In strConditionsAnd
                    If results = 0 Then  'the first item is the object just skip it
                        results += 1
                    Else
                        ' An AND part containing IF, IF NOT or FOR between delimiters is refused
                        ' with a warning and the error flag; the remaining parts are still run.
                        If item1.IndexOf(strDelim & "IF" & strDelim, 0, StringComparison.CurrentCultureIgnoreCase) > -1 Or item1.IndexOf(strDelim & "IF NOT" & strDelim, 0, StringComparison.CurrentCultureIgnoreCase) > -1 Or item1.IndexOf(strDelim & "FOR" & strDelim, 0, StringComparison.CurrentCultureIgnoreCase) > -1 Then
                            EventArrayAdd("2|evt|Macro action - SKIPPED (" & item1 & ") - AND can only accept RUN ACTION statements |evt|1", "warning")
                            strErrorBack = " - AND statements can not be used with IF, IF NOT, or FOR"
                            boolRunErrors = True
                        Else
                            ' Each remaining part is split at its first delimiter only, so WAIT
                            ' SECONDS|5 (delimiter written as |) gives the action WAIT SECONDS and
                            ' the argument 5, and any further delimiters stay in the argument. A
                            ' part without a delimiter makes the index access fail and ends in the
                            ' outer Catch.
                            Dim strActionObjectsAnd() As String = Split(item1, strDelim, 2, CompareMethod.Binary)
                            Dim strAction1 As String = strActionObjectsAnd(0)
                            Dim strObject1 As String = strActionObjectsAnd(1)
                            Condition_ACTION_Run(strAction1, strObject1, False)
                        End If
                    End If
                Next

            End If

            ' strPassValue is kept when boolConditionalLoadMacro is set; otherwise it is cleared
            ' so a captured key does not carry into the next line.
            If boolConditionalLoadMacro = False Then strPassValue = ""
        Catch ex As Exception
            ' Errors are classified by message text: an array index error means the line has too
            ' few fields for its form, a failed conversion to Decimal is reported with its
            ' message, and anything else is reported as an unexpected internal error. Every branch
            ' sets boolRunErrors.
            If ex.Message.ToUpper.Contains("INDEX WAS OUTSIDE THE BOUNDS OF THE ARRAY") Then
                strErrorBack = " - This macro line is incorrectly formatted for this condition.  Try building this line using the 'Add Condition' tool."
            ElseIf ex.Message.Contains(" to type 'Decimal' is not valid.") Then
                strErrorBack = " - Invalid typecast.  Error: " & ex.Message
            Else
                strErrorBack = " - Condition execution error [Unexpected Internal Error]: " & ex.Message
            End If
            boolRunErrors = True
        End Try
    End Sub

End Class
