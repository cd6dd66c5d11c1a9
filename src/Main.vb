' Renumbers the lines of a macro, either the items of lstClick_Left or the lines of the Settings
' macro textbox, and writes the result back to the same place. ReNumber splits each line at the
' first strDelim and replaces the left side with a running counter. Lines whose left side is "*"
' keep their left side unchanged and do not advance the counter. Indentation is kept, and the
' first badly formed line is reported once at the end.
Imports System.IO.Compression
Imports Microsoft.Win32
Imports System.Net.Sockets
Imports System.Data.OleDb

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    Public Sub ReNumber(Optional boolFromMacroEdit As Boolean = False)

        Dim iPosition As Integer = 0
        Dim iCurrentLine As Integer = 0
        Dim boolExceptionError As Boolean = False
        Dim boolFormatError As Boolean = False
        Dim boolExceptionErrorOcurred As Boolean = False
        Dim iExceptionLineNumber As Integer = 0
        Dim stringExceptionValue As String = ""
        Dim boolReplacementString As Boolean

        ' Snapshot of the list items; it is discarded when editing from the textbox.
        Dim a() As String = New String(lstClick_Left.Items.Count - 1) {}

        Dim i As Integer
        For i = 0 To lstClick_Left.Items.Count - 1
            a(i) = lstClick_Left.Items.Item(i)
        Next i

        ' In textbox mode the array is resized to the textbox line count and refilled, so the list
        ' contents are not used.
        If boolFromMacroEdit = True Then
            'reload array from textbox
            ReDim a(Settings.rtxtOptionsMacro.Lines.Count - 1)
            Settings.rtxtOptionsMacro.Lines.CopyTo(a, 0)
        End If

        Dim iArrayLineCount As Integer = 0
        For Each strLine In a

            If strLine Is Nothing Then
                Continue For
            End If

            boolReplacementString = False

            Dim strArrayLineNumber As String = ""
            Dim strArrayDelimLeftSide As String = ""
            Dim strArrayDelimRightSide As String = ""

            Dim strDelim1 As String = strLine

            'ignore CR/LF
            If strDelim1.Contains(vbCrLf) = True Then
                strDelim1 = strDelim1.Replace(vbCrLf, "")
            End If

            If strDelim1.Contains(vbLf) Then
                strDelim1 = strDelim1.Replace(vbLf, "")
            End If

            Dim indent As Integer = 0
            ' The number of leading whitespace characters, measured before trimming, is put back
            ' in front of the rebuilt line.
            indent = strDelim1.Length - LTrim(strDelim1).Length

            strDelim1 = strDelim1.Trim

            ' These placeholder lines may stand alone without a delimiter and are not counted as
            ' format errors.
            If strDelim1.ToUpper = "%STRING%" Or strDelim1.ToUpper = "%STRING1%" Or strDelim1.ToUpper = "%STRING2%" Or
            strDelim1.ToUpper = "%STRING3%" Or strDelim1.ToUpper = "%STRING4%" Or strDelim1.ToUpper = "%CLIPBOARD%" Then

                boolReplacementString = True

            End If

            'Existing line numbers can contain the delimiter, ignore replacement strings

            Dim strDelim1Pair() As String = strDelim1.Split(strDelim, 2, StringSplitOptions.RemoveEmptyEntries)

            ' The split yields at most two parts, so a right side that itself contains the
            ' delimiter stays intact. Empty entries are dropped, so a line that starts with the
            ' delimiter comes back as a single part.
            Try

                If strDelim1Pair.Length > 1 Then
                    strArrayDelimLeftSide = strDelim1Pair(0).Trim
                    strArrayDelimRightSide = strDelim1Pair(1).Trim


                    ' For example, "7<delim>click", "*<delim>note", "9<delim>move" become
                    ' "1<delim>click", "*<delim>note", "2<delim>move".
                    If strArrayDelimLeftSide.Trim <> "*" Then
                        iArrayLineCount = iArrayLineCount + 1
                        strArrayLineNumber = CStr(iArrayLineCount) & strDelim & strArrayDelimRightSide

                    Else
                        strArrayLineNumber = strArrayDelimLeftSide & strDelim & strArrayDelimRightSide
                    End If

                ElseIf strDelim1Pair.Length = 1 Then

                    ' Single-part lines longer than two characters are kept as they are, and only
                    ' placeholders among them are accepted.
                    If strDelim1.Length > 2 Then
                        If boolReplacementString = True Then


                            strArrayLineNumber = strDelim1

                        Else
                            ' Only the first faulty line is remembered for the message, while
                            ' later faults just keep the flag set.
                            boolFormatError = True
                            strArrayLineNumber = strDelim1

                            If boolExceptionErrorOcurred = False Then
                                boolExceptionErrorOcurred = True
                                stringExceptionValue = strDelim1
                                iExceptionLineNumber = iPosition + 1

                            End If

                        End If

                    Else

                        ' Lines of two characters or fewer still use up a number but are written
                        ' back as empty, or as indentation only.
                        iArrayLineCount = iArrayLineCount + 1

                    End If
                End If

                If indent > 0 Then
                    a(iPosition) = Space(indent) & strArrayLineNumber
                Else
                    a(iPosition) = strArrayLineNumber
                End If

            Catch ex As IndexOutOfRangeException
                ' On this exception the untouched original line is kept, and the first failure is
                ' recorded the same way as a format error.
                a(iPosition) = strLine
                boolExceptionError = True
                If boolExceptionErrorOcurred = False Then
                    boolExceptionErrorOcurred = True
                    stringExceptionValue = strDelim1
                    iExceptionLineNumber = iPosition + 1

                End If
            End Try
            iPosition = iPosition + 1
        Next

        If boolFromMacroEdit = True Then

            Settings.rtxtOptionsMacro.Clear()

            ' The progress bar counts one step per array slot, although only non-empty lines step
            ' it.
            Settings.PBOptionsMacro.Maximum = a.Count

            Settings.PBOptionsMacro.Value = Math.Min(1, a.Count)

            Settings.PBOptionsMacro.Enabled = True
            Settings.PBOptionsMacro.Visible = True

            ' This is the index of the last non-empty line, so that line is written without a
            ' trailing CRLF.
            Dim iLastWrittenLine As Integer = a.Count(Function(s) s <> "") - 1

            For Each linetext In a

                ' Empty results are left out of the textbox but are still added to the list.
                If linetext <> "" Then
                    If iCurrentLine = iLastWrittenLine Then
                        Settings.SetText_rtxtOptionsMacro(linetext)
                    Else
                        Settings.SetText_rtxtOptionsMacro(linetext & vbCrLf)

                    End If
                    iCurrentLine = iCurrentLine + 1
                    Settings.Step_PBOptionsMacro(1)
                End If

            Next

            Settings.Step_PBOptionsMacro(2)

            Settings.PBOptionsMacro.Enabled = False
            Settings.PBOptionsMacro.Visible = False

        Else

            ' Sorting is turned off before refilling, so the renumbered order is not rearranged.
            lstClick_Left.Sorted = False

            lstClick_Left.Items.Clear()
            lstClick_Left.Items.AddRange(a.Cast(Of Object)().ToArray())

        End If

        EventArrayAdd("1|evt|Macro re-listed|evt|1", "info")

        ' An exception takes precedence over a format error. Both messages show the line number
        ' and text of the first problem found.
        If boolExceptionError = True Then
            EventArrayAdd("2|evt|Macro re-listed poorly|evt|1", "war")
            MsgBox("There was an error relisting the macro after line number " + CStr(iExceptionLineNumber) & vbCrLf & vbCrLf &
               "Macro line: " + stringExceptionValue, MsgBoxStyle.Critical, "An error occured")
        ElseIf boolFormatError = True Then
            EventArrayAdd("2|evt|Macro re-listed poorly due to format errors|evt|1", "war")
            MsgBox("There was an error relisting the macro after line number " + CStr(iExceptionLineNumber) & vbCrLf & vbCrLf &
               "Macro line: " + stringExceptionValue & vbCrLf & vbCrLf & "The line is missing correctly formatted delimiters '" + strDelim + "'", MsgBoxStyle.Critical, "An error occured")
        End If
    End Sub

End Class
