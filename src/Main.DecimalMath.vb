' Evaluates the numeric steps of macro conditions and actions on Decimal values inside the Main
' form. Condition_Run_DefineDecMath takes a current variable value and an expression and applies
' one operator: + - * / % ^ =, or XOR, POW, MAX, MIN, SIGN or SQRT. It then either returns the new
' value or, in comparison mode, returns -1 or 0 for a test written with '::' delimiters. Each step
' is logged through EventArrayAdd, and failures are reported through the shared strErrorBack and
' boolRunErrors fields instead of being thrown. Condition_CheckWholeVariableResultsForVars is a
' separate text test for variable-definition phrases.
Partial Public Class Main
    Inherits Form


    ''' <summary>
    ''' The flags select one of three modes. With boolFromAction, the operator is the first
    ''' character of strValues and the result is the new value. With boolCustomExpression, the
    ''' operator comes from strModifier, all of strValues is the operand, and the result is again
    ''' the new value. Otherwise strModifier is the operator, strValues has the form
    ''' 'value::comparison::expected', and the result is -1 if the comparison holds or 0 if not,
    ''' matching VB's numeric True and False. A failure that leaves through Exit Function returns 0,
    ''' the Decimal default.
    ''' </summary>
    Private Function Condition_Run_DefineDecMath(ByVal strValues As String, ByVal decVariableVal As Decimal, Optional ByVal boolFromAction As Boolean = True, Optional ByVal strModifier As String = "", Optional ByVal boolCustomExpression As Boolean = False) As Decimal
        ' Starts as the incoming value, so operators with no branch, and error paths that don't
        ' exit, hand back the value unchanged.
        Dim decMatchedVar As Decimal = decVariableVal
        Dim decNum1, decNum2 As Decimal
        Dim strMathOriginal As String
        Dim strMathOperator As String
        Dim strModifier2 As String = ""
        Dim strModifier3 As String = ""
        Dim boolIncr As Boolean
        Try
            'do the math as stated in the action
            strValues = Condition_ConvertVariables(strValues, "")

            ' Only this mode reads the operator from the text; the other modes take it from
            ' strModifier, so strValues there holds only operands.
            If boolFromAction Then
                ' The outer Try catches only ArithmeticException, so an empty strValues in action
                ' mode makes Substring throw out of the function.
                strMathOperator = strValues.Substring(0, 1) 'capture first character as the mathematic function desired
            Else
                strMathOperator = strModifier
            End If
            ' Split replaces this array, so the declared size has no effect on the indexes read
            ' later.
            Dim strValue(3) As String
            If strMathOperator = "+" Or strMathOperator = "-" Or strMathOperator = "*" _
                    Or strMathOperator = "/" Or strMathOperator = "%" Or strMathOperator = "^" _
                    Or strMathOperator = "=" Then
                'do the math as stated in the action
                If boolFromAction Then
                    ' A limit of 2 cuts only at the first occurrence, so the operand keeps any
                    ' later copies of the operator. For '+10' on 5 the parts are '' and '10',
                    ' decNum2 is 10 and the result is 15. For '--5' the operand is '-5', so 5
                    ' minus -5 gives 10.
                    strValue = Split(strValues, strMathOperator, 2)
                    decNum2 = CDec(Condition_ConvertVariables(strValue(1), ""))
                Else
                    'need to catch if a custom operator has been initiated, differs from, and therefore does not follow the same syntax as hard coded operators ** %%
                    Try
                        If boolCustomExpression Then
                            Try
                                ' The whole string is the operand; strModifier '*' with strValues
                                ' '3' on 4 gives 12.
                                decNum2 = CDec(Condition_ConvertVariables(strValues, ""))
                            Catch ex As OverflowException
                                strErrorBack = " - ERROR - The value caused an Overflow Exception:'" & decVariableVal & strValues & "'.  Numerical values must be between -2147483648 to 2147483647.  Smaller or larger numbers will fail."
                                boolRunErrors = True
                                Exit Function
                            Catch ex As Exception
                                strErrorBack = " - FAILURE to find compatible math equation within '" & decVariableVal & strValues & "'.  Formatting may be incorrect. A correct example is '%RETURN%+10'.  An incorrect example is '%RETURN%+10::"
                                boolRunErrors = True
                                Exit Function
                            End Try
                        Else
                            ' Read before the split so the ^ and % branches can check for the '^%'
                            ' and '%%' forms. A string shorter than two characters throws here and
                            ' is reported by the general handler below.
                            strModifier2 = strValues.Substring(0, 2)
                            strModifier3 = strValues.Substring(1)
                            ' A limit of 3 keeps any further '::' inside the expected value. For
                            ' '100::>=::300', decNum2 is 100, strMathOriginal is '>=' and decNum1
                            ' is 300.
                            strValue = Split(strValues, "::", 3)
                            If strValue.Count <> 3 Then
                                strErrorBack = " - FAILURE to find compatible math equation within '" & strValues & "'.  Formatting may be incorrect. A correct example is '100::=::300'.  Each value is seperated via :: delim value"
                                boolRunErrors = True
                                Exit Function
                            End If
                            strMathOriginal = strValue(1) 'the original equation intent (=>)=
                            ' The first field becomes the operand for the operator in strModifier;
                            ' with '=' it simply replaces the incoming value, so the test compares
                            ' that field with the expected one.
                            decNum2 = CDec(Condition_ConvertVariables(strValue(0), "")) 'the original value (query)
                            decNum1 = CDec(Condition_ConvertVariables(strValue(2), "")) 'the expected value
                        End If
                    Catch ex As InvalidCastException
                        ' Failed string-to-number conversions are reported here.
                        'numerals requested to be converted - bad entry
                        strErrorBack = " - FAILURE to convert variable string to a number '" & strValue(0) & "' or '" & strValue(2) & "'. Check your variable values are numeric and are correctly formatted '100::=::300'. Each value is seperated via :: delim value"
                        boolRunErrors = True
                        Exit Function
                    Catch ex As Exception
                        strErrorBack = " - FAILURE to define math equation with " & strValues & ".  Formatting may be incorrect. A correct example is '100::=::300'.  Each value is seperated via :: delim value. This error is unexpected: " & ex.Message
                        boolRunErrors = True
                        Exit Function
                    End Try


                End If

                'do math
                If strMathOperator = "+" Then
                    decMatchedVar = decMatchedVar + decNum2
                ElseIf strMathOperator = "-" Then
                    decMatchedVar = decMatchedVar - decNum2
                ElseIf strMathOperator = "=" Then
                    decMatchedVar = decNum2
                ElseIf strMathOperator = "*" Then
                    decMatchedVar = decMatchedVar * decNum2
                ElseIf strMathOperator = "/" Then
                    ' Division or Mod by zero raises DivideByZeroException, which is an
                    ' ArithmeticException, so it lands in the outer handler and gets its
                    ' too-big-or-too-small message.
                    decMatchedVar = decMatchedVar / decNum2
                ElseIf strMathOperator = "^" Then
                    ' In comparison mode decNum2 is read again. In the '^%' form the exponent is
                    ' everything in strValues after its first character; otherwise it is the first
                    ' field again, the same value already parsed.
                    If Not boolFromAction Then
                        If strModifier2 = "^%" Then
                            decNum2 = CDec(Condition_ConvertVariables(strModifier3, ""))
                        Else
                            If Not boolCustomExpression Then decNum2 = CDec(Condition_ConvertVariables(strValue(0), ""))
                        End If
                    End If
                    ' VB's ^ works in Double, so CDec converts the result back. A result too large
                    ' for Decimal throws OverflowException, which is caught below. For example, 3
                    ' with exponent 2 gives 9.
                    decMatchedVar = CDec(decMatchedVar ^ decNum2)
                ElseIf strMathOperator = "%" Then
                    'MOD
                    If boolFromAction Then
                        EventArrayAdd("43|evt|Macro condition - " & decMatchedVar & " MOD " & decNum2 & "|evt|2", "macro")
                        ' Decimal Mod keeps the sign of the dividend: 10 Mod 3 is 1 and -10 Mod 3
                        ' is -1.
                        decMatchedVar = CDec(decMatchedVar Mod decNum2)
                    Else
                        ' In the '%%' form the divisor is the text after the first character, so
                        ' '%%3' on 10 gives 1.
                        If strModifier2 = "%%" Then
                            decNum2 = CDec(Condition_ConvertVariables(strModifier3, ""))
                            EventArrayAdd("43|evt|Macro condition - " & decMatchedVar & " MOD " & decNum2 & "|evt|2", "macro")
                            decMatchedVar = CDec(decMatchedVar Mod decNum2)
                        Else
                            If Not boolCustomExpression Then decNum2 = CDec(Condition_ConvertVariables(strValue(0), ""))
                            EventArrayAdd("43|evt|Macro condition - " & decMatchedVar & " MOD " & decNum2 & "|evt|2", "macro")
                            decMatchedVar = CDec(decMatchedVar Mod decNum2)
                        End If
                    End If
                End If
            ElseIf strMathOperator.ToUpper = "X" Then
                ' The keyword is read from strValues, not from strMathOperator, so at least three
                ' characters are needed before the Substring calls.
                If strValues.Length < 3 Then
                    strErrorBack = " - Condition failed while calcularing the arithmetric.  X is not valid.  Did you mean * for multiply or XOR for logical exclusion?"
                    boolRunErrors = True
                    Exit Function
                End If
                strModifier2 = strValues.Substring(0, 3)
                strModifier3 = strValues.Substring(3)
                If strModifier2.ToUpper = "XOR" Then
                    decNum2 = CDec(Condition_ConvertVariables(strModifier3, ""))
                    EventArrayAdd("43|evt|Macro condition - " & decMatchedVar & " XOR " & decNum2 & "|evt|2", "macro")
                    ' CLng rounds each side to a whole number, halves to even, before the bitwise
                    ' XOR, so the result has no fraction: 5 XOR 6 gives 3, and 2.5 is taken as 2.
                    decMatchedVar = CLng(decMatchedVar) Xor CLng(decNum2)
                Else
                    ' No Exit Function here, so execution reaches the final block and, in action
                    ' mode, returns the value unchanged.
                    strErrorBack = " - Condition failed while calcularing the arithmetric.  X is not valid.  Did you mean * for multiply or XOR for logical exclusion?"
                    boolRunErrors = True
                End If
            ElseIf strMathOperator.ToUpper = "P" Then
                If strValues.Length < 3 Then
                    strErrorBack = " - Condition failed while calcularing the arithmetric.  Did you mean POW to raise to the power of?"
                    boolRunErrors = True
                    Exit Function
                End If
                strModifier2 = strValues.Substring(0, 3)
                strModifier3 = strValues.Substring(3)
                ' Same Double round trip as ^, so 'POW2' on 3 gives 9.
                If strModifier2.ToUpper = "POW" Then
                    decNum2 = CDec(Condition_ConvertVariables(strModifier3, ""))
                    EventArrayAdd("43|evt|Macro condition - " & decMatchedVar & " POW " & decNum2 & "|evt|2", "macro")
                    decMatchedVar = CDec(decMatchedVar ^ decNum2)
                Else
                    strErrorBack = " - Condition failed while calcularing the arithmetric.  Did you mean POW to raise to the power of?"
                    boolRunErrors = True
                End If
            ElseIf strMathOperator.ToUpper = "M" Then
                If strValues.Length < 3 Then
                    strErrorBack = " - Condition failed while calcularing the arithmetric.  Did you mean MAX to return the larger of two numbers or MIN to return the smaller of two numbers?"
                    boolRunErrors = True
                    Exit Function
                End If
                strModifier2 = strValues.Substring(0, 3)
                strModifier3 = strValues.Substring(3)
                ' 'MAX10' on 4 gives 10; anything after the three-letter keyword is the second
                ' operand.
                If strModifier2.ToUpper = "MAX" Then
                    decNum2 = CDec(Condition_ConvertVariables(strModifier3, ""))
                    ' Both values keep their fractions. For example
                    ' MAX of 2.7 and 1 gives 2.7.
                    Dim dec1 As Decimal = decMatchedVar
                    Dim dec2 As Decimal = decNum2
                    EventArrayAdd("43|evt|Macro condition - " & decMatchedVar & " MAX " & decNum2 & "|evt|2", "macro")
                    decMatchedVar = CDec(Math.Max(dec1, dec2))
                ElseIf strModifier2.ToUpper = "MIN" Then
                    ' 'MIN10' on 4 gives 4.
                    decNum2 = CDec(Condition_ConvertVariables(strModifier3, ""))
                    Dim dec1 As Decimal = decMatchedVar
                    Dim dec2 As Decimal = decNum2
                    EventArrayAdd("43|evt|Macro condition - " & decMatchedVar & " MIN " & decNum2 & "|evt|2", "macro")
                    decMatchedVar = CDec(Math.Min(dec1, dec2))
                Else
                    strErrorBack = " - Condition failed while calcularing the arithmetric.  Did you mean MAX to return the larger of two numbers or MIN to return the smaller of two numbers?"
                    boolRunErrors = True
                End If
            ElseIf strMathOperator.ToUpper = "S" Then
                ' SIGN and SQRT both need four characters before the keyword can be read.
                If strValues.Length < 4 Then
                    strErrorBack = " - Condition failed while calcularing the arithmetric.  Did you mean SIGN to extract the SIGN(X) value? or SQRT to calculate the square root?"
                    boolRunErrors = True
                    Exit Function
                ElseIf strValues.Length = 4 Then 'hacked method to handle sqrt %%
                    ' A bare 'SQRT' takes the root of the current value: its text goes into
                    ' strModifier3, and boolIncr stops an operand from being read out of
                    ' strValues. 'SQRT' on 16 gives 4, while 'SQRT25' gives 5 whatever the current
                    ' value.
                    If strValues.ToUpper = "SQRT" Then
                        boolIncr = True
                        strModifier3 = CStr(decMatchedVar)
                    End If
                End If

                strModifier2 = strValues.Substring(0, 4)
                ' Characters after SIGN are ignored; -3 gives -1, 0 gives 0 and 2.5 gives 1.
                If strModifier2.ToUpper = "SIGN" Then
                    EventArrayAdd("43|evt|Macro condition - SIGN " & decMatchedVar & "|evt|2", "macro")
                    decMatchedVar = CDec(Math.Sign(decMatchedVar))
                ElseIf strModifier2.ToUpper = "SQRT" Then
                    If boolIncr = False Then
                        EventArrayAdd("43|evt|Macro condition - SQRT " & decMatchedVar & "|evt|2", "macro")
                        strModifier3 = strValues.Substring(4)
                    End If
                    decNum2 = CDec(Condition_ConvertVariables(strModifier3, ""))
                    ' Math.Sqrt works in Double, so the root may carry binary rounding before CDec
                    ' converts it back.
                    Dim dec1 As Double = CDbl(decNum2)
                    EventArrayAdd("43|evt|Macro condition - SQRT " & decMatchedVar & "|evt|2", "macro")
                    decMatchedVar = CDec(Math.Sqrt(dec1))
                Else
                    strErrorBack = " - Condition failed while calcularing the arithmetric.  Did you mean SIGN to extract the SIGN(X) value?"
                    boolRunErrors = True
                End If
            Else
                ' Any other leading character means plain assignment, so '42' on 5 gives 42.
                ' Non-numeric text makes CDec throw InvalidCastException, which passes to the
                ' caller because only ArithmeticException is caught here.
                decNum2 = CDec(Condition_ConvertVariables(strValues, ""))
                decMatchedVar = decNum2
            End If
        Catch ex As ArithmeticException
            strErrorBack = " - Condition failed while calcularing the arithmetric.  The number returned was too big or too small for the variable to hold"
            boolRunErrors = True
        End Try


        ' Paths that set boolRunErrors without exiting still arrive here, so in action mode the
        ' returned value can look valid; the flag, not the return value, marks the failure.
        If boolFromAction Then
            EventArrayAdd("43|evt|Macro condition: " & decVariableVal & " to " & strValues & " = " & decMatchedVar & "|evt|2", "macro")

            Condition_Run_DefineDecMath = decMatchedVar
        Else
            If boolCustomExpression Then 'new expression variable evaluator
                Condition_Run_DefineDecMath = decMatchedVar
            Else
                ' The middle field is compared as exact text, so an operator with spaces around it
                ' falls to the error branch. Example: strModifier '=' with '100::>=::300' sets the
                ' value to 100, and 100 >= 300 is false, giving 0.
                If strMathOriginal = "=" Then
                    EventArrayAdd("43|evt|Macro condition - " & decMatchedVar & "=" & decNum1 & "|evt|2", "macro")
                    If decMatchedVar = decNum1 Then
                        Condition_Run_DefineDecMath = -1
                    Else
                        Condition_Run_DefineDecMath = 0
                    End If
                ElseIf strMathOriginal = "!=" Then
                    EventArrayAdd("43|evt|Macro condition - " & decMatchedVar & "!=" & decNum1 & "|evt|2", "macro")
                    If decMatchedVar <> decNum1 Then
                        Condition_Run_DefineDecMath = -1
                    Else
                        Condition_Run_DefineDecMath = 0
                    End If
                ElseIf strMathOriginal = "<" Then
                    EventArrayAdd("43|evt|Macro condition - " & decMatchedVar & "<" & decNum1 & "|evt|2", "macro")
                    If decMatchedVar < decNum1 Then
                        Condition_Run_DefineDecMath = -1
                    Else
                        Condition_Run_DefineDecMath = 0
                    End If
                ElseIf strMathOriginal = "<=" Then
                    EventArrayAdd("43|evt|Macro condition - " & decMatchedVar & "<=" & decNum1 & "|evt|2", "macro")
                    If decMatchedVar <= decNum1 Then
                        Condition_Run_DefineDecMath = -1
                    Else
                        Condition_Run_DefineDecMath = 0
                    End If
                ElseIf strMathOriginal = ">" Then
                    EventArrayAdd("43|evt|Macro condition - " & decMatchedVar & ">" & decNum1 & "|evt|2", "macro")
                    If decMatchedVar > decNum1 Then
                        Condition_Run_DefineDecMath = -1
                    Else
                        Condition_Run_DefineDecMath = 0
                    End If
                ElseIf strMathOriginal = ">=" Then
                    EventArrayAdd("43|evt|Macro condition - " & decMatchedVar & ">=" & decNum1 & "|evt|2", "macro")
                    If decMatchedVar >= decNum1 Then
                        Condition_Run_DefineDecMath = -1
                    Else
                        Condition_Run_DefineDecMath = 0
                    End If
                Else
                    strErrorBack = " - FAILED to find a valid operator within " & strValues & ". Valid operators are '=,!=,<,<=,>,>='.  Format example is '100::=::%INTEGER2% "
                    boolRunErrors = True
                End If
            End If

        End If

    End Function

    ''' <summary>
    ''' Many of the if/while conditions would evaluate formula variables as existing variables that need to be found, 
    ''' this allows them to be filtered out
    ''' </summary>
    ''' <param name="strValue"></param>
    ''' <returns></returns>
    Public Function Condition_CheckWholeVariableResultsForVars(ByVal strValue As String) As Boolean
        ' Matching is case-insensitive through ToUpper and works by substring containment. So
        ' 'define string variable' and a plain 'Integer Variable' both return True, while 'ARRAY
        ' VARIABLE' alone returns False, because only the 'DEFINE ARRAY VARIABLE' phrase is
        ' listed. Or evaluates every test instead of stopping at the first match.
        If strValue.ToUpper.Contains("DEFINE STRING VARIABLE") Or strValue.ToUpper.Contains("DEFINE INTEGER VARIABLE") _
        Or strValue.ToUpper.Contains("DEFINE ARRAY VARIABLE") Or strValue.ToUpper.Contains("DEFINE DECIMAL VARIABLE") _
        Or strValue.ToUpper.Contains("DEFINE PIXEL RANGE VARIABLE") Or strValue.ToUpper.Contains("PIXEL VARIABLE") _
        Or strValue.ToUpper.Contains("STRING VARIABLE") Or strValue.ToUpper.Contains("INTEGER VARIABLE") Or strValue.ToUpper.Contains("DECIMAL VARIABLE") Then
            Return True
        Else
            Return False
        End If
    End Function


End Class
