' Backs the variables page of the settings form. Five text boxes write typed numbers into slots 0
' to 4 of decMyDecimal, and a click prompt sets intReturn. Hover handlers on labels and checkboxes
' build help text when the mouse enters and pass it to SetText_rtxtOptionsVariables. Several of
' them call Main.Condition_ConvertVariables with sample tokens so the text shows values computed
' at that moment. Every MouseLeave handler calls TABVariablesShow(False). The clipboard hover runs
' Main.Condition_GetClipboard on a separate STA thread and waits for it to finish before reading
' strClipboardText and strClipboardList.
Partial Public Class Settings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Commits the first decimal box into decMyDecimal(0) on every keystroke that leaves a complete
    ''' number. For "2." nothing is stored; typing "5" next gives "2.5", which is stored. If the
    ''' conversion raises an ArithmeticException (OverflowException derives from it), the box is
    ''' reset to 0. That raises TextChanged again with "0", which then stores 0. Any other exception
    ''' is caught and ignored, and the slot keeps its previous value.
    ''' </summary>
    Private Sub txtDecimal_TextChanged(sender As Object, e As EventArgs) Handles txtDecimal.TextChanged
        Try
            ' IsNumeric("") is False, so an emptied box never reaches the indexing below, where
            ' Length - 1 would be -1.
            If IsNumeric(txtDecimal.Text) Then 'This permits edge case entry such as 2.
                ' The Select has no action for "."; only the Case Else branch stores anything. A
                ' trailing point therefore waits for the next digit instead of committing a
                ' half-typed value.
                Select Case txtDecimal.Text(txtDecimal.Text.Length - 1) 'Check if the last character is not a decimal
                    Case "."
                    Case Else
                        ' The string is converted implicitly to the element type of decMyDecimal.
                        ' This box always owns slot 0.
                        decMyDecimal(0) = txtDecimal.Text
                        ' The display is refreshed from here only while boolVariableAutoRefresh is
                        ' False. When it is True, this handler stores the value and leaves the
                        ' display alone.
                        If boolVariableAutoRefresh = False Then _
                            GetVarsinTextBox() 'Update the variable display text for user
                End Select
            End If
        Catch ex As System.ArithmeticException
            'Possibly from an overflow
            txtDecimal.Text = 0
        Catch ex As Exception
            'Some other exception
        End Try
    End Sub

    ''' <summary>
    ''' Same commit rule as the first decimal box, but it targets decMyDecimal(1). For example, "7."
    ''' is held back, while "7.25" is stored.
    ''' </summary>
    Private Sub txtDecimal1_TextChanged(sender As Object, e As EventArgs) Handles txtDecimal1.TextChanged
        Try
            ' A box cleared to empty fails IsNumeric, so nothing is stored and slot 1 keeps its
            ' last value.
            If IsNumeric(txtDecimal1.Text) Then 'This permits edge case entry such as 2.
                ' Only the last character is tested. "1.5" passes even though it contains a point,
                ' because the point is not at the end.
                Select Case txtDecimal1.Text(txtDecimal1.Text.Length - 1) 'Check if the last character is not a decimal
                    Case "."
                    Case Else
                        ' Slot 1 belongs to this box. Changing the index here would make two boxes
                        ' write the same slot.
                        decMyDecimal(1) = txtDecimal1.Text
                        ' The refresh runs after the store, so GetVarsinTextBox reads the value
                        ' just written.
                        If boolVariableAutoRefresh = False Then _
                            GetVarsinTextBox() 'Update the variable display text for user
                End Select

            End If
        Catch ex As System.ArithmeticException
            'Possibly from an overflow
            txtDecimal1.Text = 0
        Catch ex As Exception
            'Some other exception
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for decMyDecimal(2). An overflowing entry resets the box to 0, and the
    ''' handler's own re-entry then stores 0.
    ''' </summary>
    Private Sub txtDecimal2_TextChanged(sender As Object, e As EventArgs) Handles txtDecimal2.TextChanged
        Try
            ' Leading and trailing spaces are judged by IsNumeric, not by this code; whatever it
            ' accepts reaches the conversion below.
            If IsNumeric(txtDecimal2.Text) Then 'This permits edge case entry such as 2.
                ' Indexing the string returns a Char, which is compared against the one-character
                ' string ".".
                Select Case txtDecimal2.Text(txtDecimal2.Text.Length - 1) 'Check if the last character is not a decimal
                    Case "."
                    Case Else
                        ' A conversion failure here jumps straight to the catch blocks, so the
                        ' refresh below is skipped for that keystroke.
                        decMyDecimal(2) = txtDecimal2.Text
                        ' With auto refresh on, the display for slot 2 is not updated by this
                        ' handler.
                        If boolVariableAutoRefresh = False Then _
                            GetVarsinTextBox() 'Update the variable display text for user
                End Select

            End If
        Catch ex As System.ArithmeticException
            'Possibly from an overflow
            txtDecimal2.Text = 0
        Catch ex As Exception
            'Some other exception
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for decMyDecimal(3).
    ''' </summary>
    Private Sub txtDecimal3_TextChanged(sender As Object, e As EventArgs) Handles txtDecimal3.TextChanged
        Try
            ' Text that is not numeric, such as "abc", is ignored without a message, so the slot
            ' silently keeps its earlier value.
            If IsNumeric(txtDecimal3.Text) Then 'This permits edge case entry such as 2.
                ' A value such as "3." is accepted by IsNumeric but held here until another digit
                ' follows.
                Select Case txtDecimal3.Text(txtDecimal3.Text.Length - 1) 'Check if the last character is not a decimal
                    Case "."
                    Case Else
                        ' Slot 3 is written only from this box on this form.
                        decMyDecimal(3) = txtDecimal3.Text
                        ' The refresh depends on the shared flag boolVariableAutoRefresh, so all
                        ' five boxes change behaviour together when it flips.
                        If boolVariableAutoRefresh = False Then _
                            GetVarsinTextBox() 'Update the variable display text for user
                End Select

            End If
        Catch ex As System.ArithmeticException
            'Possibly from an overflow
            txtDecimal3.Text = 0
        Catch ex As Exception
            'Some other exception
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for decMyDecimal(4), the last of the five slots handled on this form.
    ''' </summary>
    Private Sub txtDecimal4_TextChanged(sender As Object, e As EventArgs) Handles txtDecimal4.TextChanged
        Try
            ' An empty or non-numeric box leaves slot 4 untouched.
            If IsNumeric(txtDecimal4.Text) Then 'This permits edge case entry such as 2.
                ' "4." stops here, while "4.0" continues to the store.
                Select Case txtDecimal4.Text(txtDecimal4.Text.Length - 1) 'Check if the last character is not a decimal
                    Case "."
                    Case Else
                        ' The index 4 must stay in step with the control name. Each box maps to
                        ' one slot, from 0 to 4.
                        decMyDecimal(4) = txtDecimal4.Text
                        ' The refresh runs only after a successful store, never on a held-back
                        ' trailing point.
                        If boolVariableAutoRefresh = False Then _
                            GetVarsinTextBox() 'Update the variable display text for user
                End Select

            End If
        Catch ex As System.ArithmeticException
            'Possibly from an overflow
            txtDecimal4.Text = 0
        Catch ex As Exception
            'Some other exception
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user set intReturn by hand. The prompt offers 0 as its default text.
    ''' </summary>
    Private Sub lblReturn_Click(sender As Object, e As EventArgs) Handles lblReturn.Click
        ' InputBox returns an empty string when the user cancels.
        Dim strReturnhelper = InputBox("Enter a custom value for the %RETURN% variable" & vbNewLine & vbNewLine & "Note: This value will be reset to 0 at the start of each macro.  Assigning this variable is useful during a running macro.", "RETURN - Custom Value", 0)
        ' A cancel therefore fails IsNumeric and falls through to the message box, the same as
        ' typed text.
        If IsNumeric(strReturnhelper) Then
            ' Implicit conversion from the prompt's string to the type of intReturn.
            intReturn = strReturnhelper
        Else
            ' Shown for any non-numeric reply, including an empty reply from Cancel, and intReturn
            ' is left unchanged.
            MsgBox("%RETURN% can only be set to numerical values here.  For other expression options, such as other variable assignment or math, declare such via a conditional statement within a running macro.", MsgBoxStyle.Information, "Failure to assign non-numeric string")
        End If
    End Sub

    ''' <summary>
    ''' Help for the variable-save checkbox, shown as the mouse enters it.
    ''' </summary>
    Private Sub chkEnableVariableSaves_MouseEnter(sender As Object, e As EventArgs) Handles chkEnableVariableSaves.MouseEnter
        SetText_rtxtOptionsVariables("Enable variable saves: " & vbNewLine & "Enabling variable saves will save the values of all variables." & vbNewLine & "With this enabled once variables are declared and saved the values will be loaded at the program startup." & vbNewLine & vbNewLine & "When not enabled, values will be empty on startup.")
    End Sub

    ''' <summary>
    ''' Pairs with the MouseEnter above; every leave handler in this class makes this same call.
    ''' </summary>
    Private Sub chkEnableVariableSaves_MouseLeave(sender As Object, e As EventArgs) Handles chkEnableVariableSaves.MouseLeave
        TABVariablesShow(False)
    End Sub

    ''' <summary>
    ''' Help for the clear-on-playback checkbox. Only the text differs from the other hover
    ''' handlers.
    ''' </summary>
    Private Sub chkClearVariablesonPlayback_MouseEnter(sender As Object, e As EventArgs) Handles chkClearVariablesonPlayback.MouseEnter
        SetText_rtxtOptionsVariables("Clear variables on playback: " & vbNewLine & "When enabled all the current values of variables will be flushed before each macro playback.  This requires every macro to redefine variables." & vbNewLine & vbNewLine & "When disabled all variable values are kept as they are defined for each macro.  This is useful for carrying over values for consecutive macro's during playback.")

    End Sub

    ''' <summary>
    ''' Leave handler for the clear-on-playback checkbox.
    ''' </summary>
    Private Sub chkClearVariablesonPlayback_MouseLeave(sender As Object, e As EventArgs) Handles chkClearVariablesonPlayback.MouseLeave
        TABVariablesShow(False)
    End Sub

    ''' <summary>
    ''' The string-variable help text is built in full on each hover, and the same text is repeated
    ''' for lblString1 through lblString4. Changing the wording means editing all five copies.
    ''' </summary>
    Private Sub lblString_MouseEnter(sender As Object, e As EventArgs) Handles lblString.MouseEnter
        SetText_rtxtOptionsVariables("Strings: " & vbNewLine & "String variables are represented within MMM as the keywords %STRING% or %STRING1% through %STRING99%." & vbNewLine & "String variables hold user defined text values that can be used as both output and input within MMM conditional statements." & vbNewLine & vbNewLine & "Here as some examples of use:" & vbNewLine & "2409 | 790 | 200 | Keypress My string variable is equal to %STRING%" & vbNewLine & "IF | STRING VARIABLE | %STRING1% | IS NOT | StartMacro1.mmmacro | DEFINE STRING VARIABLE | StartMacro1.mmmacro" & vbNewLine & "IF | FILE | D:\Macro\%STRING1% | EXIST | RUN VIA CMD /C | rename ""D:\Macro\%STRING1%"" ""%STRING2%_%STRING3%_%RANDOM_1-10%""")

    End Sub

    ''' <summary>
    ''' Leave handler for the first string label.
    ''' </summary>
    Private Sub lblString_MouseLeave(sender As Object, e As EventArgs) Handles lblString.MouseLeave
        TABVariablesShow(False)
    End Sub

    ''' <summary>
    ''' Hover text for the second string label, identical to the first.
    ''' </summary>
    Private Sub lblString1_MouseEnter(sender As Object, e As EventArgs) Handles lblString1.MouseEnter
        SetText_rtxtOptionsVariables("Strings: " & vbNewLine & "String variables are represented within MMM as the keywords %STRING% or %STRING1% through %STRING99%." & vbNewLine & "String variables hold user defined text values that can be used as both output and input within MMM conditional statements." & vbNewLine & vbNewLine & "Here as some examples of use:" & vbNewLine & "2409 | 790 | 200 | Keypress My string variable is equal to %STRING%" & vbNewLine & "IF | STRING VARIABLE | %STRING1% | IS NOT | StartMacro1.mmmacro | DEFINE STRING VARIABLE | StartMacro1.mmmacro" & vbNewLine & "IF | FILE | D:\Macro\%STRING1% | EXIST | RUN VIA CMD /C | rename ""D:\Macro\%STRING1%"" ""%STRING2%_%STRING3%_%RANDOM_1-10%""")
    End Sub

    ''' <summary>
    ''' Leave handler for the second string label.
    ''' </summary>
    Private Sub lblString1_MouseLeave(sender As Object, e As EventArgs) Handles lblString1.MouseLeave
        TABVariablesShow(False)
    End Sub

    ''' <summary>
    ''' Hover text for the third string label.
    ''' </summary>
    Private Sub lblString2_MouseEnter(sender As Object, e As EventArgs) Handles lblString2.MouseEnter
        SetText_rtxtOptionsVariables("Strings: " & vbNewLine & "String variables are represented within MMM as the keywords %STRING% or %STRING1% through %STRING99%." & vbNewLine & "String variables hold user defined text values that can be used as both output and input within MMM conditional statements." & vbNewLine & vbNewLine & "Here as some examples of use:" & vbNewLine & "2409 | 790 | 200 | Keypress My string variable is equal to %STRING%" & vbNewLine & "IF | STRING VARIABLE | %STRING1% | IS NOT | StartMacro1.mmmacro | DEFINE STRING VARIABLE | StartMacro1.mmmacro" & vbNewLine & "IF | FILE | D:\Macro\%STRING1% | EXIST | RUN VIA CMD /C | rename ""D:\Macro\%STRING1%"" ""%STRING2%_%STRING3%_%RANDOM_1-10%""")
    End Sub

    ''' <summary>
    ''' Leave handler for the third string label.
    ''' </summary>
    Private Sub lblString2_MouseLeave(sender As Object, e As EventArgs) Handles lblString2.MouseLeave
        TABVariablesShow(False)
    End Sub

    ''' <summary>
    ''' Hover text for the fourth string label.
    ''' </summary>
    Private Sub lblString3_MouseEnter(sender As Object, e As EventArgs) Handles lblString3.MouseEnter
        SetText_rtxtOptionsVariables("Strings: " & vbNewLine & "String variables are represented within MMM as the keywords %STRING% or %STRING1% through %STRING99%." & vbNewLine & "String variables hold user defined text values that can be used as both output and input within MMM conditional statements." & vbNewLine & vbNewLine & "Here as some examples of use:" & vbNewLine & "2409 | 790 | 200 | Keypress My string variable is equal to %STRING%" & vbNewLine & "IF | STRING VARIABLE | %STRING1% | IS NOT | StartMacro1.mmmacro | DEFINE STRING VARIABLE | StartMacro1.mmmacro" & vbNewLine & "IF | FILE | D:\Macro\%STRING1% | EXIST | RUN VIA CMD /C | rename ""D:\Macro\%STRING1%"" ""%STRING2%_%STRING3%_%RANDOM_1-10%""")
    End Sub

    ''' <summary>
    ''' Leave handler for the fourth string label.
    ''' </summary>
    Private Sub lblString3_MouseLeave(sender As Object, e As EventArgs) Handles lblString3.MouseLeave
        TABVariablesShow(False)
    End Sub

    ''' <summary>
    ''' Hover text for the fifth string label.
    ''' </summary>
    Private Sub lblString4_MouseEnter(sender As Object, e As EventArgs) Handles lblString4.MouseEnter
        SetText_rtxtOptionsVariables("Strings: " & vbNewLine & "String variables are represented within MMM as the keywordS %STRING% or %STRING1% through %STRING99%." & vbNewLine & "String variables hold user defined text values that can be used as both output and input within MMM conditional statements." & vbNewLine & vbNewLine & "Here as some examples of use:" & vbNewLine & "2409 | 790 | 200 | Keypress My string variable is equal to %STRING%" & vbNewLine & "IF | STRING VARIABLE | %STRING1% | IS NOT | StartMacro1.mmmacro | DEFINE STRING VARIABLE | StartMacro1.mmmacro" & vbNewLine & "IF | FILE | D:\Macro\%STRING1% | EXIST | RUN VIA CMD /C | rename ""D:\Macro\%STRING1%"" ""%STRING2%_%STRING3%_%RANDOM_1-10%""")
    End Sub

    ''' <summary>
    ''' Leave handler for the fifth string label.
    ''' </summary>
    Private Sub lblString4_MouseLeave(sender As Object, e As EventArgs) Handles lblString4.MouseLeave
        TABVariablesShow(False)
    End Sub

    ''' <summary>
    ''' Integer-variable help text, repeated across lblInteger through lblInteger4, so a wording
    ''' change must be made in every copy.
    ''' </summary>
    Private Sub lblInteger_MouseEnter(sender As Object, e As EventArgs) Handles lblInteger.MouseEnter
        SetText_rtxtOptionsVariables("Integers: " & vbNewLine & "Integer variables are represented within MMM as the keywords %INTEGER% or %INTEGER1% through %INTEGER99%." & vbNewLine & "Integer variables hold user defined numerical values that can be used as both output and input within MMM conditional statements." & vbNewLine & "Basic arithmetic operation can be performed when defining these integer values. " & vbNewLine & vbNewLine & "Here as some examples of use:" & vbNewLine & "0 | RUN ACTION | DEFINE INTEGER VARIABLE | %INTEGER1%::10" & vbNewLine & "1 | RUN ACTION | DEFINE INTEGER VARIABLE | %INTEGER1%::+100" & vbNewLine & "2 | IF | INTEGER VARIABLE | %INTEGER1% | GREATER THAN | 100 | MESSAGE PROMPT | %INTEGER1% is Greater Than 100::Message Prompt Title" & vbNewLine & "3 | IF | FOLDER FILE COUNT | D:\Macro | GREATER THAN | %INTEGER4% | RUN VIA CMD /C | D:\backup.bat")
    End Sub

    ''' <summary>
    ''' Leave handler for the first integer label.
    ''' </summary>
    Private Sub lblInteger_MouseLeave(sender As Object, e As EventArgs) Handles lblInteger.MouseLeave
        TABVariablesShow(False)
    End Sub

    ''' <summary>
    ''' The handler name carries the numeric suffix, while the Handles clause binds it to
    ''' lblInteger1. The Handles clause decides which control fires it.
    ''' </summary>
    Private Sub lblInteger_MouseEnter1(sender As Object, e As EventArgs) Handles lblInteger1.MouseEnter
        SetText_rtxtOptionsVariables("Integers: " & vbNewLine & "Integer variables are represented within MMM as the keywords %INTEGER% or %INTEGER1% through %INTEGER99%." & vbNewLine & "Integer variables hold user defined numerical values that can be used as both output and input within MMM conditional statements." & vbNewLine & "Basic arithmetic operation can be performed when defining these integer values. " & vbNewLine & vbNewLine & "Here as some examples of use:" & vbNewLine & "0 | RUN ACTION | DEFINE INTEGER VARIABLE | %INTEGER1%::10" & vbNewLine & "1 | RUN ACTION | DEFINE INTEGER VARIABLE | %INTEGER1%::+100" & vbNewLine & "2 | IF | INTEGER VARIABLE | %INTEGER1% | GREATER THAN | 100 | MESSAGE PROMPT | %INTEGER1% is Greater Than 100::Message Prompt Title" & vbNewLine & "3 | IF | FOLDER FILE COUNT | D:\Macro | GREATER THAN | %INTEGER4% | RUN VIA CMD /C | D:\backup.bat")
    End Sub

    ''' <summary>
    ''' Leave handler bound to lblInteger1 through its Handles clause.
    ''' </summary>
    Private Sub lblInteger_MouseLeave1(sender As Object, e As EventArgs) Handles lblInteger1.MouseLeave
        TABVariablesShow(False)
    End Sub

    ''' <summary>
    ''' Hover text for lblInteger2.
    ''' </summary>
    Private Sub lblInteger_MouseEnter2(sender As Object, e As EventArgs) Handles lblInteger2.MouseEnter
        SetText_rtxtOptionsVariables("Integers: " & vbNewLine & "Integer variables are represented within MMM as the keywords %INTEGER% or %INTEGER1% through %INTEGER99%." & vbNewLine & "Integer variables hold user defined numerical values that can be used as both output and input within MMM conditional statements." & vbNewLine & "Basic arithmetic operation can be performed when defining these integer values. " & vbNewLine & vbNewLine & "Here as some examples of use:" & vbNewLine & "0 | RUN ACTION | DEFINE INTEGER VARIABLE | %INTEGER1%::10" & vbNewLine & "1 | RUN ACTION | DEFINE INTEGER VARIABLE | %INTEGER1%::+100" & vbNewLine & "2 | IF | INTEGER VARIABLE | %INTEGER1% | GREATER THAN | 100 | MESSAGE PROMPT | %INTEGER1% is Greater Than 100::Message Prompt Title" & vbNewLine & "3 | IF | FOLDER FILE COUNT | D:\Macro | GREATER THAN | %INTEGER4% | RUN VIA CMD /C | D:\backup.bat")
    End Sub

    ''' <summary>
    ''' Leave handler for lblInteger2.
    ''' </summary>
    Private Sub lblInteger_MouseLeave2(sender As Object, e As EventArgs) Handles lblInteger2.MouseLeave
        TABVariablesShow(False)
    End Sub

    ''' <summary>
    ''' Hover text for lblInteger3. This copy lacks the trailing space after "values." that the
    ''' other copies have.
    ''' </summary>
    Private Sub lblInteger_MouseEnter3(sender As Object, e As EventArgs) Handles lblInteger3.MouseEnter
        SetText_rtxtOptionsVariables("Integers: " & vbNewLine & "Integer variables are represented within MMM as the keywords %INTEGER% or %INTEGER1% through %INTEGER99%." & vbNewLine & "Integer variables hold user defined numerical values that can be used as both output and input within MMM conditional statements." & vbNewLine & "Basic arithmetic operation can be performed when defining these integer values." & vbNewLine & vbNewLine & "Here as some examples of use:" & vbNewLine & "0 | RUN ACTION | DEFINE INTEGER VARIABLE | %INTEGER1%::10" & vbNewLine & "1 | RUN ACTION | DEFINE INTEGER VARIABLE | %INTEGER1%::+100" & vbNewLine & "2 | IF | INTEGER VARIABLE | %INTEGER1% | GREATER THAN | 100 | MESSAGE PROMPT | %INTEGER1% is Greater Than 100::Message Prompt Title" & vbNewLine & "3 | IF | FOLDER FILE COUNT | D:\Macro | GREATER THAN | %INTEGER4% | RUN VIA CMD /C | D:\backup.bat")
    End Sub

    ''' <summary>
    ''' Leave handler for lblInteger3.
    ''' </summary>
    Private Sub lblInteger_MouseLeave3(sender As Object, e As EventArgs) Handles lblInteger3.MouseLeave
        TABVariablesShow(False)
    End Sub

    ''' <summary>
    ''' Hover text for lblInteger4.
    ''' </summary>
    Private Sub lblInteger_MouseEnter4(sender As Object, e As EventArgs) Handles lblInteger4.MouseEnter
        SetText_rtxtOptionsVariables("Integers: " & vbNewLine & "Integer variables are represented within MMM as the keywords %INTEGER% or %INTEGER1% through %INTEGER99%." & vbNewLine & "Integer variables hold user defined numerical values that can be used as both output and input within MMM conditional statements." & vbNewLine & "Basic arithmetic operation can be performed when defining these integer values. " & vbNewLine & vbNewLine & "Here as some examples of use:" & vbNewLine & "0 | RUN ACTION | DEFINE INTEGER VARIABLE | %INTEGER1%::10" & vbNewLine & "1 | RUN ACTION | DEFINE INTEGER VARIABLE | %INTEGER1%::+100" & vbNewLine & "2 | IF | INTEGER VARIABLE | %INTEGER1% | GREATER THAN | 100 | MESSAGE PROMPT | %INTEGER1% is Greater Than 100::Message Prompt Title" & vbNewLine & "3 | IF | FOLDER FILE COUNT | D:\Macro | GREATER THAN | %INTEGER4% | RUN VIA CMD /C | D:\backup.bat")
    End Sub

    ''' <summary>
    ''' Leave handler for lblInteger4.
    ''' </summary>
    Private Sub lblInteger_MouseLeave4(sender As Object, e As EventArgs) Handles lblInteger4.MouseLeave
        TABVariablesShow(False)
    End Sub

    ''' <summary>
    ''' Decimal-variable help text. The same literal is used by lblDecimal through lblDecimal4,
    ''' whose enter handlers are grouped ahead of their leave handlers.
    ''' </summary>
    Private Sub lblDecimal_MouseEnter(sender As Object, e As EventArgs) Handles lblDecimal.MouseEnter
        SetText_rtxtOptionsVariables("Decimals: " & vbNewLine & "Decimal variables are represented within MMM as the keywords %DECIMAL% or %DECIMAL1% through %DECIMAL99%." & vbNewLine & "Decimal variables hold user defined decimal numerical values that can be used as both output and input within MMM conditional statements." & vbNewLine & "Basic arithmetic operation can be performed when defining these integer values." & vbNewLine & vbNewLine & "Here as some examples of use:" & vbNewLine & "0 | RUN ACTION | DEFINE DECIMAL VARIABLE | %DECIMAL1%::10.5" & vbNewLine & "1 | RUN ACTION | DEFINE DECIMAL VARIABLE | %DECIMAL1%::+33.39" & vbNewLine & "2 | IF | DECIMAL VARIABLE | %DECIMAL1% | GREATER THAN | 7.435 | MESSAGE PROMPT | %DECIMAL1% is Greater Than 7.435::Message Prompt Title")
    End Sub

    ''' <summary>
    ''' Hover text for lblDecimal1, bound through its Handles clause.
    ''' </summary>
    Private Sub lblDecimal_MouseEnter1(sender As Object, e As EventArgs) Handles lblDecimal1.MouseEnter
        SetText_rtxtOptionsVariables("Decimals: " & vbNewLine & "Decimal variables are represented within MMM as the keywords %DECIMAL% or %DECIMAL1% through %DECIMAL99%." & vbNewLine & "Decimal variables hold user defined decimal numerical values that can be used as both output and input within MMM conditional statements." & vbNewLine & "Basic arithmetic operation can be performed when defining these integer values." & vbNewLine & vbNewLine & "Here as some examples of use:" & vbNewLine & "0 | RUN ACTION | DEFINE DECIMAL VARIABLE | %DECIMAL1%::10.5" & vbNewLine & "1 | RUN ACTION | DEFINE DECIMAL VARIABLE | %DECIMAL1%::+33.39" & vbNewLine & "2 | IF | DECIMAL VARIABLE | %DECIMAL1% | GREATER THAN | 7.435 | MESSAGE PROMPT | %DECIMAL1% is Greater Than 7.435::Message Prompt Title")
    End Sub

    ''' <summary>
    ''' Hover text for lblDecimal2.
    ''' </summary>
    Private Sub lblDecimal_MouseEnter2(sender As Object, e As EventArgs) Handles lblDecimal2.MouseEnter
        SetText_rtxtOptionsVariables("Decimals: " & vbNewLine & "Decimal variables are represented within MMM as the keywords %DECIMAL% or %DECIMAL1% through %DECIMAL99%." & vbNewLine & "Decimal variables hold user defined decimal numerical values that can be used as both output and input within MMM conditional statements." & vbNewLine & "Basic arithmetic operation can be performed when defining these integer values." & vbNewLine & vbNewLine & "Here as some examples of use:" & vbNewLine & "0 | RUN ACTION | DEFINE DECIMAL VARIABLE | %DECIMAL1%::10.5" & vbNewLine & "1 | RUN ACTION | DEFINE DECIMAL VARIABLE | %DECIMAL1%::+33.39" & vbNewLine & "2 | IF | DECIMAL VARIABLE | %DECIMAL1% | GREATER THAN | 7.435 | MESSAGE PROMPT | %DECIMAL1% is Greater Than 7.435::Message Prompt Title")
    End Sub

    ''' <summary>
    ''' Hover text for lblDecimal3.
    ''' </summary>
    Private Sub lblDecimal_MouseEnter3(sender As Object, e As EventArgs) Handles lblDecimal3.MouseEnter
        SetText_rtxtOptionsVariables("Decimals: " & vbNewLine & "Decimal variables are represented within MMM as the keywords %DECIMAL% or %DECIMAL1% through %DECIMAL99%." & vbNewLine & "Decimal variables hold user defined decimal numerical values that can be used as both output and input within MMM conditional statements." & vbNewLine & "Basic arithmetic operation can be performed when defining these integer values." & vbNewLine & vbNewLine & "Here as some examples of use:" & vbNewLine & "0 | RUN ACTION | DEFINE DECIMAL VARIABLE | %DECIMAL1%::10.5" & vbNewLine & "1 | RUN ACTION | DEFINE DECIMAL VARIABLE | %DECIMAL1%::+33.39" & vbNewLine & "2 | IF | DECIMAL VARIABLE | %DECIMAL1% | GREATER THAN | 7.435 | MESSAGE PROMPT | %DECIMAL1% is Greater Than 7.435::Message Prompt Title")
    End Sub

    ''' <summary>
    ''' Hover text for lblDecimal4.
    ''' </summary>
    Private Sub lblDecimal_MouseEnter4(sender As Object, e As EventArgs) Handles lblDecimal4.MouseEnter
        SetText_rtxtOptionsVariables("Decimals: " & vbNewLine & "Decimal variables are represented within MMM as the keywords %DECIMAL% or %DECIMAL1% through %DECIMAL99%." & vbNewLine & "Decimal variables hold user defined decimal numerical values that can be used as both output and input within MMM conditional statements." & vbNewLine & "Basic arithmetic operation can be performed when defining these integer values." & vbNewLine & vbNewLine & "Here as some examples of use:" & vbNewLine & "0 | RUN ACTION | DEFINE DECIMAL VARIABLE | %DECIMAL1%::10.5" & vbNewLine & "1 | RUN ACTION | DEFINE DECIMAL VARIABLE | %DECIMAL1%::+33.39" & vbNewLine & "2 | IF | DECIMAL VARIABLE | %DECIMAL1% | GREATER THAN | 7.435 | MESSAGE PROMPT | %DECIMAL1% is Greater Than 7.435::Message Prompt Title")
    End Sub

    ''' <summary>
    ''' Leave handler for the first decimal label.
    ''' </summary>
    Private Sub lblDecimal_MouseLeave(sender As Object, e As EventArgs) Handles lblDecimal.MouseLeave
        TABVariablesShow(False)
    End Sub

    ''' <summary>
    ''' Leave handler for lblDecimal1.
    ''' </summary>
    Private Sub lblDecimal_MouseLeave1(sender As Object, e As EventArgs) Handles lblDecimal1.MouseLeave
        TABVariablesShow(False)
    End Sub

    ''' <summary>
    ''' Leave handler for lblDecimal2.
    ''' </summary>
    Private Sub lblDecimal_MouseLeave2(sender As Object, e As EventArgs) Handles lblDecimal2.MouseLeave
        TABVariablesShow(False)
    End Sub

    ''' <summary>
    ''' Leave handler for lblDecimal3.
    ''' </summary>
    Private Sub lblDecimal_MouseLeave3(sender As Object, e As EventArgs) Handles lblDecimal3.MouseLeave
        TABVariablesShow(False)
    End Sub

    ''' <summary>
    ''' Leave handler for lblDecimal4.
    ''' </summary>
    Private Sub lblDecimal_MouseLeave4(sender As Object, e As EventArgs) Handles lblDecimal4.MouseLeave
        TABVariablesShow(False)
    End Sub

    ''' <summary>
    ''' Each sample token is passed through Main.Condition_ConvertVariables with an empty second
    ''' argument when the mouse enters. The bracketed values are produced fresh on every hover
    ''' rather than fixed in the text.
    ''' </summary>
    Private Sub lblRandom_MouseEnter(sender As Object, e As EventArgs) Handles lblRandom.MouseEnter
        SetText_rtxtOptionsVariables("Random Variables: " & vbNewLine & "Random variables are represented within MMM by using the %RANDOM% variable:" & vbNewLine & "  %RANDOM% - A full random number" & vbNewLine & vbNewLine & "Random variables can also be defined during runtime for custom random numbers such as:" & vbNewLine & "  %RANDOM_1-25% - A random value between 1 and 25 (" & Main.Condition_ConvertVariables("%RANDOM_1-25%", "") & ")" & vbNewLine & "  %RANDOM_150-160% - A random value between 150 and 160 (" & Main.Condition_ConvertVariables("%RANDOM_150-160%", "") & ")" & vbNewLine & "  %RANDOM_100000-500000% - A random value between 100000 and 500000 (" & Main.Condition_ConvertVariables("%RANDOM_100000-500000%", "") & ")" & vbNewLine & vbNewLine & "Like Integer variables, random variables can be used in conditional statements and with basic arithmetic." & vbNewLine & vbNewLine & "Here as some examples of use:" & vbNewLine & "0 | RUN ACTION | WAIT SECONDS | %random_15-30%" & vbNewLine & "1 | IF | INTEGER VARIABLE | %INTEGER% | <=  | 10 | DEFINE INTEGER VARIABLE | +%RANDOM_10-20%" & vbNewLine & "3 | 2409 | 790 | 200 | Keypress %random%")
    End Sub

    ''' <summary>
    ''' Leave handler for the random-variable label.
    ''' </summary>
    Private Sub lblRandom_MouseLeave(sender As Object, e As EventArgs) Handles lblRandom.MouseLeave
        TABVariablesShow(False)
    End Sub

    ''' <summary>
    ''' Builds time help from strMyTime and from separate reads of the local clock.
    ''' </summary>
    Private Sub lblTime_MouseEnter(sender As Object, e As EventArgs) Handles lblTime.MouseEnter
        ' The macro running time is taken from the main form's label text as it stands when the
        ' mouse enters.
        Dim strClickTimeHelper As String = Main.lblClickTime.Text
        ' A label text starting with "LBL", in any letter case, is shown as blank instead of being
        ' printed as a time.
        If strClickTimeHelper.ToUpper.StartsWith("LBL") Then
            strClickTimeHelper = ""
        End If
        ' Hour, minute, second and millisecond each read My.Computer.Clock.LocalTime separately.
        ' Near a boundary they can come from different instants: reads at 10:59:59.999 and then
        ' 11:00:00.000 would show hour 10 with second 0.
        SetText_rtxtOptionsVariables("Time Variable: " & vbNewLine & "The Time variable holds the current system time.  This variable can be used for string output and comparison." & vbNewLine & vbNewLine & "The current TIME variable value is: " & strMyTime.ToString & vbNewLine & "Hour Value %TIME_H%: " & My.Computer.Clock.LocalTime.Hour & vbNewLine & "Minute Value %TIME_M%: " & My.Computer.Clock.LocalTime.Minute & vbNewLine & "Second Value %TIME_S%: " & My.Computer.Clock.LocalTime.Second & vbNewLine & "Millisecond Value %TIME_MS%: " & My.Computer.Clock.LocalTime.Millisecond & vbNewLine & "The current macro running time %TIME_MACRO%:" & strClickTimeHelper)
    End Sub

    ''' <summary>
    ''' Leave handler for the time label.
    ''' </summary>
    Private Sub lblTime_MouseLeave(sender As Object, e As EventArgs) Handles lblTime.MouseLeave
        TABVariablesShow(False)
    End Sub

    ''' <summary>
    ''' Shows strMyDate and the local year directly. Every other date token is resolved through
    ''' Main.Condition_ConvertVariables at hover time.
    ''' </summary>
    Private Sub lblDate_MouseEnter(sender As Object, e As EventArgs) Handles lblDate.MouseEnter
        ' Each token makes its own call, so the listed parts are computed one after another when
        ' the mouse enters.
        SetText_rtxtOptionsVariables("Date Variable: " & vbNewLine & "The Date variable holds the current system date.  This variable can be used for string output and comparison." & vbNewLine & vbNewLine & "Date value %DATE%: " & strMyDate.ToString & vbNewLine & "Year value %DATE_Y%: " & My.Computer.Clock.LocalTime.Year & vbNewLine & "Year value %DATE_YYYY%: " & Main.Condition_ConvertVariables("%DATE_YYYY%", "") & vbNewLine & "Year value %DATE_YEAR%: " & Main.Condition_ConvertVariables("%DATE_YEAR%", "") & vbNewLine & "Month value %DATE_M%: " & Main.Condition_ConvertVariables("%DATE_M%", "") & vbNewLine & "Month value %DATE_MM%: " & Main.Condition_ConvertVariables("%DATE_MM%", "") & vbNewLine & "Month value %DATE_MMM%: " & Main.Condition_ConvertVariables("%DATE_MMM%", "") & vbNewLine & "Month value %DATE_MMMM%: " & Main.Condition_ConvertVariables("%DATE_MMMM%", "") & vbNewLine & "Month value %DATE_MONTH%: " & Main.Condition_ConvertVariables("%DATE_MONTH%", "") & vbNewLine & "Day value %DATE_D%: " & Main.Condition_ConvertVariables("%DATE_D%", "") & vbNewLine & "Day value %DATE_DD%: " & Main.Condition_ConvertVariables("%DATE_DD%", "") & vbNewLine & "Day value %DATE_DDD%: " & Main.Condition_ConvertVariables("%DATE_DDD%", "") & vbNewLine & "Day value %DATE_DDDD%: " & Main.Condition_ConvertVariables("%DATE_DDDD%", "") & vbNewLine & "Day value %DATE_MMMM%: " & Main.Condition_ConvertVariables("%DATE_MMMM%", "") & vbNewLine & "Weekday value %DATE_WEEKDAY%: " & Main.Condition_ConvertVariables("%DATE_WEEKDAY%", ""))
    End Sub

    ''' <summary>
    ''' Leave handler for the date label.
    ''' </summary>
    Private Sub lblDate_MouseLeave(sender As Object, e As EventArgs) Handles lblDate.MouseLeave
        TABVariablesShow(False)
    End Sub

    ''' <summary>
    ''' Refreshes the clipboard variables before showing them, so the help text reflects the
    ''' clipboard at hover time.
    ''' </summary>
    Private Sub lblClipboard_MouseEnter(sender As Object, e As EventArgs) Handles lblClipboard.MouseEnter
        ' Gives visual feedback while the clipboard read below blocks this handler.
        Cursor = Cursors.AppStarting
        ' The lambda calls Main.Condition_GetClipboard(True, True) on a new thread instead of the
        ' UI thread.
        Dim ThreadExample As New System.Threading.Thread(Sub() Main.Condition_GetClipboard(True, True))
        ' Windows Forms clipboard access requires a single-threaded apartment, so the worker is
        ' marked STA before it starts.
        ThreadExample.SetApartmentState(Threading.ApartmentState.STA)
        ThreadExample.Start()
        ' Join blocks the UI thread until the worker ends. That ordering guarantees the fields
        ' read below are not read while the worker is still running.
        ThreadExample.Join()
        ' Restores the cursor once the worker has finished.
        Cursor = Cursors.Default
        ' strClipboardText and strClipboardList are read after Join, so they show whatever the
        ' worker left in them.
        SetText_rtxtOptionsVariables("Clipboard & Clipboard_listfiles Variable: " & vbNewLine & "The Clipboard variable holds the current contents of the system clipboard.  This variable can be used for string output and comparison." & vbNewLine & "%CLIPBOARD% will try to capture the contents of text based files.  If there are multiple files, all the file contents are captured into the variable. " & vbNewLine & vbNewLine & "The current %CLIPBOARD% variable value is: " & vbNewLine & strClipboardText & vbNewLine & vbNewLine & "%CLIPBOARD_LISTFILES% captures the full file path of all files that are in the system clipboard." & vbNewLine & vbNewLine & "The current %CLIPBOARD_LISTFILES% variable value is: " & vbNewLine & strClipboardList)
    End Sub

    ''' <summary>
    ''' Leave handler for the clipboard label.
    ''' </summary>
    Private Sub lblClipboard_MouseLeave(sender As Object, e As EventArgs) Handles lblClipboard.MouseLeave
        ' Resets the cursor here as well, so the pointer returns to normal however the enter
        ' handler ended.
        Cursor = Cursors.Default
        ' Same closing call as every other leave handler on this page.
        TABVariablesShow(False)
    End Sub
End Class
