Imports System.IO
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Imports System.Threading
Imports Tesseract

Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region "Screen pixels and images"

    ''' <summary>
    ''' Copies a screen area into a new bitmap.
    ''' </summary>
    Private Function Condition_CaptureScreen(rectArea As Rectangle) As Bitmap
        Dim bmp As New Bitmap(rectArea.Width, rectArea.Height, PixelFormat.Format32bppArgb)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.CopyFromScreen(rectArea.Location, New Point(0, 0), rectArea.Size)
        End Using
        Return bmp
    End Function

    ''' <summary>
    ''' Reads "At Location [X:10 Y:20]" (and "Size [W:30 H:40]" when boolSize) out of a value.
    ''' A missing part throws a FormatException, which the callers report as a format error.
    ''' </summary>
    Private Function Condition_ParseLocation(strValue As String, boolSize As Boolean) As Rectangle
        Dim matchXY As Match = Regex.Match(strValue, "X:\s*(-?\d+)\s+Y:\s*(-?\d+)", RegexOptions.IgnoreCase)
        If matchXY.Success = False Then Throw New FormatException("No 'At Location [X:x Y:y]' in '" & strValue & "'")
        Dim rectArea As New Rectangle(CInt(matchXY.Groups(1).Value), CInt(matchXY.Groups(2).Value), 1, 1)
        If boolSize = True Then
            Dim matchWH As Match = Regex.Match(strValue, "W:\s*(\d+)\s+H:\s*(\d+)", RegexOptions.IgnoreCase)
            If matchWH.Success = False Then Throw New FormatException("No 'Size [W:w H:h]' in '" & strValue & "'")
            rectArea.Width = CInt(matchWH.Groups(1).Value)
            rectArea.Height = CInt(matchWH.Groups(2).Value)
            If rectArea.Width = 0 Or rectArea.Height = 0 Then Throw New FormatException("Width or Height cannot be 0")
        End If
        Return rectArea
    End Function

    ''' <summary>
    ''' True when the colour meets every part of "Color [R=200, G>100, B<50]" (=, &gt; or &lt;).
    ''' </summary>
    Private Function Condition_ColorMatches(strValue As String, myColor As Color) As Boolean
        Dim matchColors As MatchCollection = Regex.Matches(strValue, "([RGB])\s*([=<>])\s*(\d+)", RegexOptions.IgnoreCase)
        If matchColors.Count = 0 Then Throw New FormatException("No 'Color [R=r, G=g, B=b]' in '" & strValue & "'")
        For Each matchColor As Match In matchColors
            Dim intPart As Integer
            Select Case matchColor.Groups(1).Value.ToUpper
                Case "R" : intPart = myColor.R
                Case "G" : intPart = myColor.G
                Case Else : intPart = myColor.B
            End Select
            Dim intValue As Integer = CInt(matchColor.Groups(3).Value)
            Select Case matchColor.Groups(2).Value
                Case "=" : If intPart <> intValue Then Return False
                Case ">" : If intPart <= intValue Then Return False
                Case "<" : If intPart >= intValue Then Return False
            End Select
        Next
        Return True
    End Function

    ''' <summary>
    ''' PIXEL COLOR and PIXEL RANGE conditions. With boolMatch (IS THE SAME) or boolNotMatch (IS NOT
    ''' THE SAME) the pixel at the location of "Color [R=.., G=.., B=..]::At Location [X:.. Y:..]" is
    ''' compared once; there the range flag arrives in intDelay (-1 for PIXEL RANGE). With
    ''' boolChanges the pixel, or the range "At Location [X:.. Y:..]::Size [W:.. H:..]" when
    ''' boolRange, is watched until it has changed intChanges times (True) or intTimeout
    ''' milliseconds have passed (False; 0 waits without limit). intDelay milliseconds are waited
    ''' after each change. Format errors throw and are reported by the caller.
    ''' </summary>
    Private Function Condition_RUN_PixelColor(strValue As String, boolMatch As Boolean, boolNotMatch As Boolean, boolChanges As Boolean, intTimeout As Integer, intChanges As Integer, intDelay As Integer, boolRange As Boolean) As Boolean
        If boolMatch = True Or boolNotMatch = True Then
            ' A range has no colour to compare, so its value fails the format check below.
            Dim rectPixel As Rectangle = Condition_ParseLocation(strValue, False)
            Dim boolMatches As Boolean
            Using bmpPixel As Bitmap = Condition_CaptureScreen(rectPixel)
                boolMatches = Condition_ColorMatches(strValue, bmpPixel.GetPixel(0, 0))
            End Using
            If boolMatch = True Then Return boolMatches
            Return Not boolMatches
        End If

        If boolChanges = False Then Return False
        Dim rectArea As Rectangle = Condition_ParseLocation(strValue, boolRange)
        If intChanges < 1 Then intChanges = 1
        Dim bmpLast As Bitmap = Condition_CaptureScreen(rectArea)
        Dim intCounted As Integer = 0
        Dim timeStart As DateTime = Now
        Try
            While intTimeout = 0 OrElse (Now - timeStart).TotalMilliseconds < intTimeout
                If boolStop = True Then Return False
                Thread.Sleep(50)
                Dim bmpNow As Bitmap = Condition_CaptureScreen(rectArea)
                If Condition_Run_CompareLiveBitmaps(bmpLast, bmpNow, True) = False Then
                    intCounted += 1
                    EventArrayAdd("43|evt|Macro condition - Pixel change " & intCounted & " of " & intChanges & " detected|evt|2", "macro")
                    bmpLast.Dispose()
                    bmpLast = bmpNow
                    If intCounted >= intChanges Then Return True
                    If intDelay > 0 Then Thread.Sleep(intDelay)
                Else
                    bmpNow.Dispose()
                End If
            End While
        Finally
            bmpLast.Dispose()
        End Try
        EventArrayAdd("43|evt|Macro condition - Pixel change: " & intCounted & " of " & intChanges & " changes before the timeout|evt|2", "macro")
        Return False
    End Function

    ''' <summary>
    ''' PIXEL VARIABLE ... MATCHES: True when both bitmaps have the same size and the same pixels.
    ''' The comparison is exact whether or not boolFull is set.
    ''' </summary>
    Private Function Condition_Run_CompareLiveBitmaps(bmp1 As Bitmap, bmp2 As Bitmap, boolFull As Boolean) As Boolean
        If bmp1 Is Nothing Or bmp2 Is Nothing Then Return False
        If bmp1.Size <> bmp2.Size Then Return False
        Dim bytes1 As Byte() = Condition_BitmapBytes(bmp1)
        Dim bytes2 As Byte() = Condition_BitmapBytes(bmp2)
        For i As Integer = 0 To bytes1.Length - 1
            If bytes1(i) <> bytes2(i) Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' The pixels of a bitmap as 32-bit ARGB bytes, row after row.
    ''' </summary>
    Private Function Condition_BitmapBytes(bmp As Bitmap) As Byte()
        Dim rect As New Rectangle(0, 0, bmp.Width, bmp.Height)
        Dim data As BitmapData = bmp.LockBits(rect, ImageLockMode.ReadOnly, PixelFormat.Format32bppArgb)
        Try
            Dim bytes(bmp.Width * bmp.Height * 4 - 1) As Byte
            For y As Integer = 0 To bmp.Height - 1
                Marshal.Copy(IntPtr.Add(data.Scan0, y * data.Stride), bytes, y * bmp.Width * 4, bmp.Width * 4)
            Next
            Return bytes
        Finally
            bmp.UnlockBits(data)
        End Try
    End Function

    ''' <summary>
    ''' DETECT IMAGE condition (boolCondition True) and MOUSE TO IMAGE action (False). strValue is
    ''' "image path[::X:x Y:y Width:w Height:h]"; without an area the whole primary screen is
    ''' searched. True when the image is found pixel for pixel; the action then moves the cursor
    ''' to the middle of it.
    ''' </summary>
    Private Function Condition_Run_ImageDetection(strValue As String, boolCondition As Boolean) As Boolean
        Dim strSplit As String() = Split(strValue, "::")
        Dim strImage As String = strSplit(0).Trim
        Try
            If My.Computer.FileSystem.FileExists(strImage) = False Then
                strErrorBack = " - Image '" & strImage & "' not found"
                boolRunErrors = True
                Return False
            End If
            Dim rectArea As Rectangle = Screen.PrimaryScreen.Bounds
            If strSplit.Count > 1 Then
                Dim matchArea As Match = Regex.Match(strSplit(1), "X:\s*(-?\d+)\s+Y:\s*(-?\d+)\s+Width:\s*(\d+)\s+Height:\s*(\d+)", RegexOptions.IgnoreCase)
                If matchArea.Success = False Then
                    strErrorBack = " - The area '" & strSplit(1) & "' must be 'X:x Y:y Width:w Height:h'"
                    boolRunErrors = True
                    Return False
                End If
                rectArea = New Rectangle(CInt(matchArea.Groups(1).Value), CInt(matchArea.Groups(2).Value), CInt(matchArea.Groups(3).Value), CInt(matchArea.Groups(4).Value))
            End If
            Dim pntFound As Point
            Dim boolFound As Boolean = False
            Using bmpLoaded As New Bitmap(strImage)
                Using bmpFind As New Bitmap(bmpLoaded)
                    Using bmpScreen As Bitmap = Condition_CaptureScreen(rectArea)
                        boolFound = Condition_FindBitmap(bmpScreen, bmpFind, pntFound)
                        If boolFound = True Then
                            pntFound = New Point(rectArea.X + pntFound.X + bmpFind.Width \ 2, rectArea.Y + pntFound.Y + bmpFind.Height \ 2)
                        End If
                    End Using
                End Using
            End Using
            If boolFound = True Then
                EventArrayAdd("43|evt|Macro condition - Image '" & strImage & "' found at X:" & pntFound.X & " Y:" & pntFound.Y & "|evt|2", "macro")
                If boolCondition = False Then Cursor.Position = pntFound
            Else
                EventArrayAdd("43|evt|Macro condition - Image '" & strImage & "' not found|evt|2", "macro")
                If boolCondition = False Then
                    strErrorBack = " - MOUSE TO IMAGE: The image '" & strImage & "' was not found on the screen"
                    boolRunErrors = True
                End If
            End If
            Return boolFound
        Catch ex As Exception
            strErrorBack = " - Image detection: " & ex.Message
            boolRunErrors = True
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Searches bmpIn for an exact copy of bmpFind (alpha ignored). pntAt gets its top left.
    ''' </summary>
    Private Function Condition_FindBitmap(bmpIn As Bitmap, bmpFind As Bitmap, ByRef pntAt As Point) As Boolean
        If bmpFind.Width > bmpIn.Width Or bmpFind.Height > bmpIn.Height Then Return False
        Dim bytesIn As Byte() = Condition_BitmapBytes(bmpIn)
        Dim bytesFind As Byte() = Condition_BitmapBytes(bmpFind)
        Dim intInRow As Integer = bmpIn.Width * 4
        Dim intFindRow As Integer = bmpFind.Width * 4
        For y As Integer = 0 To bmpIn.Height - bmpFind.Height
            If boolStop = True Then Return False
            For x As Integer = 0 To bmpIn.Width - bmpFind.Width
                Dim boolSame As Boolean = True
                For fy As Integer = 0 To bmpFind.Height - 1
                    Dim intIn As Integer = (y + fy) * intInRow + x * 4
                    Dim intFind As Integer = fy * intFindRow
                    For fx As Integer = 0 To intFindRow - 1 Step 4
                        If bytesIn(intIn + fx) <> bytesFind(intFind + fx) OrElse bytesIn(intIn + fx + 1) <> bytesFind(intFind + fx + 1) OrElse bytesIn(intIn + fx + 2) <> bytesFind(intFind + fx + 2) Then
                            boolSame = False
                            Exit For
                        End If
                    Next
                    If boolSame = False Then Exit For
                Next
                If boolSame = True Then
                    pntAt = New Point(x, y)
                    Return True
                End If
            Next
        Next
        Return False
    End Function

    ''' <summary>
    ''' PIXEL CAPTURE: "At Location [X:x Y:y]::To variable NAME" stores the pixel's
    ''' "Color [R=.., G=.., B=..]" in %NAME%.
    ''' </summary>
    Private Function Condition_Run_PixelCapture(strValue As String) As Boolean
        Try
            Dim strSplit As String() = Split(strValue, "::")
            If strSplit.Count < 2 OrElse strSplit(1).Trim.ToUpper.StartsWith("TO VARIABLE ") = False Then
                strErrorBack = " - PIXEL CAPTURE: The format is 'At Location [X:x Y:y]::To variable NAME'"
                Return False
            End If
            Dim strVariable As String = strSplit(1).Trim.Remove(0, 12).Trim
            Dim rectPixel As Rectangle = Condition_ParseLocation(strSplit(0), False)
            Dim strColor As String
            Using bmpPixel As Bitmap = Condition_CaptureScreen(rectPixel)
                Dim myColor As Color = bmpPixel.GetPixel(0, 0)
                strColor = "Color [R=" & myColor.R & ", G=" & myColor.G & ", B=" & myColor.B & "]"
            End Using
            If Condition_RUN_DeclareVariables(strVariable, strColor, "string") = False Then
                strErrorBack = " - PIXEL CAPTURE: Could not define the variable '" & strVariable & "'"
                Return False
            End If
            EventArrayAdd("42|evt|Macro action - PIXEL CAPTURE (" & strVariable & " = " & strColor & ")|evt|2", "macro")
            Return True
        Catch ex As Exception
            strErrorBack = " - PIXEL CAPTURE: " & ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' PIXEL RANGE SAVE: saves the bitmap in the given format when the folder of strPath exists.
    ''' </summary>
    Private Function Condition_Run_PixelRangeSave(bmp As Bitmap, strPath As String, fmt As ImageFormat) As Boolean
        Try
            If My.Computer.FileSystem.DirectoryExists(My.Computer.FileSystem.GetParentPath(strPath)) = False Then
                strErrorBack = " - Save path: " & My.Computer.FileSystem.GetParentPath(strPath) & " does not exist"
                boolRunErrors = True
                Return False
            End If
            bmp.Save(strPath, fmt)
            Return True
        Catch ex As Exception
            strErrorBack = " - PIXEL RANGE SAVE: " & ex.Message
            boolRunErrors = True
            Return False
        End Try
    End Function

#End Region

#Region "Idle"

    Private boolIdleKeysUnavailable As Boolean

    ''' <summary>
    ''' IDLE condition: True once neither the mouse has moved nor a key was pressed for
    ''' intSeconds. Activity starts the count again; with boolBreak it ends the wait with False.
    ''' boolNoKeys and boolNoMouse leave that source out. strMousePos is the X and Y at the start
    ''' (joined); intCPU is 9999 with PROCESSES. Keys are read through user32; where that fails
    ''' (not Windows) only the mouse is watched.
    ''' </summary>
    Private Function Condition_DetectIdleForX(intSeconds As Integer, strMousePos As String, boolBreak As Boolean, boolNoKeys As Boolean, boolNoMouse As Boolean, intCPU As Integer) As Boolean
        Dim pntLast As Point = Cursor.Position
        Dim timeIdleStart As DateTime = Now
        While (Now - timeIdleStart).TotalSeconds < intSeconds
            If boolStop = True Then Return False
            Thread.Sleep(100)
            Dim boolActivity As Boolean = False
            If boolNoMouse = False Then
                If Cursor.Position <> pntLast Then
                    boolActivity = True
                    pntLast = Cursor.Position
                End If
            End If
            If boolNoKeys = False And boolIdleKeysUnavailable = False Then
                Try
                    For intKey As Integer = 8 To 254
                        If GetAsyncKeyState(CType(intKey, Keys)) < 0 Then
                            boolActivity = True
                            Exit For
                        End If
                    Next
                Catch ex As Exception
                    boolIdleKeysUnavailable = True
                    EventArrayAdd("2|evt|Macro condition - IDLE: keys cannot be read here (" & ex.Message & ").  Only the mouse is watched|evt|2", "warning")
                End Try
            End If
            If boolActivity = True Then
                If boolBreak = True Then Return False
                timeIdleStart = Now
            End If
        End While
        Return True
    End Function

#End Region

#Region "OCR"

    ''' <summary>
    ''' Runs the Tesseract engine (tessdata beside the program) with language strLang on bmp when
    ''' blnAtPosition, otherwise on the image file strImagePath, and returns the text. Engine
    ''' errors throw; the callers recognise "Failed to initialise tesseract engine".
    ''' </summary>
    Private Function Condition_Run_OCR_Engine(strLang As String, blnAtPosition As Boolean, bmp As Bitmap, strImagePath As String, blnVerbose As Boolean, blnVeryVerbose As Boolean, boolChanges As Boolean) As String
        Dim strText As String
        Using engine As New TesseractEngine(Path.Combine(Application.StartupPath, "tessdata"), strLang, EngineMode.Default)
            Dim pixImage As Pix
            If blnAtPosition = True Then
                pixImage = PixConverter.ToPix(bmp)
            Else
                pixImage = Pix.LoadFromFile(strImagePath)
            End If
            Using pixImage
                Using pageText As Page = engine.Process(pixImage)
                    strText = pageText.GetText()
                End Using
            End Using
        End Using
        If blnVeryVerbose = True And boolChanges = False Then
            EventArrayAdd(42 & "|evt|" & "OCR - Engine output: '" & strText & "'" & "|evt|2", "macro")
        End If
        Return strText
    End Function

    ''' <summary>
    ''' OCR MATCH COUNT (boolCount: value is the number of inputs with text) and TEXT COUNT
    ''' (boolText: value is the OCR text, counted in characters without the surrounding white
    ''' space). strOpValue is an operator and a number, e.g. "&gt;= 3"; a bare number means "=".
    ''' </summary>
    Private Function Condition_Run_OCR_IF_Math(boolText As Boolean, boolCount As Boolean, value As Object, strOpValue As String, blnVerbose As Boolean, blnVeryVerbose As Boolean) As Boolean
        Dim intCount As Integer
        If boolText = True Then
            intCount = CStr(value).Trim.Length
        Else
            intCount = CInt(value)
        End If
        Dim matchOp As Match = Regex.Match(strOpValue.Replace(vbLf, "").Trim, "^(<=|>=|!=|<>|=|<|>)?\s*(-?\d+)$")
        If matchOp.Success = False Then
            strErrorBack = " - OCR: '" & strOpValue.Replace(vbLf, "").Trim & "' must be an operator (=, <, >, <=, >=, !=) and a number"
            boolRunErrors = True
            Return False
        End If
        Dim intValue As Integer = CInt(matchOp.Groups(2).Value)
        Dim boolResult As Boolean
        Select Case matchOp.Groups(1).Value
            Case "<" : boolResult = intCount < intValue
            Case ">" : boolResult = intCount > intValue
            Case "<=" : boolResult = intCount <= intValue
            Case ">=" : boolResult = intCount >= intValue
            Case "!=", "<>" : boolResult = intCount <> intValue
            Case Else : boolResult = intCount = intValue
        End Select
        If blnVerbose = True Then
            EventArrayAdd(42 & "|evt|" & "OCR - Count " & intCount & " " & matchOp.Groups(1).Value & " " & intValue & " is " & boolResult & "|evt|2", "macro")
        End If
        Return boolResult
    End Function

#End Region

#Region "Draw"

    ''' <summary>
    ''' DRAW action and DrawDialog preview: draws on the screen. The value is
    ''' TYPE::AT LOCATION [..] (or POINTS [x y, x y, ..] for LINES)::COLOR [name thickness]::...
    ''' ::TIME [display refresh]::WAIT YES|NO, with STRING [..] and FONT [name, size, style] for
    ''' TEXT, FILL [YES|NO] for RECTANGLE and CIRCLE, and FILE [path] for PICTURE. It is drawn again
    ''' every refresh milliseconds for display seconds (0 = once). Runs on STA threads.
    ''' </summary>
    Public Function Condition_RUN_Draw(strValue As String) As Boolean
        Dim imgPicture As Image = Nothing
        Try
            Dim strSplit As String() = Split(strValue, "::")
            Dim strType As String = strSplit(0).Trim.ToUpper
            Dim intNumbers As New List(Of Integer)
            Dim strColor As String = "Black"
            Dim sngThickness As Single = 1
            Dim strText As String = ""
            Dim strFont As String = "Arial, 20, Regular"
            Dim boolFill As Boolean = False
            Dim strFile As String = ""
            Dim dblDisplay As Double = 0
            Dim intRefresh As Integer = 50
            For Each strPart As String In strSplit
                Dim strUpper As String = strPart.Trim.ToUpper
                Dim strInside As String = Condition_DrawBracket(strPart)
                If strUpper.StartsWith("AT LOCATION [") Or strUpper.StartsWith("POINTS [") Then
                    For Each m As Match In Regex.Matches(strInside, "-?\d+")
                        intNumbers.Add(CInt(m.Value))
                    Next
                ElseIf strUpper.StartsWith("COLOR [") Then
                    Dim intSpace As Integer = strInside.Trim.LastIndexOf(" ")
                    If intSpace > -1 AndAlso IsNumeric(strInside.Trim.Substring(intSpace + 1)) Then
                        sngThickness = CSng(strInside.Trim.Substring(intSpace + 1))
                        strColor = strInside.Trim.Substring(0, intSpace).Trim
                    Else
                        strColor = strInside.Trim
                    End If
                ElseIf strUpper.StartsWith("STRING [") Then
                    strText = strInside
                ElseIf strUpper.StartsWith("FONT [") Then
                    strFont = strInside
                ElseIf strUpper.StartsWith("FILL [") Then
                    boolFill = (strInside.Trim.ToUpper = "YES")
                ElseIf strUpper.StartsWith("FILE [") Then
                    strFile = strInside.Trim
                ElseIf strUpper.StartsWith("TIME [") Then
                    Dim strTimes As String() = strInside.Trim.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
                    If strTimes.Count > 0 Then dblDisplay = CDbl(strTimes(0))
                    If strTimes.Count > 1 Then intRefresh = CInt(strTimes(1))
                End If
            Next
            Dim intNeeded As Integer = 2
            Select Case strType
                Case "LINE", "RECTANGLE", "CIRCLE" : intNeeded = 4
                Case "LINES" : intNeeded = 4
            End Select
            If intNumbers.Count < intNeeded Then
                Throw New FormatException("AT LOCATION needs " & intNeeded & " numbers for " & strType)
            End If
            Dim myColor As Color = Condition_DrawColor(strColor)
            Dim strFontParts As String() = strFont.Split(","c)
            Dim myFontStyle As FontStyle = FontStyle.Regular
            If strFontParts.Count > 2 Then [Enum].TryParse(strFontParts(2).Trim, True, myFontStyle)
            Dim sngFontSize As Single = 20
            If strFontParts.Count > 1 AndAlso IsNumeric(strFontParts(1)) Then sngFontSize = CSng(strFontParts(1))
            If strType = "PICTURE" Then imgPicture = Image.FromFile(strFile)
            If intRefresh < 10 Then intRefresh = 10

            Dim boolStopAtStart As Boolean = boolStop
            Dim timeEnd As DateTime = Now.AddSeconds(dblDisplay)
            Using myPen As New Pen(myColor, sngThickness), myBrush As New SolidBrush(myColor), myFont As New Font(strFontParts(0).Trim, sngFontSize, myFontStyle)
                Do
                    Using g As Graphics = Graphics.FromHwnd(IntPtr.Zero)
                        Select Case strType
                            Case "TEXT"
                                g.DrawString(strText, myFont, myBrush, intNumbers(0), intNumbers(1))
                            Case "LINE"
                                g.DrawLine(myPen, intNumbers(0), intNumbers(1), intNumbers(2), intNumbers(3))
                            Case "LINES"
                                Dim pntLines As New List(Of Point)
                                For i As Integer = 0 To intNumbers.Count - 2 Step 2
                                    pntLines.Add(New Point(intNumbers(i), intNumbers(i + 1)))
                                Next
                                g.DrawLines(myPen, pntLines.ToArray)
                            Case "RECTANGLE"
                                If boolFill = True Then
                                    g.FillRectangle(myBrush, intNumbers(0), intNumbers(1), intNumbers(2), intNumbers(3))
                                Else
                                    g.DrawRectangle(myPen, intNumbers(0), intNumbers(1), intNumbers(2), intNumbers(3))
                                End If
                            Case "CIRCLE"
                                If boolFill = True Then
                                    g.FillEllipse(myBrush, intNumbers(0), intNumbers(1), intNumbers(2), intNumbers(3))
                                Else
                                    g.DrawEllipse(myPen, intNumbers(0), intNumbers(1), intNumbers(2), intNumbers(3))
                                End If
                            Case "PICTURE"
                                g.DrawImage(imgPicture, intNumbers(0), intNumbers(1))
                            Case Else
                                Throw New FormatException("'" & strType & "' is not TEXT, LINE, LINES, RECTANGLE, CIRCLE or PICTURE")
                        End Select
                    End Using
                    If dblDisplay <= 0 Then Exit Do
                    ' A stop requested while drawing ends the display early.
                    If boolStop = True And boolStopAtStart = False Then Exit Do
                    Thread.Sleep(intRefresh)
                Loop While Now < timeEnd
            End Using
        Catch ex As Exception
            strErrorBack = " - DRAW: " & ex.Message
            EventArrayAdd("3|evt|Macro action - DRAW failed: " & ex.Message & "|evt|1", "err")
            Return False
        Finally
            If imgPicture IsNot Nothing Then imgPicture.Dispose()
        End Try
        Return True
    End Function

    ''' <summary>
    ''' The text between the first "[" and the last "]" of a DRAW part.
    ''' </summary>
    Private Function Condition_DrawBracket(strPart As String) As String
        Dim intOpen As Integer = strPart.IndexOf("[")
        Dim intClose As Integer = strPart.LastIndexOf("]")
        If intOpen = -1 Or intClose <= intOpen Then Return ""
        Return strPart.Substring(intOpen + 1, intClose - intOpen - 1)
    End Function

    ''' <summary>
    ''' A colour name ("Red") or the text DrawDialog takes from a custom colour
    ''' ("A=255, R=10, G=20, B=30").
    ''' </summary>
    Private Function Condition_DrawColor(strColor As String) As Color
        If strColor.Contains("=") Then
            Dim intA As Integer = 255, intR As Integer = 0, intG As Integer = 0, intB As Integer = 0
            For Each m As Match In Regex.Matches(strColor, "([ARGB])\s*=\s*(\d+)", RegexOptions.IgnoreCase)
                Select Case m.Groups(1).Value.ToUpper
                    Case "A" : intA = CInt(m.Groups(2).Value)
                    Case "R" : intR = CInt(m.Groups(2).Value)
                    Case "G" : intG = CInt(m.Groups(2).Value)
                    Case "B" : intB = CInt(m.Groups(2).Value)
                End Select
            Next
            Return Color.FromArgb(intA, intR, intG, intB)
        End If
        Dim myColor As Color = Color.FromName(strColor)
        If myColor.IsKnownColor = False Then Throw New FormatException("'" & strColor & "' is not a colour name")
        Return myColor
    End Function

#End Region

End Class
