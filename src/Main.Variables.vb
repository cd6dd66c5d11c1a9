Imports System.IO
Imports System.Text
Imports System.Threading

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    '-------------------------------------------------------------
    ' ---- FOR loop state (one element per open FOR level)
    '-------------------------------------------------------------
    ' FOR protocol (lines are played by index; intGoto is the 0-based index of the next line to
    ' play, as GOTO MACRO LINE sets it, and intCurrentLineValue is the 1-based number of the line
    ' being played):
    ' - Condition_FOR_Run (the FOR line) opens a level: it loads the lines of the file, the files
    '   of the folder (-R: with subfolders) or the range a TO b, sets intFL_I/intFL_Y/strArrayEnd
    '   for the level, remembers intCurrentLineValue in intFL_ForLine and sets %I%, %LINE%,
    '   %FILE…% for the first item. Nothing to loop over: it sets intGoto to the line after the
    '   matching NEXT FOR (that may equal the line count: the macro ends) and boolGotoEntry.
    ' - Condition_FOR_Next (NEXT FOR) moves to the next item and sets intGoto to the line after the
    '   FOR line and boolGotoEntry; after the last item, or after EXIT FOR set strArrayEnd, it
    '   closes the level and playback goes on after NEXT FOR.
    ' - The playback loop must set intCurrentLineValue before it plays a line, and after the line:
    '   If boolGotoEntry Then boolGotoEntry = False and, with strGoto = "", go on at intGoto.
    '   At the start of playback it calls Condition_FOR_Reset (ClearAllArrays("") does too).
    Public strArrayEnd() As String = New String() {}
    Public intFL_Y() As Integer = New Integer() {}
    Public intForReturnInc As Integer = -1
    Private intFL_ForLine() As Integer = New Integer() {}
    Private strFL_Kind() As String = New String() {}
    Private strFL_Root() As String = New String() {}
    Private lstFL_Items As New List(Of String())

    Private Shared ReadOnly objVariableLock As New Object
    Private Shared ReadOnly rndVariables As New Random

    ''' <summary>
    ''' Replaces every known %NAME% in strValue by its value; an unknown %x% is left as it is. When
    ''' strObject names an object or action that defines or compares variables, the text comes back
    ''' unconverted, because that code resolves the names itself.
    ''' </summary>
    Public Function Condition_ConvertVariables(strValue As String, strObject As String) As String
        If strValue Is Nothing OrElse strValue.IndexOf("%"c) = -1 Then Return strValue
        If strObject IsNot Nothing AndAlso strObject <> "" Then
            ' DEFINE BOOLEAN VARIABLE and INPUT BOX read the variable name from their value
            ' (Main.Actions.vb:1758 converts the value part itself, :2170 tests the name for INTEGER).
            If Condition_CheckWholeVariableResultsForVars(strObject) Or strObject.ToUpper.Contains("BOOLEAN VARIABLE") Or strObject.ToUpper = "INPUT BOX" Then
                Return strValue
            End If
            ' OCR, MYSQL and PIXEL CAPTURE name the variable they fill in a "to string" / "to variable"
            ' part, FILE HASH in a %name% part after the source, INPUT FROM FILE in the first of its
            ' three parts: that part keeps the name as written, the other parts are converted.
            Dim strAction As String = strObject.ToUpper
            If strAction = "OCR" Or strAction = "MYSQL" Or strAction = "PIXEL CAPTURE" Or strAction = "FILE HASH" Or strAction = "INPUT FROM FILE" Then
                Dim strParts As String() = Split(strValue, "::")
                For intPart As Integer = 0 To strParts.Length - 1
                    Dim strPart As String = strParts(intPart).Trim.ToUpper
                    If Not (strPart.StartsWith("TO STRING ") Or strPart.StartsWith("TO VARIABLE ") Or (strAction = "FILE HASH" And intPart > 0 And strPart.StartsWith("%") And strPart.EndsWith("%")) Or (strAction = "INPUT FROM FILE" And intPart = 0 And strParts.Length = 3)) Then
                        strParts(intPart) = Condition_ConvertVariables(strParts(intPart), "")
                    End If
                Next
                Return String.Join("::", strParts)
            End If
        End If
        Try
            Dim sbResult As New StringBuilder
            Dim intPos As Integer = 0
            Do
                Dim intStart As Integer = strValue.IndexOf("%"c, intPos)
                If intStart = -1 Then Exit Do
                Dim intEnd As Integer = strValue.IndexOf("%"c, intStart + 1)
                If intEnd = -1 Then Exit Do
                Dim strReplace As String = Nothing
                If intEnd > intStart + 1 Then
                    strReplace = Condition_ConvertOneVariable(strValue.Substring(intStart + 1, intEnd - intStart - 1))
                End If
                If strReplace Is Nothing Then
                    ' not a variable: the closing % may open the next name
                    sbResult.Append(strValue, intPos, intEnd - intPos)
                    intPos = intEnd
                Else
                    sbResult.Append(strValue, intPos, intStart - intPos)
                    sbResult.Append(strReplace)
                    intPos = intEnd + 1
                End If
            Loop
            sbResult.Append(strValue.Substring(intPos))
            Return sbResult.ToString
        Catch ex As Exception
            EventArrayAdd("3|evt|Variables - Could not convert the variables in '" & strValue & "': " & ex.Message & "|evt|1", "err")
            Return strValue
        End Try
    End Function

    ''' <summary>
    ''' Value of one variable name (without the % signs), or Nothing when the name is unknown.
    ''' </summary>
    Private Function Condition_ConvertOneVariable(strToken As String) As String
        Dim strName As String = strToken.ToUpper
        Dim strKind As String = ""
        Dim intIndex As Integer

        '-------------- fixed stores %STRINGn% %INTEGERn% %DECIMALn% %BOOLEANn% --------------
        If Condition_IsFixedVariable(strName, strKind, intIndex) Then
            Select Case strKind
                Case "STRING" : Return If(strMyVariable1(intIndex), "")
                Case "INTEGER" : Return CStr(intMyVariable1(intIndex))
                Case "DECIMAL" : Return CStr(decMyDecimal(intIndex))
                Case "BOOLEAN" : Return If(strMyBoolean(intIndex), "")
            End Select
        End If

        '-------------- internal variables --------------
        Dim dtNow As DateTime = Now
        Select Case strName
            Case "DATE"
                strMyDate = Today.Date
                Return strMyDate
            Case "DATE_Y", "DATE_YYYY", "DATE_YEAR" : Return CStr(dtNow.Year)
            Case "DATE_M" : Return CStr(dtNow.Month)
            Case "DATE_MM" : Return dtNow.ToString("MM")
            Case "DATE_MMM" : Return dtNow.ToString("MMM")
            Case "DATE_MMMM", "DATE_MONTH" : Return dtNow.ToString("MMMM")
            Case "DATE_D" : Return CStr(dtNow.Day)
            Case "DATE_DD" : Return dtNow.ToString("dd")
            Case "DATE_DDD" : Return dtNow.ToString("ddd")
            Case "DATE_DDDD" : Return dtNow.ToString("dddd")
            Case "DATE_WEEKDAY" : Return CStr(Weekday(dtNow))
            Case "DATE_WEEKOFMONTH" : Return CStr((dtNow.Day + Weekday(New DateTime(dtNow.Year, dtNow.Month, 1)) - 2) \ 7 + 1)
            Case "DATE_WEEKOFYEAR" : Return CStr(DatePart(DateInterval.WeekOfYear, dtNow))
            Case "DATE_QUARTER" : Return CStr(DatePart(DateInterval.Quarter, dtNow))
            Case "TIME"
                strMyTime = TimeOfDay
                Return strMyTime
            Case "TIME_H" : Return CStr(dtNow.Hour)
            Case "TIME_M" : Return CStr(dtNow.Minute)
            Case "TIME_S" : Return CStr(dtNow.Second)
            Case "TIME_MS" : Return CStr(dtNow.Millisecond)
            Case "TIME_MACRO" : Return Condition_GetMacroTime()
            Case "TIME_MACRO_H", "TIME_MACRO_M", "TIME_MACRO_S", "TIME_MACRO_MS"
                Dim tsMacro As TimeSpan
                If TimeSpan.TryParse(Condition_GetMacroTime(), tsMacro) = False Then Return "0"
                Select Case strName
                    Case "TIME_MACRO_H" : Return CStr(Math.Floor(tsMacro.TotalHours))
                    Case "TIME_MACRO_M" : Return CStr(tsMacro.Minutes)
                    Case "TIME_MACRO_S" : Return CStr(tsMacro.Seconds)
                    Case Else : Return CStr(tsMacro.Milliseconds)
                End Select
            Case "RANDOM"
                SyncLock rndVariables
                    Return CStr(rndVariables.Next())
                End SyncLock
            Case "CLIPBOARD"
                Condition_ReadClipboard()
                Return If(strClipboardText, "")
            Case "CLIPBOARD_LISTFILES"
                Condition_ReadClipboard()
                Return If(strClipboardList, "")
            Case "RETURN" : Return CStr(intReturn)
            Case "HASH" : Return If(strHashCurrentValue, "")
            Case "REMOTE" : Return If(strRemoteReceivedString, "")
            Case "LASTLOG" : Return If(strLastLog, "")
            Case "LASTLOGEVENT" : Return If(strLastLogEvent, "")
            Case "MOUSE_X"
                Try
                    Return CStr(System.Windows.Forms.Cursor.Position.X)
                Catch ex As Exception
                    Return CStr(intMouseX)
                End Try
            Case "MOUSE_Y"
                Try
                    Return CStr(System.Windows.Forms.Cursor.Position.Y)
                Catch ex As Exception
                    Return CStr(intMouseY)
                End Try
            Case "I"
                Dim intI() As Integer = intFL_I
                If intI Is Nothing OrElse intI.Length = 0 Then Return "0"
                Dim intLevel As Integer = intForReturnInc
                If intLevel < 0 Then intLevel = 0
                If intLevel > intI.Length - 1 Then intLevel = intI.Length - 1
                Return CStr(intI(intLevel))
            Case "LINE" : Return If(strFL_Line, "")
            Case "FOLDER" : Return If(strFL_Folder, "")
            Case "FILE" : Return If(strFL_File, "")
            Case "FILE.NAME" : Return If(strFL_FileName, "")
            Case "FILE.EXT" : Return If(strFL_FileExt, "")
            Case "FILE.PATH" : Return If(strFL_FilePath, "")
            Case "FILE.PATHROOT" : Return If(strFL_FilePathRoot, "")
            Case "FILE.ACCESSTIME" : Return If(strFL_FileAccessTime, "")
            Case "FILE.WRITETIME" : Return If(strFL_FileWriteTime, "")
            Case "FILE.CREATIONTIME" : Return If(strFL_FileCreationTime, "")
            Case "ARRAY"
                Dim strArray() As String = strMyArray
                If strArray Is Nothing Then Return ""
                Return String.Join(vbCrLf, strArray)
            Case "ENV_SYSTEMDRIVE" : Return If(strENV_Systemdrive, "")
            Case "ENV_PATH" : Return If(strENV_Path, "")
            Case "ENV_USERPROFILE" : Return If(strENV_Userprofile, "")
            Case "ENV_LOGONSERVER" : Return If(strENV_Logonserver, "")
            Case "ENV_TEMP" : Return If(strENV_temp, "")
            Case "ENV_USERNAME" : Return If(strENV_Username, "")
            Case "ENV_SYSTEMROOT" : Return If(strENV_systemroot, "")
            Case "ENV_ONEDRIVE" : Return If(strENV_Onedrive, "")
            Case "ENV_HOMEPATH" : Return If(strENV_Homepath, "")
            Case "ENV_COMPUTERNAME" : Return If(strENV_Computername, "")
            Case "ENV_WINDIR" : Return If(strENV_Windir, "")
            Case "ENV_PROGRAMFILES" : Return If(strENV_programfiles, "")
            Case "ENV_COMSPEC" : Return If(strENV_Comspec, "")
            Case "ENV_USERDOMAIN" : Return If(strENV_Userdomain, "")
            Case "ENV_LOCALAPPDATA" : Return If(strENV_localappdata, "")
            Case "ENV_APPDATA" : Return If(strENV_appdata, "")
            Case "ENV_PUBLIC" : Return If(strENV_public, "")
        End Select

        '-------------- %RANDOM_a-b% --------------
        If strName.StartsWith("RANDOM_") Then
            Dim strRange() As String = Split(strName.Substring(7), "-")
            If strRange.Length = 2 AndAlso IsNumeric(strRange(0)) AndAlso IsNumeric(strRange(1)) Then
                Dim lngLow As Long = CLng(strRange(0))
                Dim lngHigh As Long = CLng(strRange(1))
                If lngLow > lngHigh Then
                    Dim lngSwap As Long = lngLow
                    lngLow = lngHigh
                    lngHigh = lngSwap
                End If
                SyncLock rndVariables
                    Return CStr(lngLow + CLng(Math.Floor(rndVariables.NextDouble() * (lngHigh - lngLow + 1))))
                End SyncLock
            End If
        End If

        '-------------- custom variables "%NAME%::value" --------------
        Dim strCustom As String = Condition_GetCustomVariable("%" & strName & "%")
        If strCustom IsNot Nothing Then Return strCustom

        '-------------- pixel range variables %NAME% and %NAME.XPOS% ... --------------
        SyncLock objVariableLock
            If boolstrCustomBmpVariablesIsDefined = True AndAlso strCustomBmpVariables IsNot Nothing Then
                Dim strBase As String = strName
                Dim strProperty As String = ""
                Dim intDot As Integer = strName.LastIndexOf(".")
                For intPass As Integer = 0 To 1
                    If intPass = 1 Then
                        If intDot < 1 Then Exit For
                        strBase = strName.Substring(0, intDot)
                        strProperty = strName.Substring(intDot + 1)
                    End If
                    For intBmp As Integer = 0 To strCustomBmpVariables.Length - 1
                        If strCustomBmpVariables(intBmp) Is Nothing Then Continue For
                        ' "%NAME%::index::X::Y::WIDTH::HEIGHT::TIME::DATE" (Condition_RUN_DeclareBitmap)
                        Dim strParts() As String = Split(strCustomBmpVariables(intBmp), "::")
                        If strParts(0) <> "%" & strBase & "%" Then Continue For
                        Select Case strProperty
                            Case "" : Return CStr(intBmp)
                            Case "XPOS" : If strParts.Length > 2 Then Return strParts(2)
                            Case "YPOS" : If strParts.Length > 3 Then Return strParts(3)
                            Case "WIDTH" : If strParts.Length > 4 Then Return strParts(4)
                            Case "HEIGHT" : If strParts.Length > 5 Then Return strParts(5)
                            Case "TIME" : If strParts.Length > 6 Then Return strParts(6)
                            Case "DATE" : If strParts.Length > 7 Then Return strParts(7)
                        End Select
                    Next
                Next
            End If
        End SyncLock

        Return Nothing
    End Function

    ''' <summary>
    ''' True when strName (upper case, no % signs) is STRING, INTEGER, DECIMAL or BOOLEAN with an
    ''' optional number 0 to 99; strKind and intIndex then name the fixed array and its slot.
    ''' </summary>
    Private Function Condition_IsFixedVariable(strName As String, ByRef strKind As String, ByRef intIndex As Integer) As Boolean
        For Each strFixed As String In New String() {"STRING", "INTEGER", "DECIMAL", "BOOLEAN"}
            If strName.StartsWith(strFixed) Then
                Dim strNumber As String = strName.Substring(strFixed.Length)
                If strNumber = "" Then
                    strKind = strFixed
                    intIndex = 0
                    Return True
                ElseIf strNumber.Length <= 2 AndAlso strNumber.All(Function(c) Char.IsDigit(c)) Then
                    strKind = strFixed
                    intIndex = CInt(strNumber)
                    Return True
                End If
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' The running time of the macro as the status bar shows it ("" before the first run).
    ''' </summary>
    Private Function Condition_GetMacroTime() As String
        Dim strTime As String = ""
        Try
            strTime = lblClickTime.Text
        Catch ex As Exception
        End Try
        If strTime Is Nothing OrElse strTime.ToUpper.StartsWith("LBL") Then strTime = ""
        Return strTime
    End Function

    ''' <summary>
    ''' Fills strClipboardText and strClipboardList; the clipboard needs an STA thread.
    ''' </summary>
    Private Sub Condition_ReadClipboard()
        If Thread.CurrentThread.GetApartmentState = ApartmentState.STA Then
            Condition_GetClipboard(True, True)
        Else
            Dim thrClipboard As New Thread(Sub() Condition_GetClipboard(True, True))
            thrClipboard.IsBackground = True
            thrClipboard.SetApartmentState(ApartmentState.STA)
            thrClipboard.Start()
            If thrClipboard.Join(10000) = False Then
                EventArrayAdd("2|evt|Variables - The clipboard did not answer within 10 seconds|evt|1", "warning")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the clipboard into strClipboardText (the text, or the contents of the files copied to
    ''' the clipboard) and strClipboardList (the copied file paths joined with CRLF). Shared, so a
    ''' call from another thread does not create a form; the caller must be on an STA thread.
    ''' </summary>
    Public Shared Sub Condition_GetClipboard(boolText As Boolean, boolFiles As Boolean)
        Try
            Dim lstFiles As System.Collections.Specialized.StringCollection = Nothing
            If Clipboard.ContainsFileDropList Then lstFiles = Clipboard.GetFileDropList
            If boolText Then
                If Clipboard.ContainsText Then
                    strClipboardText = Clipboard.GetText
                ElseIf lstFiles IsNot Nothing Then
                    Dim sbText As New StringBuilder
                    For Each strFile As String In lstFiles
                        If File.Exists(strFile) Then
                            If sbText.Length > 0 Then sbText.Append(vbCrLf)
                            sbText.Append(File.ReadAllText(strFile))
                        End If
                    Next
                    strClipboardText = sbText.ToString
                Else
                    strClipboardText = ""
                End If
            End If
            If boolFiles Then
                If lstFiles IsNot Nothing Then
                    strClipboardList = String.Join(vbCrLf, lstFiles.Cast(Of String)())
                Else
                    strClipboardList = ""
                End If
            End If
        Catch ex As Exception
            EventArrayAdd("3|evt|Variables - The clipboard could not be read: " & ex.Message & "|evt|1", "err")
        End Try
    End Sub

    '-------------------------------------------------------------
    ' ---- Declaring variables
    '-------------------------------------------------------------

    ''' <summary>
    ''' Sets a variable. The name gets its % signs when they are missing. %STRINGn%, %INTEGERn%,
    ''' %DECIMALn%, %BOOLEANn% (n = 0 to 99) go to the fixed arrays, %RETURN% and %HASH% to their
    ''' fields, any other name to strCustomVariables as "%NAME%::value". Integer and decimal values
    ''' run through Condition_Run_DefineIntMath / DefineDecMath, so "+5" or "*=2" change the value
    ''' ("" as strType with a plain number sets it). "array" fills strMyArray. Errors: strErrorBack
    ''' and boolRunErrors are set and False is returned.
    ''' </summary>
    Public Function Condition_RUN_DeclareVariables(strVariable As String, strValue As String, strType As String) As Boolean
        Try
            If strType Is Nothing Then strType = ""
            strType = strType.ToLower
            If strValue Is Nothing Then strValue = ""
            If strVariable Is Nothing OrElse strVariable.Trim = "" Then
                strErrorBack = " - The variable has no name"
                boolRunErrors = True
                Return False
            End If
            strVariable = strVariable.Trim
            If strType = "array" Then Return Condition_DeclareArray(strVariable, strValue)

            If strVariable.StartsWith("%") = False Then strVariable = "%" & strVariable
            If strVariable.Length = 1 Or strVariable.EndsWith("%") = False Then strVariable = strVariable & "%"
            Dim strName As String = strVariable.Substring(1, strVariable.Length - 2).ToUpper
            If strName = "" Or strName.Contains("%") Or strName.Contains("::") Then
                strErrorBack = " - '" & strVariable & "' is not a valid variable name"
                boolRunErrors = True
                Return False
            End If

            Dim strKind As String = ""
            Dim intIndex As Integer
            Dim intNew As Integer
            Dim decNew As Decimal
            If Condition_IsFixedVariable(strName, strKind, intIndex) Then
                Select Case strKind
                    Case "STRING"
                        strMyVariable1(intIndex) = strValue
                    Case "BOOLEAN"
                        strMyBoolean(intIndex) = strValue
                    Case "INTEGER"
                        If Condition_DeclareIntMath(strValue, intMyVariable1(intIndex), strType, intNew) = False Then Return False
                        intMyVariable1(intIndex) = intNew
                    Case "DECIMAL"
                        If Condition_DeclareDecMath(strValue, decMyDecimal(intIndex), strType, decNew) = False Then Return False
                        decMyDecimal(intIndex) = decNew
                End Select
                Return True
            End If

            If strName = "RETURN" Then
                If Condition_DeclareIntMath(strValue, intReturn, strType, intNew) = False Then Return False
                intReturn = intNew
                Return True
            ElseIf strName = "HASH" Then
                strHashCurrentValue = strValue
                Return True
            End If

            '-------------- custom variable --------------
            strVariable = "%" & strName & "%"
            Dim strStored As String = strValue
            If strType = "integer" Then
                Dim strOld As String = Condition_GetCustomVariable(strVariable)
                Dim intOld As Integer = 0
                If strOld IsNot Nothing AndAlso IsNumeric(strOld) Then intOld = CInt(strOld)
                If Condition_DeclareIntMath(strValue, intOld, strType, intNew) = False Then Return False
                strStored = CStr(intNew)
            ElseIf strType = "decimal" Then
                Dim strOld As String = Condition_GetCustomVariable(strVariable)
                Dim decOld As Decimal = 0
                If strOld IsNot Nothing AndAlso IsNumeric(strOld) Then decOld = CDec(strOld)
                If Condition_DeclareDecMath(strValue, decOld, strType, decNew) = False Then Return False
                strStored = CStr(decNew)
            End If

            SyncLock objVariableLock
                If strCustomVariables IsNot Nothing Then
                    For intCustom As Integer = 0 To strCustomVariables.Length - 1
                        If strCustomVariables(intCustom) IsNot Nothing AndAlso strCustomVariables(intCustom).StartsWith(strVariable & "::", StringComparison.OrdinalIgnoreCase) Then
                            strCustomVariables(intCustom) = strVariable & "::" & strStored
                            Return True
                        End If
                    Next
                End If
                Dim intCount As Integer = 0
                If strCustomVariables IsNot Nothing Then intCount = strCustomVariables.Length
                If intCount >= intstrCustomVariables Then
                    strErrorBack = " - The maximum number of custom variables (" & intstrCustomVariables & ") is reached"
                    boolRunErrors = True
                    Return False
                End If
                ReDim Preserve strCustomVariables(intCount)
                strCustomVariables(intCount) = strVariable & "::" & strStored
                boolstrCustomVariablesIsDefined = True
            End SyncLock
            Return True
        Catch ex As Exception
            strErrorBack = " - The variable '" & strVariable & "' could not be defined: " & ex.Message
            boolRunErrors = True
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Value of a custom variable ("%NAME%", any case), or Nothing when it is not declared.
    ''' </summary>
    Private Function Condition_GetCustomVariable(strVariable As String) As String
        SyncLock objVariableLock
            If boolstrCustomVariablesIsDefined = False OrElse strCustomVariables Is Nothing Then Return Nothing
            Dim strKey As String = strVariable & "::"
            For Each strEntry As String In strCustomVariables
                If strEntry IsNot Nothing AndAlso strEntry.StartsWith(strKey, StringComparison.OrdinalIgnoreCase) Then
                    Return strEntry.Substring(strKey.Length)
                End If
            Next
        End SyncLock
        Return Nothing
    End Function

    ''' <summary>
    ''' Integer step for Condition_RUN_DeclareVariables. Errors from Condition_Run_DefineIntMath
    ''' (strErrorBack / boolRunErrors) make it return False.
    ''' </summary>
    Private Function Condition_DeclareIntMath(strValue As String, intOld As Integer, strType As String, ByRef intNew As Integer) As Boolean
        If strValue.Trim = "" Then
            strErrorBack = " - The value of the integer variable is empty"
            boolRunErrors = True
            Return False
        End If
        If strType = "" And IsNumeric(strValue) Then
            intNew = CInt(strValue)
            Return True
        End If
        Dim boolErrorsBefore As Boolean = boolRunErrors
        Dim strErrorBefore As String = strErrorBack
        boolRunErrors = False
        strErrorBack = ""
        intNew = Condition_Run_DefineIntMath(strValue, intOld, True)
        If boolRunErrors = True Or strErrorBack <> "" Then
            If strErrorBack = "" Then strErrorBack = " - '" & strValue & "' is not a valid integer value"
            boolRunErrors = True
            Return False
        End If
        boolRunErrors = boolErrorsBefore
        strErrorBack = strErrorBefore
        Return True
    End Function

    ''' <summary>
    ''' Decimal step for Condition_RUN_DeclareVariables, like Condition_DeclareIntMath.
    ''' </summary>
    Private Function Condition_DeclareDecMath(strValue As String, decOld As Decimal, strType As String, ByRef decNew As Decimal) As Boolean
        If strValue.Trim = "" Then
            strErrorBack = " - The value of the decimal variable is empty"
            boolRunErrors = True
            Return False
        End If
        If strType = "" And IsNumeric(strValue) Then
            decNew = CDec(strValue)
            Return True
        End If
        Dim boolErrorsBefore As Boolean = boolRunErrors
        Dim strErrorBefore As String = strErrorBack
        boolRunErrors = False
        strErrorBack = ""
        decNew = Condition_Run_DefineDecMath(strValue, decOld, True)
        If boolRunErrors = True Or strErrorBack <> "" Then
            If strErrorBack = "" Then strErrorBack = " - '" & strValue & "' is not a valid decimal value"
            boolRunErrors = True
            Return False
        End If
        boolRunErrors = boolErrorsBefore
        strErrorBack = strErrorBefore
        Return True
    End Function

    ''' <summary>
    ''' "array" form of Condition_RUN_DeclareVariables: %ARRAY%::value adds one item to strMyArray;
    ''' %ARRAY%.LISTTOARRAY(path) loads the lines of a file; .CLEAR .REVERSE .SORT go through
    ''' Condition_RUN_VariableFunctions.
    ''' </summary>
    Private Function Condition_DeclareArray(strVariable As String, strValue As String) As Boolean
        If strVariable.ToUpper.StartsWith("%ARRAY%.") Then
            Dim strFunctions As String = strVariable.Substring(7)
            Dim intList As Integer = strFunctions.ToUpper.IndexOf(".LISTTOARRAY(")
            If intList > -1 Then
                Dim intOpen As Integer = intList + 13
                Dim intClose As Integer = strFunctions.LastIndexOf(")")
                If intClose < intOpen Then
                    strErrorBack = " - The array function is invalid. Example: %ARRAY%.LISTTOARRAY(path)"
                    boolRunErrors = True
                    Return False
                End If
                Dim strPath As String = Condition_ConvertVariables(strFunctions.Substring(intOpen, intClose - intOpen), "").Trim
                If File.Exists(strPath) = False Then
                    strErrorBack = " - LISTTOARRAY: the file '" & strPath & "' does not exist"
                    boolRunErrors = True
                    Return False
                End If
                Dim strLines() As String = File.ReadAllLines(strPath)
                If strLines.Length > intstrMyArray Then
                    strErrorBack = " - LISTTOARRAY: the file has more lines than the array can hold (" & intstrMyArray & ")"
                    boolRunErrors = True
                    Return False
                End If
                strMyArray = strLines
                boolMyArrayIsDefined = True
                strFunctions = strFunctions.Remove(intList, intClose + 1 - intList)
            End If
            If strFunctions.Trim <> "" Then
                Dim boolErrorsBefore As Boolean = boolRunErrors
                boolRunErrors = False
                Condition_RUN_VariableFunctions("%ARRAY%" & strFunctions, "", "", "", "0", "0", "", True)
                If boolRunErrors = True Then
                    strErrorBack = " - The array function '" & strFunctions & "' failed"
                    Return False
                End If
                boolRunErrors = boolErrorsBefore
            End If
            Return True
        End If

        If strVariable.Trim("%"c).ToUpper <> "ARRAY" Then
            strErrorBack = " - '" & strVariable & "' is not an array variable. Use %ARRAY%"
            boolRunErrors = True
            Return False
        End If
        Dim intCount As Integer = 0
        If strMyArray IsNot Nothing Then intCount = strMyArray.Length
        If intCount >= intstrMyArray Then
            strErrorBack = " - The array is full (" & intstrMyArray & " items)"
            boolRunErrors = True
            Return False
        End If
        Dim strNewArray(intCount) As String
        If intCount > 0 Then Array.Copy(strMyArray, strNewArray, intCount)
        strNewArray(intCount) = strValue
        strMyArray = strNewArray
        boolMyArrayIsDefined = True
        Return True
    End Function

    ''' <summary>
    ''' Stores a pixel range bitmap under %NAME% (added or replaced) in bmpCustomBmpVariables, with
    ''' "%NAME%::index::X::Y::WIDTH::HEIGHT::TIME::DATE" at the same index in strCustomBmpVariables,
    ''' read back as %NAME% (the index) and %NAME.XPOS% .YPOS% .WIDTH% .HEIGHT% .TIME% .DATE%.
    ''' </summary>
    Public Function Condition_RUN_DeclareBitmap(strVariable As String, bmp As Bitmap, intX As Integer, intY As Integer, strTime As String, strDate As String) As Boolean
        Try
            If strVariable Is Nothing Then strVariable = ""
            Dim strName As String = strVariable.Trim.Trim("%"c).ToUpper
            If strName = "" Or strName.Contains("%") Or strName.Contains("::") Then
                strErrorBack = " - '" & strVariable & "' is not a valid variable name"
                boolRunErrors = True
                Return False
            End If
            If bmp Is Nothing Then
                strErrorBack = " - The pixel range for '" & strVariable & "' holds no image"
                boolRunErrors = True
                Return False
            End If
            strName = "%" & strName & "%"
            SyncLock objVariableLock
                Dim intBmp As Integer = -1
                If strCustomBmpVariables IsNot Nothing Then
                    For intEntry As Integer = 0 To strCustomBmpVariables.Length - 1
                        If strCustomBmpVariables(intEntry) IsNot Nothing AndAlso Split(strCustomBmpVariables(intEntry), "::")(0) = strName Then
                            intBmp = intEntry
                            Exit For
                        End If
                    Next
                End If
                If intBmp = -1 Then
                    intBmp = 0
                    If strCustomBmpVariables IsNot Nothing Then intBmp = strCustomBmpVariables.Length
                    If intBmp >= intstrCustombmpVariables Or intBmp >= intbmpCustombmpVariables Then
                        strErrorBack = " - The maximum number of pixel range variables is reached"
                        boolRunErrors = True
                        Return False
                    End If
                    ReDim Preserve strCustomBmpVariables(intBmp)
                    ReDim Preserve bmpCustomBmpVariables(intBmp)
                End If
                bmpCustomBmpVariables(intBmp) = bmp
                strCustomBmpVariables(intBmp) = strName & "::" & intBmp & "::" & intX & "::" & intY & "::" & bmp.Width & "::" & bmp.Height & "::" & strTime & "::" & strDate
                boolbmpCustomBmpVariablesIsDefined = True
                boolstrCustomBmpVariablesIsDefined = True
            End SyncLock
            Return True
        Catch ex As Exception
            strErrorBack = " - The pixel range variable '" & strVariable & "' could not be defined: " & ex.Message
            boolRunErrors = True
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Opens one IF | THEN level: ifBlocks gets one more element holding boolValue ("True" = the
    ''' block is skipped until its THEN action runs). Every caller passes (True, False, True).
    ''' </summary>
    Public Sub CustomVariablesAdd(boolIfBlocks As Boolean, boolCustomVariables As Boolean, boolValue As Boolean)
        If boolIfBlocks = False Then Exit Sub
        Dim intCount As Integer = 0
        If ifBlocks IsNot Nothing Then intCount = ifBlocks.Length
        If intCount >= intIfBlocks Then
            strErrorBack = " - Too many nested IF | THEN blocks (" & intIfBlocks & ")"
            boolRunErrors = True
            Exit Sub
        End If
        ReDim Preserve ifBlocks(intCount)
        ifBlocks(intCount) = boolValue
        boolIfBlocksVariablesIsDefined = True
    End Sub

    ''' <summary>
    ''' "customvariables": custom and pixel range variables; "myarray": strMyArray; "": the IF |
    ''' THEN blocks, the FOR state and strMyArray.
    ''' </summary>
    Public Sub ClearAllArrays(strWhich As String)
        Select Case strWhich.ToLower
            Case "customvariables"
                SyncLock objVariableLock
                    strCustomVariables = New String() {}
                    strCustomBmpVariables = New String() {}
                    bmpCustomBmpVariables = New Bitmap() {}
                    boolstrCustomVariablesIsDefined = False
                    boolstrCustomBmpVariablesIsDefined = False
                    boolbmpCustomBmpVariablesIsDefined = False
                End SyncLock
            Case "myarray"
                strMyArray = New String() {}
                boolMyArrayIsDefined = False
            Case ""
                ifBlocks = New String() {}
                boolIfBlocksVariablesIsDefined = False
                intIfThen_Count = -1
                Condition_FOR_Reset()
                strMyArray = New String() {}
                boolMyArrayIsDefined = False
        End Select
    End Sub

    ''' <summary>
    ''' The digits of s, e.g. "12" for "STRING12".
    ''' </summary>
    Public Function CleanString(s As String) As String
        Return New String(s.Where(Function(c) Char.IsDigit(c)).ToArray)
    End Function

    '-------------------------------------------------------------
    ' ---- FOR loops
    '-------------------------------------------------------------

    ''' <summary>
    ''' Closes every FOR level and clears the FOR values (start of playback, CLEAR ALL ARRAYS).
    ''' </summary>
    Public Sub Condition_FOR_Reset()
        intForReturnInc = -1
        strArrayEnd = New String() {}
        intFL_Y = New Integer() {}
        intFL_I = New Integer() {}
        intFL_ForLine = New Integer() {}
        strFL_Kind = New String() {}
        strFL_Root = New String() {}
        lstFL_Items.Clear()
        strFL_Line = ""
        strFL_File = ""
        strFL_FilePath = ""
        strFL_Folder = ""
        strFL_FileName = ""
        strFL_FileExt = ""
        strFL_FilePathRoot = ""
        strFL_FileCreationTime = ""
        strFL_FileWriteTime = ""
        strFL_FileAccessTime = ""
    End Sub

    ''' <summary>
    ''' Runs a FOR line: n | FOR | EACH | LINE IN / FILE IN / FILE IN -R | path | RUN/DO, or
    ''' n | FOR | I | = | a TO b | DO. strOperation arrives upper-cased and unconverted.
    ''' </summary>
    Private Sub Condition_FOR_Run(strLineNo As String, strObject As String, strCondition As String, strOperation As String, strResult As String)
        Dim intForLine As Integer = intCurrentLineValue
        Try
            ' The FOR line reached again while its own level is open (GOTO, global loop) restarts it.
            For intLevel As Integer = intForReturnInc To 0 Step -1
                If intFL_ForLine(intLevel) = intForLine Then
                    intForReturnInc = intLevel - 1
                    Exit For
                End If
            Next

            Dim strKind As String = ""
            Dim strItems() As String = Nothing
            Dim strRoot As String = ""
            Dim intFirst As Integer = 0
            Dim intLast As Integer = -1
            Dim strArgument As String = Condition_ConvertVariables(If(strOperation, ""), "").Trim
            Dim strError As String = ""

            Select Case If(strObject, "").Trim.ToUpper
                Case "EACH"
                    strArgument = Condition_PathOnDisk(strArgument)
                    Select Case If(strCondition, "").Trim.ToUpper
                        Case "LINE IN"
                            strKind = "LINE"
                            If File.Exists(strArgument) Then
                                strItems = File.ReadAllLines(strArgument)
                            Else
                                strError = " - FOR EACH LINE IN: the file '" & strArgument & "' does not exist"
                            End If
                        Case "FILE IN", "FILE IN -R"
                            strKind = "FILE"
                            strRoot = strArgument
                            If Directory.Exists(strArgument) Then
                                If strCondition.Trim.ToUpper = "FILE IN -R" Then
                                    strItems = Directory.GetFiles(strArgument, "*", SearchOption.AllDirectories)
                                Else
                                    strItems = Directory.GetFiles(strArgument, "*", SearchOption.TopDirectoryOnly)
                                End If
                                Array.Sort(strItems, StringComparer.OrdinalIgnoreCase)
                            Else
                                strError = " - FOR EACH FILE IN: the folder '" & strArgument & "' does not exist"
                            End If
                        Case Else
                            strError = " - FOR EACH: '" & strCondition & "' is not valid. Use LINE IN, FILE IN or FILE IN -R"
                    End Select
                    If strItems IsNot Nothing Then intLast = strItems.Length - 1
                Case "I"
                    strKind = "I"
                    Dim strRange As String = strArgument
                    If strRange.ToUpper.Contains(" TO ") = False AndAlso If(strCondition, "").ToUpper.Contains(" TO ") Then
                        strRange = Condition_ConvertVariables(strCondition, "").Trim
                    End If
                    strRange = strRange.TrimStart("="c).Trim
                    Dim strBounds() As String = Split(strRange.ToUpper, " TO ")
                    If strBounds.Length = 2 AndAlso IsNumeric(strBounds(0)) AndAlso IsNumeric(strBounds(1)) Then
                        intFirst = CInt(strBounds(0))
                        intLast = CInt(strBounds(1))
                    Else
                        strError = " - FOR I: '" & strRange & "' is not valid. Example: FOR | I | = | 1 TO 10 | DO"
                    End If
                Case Else
                    strError = " - FOR: '" & strObject & "' is not valid. Use EACH or I"
            End Select

            If strError <> "" Then
                strErrorBack = strError
                boolRunErrors = True
                EventArrayAdd("3|evt|Macro condition - FOR (line " & strLineNo & ")" & strError & "|evt|1", "err")
            End If

            If strError <> "" Or intFirst > intLast Then
                ' nothing to loop over: go on after the matching NEXT FOR
                Dim intNext As Integer = Condition_FOR_FindNext(intForLine)
                If intNext > -1 Then
                    strGoto = ""
                    intGoto = intNext + 1
                    boolGotoEntry = True
                    EventArrayAdd("43|evt|Macro condition - FOR (line " & strLineNo & ") has nothing to loop over - GOTO MACRO LINE " & intGoto + 1 & "|evt|2", "macro")
                Else
                    strErrorBack = " - FOR (line " & strLineNo & ") has no matching NEXT FOR"
                    boolRunErrors = True
                End If
                Exit Sub
            End If

            Dim intNew As Integer = intForReturnInc + 1
            ReDim Preserve strArrayEnd(intNew), intFL_I(intNew), intFL_Y(intNew), intFL_ForLine(intNew), strFL_Kind(intNew), strFL_Root(intNew)
            While lstFL_Items.Count <= intNew
                lstFL_Items.Add(Nothing)
            End While
            lstFL_Items(intNew) = strItems
            strArrayEnd(intNew) = "False"
            intFL_I(intNew) = intFirst
            intFL_Y(intNew) = intLast
            intFL_ForLine(intNew) = intForLine
            strFL_Kind(intNew) = strKind
            strFL_Root(intNew) = strRoot
            intForReturnInc = intNew
            Condition_FOR_SetValues(intNew)
            EventArrayAdd("43|evt|Macro condition - FOR (line " & strLineNo & ") level " & intNew & ": " & intLast - intFirst + 1 & " iteration(s)|evt|2", "macro")
        Catch ex As Exception
            strErrorBack = " - FOR (line " & strLineNo & ") failed: " & ex.Message
            boolRunErrors = True
        End Try
    End Sub

    ''' <summary>
    ''' NEXT FOR: the next item of the innermost FOR and back to the line after the FOR line, or,
    ''' after the last item or EXIT FOR, close the level and go on.
    ''' </summary>
    Private Sub Condition_FOR_Next()
        Try
            If intForReturnInc < 0 Then
                strErrorBack = " - NEXT FOR without a FOR"
                boolRunErrors = True
                Exit Sub
            End If
            Dim intLevel As Integer = intForReturnInc
            If strArrayEnd(intLevel) <> "True" AndAlso intFL_I(intLevel) < intFL_Y(intLevel) Then
                intFL_I(intLevel) += 1
                Condition_FOR_SetValues(intLevel)
                strGoto = ""
                intGoto = intFL_ForLine(intLevel)
                boolGotoEntry = True
                EventArrayAdd("43|evt|Macro action - NEXT FOR: %I% = " & intFL_I(intLevel) & " - GOTO MACRO LINE " & intGoto + 1 & "|evt|2", "macro")
            Else
                strArrayEnd(intLevel) = "True"
                lstFL_Items(intLevel) = Nothing
                intForReturnInc -= 1
                If intForReturnInc > -1 Then Condition_FOR_SetValues(intForReturnInc)
                EventArrayAdd("43|evt|Macro action - NEXT FOR: FOR loop finished|evt|2", "macro")
            End If
        Catch ex As Exception
            strErrorBack = " - NEXT FOR failed: " & ex.Message
            boolRunErrors = True
        End Try
    End Sub

    ''' <summary>
    ''' Sets %LINE% or the %FILE…% values for the current item of a FOR level.
    ''' </summary>
    Private Sub Condition_FOR_SetValues(intLevel As Integer)
        Dim strItems() As String = lstFL_Items(intLevel)
        If strItems Is Nothing Then Exit Sub
        Dim intItem As Integer = intFL_I(intLevel)
        If intItem < 0 Or intItem > strItems.Length - 1 Then Exit Sub
        Select Case strFL_Kind(intLevel)
            Case "LINE"
                strFL_Line = strItems(intItem)
            Case "FILE"
                Dim strFile As String = strItems(intItem)
                strFL_File = strFile
                strFL_Folder = strFL_Root(intLevel)
                strFL_FilePath = Path.GetDirectoryName(strFile)
                strFL_FileName = Path.GetFileNameWithoutExtension(strFile)
                strFL_FileExt = Path.GetExtension(strFile)
                strFL_FilePathRoot = Path.GetPathRoot(strFile)
                Try
                    strFL_FileCreationTime = File.GetCreationTime(strFile)
                    strFL_FileWriteTime = File.GetLastWriteTime(strFile)
                    strFL_FileAccessTime = File.GetLastAccessTime(strFile)
                Catch ex As Exception
                    EventArrayAdd("2|evt|Macro condition - FOR: the times of '" & strFile & "' could not be read: " & ex.Message & "|evt|2", "warning")
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' 0-based index of the NEXT FOR that closes the FOR loop whose body starts at intFromIndex
    ''' (nested FOR lines counted), or -1.
    ''' </summary>
    Private Function Condition_FOR_FindNext(intFromIndex As Integer) As Integer
        Dim objLines() As Object
        Try
            objLines = New Object(lstClick_Left.Items.Count - 1) {}
            lstClick_Left.Items.CopyTo(objLines, 0)
        Catch ex As Exception
            Return -1
        End Try
        Dim intDepth As Integer = 0
        For intLine As Integer = Math.Max(intFromIndex, 0) To objLines.Length - 1
            If objLines(intLine) Is Nothing Then Continue For
            Dim strFields() As String = Split(objLines(intLine).ToString, strDelim)
            If strFields.Length > 1 AndAlso strFields(1).Trim.ToUpper = "FOR" Then
                intDepth += 1
                Continue For
            End If
            For Each strField As String In strFields
                If strField.Trim.ToUpper = "NEXT FOR" Then
                    If intDepth = 0 Then Return intLine
                    intDepth -= 1
                    Exit For
                End If
            Next
        Next
        Return -1
    End Function

End Class
