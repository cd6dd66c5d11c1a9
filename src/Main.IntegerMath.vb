' Applies one integer operation to a variable's current value, taken from a small text expression,
' and either returns the new value or uses it in a comparison. Any text passed in goes through
' Condition_ConvertVariables before CInt reads it. The operator comes from one of two places: for
' actions (boolFromAction True) it is the first character of strValues, and for If conditions it
' is strModifier. Symbol operators (+ - * / % ^ =) share one path, and the word operators XOR,
' POW, MAX, MIN, SIGN and SQRT each have their own branch. Errors are reported through the shared
' fields strErrorBack and boolRunErrors rather than thrown, and each step is logged to the macro
' event list through EventArrayAdd.
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Imports Microsoft.Win32

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the new value for actions and custom expressions, and -1 (true) or 0 (false) for
    ''' comparisons. Every early Exit Function leaves the return value unassigned, so an error also
    ''' yields 0, and callers must check boolRunErrors to tell that apart from a real 0 or false.
    ''' </summary>
    Private Function Condition_Run_DefineIntMath(strValues As String, intVariableVal As Integer, Optional boolFromAction As Boolean = True, Optional strModifier As String = "", Optional boolCustomExpression As Boolean = False) As Integer
        ' Kept only for the final action log line, so the log can show both the starting value and
        ' the result.
        Dim intVariableValOriginal As Integer = intVariableVal
        Dim intValueRight As Integer
        Dim intCompareValue As Integer
        Dim strOperator As String = Nothing

        ' For word operators these hold the keyword prefix and the operand text after it. In the
        ' condition path they hold the first two characters and everything after the first
        ' character, which the ^ and % branches check for "^%" and "%%".
        Dim strAdditionalLeft As String = "", strAdditionalRight As String = ""
        Try
            'this sub when boolfromaction = true will take the content for setting a integer (ex for %COUNTER%):  *=55  = original value of 100, set to 5500
            'if boolfromaction = false then the option is to pass a boolean (True or False) 
            strValues = Condition_ConvertVariables(strValues, "")
            Dim operatorSelected As String = ""
            ' Example for an action: strValues "+10" gives operator "+". For conditions the first
            ' character of strValues is not used, because the caller supplies the operator
            ' separately.
            If boolFromAction Then
                operatorSelected = strValues.Substring(0, 1) '* or +

            Else
                'usually for an If condition 
                operatorSelected = strModifier
            End If
            ' Split below replaces this array with its own result, so the declared size only
            ' matters if no Split runs.
            Dim arrParts(3) As String 'probably a better way to do this, but seems to work
            If operatorSelected = "+" Or
                 operatorSelected = "-" Or
                 operatorSelected = "*" Or
                 operatorSelected = "/" Or
                 operatorSelected = "%" Or
                 operatorSelected = "^" Or
                 operatorSelected = "=" Then
                'this could be a normal math condition - the info passed was a true or false value
                'get the number to the right of the * (ex: "*=25" plucks the 25)
                If boolFromAction Then
                    ' A limit of 2 keeps any later copies of the operator inside the right-hand
                    ' text. Example: "+10" splits into "" and "10", so with a starting value of
                    ' 100 the result is 110.
                    arrParts = Split(strValues, operatorSelected, 2)
                    intValueRight = CInt(Condition_ConvertVariables(arrParts(1), "")) 'this is the value we will be using
                Else
                    Try
                        If boolCustomExpression Then
                            'this was a passed-down expression like date/*5 or temperatureC*1.8+32. we don't want to append the value
                            'to the right, it should already be converted into math.
                            Try
                                ' The whole converted expression becomes the right operand. With
                                ' operator "+", the current value is then added to it, not
                                ' replaced.
                                intValueRight = CInt(Condition_ConvertVariables(strValues, ""))
                            Catch ex As OverflowException
                                ' Only CInt's range errors land here. Any other conversion failure
                                ' falls to the general catch just below.
                                strErrorBack = " - ERROR - The value caused an Overflow Exception:'" & intVariableVal & strValues & "'.  Numerical values must be between -2147483648 to 2147483647.  Smaller or larger numbers will fail."
                                boolRunErrors = True
                                Exit Function
                            Catch ex As Exception
                                strErrorBack = " - FAILURE to find compatible math equation within '" & intVariableVal & strValues & "'.  Formatting may be incorrect. A correct example is '%RETURN%+10'.  An incorrect example is '%RETURN%+10::"
                                boolRunErrors = True
                                Exit Function
                            End Try
                        Else
                            ' Substring(0, 2) throws on text shorter than two characters. That
                            ' exception is caught by the general handler of the enclosing Try.
                            strAdditionalLeft = strValues.Substring(0, 2)
                            strAdditionalRight = strValues.Substring(1)
                            ' Condition format is left::operator::right. Example: "100::=::300"
                            ' gives "100", "=" and "300". With a limit of 3, "1::=::2::3" leaves
                            ' "2::3" as the third part, which then fails CInt and reaches the
                            ' InvalidCastException handler.
                            arrParts = Split(strValues, "::", 3, CompareMethod.Binary)
                            If arrParts.Count <> 3 Then
                                strErrorBack = " - FAILURE to find compatible math equation within '" & strValues & "'.  Formatting may be incorrect. A correct example is '100::=::300'.  Each value is seperated via :: delim value"
                                boolRunErrors = True
                                Exit Function
                            Else
                                ' The middle part is only stored here. It is validated later, in
                                ' the comparison block at the end, which reports an unknown
                                ' operator.
                                strOperator = arrParts(1)
                                intValueRight = CInt(Condition_ConvertVariables(arrParts(0), ""))
                                intCompareValue = CInt(Condition_ConvertVariables(arrParts(2), ""))
                            End If
                        End If
                    Catch ex As InvalidCastException
                        ' Both parts are named because either conversion, left or right, may have
                        ' raised the exception.
                        strErrorBack = " - FAILURE to convert variable string to a number '" & arrParts(0) & "' or '" & arrParts(2) & "'. Check your variable values are numeric and are correctly formatted '100::=::300'. Each value is seperated via :: delim value"
                        boolRunErrors = True
                        Exit Function
                    Catch ex As Exception
                        strErrorBack = " - FAILURE to define math equation with " & strValues & ".  Formatting may be incorrect. A correct example is '100::=::300'.  Each value is seperated via :: delim value. This error is unexpected: " & ex.Message
                        boolRunErrors = True
                        Exit Function
                    End Try
                End If

                ' In the condition path, this arithmetic runs before the comparison. Example:
                ' modifier "+", strValues "5::>::12", value 10 gives 10+5=15, then 15>12 returns
                ' -1. With modifier "=" the value becomes 5, and 5>12 returns 0.
                If operatorSelected = "+" Then
                    intVariableVal += intValueRight
                ElseIf operatorSelected = "-" Then
                    intVariableVal -= intValueRight
                ElseIf operatorSelected = "*" Then
                    intVariableVal *= intValueRight
                ElseIf operatorSelected = "=" Then
                    ' "=" discards the incoming value and keeps only the right operand.
                    intVariableVal = intValueRight
                ElseIf operatorSelected = "/" Then
                    ' Integer "/" in VB produces a Double, which is rounded back to Integer with
                    ' banker's rounding. For example, 7/2=3.5 becomes 4 and 5/2=2.5 becomes 2.
                    ' Dividing by zero gives Infinity, whose conversion throws an
                    ' OverflowException that the outer ArithmeticException handler catches.
                    intVariableVal /= intValueRight
                ElseIf operatorSelected = "^" Then
                    '^ POW
                    If boolFromAction Or boolCustomExpression Then

                    Else
                        ' In the plain condition path the exponent is re-read, from the text after
                        ' "^" or from the left part. The power is computed as a Double, so CInt
                        ' rounds the result: 2^10=1024, but 2^-1=0.5 becomes 0, and results beyond
                        ' the Integer range raise an OverflowException.
                        If strAdditionalLeft = "^%" Then
                            intValueRight = CInt(Condition_ConvertVariables(strAdditionalRight, ""))
                        Else
                            intValueRight = CInt(Condition_ConvertVariables(arrParts(0), ""))
                        End If
                    End If
                    'CInt used to convert results from Double into Integer
                    intVariableVal = CInt(intVariableVal ^ intValueRight)
                ElseIf operatorSelected = "%" Then
                    ' Integer Mod by zero throws DivideByZeroException, an ArithmeticException
                    ' that the outer handler catches. The sign follows the dividend: -7 Mod 3 is
                    ' -1.
                    If boolFromAction Or boolCustomExpression Then
                        EventArrayAdd("43|evt|Macro condition - " & intVariableVal & " MOD " & intValueRight & "|evt|2", "macro")
                        intVariableVal = intVariableVal Mod intValueRight
                    Else
                        ' As in the ^ branch, the divisor is taken from the text after the leading
                        ' "%" when the string begins "%%", and otherwise from the left "::" part.
                        If strAdditionalLeft = "%%" Then
                            intValueRight = CInt(Condition_ConvertVariables(strAdditionalRight, ""))
                            EventArrayAdd("43|evt|Macro condition - " & intVariableVal & " MOD " & intValueRight & "|evt|2", "macro")
                            intVariableVal = intVariableVal Mod intValueRight
                        Else
                            intValueRight = CInt(Condition_ConvertVariables(arrParts(0), ""))
                            EventArrayAdd("43|evt|Macro condition - " & intVariableVal & " MOD " & intValueRight & "|evt|2", "macro")
                            intVariableVal = intVariableVal Mod intValueRight
                        End If
                    End If
                End If

            ElseIf operatorSelected.ToUpper = "X" Then
                ' This branch reads strValues even when the operator came from strModifier, so in
                ' a condition it applies to the whole condition text.
                If strValues.Length < 3 Then
                    strErrorBack = " - Condition failed while calcularing the arithmetric.  X is not valid.  Did you mean * for multiply or XOR for logical exclusion?"
                    boolRunErrors = True
                    Exit Function
                Else
                    strAdditionalLeft = strValues.Substring(0, 3)
                    strAdditionalRight = strValues.Substring(3)
                    ' The keyword check ignores case. The operand follows directly with no
                    ' separator. Example: "XOR5" on 12 gives 12 Xor 5 = 9 (1100 xor 0101 = 1001).
                    If strAdditionalLeft.ToUpper = "XOR" Then
                        intValueRight = CInt(Condition_ConvertVariables(strAdditionalRight, ""))
                        EventArrayAdd("43|evt|Macro condition - " & intVariableVal & " XOR " & intValueRight & "|evt|2", "macro")
                        intVariableVal = intVariableVal Xor intValueRight
                    Else
                        ' This error path does not exit, so the closing block still runs and, for
                        ' an action, returns the value unchanged.
                        strErrorBack = " - Condition failed while calcularing the arithmetric.  X is not valid.  Did you mean * for multiply or XOR for logical exclusion?"
                        boolRunErrors = True
                    End If
                End If
            ElseIf operatorSelected.ToUpper = "P" Then
                If strValues.Length < 3 Then
                    strErrorBack = " - Condition failed while calcularing the arithmetric.  Did you mean POW to raise to the power of?"
                    boolRunErrors = True
                    Exit Function
                Else
                    strAdditionalLeft = strValues.Substring(0, 3)
                    strAdditionalRight = strValues.Substring(3)
                    ' Example: "POW3" on 2 gives 8. Rounding and overflow behave as in the ^
                    ' branch.
                    If strAdditionalLeft.ToUpper = "POW" Then
                        intValueRight = CInt(Condition_ConvertVariables(strAdditionalRight, ""))
                        EventArrayAdd("43|evt|Macro condition - " & intVariableVal & " POW " & intValueRight & "|evt|2", "macro")
                        intVariableVal = CInt(intVariableVal ^ intValueRight)
                    Else
                        strErrorBack = " - Condition failed while calcularing the arithmetric.  Did you mean POW to raise to the power of?"
                        boolRunErrors = True
                    End If
                End If
            ElseIf operatorSelected.ToUpper = "M" Then
                If strValues.Length < 3 Then
                    strErrorBack = " - Condition failed while calcularing the arithmetric.  Did you mean MAX to return the larger of two numbers or MIN to return the smaller of two numbers?"
                    boolRunErrors = True
                    Exit Function
                Else
                    strAdditionalLeft = strValues.Substring(0, 3)
                    strAdditionalRight = strValues.Substring(3)
                    ' Example: "MAX10" on 25 keeps 25, and "MIN10" on 25 gives 10.
                    If strAdditionalLeft.ToUpper = "MAX" Then
                        intValueRight = CInt(Condition_ConvertVariables(strAdditionalRight, ""))
                        EventArrayAdd("43|evt|Macro condition - " & intVariableVal & " MAX " & intValueRight & "|evt|2", "macro")
                        intVariableVal = Math.Max(intVariableVal, intValueRight)
                    ElseIf strAdditionalLeft.ToUpper = "MIN" Then
                        intValueRight = CInt(Condition_ConvertVariables(strAdditionalRight, ""))
                        EventArrayAdd("43|evt|Macro condition - " & intVariableVal & " MIN " & intValueRight & "|evt|2", "macro")
                        intVariableVal = Math.Min(intVariableVal, intValueRight)
                    Else
                        strErrorBack = " - Condition failed while calcularing the arithmetric.  Did you mean MAX to return the larger of two numbers or MIN to return the smaller of two numbers?"
                        boolRunErrors = True
                    End If
                End If
            ElseIf operatorSelected.ToUpper = "S" Then
                ' This is set when the text is exactly "SQRT", meaning the current value itself is
                ' the number to root.
                Dim boolCommand As Boolean = False
                If strValues.Length < 4 Then
                    strErrorBack = " - Condition failed while calcularing the arithmetric.  Did you mean SIGN to extract the SIGN(X) value? or SQRT to calculate the square root?"
                    boolRunErrors = True
                    Exit Function
                Else
                    ' A bare four-character "SQRT" takes the current value as its operand. "SQRT"
                    ' followed by digits roots those digits instead and ignores the current value.
                    If strValues.Length = 4 Then
                        If strValues.ToUpper = "SQRT" Then
                            'this is how we can access SQRT while using %RETURN% math modifiers.  "" value or nothing after will not do a SQRT for the int,
                            'but SQRT wtihout a value following it will.
                            boolCommand = True
                            strAdditionalRight = CStr(intVariableVal)
                        End If
                    End If
                    strAdditionalLeft = strValues.Substring(0, 4)
                    If strAdditionalLeft.ToUpper = "SIGN" Then
                        EventArrayAdd("43|evt|Macro condition - SIGN " & intVariableVal & "|evt|2", "macro")
                        ' Math.Sign collapses the value to -1, 0 or 1. Any characters after "SIGN"
                        ' are ignored.
                        intVariableVal = Math.Sign(intVariableVal)
                    ElseIf strAdditionalLeft.ToUpper = "SQRT" Then
                        'some square roots arent integers so returning the square root into the int makes little sense.. but we'll cast it as int anyway
                        If boolCommand = False Then
                            EventArrayAdd("43|evt|Macro condition - SQRT " & intVariableVal & "|evt|2", "macro")
                            strAdditionalRight = strValues.Substring(4)
                        End If

                        ' CInt(Math.Sqrt(...)) rounds to the nearest integer. Example: "SQRT" on
                        ' 10 gives 3, and "SQRT20" gives 4. A negative operand yields NaN, which
                        ' CInt rejects with an OverflowException that the outer handler catches.
                        intValueRight = CInt(Condition_ConvertVariables(strAdditionalRight, ""))
                        EventArrayAdd("43|evt|Macro condition - SQRT " & intVariableVal & "|evt|2", "macro")
                        intVariableVal = CInt(Math.Sqrt(intValueRight))
                    Else
                        strErrorBack = " - Condition failed while calcularing the arithmetric.  Did you mean SIGN to extract the SIGN(X) value?"
                        boolRunErrors = True
                    End If
                End If
            Else
                'boolean match as true, strValue evaulates to 1 (meaning condition met/true)
                intValueRight = CInt(Condition_ConvertVariables(strValues, ""))
                ' Any other leading character treats the whole text as a number that replaces the
                ' value. Only ArithmeticException is caught around this, so non-numeric text makes
                ' CInt throw InvalidCastException, which goes to the caller.
                intVariableVal = intValueRight
            End If
        Catch ex As ArithmeticException
            ' After an arithmetic failure the assignment never happened, so the value keeps its
            ' last good state. Execution still continues to the closing block below.
            strErrorBack = " - Condition failed while calcularing the arithmetric.  The number returned was too big or too small for the variable to hold"
            boolRunErrors = True
        End Try

        ' Actions return the value itself, even after an error was recorded above.
        If boolFromAction Then
            EventArrayAdd("43|evt|Macro condition: " & intVariableValOriginal & " to " & strValues & " = " & intVariableVal & "|evt|2", "macro")
            Condition_Run_DefineIntMath = (intVariableVal)
        Else
            ' Custom expressions skip the comparison, because no "::" parts and no comparison
            ' operator were parsed.
            If boolCustomExpression Then
                Condition_Run_DefineIntMath = intVariableVal
                Exit Function
            Else
                'the third part is usually the comparison value () 3 broken down by Condition_ConvertVariables from %MyVar%
                If strOperator = "=" Then
                    'boolean match as true, strValue evaulates to 1 (meaning condition met/true)
                    EventArrayAdd("43|evt|Macro condition - " & intVariableVal & "=" & intCompareValue & "|evt|2", "macro")
                    If intVariableVal = intCompareValue Then
                        ' -1 is used for true because that is VB's Integer form of True, and 0 is
                        ' used for false.
                        Condition_Run_DefineIntMath = -1
                    Else
                        Condition_Run_DefineIntMath = 0
                    End If
                ElseIf strOperator = "!=" Then
                    EventArrayAdd("43|evt|Macro condition - " & intVariableVal & "!=" & intCompareValue & "|evt|2", "macro")
                    If intVariableVal <> intCompareValue Then
                        Condition_Run_DefineIntMath = -1
                    Else
                        Condition_Run_DefineIntMath = 0
                    End If
                ElseIf strOperator = "<" Then
                    EventArrayAdd("43|evt|Macro condition - " & intVariableVal & "<" & intCompareValue & "|evt|2", "macro")
                    If intVariableVal < intCompareValue Then
                        Condition_Run_DefineIntMath = -1
                    Else
                        Condition_Run_DefineIntMath = 0
                    End If
                ElseIf strOperator = "<=" Then
                    EventArrayAdd("43|evt|Macro condition - " & intVariableVal & "<=" & intCompareValue & "|evt|2", "macro")
                    If intVariableVal <= intCompareValue Then
                        Condition_Run_DefineIntMath = -1
                    Else
                        Condition_Run_DefineIntMath = 0
                    End If
                ElseIf strOperator = ">" Then
                    EventArrayAdd("43|evt|Macro condition - " & intVariableVal & ">" & intCompareValue & "|evt|2", "macro")
                    If intVariableVal > intCompareValue Then
                        Condition_Run_DefineIntMath = -1
                    Else
                        Condition_Run_DefineIntMath = 0
                    End If
                ElseIf strOperator = ">=" Then
                    EventArrayAdd("43|evt|Macro condition - " & intVariableVal & ">=" & intCompareValue & "|evt|2", "macro")
                    If intVariableVal >= intCompareValue Then
                        Condition_Run_DefineIntMath = -1
                    Else
                        Condition_Run_DefineIntMath = 0
                    End If
                Else
                    ' Reached when the middle "::" part is not one of the six listed operators,
                    ' with or without surrounding spaces. The function exits with 0.
                    strErrorBack = " - FAILED to find a valid operator within " & strValues & ". Valid operators are '=,!=,<,<=,>,>='.  Format example is '100::=::%INTEGER2% "
                    boolRunErrors = True
                    Exit Function
                End If
            End If
        End If
    End Function

End Class
