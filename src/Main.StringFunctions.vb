' Applies a chain of string or array operations, written with dots between them, to a variable's
' value, and sends remote commands. Condition_RUN_VariableFunctions breaks the chain apart with
' SplitFunctionChain. For each call it strips the function name and hands the argument text to
' Condition_RUN_VariableFunctionsDo, which picks out one argument and passes it through
' Condition_ConvertVariables. When an argument can't be parsed, the result comes back as a marker
' string "an error has occured 9999,N,message", which the caller detects and turns into an
' exception, logged through EventArrayAdd with the shared boolRunErrors flag set.
' Condition_Run_Remote checks the remote settings flags, then runs a command on the calling
' thread, disconnects, or starts a background thread.
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.Drawing.Imaging
Imports System.Net.Sockets
Imports Tesseract
Imports System.Speech.Synthesis
Imports MySql.Data.MySqlClient
Imports System.IO.Compression
Imports System.Security.Permissions
Imports System.Runtime.InteropServices.ComTypes
Imports System.Runtime.CompilerServices

Partial Public Class Main
    Inherits Form

    ''' <summary>
    ''' Runs each link of the chain on strValue in order, so each result feeds the next:
    ''' "%v%.trim.toupper" on " ab " gives "AB". strOriginalValue is only the chain text and
    ''' strValue is the value being changed. With boolArray set, the links act on the shared
    ''' strMyArray instead. A chain that isn't run returns strValue unchanged. On any exception the
    ''' value as it was on entry is returned and the error is logged.
    ''' </summary>
    Private Function Condition_RUN_VariableFunctions(strOriginalValue As String,
                                                     strValue As String,
                                                     Optional strItem1 As String = "",
                                                     Optional strItem2 As String = "",
                                                     Optional strIndexpos As String = "0",
                                                     Optional strCount As String = "0",
                                                     Optional strString As String = "",
                                                     Optional boolArray As Boolean = False) As String
        ' Kept so the catch block can hand back the untouched value if a link fails after earlier
        ' links have already changed strValue.
        Dim strReturnValue As String = strValue
        Try
            ' Only text longer than ten characters that holds a dot is treated as a chain, so
            ' "%v%.trim" (8 characters) is returned as it came.
            If Len(strOriginalValue) > 10 And strOriginalValue.Contains(".") Then
                'function
                Dim strFunctions As String() = SplitFunctionChain(strOriginalValue)
                ' A single part means there is no dot outside parentheses, so there is nothing to
                ' run.
                If strFunctions.Count > 1 Then
                    For Each Fu As String In strFunctions
                        ' In string mode, a part containing no known keyword, such as a leading
                        ' variable name, falls through every test and leaves the value unchanged.
                        ' In array mode only "%ARRAY%" is skipped, and any other unknown part
                        ' stops the chain with an error.
                        If boolArray Then
                            'arrays
                            If Fu.ToUpper = "%ARRAY%" Then Continue For
                            ' Clearing lets the loop go on to the next link, while reverse and
                            ' sort end the method at once, so any links after them are not run.
                            If Fu.ToLower.Contains("clear") Then
                                ClearAllArrays("myarray")
                            ElseIf Fu.ToLower.Contains("reverse") Then
                                Array.Reverse(strMyArray)
                                ' Returning True from this String function yields the text "True",
                                ' and this path skips the closing log entry.
                                Return True
                            ElseIf Fu.ToLower.Contains("sort") Then
                                Array.Sort(strMyArray)
                                Return True
                            Else
                                EventArrayAdd("3|evt|Array function: '" + Fu + "' is not an accepted array function|evt|1", "err")
                                boolRunErrors = True
                                Return False
                            End If
                        Else
                            'strings
                            If Fu.ToLower.Contains("tolower") Then
                                strValue = strValue.ToLower
                            ElseIf Fu.ToLower.Contains("toupper") Then
                                strValue = strValue.ToUpper
                            ElseIf Fu.ToLower.Contains("count") Then
                                ' The length is stored as text, so "hello" becomes "5"; count and
                                ' length give the same result.
                                strValue = strValue.Length
                            ElseIf Fu.ToLower.Contains("trimend") Then
                                ' The trimend and trimstart tests must come before the plain trim
                                ' test, which matches any link starting with "trim".
                                strValue = strValue.TrimEnd
                            ElseIf Fu.ToLower.Contains("trimstart") Then
                                strValue = strValue.TrimStart
                            ElseIf Fu.ToLower.StartsWith("trim") Then
                                strValue = strValue.Trim
                            ElseIf Fu.ToLower.Contains("length") Then
                                strValue = strValue.Length
                            ElseIf Fu.ToLower.StartsWith("indexof") Then
                                ' The prefix is stripped whatever its case. Every ")" is removed,
                                ' including any inside the argument.
                                Dim conditions As String = Replace(Fu, "indexof(", "", , , CompareMethod.Text)
                                conditions = conditions.Replace(")", "")
                                ' Only the first argument is read, and IndexOf searches for it as
                                ' a string: "abcabc".indexof('c') gives "2", and text that isn't
                                ' present gives "-1".
                                strIndexpos = Condition_RUN_VariableFunctionsDo(conditions, True, True)
                                strValue = strValue.IndexOf(strIndexpos)
                            ElseIf Fu.ToLower.Contains("lastindexof") Then
                                Dim conditions As String = Replace(Fu, "lastindexof(", "", , , CompareMethod.Text)
                                conditions = conditions.Replace(")", "")
                                strIndexpos = Condition_RUN_VariableFunctionsDo(conditions, True, True)
                                ' Searches from the end: "abcabc".lastindexof('c') gives "5".
                                strValue = strValue.LastIndexOf(strIndexpos)
                            ElseIf Fu.ToLower.Contains("insert") Then
                                Dim conditions As String = Replace(Fu, "insert(", "", , , CompareMethod.Text)
                                conditions = conditions.Replace(")", "")
                                ' The same argument text is parsed twice, once for the position
                                ' and once for the text to insert: insert(2,'X') on "abcd" gives
                                ' "abXcd".
                                strIndexpos = Condition_RUN_VariableFunctionsDo(conditions, True)
                                strItem1 = Condition_RUN_VariableFunctionsDo(conditions, False)
                                ' Because this numeric test runs first, an error marker in the
                                ' position is reported as "value not numeric".
                                If Not IsNumeric(strIndexpos) Then Throw New Exception("insert(" + conditions + ") - Failed with 'value not numeric'.  Skipping function...")
                                ' The second comma field of a marker is the number of the item
                                ' that failed, and the third field starts the exception message.
                                If strIndexpos.StartsWith("an error has occured 9999,") Then
                                    Dim ss As String() = Split(strItem1, ",")
                                    Dim i As Integer = CInt(ss(1))
                                    If ss(1) = "1" Then Throw New Exception("insert(" + conditions + ") - Failed with 'Could not interpret insert start index: " + ss(2) + "'. Skipping function...")
                                End If
                                If strItem1.StartsWith("an error has occured 9999,") Then
                                    Dim ss As String() = Split(strItem2, ",")
                                    Dim i As Integer = CInt(ss(1))
                                    If ss(1) = "2" Then Throw New Exception("insert(" + conditions + ") - Failed with 'Could not interpret insert string: " + ss(2) + "'. Skipping function...")
                                End If
                                ' The position string is converted to Integer implicitly; a
                                ' position past the end of the value throws, and the catch below
                                ' restores the value.
                                strValue = strValue.Insert(strIndexpos, strItem1)
                            ElseIf Fu.ToLower.Contains("padleft") Then
                                Dim conditions As String = Replace(Fu, "padleft(", "", , , CompareMethod.Text)
                                conditions = conditions.Replace(")", "")
                                If Not IsNumeric(conditions) Then Throw New Exception("padleft(" + conditions + ") - Failed with 'value not numeric'.  Skipping function...")
                                strCount = conditions
                                ' Pads with dots, not spaces: padleft(6) on "abc" gives "...abc".
                                ' A count no larger than the current length leaves the value as it
                                ' is.
                                strValue = strValue.PadLeft(strCount, "."c)
                            ElseIf Fu.ToLower.Contains("padright") Then
                                Dim conditions As String = Replace(Fu, "padright(", "", , , CompareMethod.Text)
                                conditions = conditions.Replace(")", "")
                                If Not IsNumeric(conditions) Then Throw New Exception("padright(" + conditions + ") - Failed with 'value not numeric'.  Skipping function...")
                                strCount = conditions
                                strValue = strValue.PadRight(strCount, "."c)
                            ElseIf Fu.ToLower.Contains("remove") Then
                                Dim conditions As String = Replace(Fu, "remove(", "", , , CompareMethod.Text)
                                conditions = conditions.Replace(")", "")
                                strCount = "0"
                                ' With no comma in the arguments, the count comes back as "0",
                                ' which below means "remove to the end": remove(2) on "abcdef"
                                ' gives "ab", and remove(2,3) gives "abf".
                                strIndexpos = Condition_RUN_VariableFunctionsDo(conditions, True)
                                strCount = Condition_RUN_VariableFunctionsDo(conditions, False)
                                If Not IsNumeric(strIndexpos) Then Throw New Exception("remove(" + conditions + ") - Failed with 'value not numeric'.  Skipping function...")
                                If strIndexpos.StartsWith("an error has occured 9999,") Then
                                    Dim ss As String() = Split(strItem1, ",")
                                    Dim i As Integer = CInt(ss(1))
                                    If ss(1) = "1" Then Throw New Exception("remove(" + conditions + ") - Failed with 'Could not interpret remove: " + ss(2) + "'. Skipping function...")
                                End If
                                If strCount.StartsWith("an error has occured 9999,") Then
                                    Dim ss As String() = Split(strItem2, ",")
                                    Dim i As Integer = CInt(ss(1))
                                    If ss(1) = "2" Then Throw New Exception("remove(" + conditions + ") - Failed with 'Could not interpret remove: " + ss(2) + "'. Skipping function...")
                                End If
                                ' Only the exact text "0" selects the one-argument overload, so
                                ' remove(2,0) also removes through to the end.
                                If Not strCount = "0" Then
                                    strValue = strValue.Remove(strIndexpos, strCount)
                                Else
                                    strValue = strValue.Remove(strIndexpos)
                                End If
                            ElseIf Fu.ToLower.Contains("replace") Then
                                Dim conditions As String = Replace(Fu, "replace(", "", , , CompareMethod.Text)
                                conditions = conditions.Replace(")", "")
                                ' replace('a','b') yields "a" and "b" through the quoted path. The
                                ' unquoted form keeps spaces, so replace(a, b) puts " b" in place
                                ' of each "a".
                                strItem1 = Condition_RUN_VariableFunctionsDo(conditions, True)
                                strItem2 = Condition_RUN_VariableFunctionsDo(conditions, False)
                                ' In VB an empty string also equals Nothing, so a first item that
                                ' comes back empty is rejected here as well.
                                If strItem1 = Nothing Then Throw New Exception("replace(" + conditions + ") - Failed with 'Could not interpret replace strings.  Syntax is incorrect'.  Skipping function...")
                                If strItem1.StartsWith("an error has occured 9999,") Then
                                    Dim ss As String() = Split(strItem1, ",")
                                    Dim i As Integer = CInt(ss(1))
                                    If ss(1) = "1" Then Throw New Exception("replace(" + conditions + ") - Failed with 'Could not interpret replace strings: " + ss(2) + "'. Skipping function...")
                                End If
                                If strItem2.StartsWith("an error has occured 9999,") Then
                                    Dim ss As String() = Split(strItem2, ",")
                                    Dim i As Integer = CInt(ss(1))
                                    If ss(1) = "2" Then Throw New Exception("replace(" + conditions + ") - Failed with 'Could not interpret replace strings: " + ss(2) + "'. Skipping function...")
                                End If
                                ' String.Replace is case-sensitive and replaces every occurrence;
                                ' an empty second item deletes the first item wherever it appears.
                                strValue = strValue.Replace(strItem1, strItem2)
                            ElseIf Fu.ToLower.Contains("substring") Then
                                Dim conditions As String = Replace(Fu, "substring(", "", , , CompareMethod.Text)
                                conditions = conditions.Replace(")", "")
                                strCount = "0"
                                ' substring(1,2) on "ABCD" gives "BC", and substring(1) gives
                                ' "BCD", the default count "0" again meaning "to the end".
                                strIndexpos = Condition_RUN_VariableFunctionsDo(conditions, True)
                                strCount = Condition_RUN_VariableFunctionsDo(conditions, False)
                                If Not IsNumeric(strIndexpos) Then Throw New Exception("substring(" + conditions + ") - Failed with 'value not numeric'.  Skipping function...")
                                If strIndexpos.StartsWith("an error has occured 9999,") Then
                                    Dim ss As String() = Split(strItem1, ",")
                                    Dim i As Integer = CInt(ss(1))
                                    If ss(1) = "1" Then Throw New Exception("substring(" + conditions + ") - Failed with 'Could not interpret substring strings: " + ss(2) + "'. Skipping function...")
                                End If
                                If strCount.StartsWith("an error has occured 9999,") Then
                                    Dim ss As String() = Split(strItem2, ",")
                                    Dim i As Integer = CInt(ss(1))
                                    If ss(1) = "2" Then Throw New Exception("substring(" + conditions + ") - Failed with 'Could not interpret substring strings: " + ss(2) + "'. Skipping function...")
                                End If
                                If Not strCount = "0" Then
                                    strValue = strValue.Substring(strIndexpos, strCount)
                                Else
                                    strValue = strValue.Substring(strIndexpos)
                                End If
                            ElseIf Fu.ToLower.Contains("split") Then
                                Dim conditions As String = Replace(Fu, "split(", "", , , CompareMethod.Text)
                                conditions = conditions.Replace(")", "")
                                ' The delimiter is read with the first-item-only flag, the piece
                                ' index is the second argument, and a third argument, if present,
                                ' is read into strString.
                                strItem1 = Condition_RUN_VariableFunctionsDo(conditions, True, True)
                                strItem2 = Condition_RUN_VariableFunctionsDo(conditions, False)
                                strString = Condition_RUN_VariableFunctionsDo(conditions, False, , True)
                                If strItem1 = Nothing Then Throw New Exception("split(" + conditions + ") - Failed with 'Could not interpret split strings.  Syntax is incorrect'.  Skipping function...")
                                If strItem1.StartsWith("an error has occured 9999,") Then
                                    Dim ss As String() = Split(strItem1, ",")
                                    Dim i As Integer = CInt(ss(1))
                                    If ss(1) = "1" Then Throw New Exception("split(" + conditions + ") - Failed with 'Could not interpret split strings: " + ss(2) + "'. Skipping function...")
                                End If
                                If strItem2.StartsWith("an error has occured 9999,") Then
                                    Dim ss As String() = Split(strItem2, ",")
                                    Dim i As Integer = CInt(ss(1))
                                    If ss(1) = "2" Then Throw New Exception("split(" + conditions + ") - Failed with 'Could not interpret split strings: " + ss(2) + "'. Skipping function...")
                                End If
                                ' The value is split on the first argument and the piece at the
                                ' index given by the second argument is kept. A single piece is
                                ' kept as it is.
                                Dim arrItems As String() = Split(strValue, strItem1)
                                If arrItems.Count > 1 Then
                                    ' split('-',1) on "a-b-c" gives the pieces a, b and c, and the
                                    ' result is "b". An index outside the pieces throws, and the
                                    ' catch restores the value.
                                    strValue = arrItems(CInt(strItem2))
                                Else
                                    strValue = arrItems(0)
                                End If
                            End If
                        End If
                    Next
                End If
            End If
        Catch ex As Exception
            EventArrayAdd("3|evt|String function: " + ex.Message + "|evt|1", "err")
            boolRunErrors = True
            ' Any link that throws discards the work of earlier links too, since the value at
            ' entry is returned.
            strValue = strReturnValue
            Return strValue
        End Try
        ' Logged with event code 43 in the "macro" category, and only when the chain ran to its
        ' end.
        EventArrayAdd("43|evt|String Function: '" + strOriginalValue + "' returned '" + strValue + "'|evt|2", "macro")
        Return strValue
    End Function

    ' Splits a function chain on dots that are outside parentheses. Inside parentheses, quoted
    ' text is skipped so a quote may hold a dot or a bracket.
    Private Function SplitFunctionChain(strChain As String) As String()
        Dim lstParts As New System.Collections.Generic.List(Of String)
        Dim intStart As Integer = 0
        Dim intDepth As Integer = 0
        ' ChrW(0) marks that no quote is open. Only the same kind of quote closes one, so a double
        ' quote inside single quotes is ordinary text.
        Dim chQuote As Char = ChrW(0)
        For pos As Integer = 0 To strChain.Length - 1
            Dim Ch As Char = strChain(pos)
            If chQuote <> ChrW(0) Then
                If Ch = chQuote Then chQuote = ChrW(0)
            ElseIf intDepth > 0 And (Ch = "'"c Or Ch = """"c) Then
                chQuote = Ch
            ElseIf Ch = "("c Then
                intDepth += 1
            ElseIf Ch = ")"c And intDepth > 0 Then
                intDepth -= 1
            ElseIf Ch = "."c And intDepth = 0 Then
                ' "%v%.replace('a.b','c').toupper" gives "%v%", "replace('a.b','c')" and
                ' "toupper".
                lstParts.Add(strChain.Substring(intStart, pos - intStart))
                intStart = pos + 1
            End If
        Next
        ' The text after the last splitting dot is always added, so an empty string gives one
        ' empty part and a trailing dot gives an empty last part.
        lstParts.Add(strChain.Substring(intStart))
        Return lstParts.ToArray
    End Function

    ''' <summary>
    ''' Pulls one argument out of a function's argument text, with the name and parentheses already
    ''' stripped. boolItem1 picks the first argument; otherwise boolAndstrString picks the third,
    ''' and the second is picked when neither is set. A quoted first argument is read up to its
    ''' closing quote, so it may hold commas, while an unquoted list is split on commas. Any
    ''' exception while parsing turns all three items into error markers that carry their item
    ''' number.
    ''' </summary>
    Public Function Condition_RUN_VariableFunctionsDo(strOpts As String, boolItem1 As Boolean, Optional boolOnlyFirstItem As Boolean = False, Optional boolAndstrString As Boolean = False) As String
        'boolOnlyFirstitem returns the index string with no comma exception
        'so substring('ABCD')
        Dim strItem1 As String = ""
        Dim strItem2 As String = ""
        Dim strItem3 As String = ""
        Try
            ' An empty argument list, as in "indexof()", makes strOpts(0) throw, which the catch
            ' turns into error markers.
            If strOpts(0) = "'" Or strOpts(0) = """" Then
                'substring('gg', 0)
                'substring("gg", 0)
                Dim findClosingChar As Integer = 0
                If strOpts(0) = """" Then
                    Dim pos As Integer = 0
                    For Each Ch As Char In strOpts.ToCharArray
                        If pos <> 0 Then
                            If Ch = """" Then
                                ' The scan starts at position 1 so the opening quote isn't taken
                                ' as its own closing one. No escape for a quote is recognised.
                                findClosingChar = pos
                                Exit For
                            End If
                        End If
                        pos = pos + 1
                    Next
                Else
                    Dim pos As Integer = 0
                    For Each Ch As Char In strOpts.ToCharArray
                        If pos <> 0 Then
                            If Ch = "'" Then
                                findClosingChar = pos
                                Exit For
                            End If
                        End If
                        pos = pos + 1
                    Next
                End If
                ' For "'gg', 0" the closing quote is at 3 and the first item is "gg". With no
                ' closing quote, findClosingChar stays 0, Remove on the empty substring throws,
                ' and the unterminated quote becomes an error marker.
                strItem1 = strOpts.Substring(0, findClosingChar).Remove(0, 1)
                If Not boolOnlyFirstItem Then
                    If boolAndstrString Then
                        ' Remove(0, 1) drops the character right after the closing quote, which
                        ' the code takes to be the separating comma. If nothing follows the quote,
                        ' Remove throws.
                        strItem2 = strOpts.Substring(findClosingChar + 1).Remove(0, 1).Trim
                        If strItem2(0) = "'" Or strItem2(0) = """" Then
                            Dim findClosingChar2 As Integer = 0
                            If strItem2(0) = "'" Then
                                Dim pos As Integer = 0
                                For Each Ch As Char In strItem2.ToCharArray
                                    If pos <> 0 Then
                                        If Ch = "'" Then
                                            findClosingChar2 = pos
                                            Exit For
                                        End If
                                    End If
                                    pos = pos + 1
                                Next
                            Else
                                Dim pos As Integer = 0
                                For Each Ch As Char In strItem2.ToCharArray
                                    If pos <> 0 Then
                                        If Ch = """" Then
                                            findClosingChar2 = pos
                                            Exit For
                                        End If
                                    End If
                                    pos = pos + 1
                                Next
                            End If
                            ' The same comma-dropping step applies to the third argument: for
                            ' "'a', 'b', 'c'" the second item is "b" and the third is "c".
                            strItem3 = strItem2.Substring(findClosingChar2 + 1).Remove(0, 1).Trim
                            strItem2 = strItem2.Substring(0, findClosingChar2).Remove(0, 1).Trim
                            'found second
                            If strItem3.Contains("'") Then
                                strItem3 = strItem3.Replace("'", "")
                            Else
                                strItem3 = strItem3.Replace("""", "")
                            End If
                        Else
                            'not located, do not return item2
                        End If
                    Else
                        'not boolAndstrString
                        strItem2 = strOpts.Substring(findClosingChar + 1).Remove(0, 1).Trim
                        ' For "'gg', 0" the remainder becomes "0". For "'a'" alone the remainder
                        ' is empty and Remove throws, so a caller asking for item 2 gets a marker.
                        If strItem2.Contains("'") Then
                            strItem2 = strItem2.Replace("'", "")
                        Else
                            strItem2 = strItem2.Replace("""", "")
                        End If
                    End If
                Else
                    'boolOnlyFirstItem
                End If
                ' Runs when the second argument wasn't quoted, so the whole remainder after the
                ' first argument becomes the third item: "'-', 1" gives "1".
                If boolAndstrString And strItem3 = "" Then
                    strItem3 = strOpts.Substring(findClosingChar + 1).Remove(0, 1).Trim
                    If strItem3.Contains("'") Then
                        strItem3 = strItem3.Replace("'", "")
                    Else
                        strItem3 = strItem3.Replace("""", "")
                    End If
                End If
            Else
                ' Unquoted arguments are split on every comma, so they can't contain one. The
                ' first item is kept exactly, spaces included.
                If strOpts.Contains(",") Then
                    'substring(gg, 0)
                    Dim arrResponse As String() = Split(strOpts, ",")
                    If arrResponse.Count = 2 Then
                        strItem1 = arrResponse(0)
                        strItem2 = arrResponse(1)
                        If strItem2.Contains("'") Then
                            strItem2 = strItem2.Replace("'", "")
                        Else
                            strItem2 = strItem2.Replace("""", "")
                        End If
                    ElseIf arrResponse.Count = 1 Then
                        strItem1 = arrResponse(0)
                        strItem2 = Nothing
                        strItem3 = Nothing
                    ElseIf arrResponse.Count = 3 Then
                        strItem1 = arrResponse(0)
                        strItem2 = arrResponse(1)
                        strItem3 = arrResponse(2)
                        If strItem2.Contains("'") Then
                            strItem2 = strItem2.Replace("'", "")
                        Else
                            strItem2 = strItem2.Replace("""", "")
                        End If
                        If strItem3.Contains("'") Then
                            strItem3 = strItem3.Replace("'", "")
                        Else
                            strItem3 = strItem3.Replace("""", "")
                        End If
                    Else
                        ' More than three parts give Nothing for every item.
                        strItem1 = Nothing
                        strItem2 = Nothing
                        strItem3 = Nothing
                    End If
                Else
                    ' With no comma, the whole text is the first item and the second defaults to
                    ' "0", which callers read as "to the end".
                    strItem1 = strOpts
                    strItem2 = "0"
                End If
            End If
        Catch ex As Exception
            ' Callers split the marker on commas and compare only the second field, so each caller
            ' recognises the marker for the item it asked for.
            strItem1 = "an error has occured 9999,1," + ex.Message
            strItem2 = "an error has occured 9999,2," + ex.Message
            strItem3 = "an error has occured 9999,3," + ex.Message
        End Try
        ' Whichever item is chosen, a marker included, goes through Condition_ConvertVariables
        ' with an empty second argument before it is returned.
        If boolItem1 Then
            Return Condition_ConvertVariables(strItem1, "")
        Else
            If boolAndstrString Then
                Return Condition_ConvertVariables(strItem3, "")
            Else
                Return Condition_ConvertVariables(strItem2, "")
            End If
        End If
    End Function

    ''' <summary>
    ''' Returns False with boolRunErrors and strErrorBack set when remote use is disabled, or when
    ''' sending is disabled and the command sends. strValue is ByRef and is rewritten for SEND WAIT.
    ''' An exception returns False without setting the error flag.
    ''' </summary>
    Public Function Condition_Run_Remote(ByRef strValue As String) As Boolean
        Try
            If Not boolRemoteEnabled Then
                strErrorBack = " - Remote Communication must be enabled within 'Settings - Remote'"
                boolRunErrors = True
                Return False
            End If
            If Not boolenablesendingfromthismmm_remote Then
                ' Only commands starting with "SEND ", in any case, are blocked, so other commands
                ' pass even with sending disabled.
                If strValue.ToUpper.StartsWith("SEND ") Then
                    strErrorBack = " - Sending from this host must be enabled within 'Settings - Remote'"
                    boolRunErrors = True
                    Return False
                End If
            End If
            If strValue.ToUpper.StartsWith("SEND WAIT ") Then
                ' Removing nine characters drops "SEND WAIT" but keeps the space after it, so
                ' "SEND WAIT hello" becomes "CONNECT SEND hello". That command runs on the calling
                ' thread, which waits for Condition_Run_Remote_do to finish.
                Dim command As String = strValue.Remove(0, 9)
                strValue = "CONNECT SEND" + command
                Condition_Run_Remote_do(strValue)
            ElseIf strValue.ToUpper = "CLOSE" Then
                tcpDisconnect()
            Else
                ' Every other command runs on a new MTA thread, prefixed with "connect ", and the
                ' method returns True at once without waiting for the outcome.
                Dim thrRemoteCommand As New Thread(AddressOf Condition_Run_Remote_do)
                thrRemoteCommand.SetApartmentState(ApartmentState.MTA)
                thrRemoteCommand.Start("connect " + strValue)
            End If
        Catch
            Return False
        End Try
        Return True
    End Function
End Class
