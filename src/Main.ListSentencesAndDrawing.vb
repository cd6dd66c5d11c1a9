' Converts between delimited script lines shown in the lstClick_Left list box and readable English
' sentences, and paints that list box with a colour for each kind of line. GetLogic turns a
' delimited line into a sentence: either a control statement (IF, IF NOT, RUN ACTION, FOR) or a
' timed mouse move with an action. ReverseLogic parses a movement sentence back into delimited
' fields. GetLogic carries FOR state between calls in the boolLogicFor field, so lines must be
' passed in list order for the indentation to come out right. The DrawItem handler paints only
' while ChangeListBoxColours has the list box owner drawn.
Option Strict Off
Imports System.Math
Imports System.Data.OleDb
Imports System.ComponentModel
Imports System.Security.Permissions
Imports System.Management
Imports System.Data.SqlClient
Imports System.Speech.Synthesis
Imports System.Drawing.Drawing2D

Partial Public Class Main
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Set by GetLogic's FOR branch and kept across calls, so the lines that follow a FOR line are
    ''' indented. A later FOR line that has a next field but no I = field clears it.
    ''' </summary>
    Public boolLogicFor As Boolean

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Returns an empty string when the line has fewer than four fields or when any step throws,
    ''' because the exception is swallowed and strReturn stays empty.
    ''' </summary>
    Public Function GetLogic(strLine As String) As String
        Dim strReturn As String = ""
        Dim boolReturn As Boolean
        Dim boolLogicForEnd As Boolean

        Try


            Dim strSplit() As String
            ' Field 0 is never read except for the "*" test, so the keyword or X value always sits
            ' at index 1.
            strSplit = Split(strLine, strDelim)

            ' Lines starting with a "*" field are returned unchanged and skip the FOR indentation
            ' below.
            If strSplit(0) = "*" Then
                strReturn = strLine
                Return strReturn
            End If


            ' "If" "x" "=" "y" "and" -  "if" "x" "=" "y" 
            If strSplit.Count >= 4 Then

                ' Field 1 is compared lower-cased, but the re-splits below use upper-case literals
                ' with a case-sensitive Split, so the keyword must be upper case in the line for
                ' strSplit(1) to exist.
                If strSplit(1).ToLower = "if" Or strSplit(1).ToLower = "if not" Or strSplit(1).ToLower = "run action" Or strSplit(1).ToLower = "for" Then

                    boolReturn = True
                    Dim strIf As String = strSplit(1).ToLower
                    Select Case strIf
                        Case "if"
                            ' strSplit(1) is the text between the first "IF" and any later "IF",
                            ' with delimiters turned into spaces.
                            strSplit = Split(strLine, "IF")
                            strSplit(1) = strSplit(1).Replace(strDelim, " ")
                            strReturn = "If " & strSplit(1)
                            If strSplit(1).ToLower.Contains(strDelim & "and" & strDelim) Then
                            End If
                        Case "if not"
                            strSplit = Split(strLine, "IF NOT")
                            strSplit(1) = strSplit(1).Replace(strDelim, " ")
                            strReturn = "If not  " & strSplit(1)
                        Case "run action"
                            strSplit = Split(strLine, "RUN ACTION")
                            strSplit(1) = strSplit(1).Replace(strDelim, " ")
                            strReturn = "Run action " & strSplit(1).Trim
                        Case "for"
                            ' "FOR" "i" "=" "0" "to" "10" "ACTION" "NAME"
                            boolLogicFor = True
                            ' Local flag that marks this call as the FOR line itself, so the
                            ' header is not indented even though boolLogicFor is now set.
                            boolLogicForEnd = True
                            strSplit = Split(strLine, "FOR")
                            strSplit(1) = strSplit(1).Replace(strDelim, " ")
                            strReturn = "For " & strSplit(1)
                            ' A FOR line that contains a next field but no I = field ends the loop
                            ' block, and lines after it are no longer indented.
                            If strLine.ToLower.Contains(strDelim & "next") Then
                                If strLine.ToUpper.Contains(strDelim & "I" & strDelim & "=") = False Then
                                    boolLogicFor = False
                                End If

                            End If
                    End Select
                Else
                    boolReturn = False

                    ' Fields 1 to 4 are X, Y, delay and action. For example, fields "344", "562",
                    ' "100" and "left click" give "After 100ms move the mouse to X 344 Y 562 and
                    ' perform left click".
                    Dim strX As String = strSplit(1)
                    Dim strY As String = strSplit(2)
                    Dim strMS As String = strSplit(3)
                    Dim strPerform As String = strSplit(4)

                    Dim strPerform2 As String = " and perform " & strPerform
                    Dim strXY As String = "move the mouse to X " & strX & " Y " & strY
                    Dim strMS2 As String = "After " & strMS & "ms "
                    ' An "x" in place of a coordinate means that axis is not moved, so it is left
                    ' out of the sentence. With both axes "x" the move clause is empty.
                    If strX.ToLower = "x" Then strXY = "move the mouse to Y " & strY
                    If strY.ToLower = "x" Then strXY = "move the mouse to X " & strX
                    If strX.ToLower = "x" AndAlso strY.ToLower = "x" Then strXY = ""

                    ' A plain mouse movement adds no "and perform" clause. ReverseLogic restores
                    ' this action as its default when the clause is missing.
                    If strPerform.ToLower = "mouse movement" Then strPerform2 = ""

                    strReturn = strMS2 & strXY & strPerform2
                End If
            End If
        Catch ex As Exception

        End Try
        ' Indents lines by seven spaces while a FOR block is open, but never indents the FOR line
        ' that opened it.
        If boolLogicFor Then
            If boolLogicForEnd = False Then
                strReturn = "       " & strReturn
            End If
        End If
        Return strReturn
    End Function
    ''' <summary>
    ''' Inverse of the movement branch of GetLogic. Missing parts fall back to "X", "X", "0" and
    ''' "Mouse Movement". The result has four fields, X, Y, delay and action, and is an empty string
    ''' if parsing throws.
    ''' </summary>
    Public Function ReverseLogic(strLine As String) As String
        Dim strReturn As String = ""
        Dim boolReturn As Boolean

        Try
            Dim strX As String = "X"
            Dim strY As String = "X"
            Dim strMS As String = "0"
            Dim strAction As String = "Mouse Movement"
            Dim strSplit() As String
            strSplit = Split(strLine.Trim, " ")
            ' For "After 100ms move ...", the second word "100ms" becomes "100".
            If strSplit(0).ToLower = "after" Then
                boolReturn = False
                strMS = strSplit(1).Replace("ms", "")
            End If
            ' boolReturn is a local that is only ever False, so this block runs for every line
            ' whether or not it starts with "after".
            If boolReturn = False Then

                ' "move the mouse to X 344 Y 562 and perform left click"
                If strLine.ToLower.Contains("move the mouse to ") Then
                    strSplit = Split(strLine, "move the mouse to ")
                    ' Words after the phrase are read as axis and value pairs. "X 344 Y 562 and
                    ' ..." gives X=344 and Y=562, while "Y 562 and ..." sets only Y, because word
                    ' 2 is then "and".
                    Dim strSplit2() As String = Split(strSplit(1), " ")
                    If strSplit2(0).ToUpper = "X" Then
                        strX = strSplit2(1)
                    ElseIf strSplit2(0).ToUpper = "Y" Then
                        strY = strSplit2(1)
                    End If
                    If strSplit2.Count >= 4 Then
                        If strSplit2(2).ToUpper = "X" Then
                            strX = strSplit2(3)
                        ElseIf strSplit2(2).ToUpper = "Y" Then
                            strY = strSplit2(3)
                        End If
                    End If
                End If

                If strLine.ToLower.Contains("and perform ") Then
                    ' Everything after the first "and perform " is taken as the action, including
                    ' any spaces inside it.
                    strSplit = Split(strLine, "and perform ")
                    strAction = strSplit(1)
                End If
                ' Continuing the example gives "344", "562", "100" and "left click" joined by
                ' strDelim.
                strReturn = strX & strDelim & strY & strDelim & strMS & strDelim & strAction

            Else
            End If
        Catch ex As Exception

        End Try
        Return strReturn
    End Function

    ''' <summary>
    ''' Paints each row a background colour by line kind: the action field picks green shades, and
    ''' control keywords pick blue shades. Text is drawn at the left edge, 2 pixels below the row
    ''' top. Errors are swallowed, such as e.Index being -1 for an empty list.
    ''' </summary>
    Private Sub lstClick_Left_DrawItem(sender As Object, e As System.Windows.Forms.DrawItemEventArgs) Handles lstClick_Left.DrawItem
        Try


            ' Rows with no delimiter are not script lines and fall through to white with dark
            ' orange text.
            If lstClick_Left.Items(e.Index).ToString.ToLower.Contains(strDelim) Then
                Dim strSplit() As String
                strSplit = Split(lstClick_Left.Items(e.Index).ToString.ToLower, strDelim)
                ' Only rows with more than four fields have an action field at index 4 to test.
                ' Shorter rows are classified by field 1 alone.
                If strSplit.Count > 4 Then
                    If strSplit(4) = "mouse movement" Then
                        e.Graphics.FillRectangle(System.Drawing.Brushes.LightGreen, e.Bounds)
                        e.Graphics.DrawString(lstClick_Left.Items(e.Index).ToString, lstClick_Left.Font, System.Drawing.Brushes.ForestGreen, 0, e.Bounds.Y + 2)
                    Else
                        If strSplit(4).StartsWith("left click") Then
                            e.Graphics.FillRectangle(System.Drawing.Brushes.LightSeaGreen, e.Bounds)
                            e.Graphics.DrawString(lstClick_Left.Items(e.Index).ToString, Me.Font, System.Drawing.Brushes.ForestGreen, 0, e.Bounds.Y + 2)
                        ElseIf strSplit(4).StartsWith("right click") Then
                            e.Graphics.FillRectangle(System.Drawing.Brushes.LightSeaGreen, e.Bounds)
                            e.Graphics.DrawString(lstClick_Left.Items(e.Index).ToString, Me.Font, System.Drawing.Brushes.ForestGreen, 0, e.Bounds.Y + 2)
                        ElseIf strSplit(4).StartsWith("middle click") Then
                            e.Graphics.FillRectangle(System.Drawing.Brushes.LightSeaGreen, e.Bounds)
                            e.Graphics.DrawString(lstClick_Left.Items(e.Index).ToString, Me.Font, System.Drawing.Brushes.ForestGreen, 0, e.Bounds.Y + 2)
                        ElseIf strSplit(4).StartsWith("keypress") Then
                            e.Graphics.FillRectangle(System.Drawing.Brushes.PaleGreen, e.Bounds)
                            e.Graphics.DrawString(lstClick_Left.Items(e.Index).ToString, Me.Font, System.Drawing.Brushes.ForestGreen, 0, e.Bounds.Y + 2)
                        Else
                            ' A delimited row whose action field matches none of the known actions
                            ' is coloured by its keyword in field 1, the same way as the short
                            ' rows below.
                            If strSplit(1).StartsWith("if") Then
                                e.Graphics.FillRectangle(System.Drawing.Brushes.LightBlue, e.Bounds)
                                e.Graphics.DrawString(lstClick_Left.Items(e.Index).ToString, Me.Font, System.Drawing.Brushes.ForestGreen, 0, e.Bounds.Y + 2)
                            ElseIf strSplit(1).StartsWith("if not") Then
                                e.Graphics.FillRectangle(System.Drawing.Brushes.LightBlue, e.Bounds)
                                e.Graphics.DrawString(lstClick_Left.Items(e.Index).ToString, Me.Font, System.Drawing.Brushes.ForestGreen, 0, e.Bounds.Y + 2)
                            ElseIf strSplit(1).StartsWith("run action") Then
                                e.Graphics.FillRectangle(System.Drawing.Brushes.LightSkyBlue, e.Bounds)
                                e.Graphics.DrawString(lstClick_Left.Items(e.Index).ToString, Me.Font, System.Drawing.Brushes.ForestGreen, 0, e.Bounds.Y + 2)
                            ElseIf strSplit(1).StartsWith("for") Then
                                e.Graphics.FillRectangle(System.Drawing.Brushes.LightSteelBlue, e.Bounds)
                                e.Graphics.DrawString(lstClick_Left.Items(e.Index).ToString, Me.Font, System.Drawing.Brushes.ForestGreen, 0, e.Bounds.Y + 2)
                            Else
                                e.Graphics.FillRectangle(System.Drawing.Brushes.White, e.Bounds)
                                e.Graphics.DrawString(lstClick_Left.Items(e.Index).ToString, Me.Font, System.Drawing.Brushes.ForestGreen, 0, e.Bounds.Y + 2)
                            End If
                        End If
                    End If
                Else
                    If strSplit(1).StartsWith("if") Then
                        e.Graphics.FillRectangle(System.Drawing.Brushes.LightBlue, e.Bounds)
                        e.Graphics.DrawString(lstClick_Left.Items(e.Index).ToString, Me.Font, System.Drawing.Brushes.ForestGreen, 0, e.Bounds.Y + 2)
                    ElseIf strSplit(1).StartsWith("if not") Then
                        e.Graphics.FillRectangle(System.Drawing.Brushes.LightBlue, e.Bounds)
                        e.Graphics.DrawString(lstClick_Left.Items(e.Index).ToString, Me.Font, System.Drawing.Brushes.ForestGreen, 0, e.Bounds.Y + 2)
                    ElseIf strSplit(1).StartsWith("run action") Then
                        e.Graphics.FillRectangle(System.Drawing.Brushes.LightSkyBlue, e.Bounds)
                        e.Graphics.DrawString(lstClick_Left.Items(e.Index).ToString, Me.Font, System.Drawing.Brushes.ForestGreen, 0, e.Bounds.Y + 2)
                    ElseIf strSplit(1).StartsWith("for") Then
                        e.Graphics.FillRectangle(System.Drawing.Brushes.LightSteelBlue, e.Bounds)
                        e.Graphics.DrawString(lstClick_Left.Items(e.Index).ToString, Me.Font, System.Drawing.Brushes.ForestGreen, 0, e.Bounds.Y + 2)
                    Else
                        e.Graphics.FillRectangle(System.Drawing.Brushes.White, e.Bounds)
                        e.Graphics.DrawString(lstClick_Left.Items(e.Index).ToString, Me.Font, System.Drawing.Brushes.ForestGreen, 0, e.Bounds.Y + 2)
                    End If
                End If
            Else
                e.Graphics.FillRectangle(System.Drawing.Brushes.White, e.Bounds)
                e.Graphics.DrawString(lstClick_Left.Items(e.Index).ToString, Me.Font, System.Drawing.Brushes.DarkOrange, 0, e.Bounds.Y + 2)
            End If

            ' The selected row is painted over with blue and white text, which replaces the colour
            ' chosen above.
            If lstClick_Left.SelectedIndex = e.Index Then
                e.Graphics.FillRectangle(System.Drawing.Brushes.Blue, e.Bounds)
                e.Graphics.DrawString(lstClick_Left.Items(e.Index).ToString, Me.Font, System.Drawing.Brushes.White, 0, e.Bounds.Y + 2)
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Owner drawing makes the list box raise DrawItem, so the colour handler runs. Normal mode
    ''' returns to the standard rendering.
    ''' </summary>
    Public Sub ChangeListBoxColours(boolOn As Boolean)
        If boolOn Then
            lstClick_Left.DrawMode = DrawMode.OwnerDrawVariable
        Else
            lstClick_Left.DrawMode = DrawMode.Normal
        End If

    End Sub
    Public Sub dopost(strValue As String)
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Form disposal runs even if disposing the
        ' components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
