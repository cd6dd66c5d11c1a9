' Runs an OCR step for a macro condition. A '::'-separated command chooses where the text comes
' from: one image file, every file in a folder, or a screen rectangle. The same command also sets
' the language, verbosity, newline removal and where the text goes. Each image is read by calling
' Condition_Run_OCR_Engine, and the text is then written to a file or macro variable or, when
' called from an IF, tested against operationValue. Failures are reported through the shared
' strErrorBack and boolRunErrors fields and EventArrayAdd entries, and the SUCCESSFUL and
' UNSUCCESSFUL operations return boolRunErrors as their answer. The CHANGES operation keeps
' re-reading the same screen rectangle until the text differs the required number of times or a
' timeout passes.
Imports System.Threading
Imports System.IO
Imports System.Media
Imports System.Text.RegularExpressions
Imports Tesseract
Imports System.Drawing.Imaging
Imports System.Drawing.Image
Imports Microsoft.Win32

Partial Public Class Main
    Inherits Form

    ''' <summary>
    ''' Has no declared return type, so the True or False it returns is typed Object. strValue is
    ''' either a bare image path or '::'-separated clauses. fromIF turns on the comparison of the
    ''' text with operationValue using operation. Even without fromIF, operation also decides
    ''' whether a missing input stops the run at once or is only recorded in boolRunErrors for a
    ''' SUCCESSFUL/UNSUCCESSFUL test.
    ''' </summary>
    Public Function Condition_Run_OCR(strValue As String, Optional fromIF As Boolean = False, Optional operation As String = "", Optional operationValue As String = "")
        'handle errors
        'Example Windows OCR command or Tesseract OCR with c# code

        'kB Tesseract
        'https://github.com/tesseract-ocr/tesseract

        '":.." separates command
        Dim cmdArray() = Split(strValue, "::")
        Dim strFullPathToImage As String
        Dim strFullPathToFolder As String
        Dim blnFromFolderRecursive As Boolean
        Dim strFullPathToVariable As String
        Dim blnFromImage As Boolean
        Dim blnFromFolder As Boolean
        Dim blnFromVariable As Boolean
        Dim strStringVariable As String
        Dim strFullPathToFileOutput As String
        Dim blnAppendOutptutFile As Boolean
        Dim blnToStringVariable As Boolean
        Dim blnToFile As Boolean
        Dim strAtPositionOnScreenXYWH As String
        Dim blnAtPosition As Boolean
        Dim blnverbose As Boolean
        Dim blnveryverbose As Boolean
        Dim blnRemoveNewlines As Boolean
        Dim strThrowError As String
        Dim blnThrowError As Boolean
        ' Used when no 'lang' clause is given, and also as the fallback when that clause cannot be
        ' parsed.
        Dim strLanguage As String = "eng" 'default
        Dim strOCROutput As String = ""
        ' Set only when the image path from a 'from image' clause or a bare strValue exists on
        ' disk.
        Dim strImageToProcess As String
        Dim strOCR_Position_XYWH As String
        'Screencapture position var declare
        Dim bmp4 As Bitmap
        ' Width and height of the screen capture; they stay 0 unless an 'at location' clause sets
        ' them, and 0 is rejected before any capture.
        Dim ocrW, ocrH As Integer
        ' Top-left screen corner of the capture, reused by every reading in the CHANGES loop.
        Dim mouseOCRCaptureLocation As Point
        'Files to process
        'strFullPathToImage
        'strFullPathToFolder
        'strFullPathToVariable

        'Check if Tesseract.dll is present:
        Try
            ' Both checks look only beside the executable, and the English data file is required
            ' even when 'lang' picks another language. The empty Catch means an exception from
            ' FileCheck lets processing continue.
            If FileCheck(Application.StartupPath & "\Tesseract.dll") = False Then
                strErrorBack = " - File Not Found - " & Application.StartupPath & "\Tesseract.dll.  Enable the plugin or see https://www.macrotool.example/ocr for setup instructions"
                boolRunErrors = True
                ' This return happens before any parsing, so even SUCCESSFUL/UNSUCCESSFUL runs get
                ' False here rather than an answer based on boolRunErrors.
                Return False
            End If
            'And eng.traineddata
            If FileCheck(Application.StartupPath & "\tessdata\eng.traineddata") = False Then
                strErrorBack = " - File Not Found - " & Application.StartupPath & "\tessdata\eng.traineddata.  Enable the plugin or see https://www.macrotool.example/ocr for setup instructions"
                boolRunErrors = True
                Return False
            End If
        Catch ex As Exception
        End Try

        ' Parsing, capture, output and comparison all share this Try. Any exception not caught
        ' inside ends in the handler at the bottom, which sets boolRunErrors and returns False.
        Try
            'Top item
            If strValue.Contains("::") = False Then
                'Example: strValueCMD =  [FILE:%ocrpicture001%]
                strFullPathToImage = strValue
                ' Without '::' the whole value is the image path, so no language, output or
                ' location options can be given and the text is used only by fromIF comparisons.
                blnFromImage = True
            Else
                'Each item
                For Each itm In cmdArray
                    'light parsing before heavy parsing
                    If itm.ToLower.StartsWith("from ") Then
                        ' The clause is matched on a trimmed, lower-cased copy, but the path is
                        ' cut from the trimmed original so its case is kept; 11 is the length of
                        ' 'from image '.
                        If itm.ToLower.Trim.StartsWith("from image ") Then
                            strFullPathToImage = itm.Trim.Remove(0, 11)
                            blnFromImage = True
                        ElseIf itm.ToLower.Trim.StartsWith("from folder ") And Not itm.ToLower.Trim.StartsWith("from folder recursive ") Then
                            strFullPathToFolder = itm.Trim.Remove(0, 12)
                            blnFromFolder = True
                        ElseIf itm.ToLower.Trim.StartsWith("from folder recursive ") Then
                            blnFromFolderRecursive = True
                            blnFromFolder = True
                            strFullPathToFolder = itm.Trim.Remove(0, 22)
                        ElseIf itm.ToLower.Trim.StartsWith("from variable ") Then
                            strFullPathToVariable = itm.Trim.Remove(0, 14)
                            blnFromVariable = True
                        End If
                    ElseIf itm.ToLower.StartsWith("to ") Then
                        ' The clause is lower-cased before its value is cut out, so output file
                        ' paths and variable names arrive in lower case.
                        itm = itm.ToLower
                        If itm.Trim.StartsWith("to string ") Then
                            strStringVariable = itm.Trim.Remove(0, 10)
                            ' 'to string result' becomes '%result%', and a '%' already present at
                            ' either end is not doubled.
                            If strStringVariable.StartsWith("%") = False Then strStringVariable = "%" & strStringVariable
                            If strStringVariable.EndsWith("%") = False Then strStringVariable = strStringVariable & "%"
                            blnToStringVariable = True
                        ElseIf itm.Trim.StartsWith("to file append ") Then
                            ' 'to file append ' must be tested before 'to file ' because it also
                            ' starts with that prefix; 15 and 8 are the prefix lengths.
                            blnAppendOutptutFile = True
                            strFullPathToFileOutput = itm.Trim.Remove(0, 15)
                            blnToFile = True
                        ElseIf itm.Trim.StartsWith("to file ") Then
                            strFullPathToFileOutput = itm.Trim.Remove(0, 8)
                            blnToFile = True
                        Else
                            'legacy code depreciated removed
                        End If
                    ElseIf itm.ToLower.StartsWith("at ") Then
                        If itm.ToLower.Trim.StartsWith("at location ") Then
                            ' The text after 'at location ' (12 characters) keeps its case here
                            ' and is upper-cased when it is parsed further down.
                            strAtPositionOnScreenXYWH = itm.Trim.Remove(0, 12)
                            blnAtPosition = True
                        End If
                    ElseIf itm.ToLower.StartsWith("verbose") Then
                        ' 'very verbose' does not start with 'verbose', so it reaches the next
                        ' branch, which sets both levels.
                        blnverbose = True
                    ElseIf itm.ToLower.StartsWith("very verbose") Then
                        blnverbose = True
                        blnveryverbose = True
                    ElseIf itm.ToLower.StartsWith("remove ") Then
                        ' Any clause starting with 'remove ' turns on newline removal; the words
                        ' after it are not checked.
                        blnRemoveNewlines = True
                    ElseIf itm.ToLower.StartsWith("throw error ") Then
                        ' The text after 'throw error ' (12 characters) is the message logged when
                        ' no text is found.
                        strThrowError = itm.Trim.Remove(0, 12)
                        blnThrowError = True
                    ElseIf itm.ToLower.StartsWith("lang ") Then
                        'Windows Lang
                        Try

                            ' Only the first three letters are kept, so 'lang english' becomes
                            ' 'eng' and 'lang german' becomes 'ger', while shorter codes pass
                            ' unchanged. A bare 'lang ' trims to 'lang', so Remove(0, 5) throws
                            ' and the Catch falls back to English.
                            strLanguage = itm.ToLower.Trim.Remove(0, 5)
                            'if more than 3 remove
                            If strLanguage.Length > 3 Then
                                strLanguage = strLanguage.Remove(3)
                            End If
                        Catch ex As Exception
                            strLanguage = "eng"
                            EventArrayAdd(42 & "|evt|" & "OCR - Language not recognized '" & itm & "'.  Defaulting to English" & "|evt|2", "macro")
                        End Try
                    End If
                Next
            End If

            'strFullPathToImage
            If blnFromImage = True Then
                'check if exists
                If My.Computer.FileSystem.FileExists(strFullPathToImage) = True Then
                    'The file exists.
                    strImageToProcess = strFullPathToImage
                Else
                    ' Sources are tried in the order image, folder, screen position, and only the
                    ' first one set is used. A missing image records its error before the
                    ' operation decides whether to stop.
                    strErrorBack = " - file '" & strFullPathToImage & "' not found"
                    boolRunErrors = True
                    'If not successful // unsuccessful condition run do not post error to log or error pop-up
                    If operation.ToUpper.Trim <> "SUCCESSFUL" And operation.ToUpper.Trim <> "UNSUCCESSFUL" Then
                        'Error code already recorded above - return
                        Return False
                    Else
                        ' SUCCESSFUL/UNSUCCESSFUL runs go on with strImageToProcess unset and
                        ' boolRunErrors already True, so their final answer still reflects this
                        ' failure; the note is logged only in verbose mode.
                        If blnverbose = True Then
                            EventArrayAdd(42 & "|evt|" & "OCR - File '" & strFullPathToImage & "' not found" & "|evt|2", "macro")
                            'Continue anway:
                        End If
                    End If
                End If
            ElseIf blnFromFolder = True Then
                'check if exists
                If Not My.Computer.FileSystem.DirectoryExists(strFullPathToFolder) = True Then
                    ' Same rule as for a missing image: normal runs stop here, and
                    ' SUCCESSFUL/UNSUCCESSFUL runs go on with the error already recorded.
                    strErrorBack = " - folder '" & strFullPathToFolder & "' not found"
                    boolRunErrors = True
                    'If not successful // unsuccessful condition run do not post error to log or error pop-up
                    If operation.ToUpper.Trim <> "SUCCESSFUL" And operation.ToUpper.Trim <> "UNSUCCESSFUL" Then
                        'Error code already recorded above - return
                        Return False
                    Else
                        If blnverbose = True Then
                            EventArrayAdd(42 & "|evt|" & "OCR - Folder '" & strFullPathToFolder & "' not found" & "|evt|2", "macro")
                            'Continue anway:
                        End If
                    End If
                Else
                    'folder var -legacy code
                End If
            ElseIf blnAtPosition = True Then
                'Example of Screencapture at [XYWH]
                Dim blnCatchWidthHeightMissing As Boolean
                'let user know that this is target XYWH
                strAtPositionOnScreenXYWH = strAtPositionOnScreenXYWH.ToUpper
                'Function to convert [X:#:Y:#:W:#:H:#] location to X Y W H to OCR
                'Check for x , y , w , h
                If strAtPositionOnScreenXYWH.Contains("[") = False Or strAtPositionOnScreenXYWH.Contains("]") = False Or strAtPositionOnScreenXYWH.Contains(":") = False Then
                    'Check if no xywh option
                    'Check if x y w h
                    If strAtPositionOnScreenXYWH.Contains(" ") Then
                        ' Plain form: the value must start and end with a digit and hold exactly
                        ' four space-separated numbers. For example, '100 200 300 40' gives X 100,
                        ' Y 200, width 300 and height 40.
                        If IsNumeric(strAtPositionOnScreenXYWH(0)) = True And IsNumeric(strAtPositionOnScreenXYWH(strAtPositionOnScreenXYWH.Length - 1)) = True Then
                            'Split string
                            Dim SplitString() As String = Split(strAtPositionOnScreenXYWH, " ")
                            'If count all the items <> 4 then errr
                            If SplitString.Count <> 4 Then
                                ' A double space makes an empty item and fails this count; for
                                ' example, '1  2 3 4' splits into five items.
                                strErrorBack = " - Format Error 2 (missing one or more X Y W H vars) - " & strOCR_Position_XYWH
                                'Error code already recorded above - return
                                boolRunErrors = True
                                Return False
                            Else
                                'If all 4 are numeric values then ok
                                If IsNumeric(SplitString(0)) = False Or IsNumeric(SplitString(1)) = False Or IsNumeric(SplitString(2)) = False Or IsNumeric(SplitString(3)) = False Then
                                    strErrorBack = " - Format Error 3 (non numeric) - " & strOCR_Position_XYWH
                                    boolRunErrors = True
                                    Return False
                                Else
                                    'Define the vars
                                    mouseOCRCaptureLocation.X = CInt(SplitString(0))
                                    mouseOCRCaptureLocation.Y = CInt(SplitString(1))
                                    'Maybe move this outside
                                    ocrW = CInt(SplitString(2))
                                    ocrH = CInt(SplitString(3))

                                    ' Zero width or height is refused here, and again after both
                                    ' formats are parsed.
                                    If (ocrW = 0) = True Or (ocrH = 0) = True Then
                                        strErrorBack = " - Width or Height cannot be 0"
                                        'Error code already recorded above - return
                                        boolRunErrors = True
                                        Return False
                                    End If

                                End If
                            End If
                        Else
                            ' A value whose first or last character is not a digit, such as '10 20
                            ' 30 40PX', ends at Format Error 4.
                            blnCatchWidthHeightMissing = True
                        End If
                    Else
                        ' The value lacks a bracket or colon and has no space, so neither format
                        ' applies.
                        blnCatchWidthHeightMissing = True
                    End If
                    If blnCatchWidthHeightMissing = True Then
                        strErrorBack = " - Format Error 4 (X Y W H) - " & strOCR_Position_XYWH
                        boolRunErrors = True
                        Return False
                    End If
                Else
                    'Parse each char to /digit or remove others //([][12345567890XYWH]) if [ x ] = "atts" then this must be any error
                    Dim arrayOfIllegalEntries As Char() = {"[", "X", "Y", "W", "H", "]"} 'for first line
                    ' Bracket form: the value is split on ':' and brackets and the letters X, Y, W
                    ' and H are trimmed from each piece's ends. Piece 0 is never read as a number.
                    ' Pieces 1 to 4 become X, Y, W and H in that order, and later pieces are only
                    ' checked to be numeric or empty. For example, '[XYWH:10:20:300:40]' gives X
                    ' 10, Y 20, width 300 and height 40.
                    Dim SplitStringNumeric() As String = Split(strAtPositionOnScreenXYWH, ":")
                    Dim intCount As Integer = 0
                    For Each item In SplitStringNumeric
                        Dim newString = item
                        ' Trimming removes any run of those characters, so both '[10' and 'XY10'
                        ' reduce to '10'.
                        newString = newString.Trim
                        newString = newString.TrimStart(arrayOfIllegalEntries)
                        newString = newString.TrimEnd(arrayOfIllegalEntries)
                        'Check if last digit if numeric
                        If IsNumeric(newString) = False And newString <> "" Then
                            'If not check if " " - then error
                            strErrorBack = " - Format Error 5 (non numeric) - " & strOCR_Position_XYWH
                            'Error code already recorded above - return
                            boolRunErrors = True
                            ' A piece that is still non-numeric after trimming, such as '1O',
                            ' stops the run. An empty piece passes this check and is rejected only
                            ' by the position cases below.
                            Return False
                        End If
                        ' intCount is the piece index and rises after every piece, so piece 0
                        ' falls through all four cases.
                        Select Case intCount
                            Case 1
                                'X Part
                                If newString = "" Then
                                    strErrorBack = " - Format Error 6 (missing X) - " & strOCR_Position_XYWH
                                    'Error code already recorded above - return
                                    boolRunErrors = True
                                    Return False
                                End If
                                ' CInt rounds a decimal piece, so '10.6' becomes 11.
                                mouseOCRCaptureLocation.X = CInt(newString)
                            Case 2
                                'Y Part
                                If newString = "" Then
                                    strErrorBack = " - Format Error 7 (missing Y) - " & strOCR_Position_XYWH
                                    'Error code already recorded above - return
                                    boolRunErrors = True
                                    Return False
                                End If
                                mouseOCRCaptureLocation.Y = CInt(newString)
                            Case 3
                                'W Part
                                If newString = "" Then
                                    strErrorBack = " - Format Error 8 (missing W) - " & strOCR_Position_XYWH
                                    'Error code already recorded above - return
                                    boolRunErrors = True
                                    Return False
                                End If
                                ocrW = CInt(newString)
                            Case 4
                                'H Part
                                If newString = "" Then
                                    strErrorBack = " - Format Error 9 (missing H) - " & strOCR_Position_XYWH
                                    'Error code already recorded above - return
                                    boolRunErrors = True
                                    Return False
                                End If
                                ocrH = CInt(newString)
                        End Select
                        intCount += 1
                    Next
                End If

                ' Covers both formats, and also a bracket value with too few pieces such as
                ' '[XYWH:10:20]', where W and H were never assigned and are still 0.
                If ocrW = 0 Or ocrH = 0 Then
                    strErrorBack = " - Width or Height cannot be 0"
                    'Error code already recorded above - return
                    boolRunErrors = True
                    Return False
                Else
                    'Perform Screencapture
                    bmp4 = New Bitmap(ocrW, ocrH)
                    ' The rectangle at the stored screen point is copied into the top-left of a
                    ' bitmap of the same size. The bitmap stays in bmp4 for the engine call and is
                    ' disposed after single-source processing.
                    Using g As Graphics = Graphics.FromImage(bmp4)
                        g.CopyFromScreen(New Point(mouseOCRCaptureLocation.X, mouseOCRCaptureLocation.Y), New Point(0, 0), New Size(ocrW, ocrH))
                    End Using
                End If

            End If

            ' Counts inputs that produced non-empty text; MATCH COUNT compares against it. A
            ' single image or capture adds at most 1.
            Dim counter As Integer = 0 'for number of file proccesses (we want them to add up)

            ' Every file returned, whatever its type, goes through the engine, and 'recursive'
            ' adds all subfolders to the search.
            If blnFromFolder = True Then 'check if file exists first

                'Process each file
                For Each foundFile As String In My.Computer.FileSystem.GetFiles(strFullPathToFolder, If(blnFromFolderRecursive, FileIO.SearchOption.SearchAllSubDirectories, FileIO.SearchOption.SearchTopLevelOnly))
                    'Run through OCR for each file
                    Try
                        If blnverbose = True Then
                            EventArrayAdd(42 & "|evt|" & "OCR - Starting processing of '" & foundFile & "'" & "|evt|2", "macro")
                        End If
                        ' Each file is processed on its own with the shared language and
                        ' verbosity. bmp4 is passed as it stands, and it is Nothing in folder mode
                        ' because only the position branch fills it.
                        Dim tempOCRTextResult = Condition_Run_OCR_Engine(strLanguage, blnAtPosition, bmp4, foundFile, blnverbose, blnveryverbose, False)
                        If tempOCRTextResult <> "" Then
                            ' Texts from all files are joined with no separator, so later
                            ' comparisons see one long string.
                            strOCROutput &= tempOCRTextResult
                            counter += 1
                            If blnverbose = True Then
                                EventArrayAdd(42 & "|evt|" & "OCR - Text found in '" & foundFile & "'" & "|evt|2", "macro")
                            End If
                        Else
                            If blnverbose = True Then
                                EventArrayAdd(42 & "|evt|" & "OCR - Text not found in '" & foundFile & "'" & "|evt|2", "macro")
                            End If
                        End If
                    Catch ex As Exception
                        ' A failing file is logged as a warning in every mode. Normal runs stop at
                        ' the first failure, while SUCCESSFUL/UNSUCCESSFUL runs skip it and go on
                        ' with boolRunErrors True.
                        EventArrayAdd("2|evt|OCR - Image '" & foundFile & "' failed OCR engine processing.  Check the file format.  Check file readable" & "|evt|2", "warning")
                        strErrorBack = " - One or more files failed OCR engine processing"
                        boolRunErrors = True
                        'If not successful // unsuccessful condition run do not post error to log or error pop-up
                        If operation.ToUpper.Trim <> "SUCCESSFUL" And operation.ToUpper.Trim <> "UNSUCCESSFUL" Then
                            'Error code already recorded above - return
                            Return False
                        Else
                            'Allowed to fail
                        End If
                    End Try
                    ' Logged for every file that did not stop the run, whether or not text was
                    ' found.
                    If blnveryverbose = True Then
                        EventArrayAdd(42 & "|evt|" & "OCR - Finished processing of '" & foundFile & "'" & "|evt|2", "macro")
                    End If
                Next
            Else
                'Files
                If operation.ToUpper.Trim <> "SUCCESSFUL" And operation.ToUpper.Trim <> "UNSUCCESSFUL" Then
                    'normal
                    strOCROutput = Condition_Run_OCR_Engine(strLanguage, blnAtPosition, bmp4, strImageToProcess, blnverbose, blnveryverbose, False)
                Else
                    'handle error
                    Try
                        ' Engine exceptions are caught here so a SUCCESSFUL/UNSUCCESSFUL test can
                        ' still answer from boolRunErrors. In the normal branch above they reach
                        ' the outer handler, which returns False.
                        strOCROutput = Condition_Run_OCR_Engine(strLanguage, blnAtPosition, bmp4, strImageToProcess, blnverbose, blnveryverbose, False)
                    Catch ex As Exception
                        'Runtime error 
                        If ex.Message.Contains("Failed to initialise tesseract engine") Then
                            'Most likely incomplete dll
                            strErrorBack = " - OCR companion files are missing/corrupt.  See https://www.macrotool.example/ocr "
                        Else
                            'Unexpected
                            strErrorBack = " - an unexpected error has occured " & ex.Message
                        End If
                        boolRunErrors = True
                        If blnverbose = True Then
                            EventArrayAdd(42 & "|evt|" & "OCR - An OCR processing error has occured when forcing a 'SUCCESS/UNSUCCESSFUL' condition run: " & strErrorBack & "'" & "|evt|2", "macro")
                        End If
                    End Try
                End If

                'If no output - Then no OCR could be captured
                If strOCROutput <> "" Then
                    ' A single image or capture counts as one match when it gave any text.
                    counter += 1
                End If

                'dispose of bitmaps
                If bmp4 IsNot Nothing Then
                    ' The screen bitmap is released after its one engine call; the CHANGES loop
                    ' later builds its own bitmaps from ocrW, ocrH and the stored point.
                    bmp4.Dispose()
                End If
            End If

            ' Empty output returns here, before the other IF operations are evaluated. The result is
            ' False with "throw error"; else IS TRUE and TRUE do not hold, SUCCESSFUL and
            ' UNSUCCESSFUL read boolRunErrors as below, and everything else gives True.
            If strOCROutput = "" Then
                ' Logged in every mode, even when the method then returns True.
                EventArrayAdd(42 & "|evt|" & "OCR - No text or characters where found from the input" & "|evt|2", "macro")
                If blnThrowError Then
                    'error
                    If strThrowError = "" Then
                        strThrowError = "- OCR Failed to detect text or characters"
                    End If
                    EventArrayAdd("3|evt|" & strThrowError & "|evt|1", "err")
                    boolRunErrors = True
                    Return False
                Else
                    Select Case If(fromIF, operation.ToUpper.Trim, "")
                        Case "IS TRUE", "TRUE" : Return False
                        Case "SUCCESSFUL" : Return Not boolRunErrors
                        Case "UNSUCCESSFUL" : Return boolRunErrors
                    End Select
                    Return True
                End If
            Else ' ocr output

                'Newline removal
                If blnRemoveNewlines = True Then
                    ' Only LF characters are removed, so Windows line ends keep their CR: 'a', CR,
                    ' LF, 'b' becomes 'a', CR, 'b'.
                    If strOCROutput.Contains(vbLf) Then
                        strOCROutput = strOCROutput.Replace(vbLf, "")
                    End If
                End If

                ' File output wins when both a file and a string variable were given, and then the
                ' variable is not set. Condition_PathOnDisk resolves the lower-cased path, and the
                ' append flag adds to an existing file instead of replacing it.
                If blnToFile = True Then
                    '(blnAppendOutptutFile) 
                    My.Computer.FileSystem.WriteAllText(Condition_PathOnDisk(strFullPathToFileOutput), strOCROutput, blnAppendOutptutFile)
                    'if string var
                ElseIf blnToStringVariable Then
                    ' The variable receives the text after newline removal but before the fromIF
                    ' comparison adds a trailing LF.
                    If Condition_RUN_DeclareVariables(strStringVariable, strOCROutput, "string") = True Then
                        EventArrayAdd(42 & "|evt|" & "Macro action - Variable (" & strStringVariable & " = OCR Output)" & "|evt|2", "macro")
                    Else
                        ' Normal runs return False after this message. SUCCESSFUL/UNSUCCESSFUL
                        ' runs log it only in verbose mode and go on to the comparison.
                        strErrorBack = " - Condition Define String Variable: Could not define the variable.  The variable '" & strStringVariable & "' is not a valid variable"
                        'If not successful // unsuccessful condition run do not post error to log or error pop-up
                        If operation.ToUpper.Trim <> "SUCCESSFUL" And operation.ToUpper.Trim <> "UNSUCCESSFUL" Then
                            'Error code already recorded above - return
                            Return False
                        Else
                            If blnverbose = True Then
                                EventArrayAdd(42 & "|evt|" & "OCR - The variable '" & strStringVariable & "' failed to be defined.  This is unusal and most likely syntax related" & "|evt|2", "macro")
                                'Continue anway:
                            End If
                        End If
                    End If
                End If

                ' Without fromIF the method skips all comparisons and ends at the final Return
                ' True once output is written.
                If fromIF = True Then

                    ' Upper-casing makes every operation name below case-insensitive. It also
                    ' upper-cases the CHANGES options, which are lower-cased again when parsed.
                    operation = operation.ToUpper.Trim

                    ' For text comparisons both sides end with an LF, so exact matches line up
                    ' with OCR text that ends in a newline. For example, value 'Done' becomes
                    ' 'Done' plus LF, and text 'Done' gets the same LF if it lacks one. Numeric
                    ' values, used by the count operations, are left untouched.
                    If IsNumeric(operationValue) = False Then
                        operationValue = operationValue & vbLf
                        'user must type out the \n char
                        If operationValue.Contains("'\n'") Then
                            ' Typing '\n' in quotes inserts a real newline, so a value that spans
                            ' two lines can be written on one line.
                            operationValue = operationValue.Replace("'\n'", vbLf)
                        End If
                        'add new line for convienence
                        If strOCROutput.EndsWith(vbLf) = False Then
                            strOCROutput &= vbLf
                        End If
                    End If

                    If blnveryverbose = True Then
                        EventArrayAdd(42 & "|evt|" & "OCR - OCR OUTPUT: '" & strOCROutput & "'" & "|evt|2", "macro")
                    End If
                    If blnverbose = True Then
                        If operationValue = "" Then
                            EventArrayAdd(42 & "|evt|" & "OCR - Processing TRUE/FALSE/SUCCESSFUL/UNSUCCESSFUL condition 'IF/NOT OCR OUTPUT " & operation & "'" & "|evt|2", "macro")
                        Else
                            EventArrayAdd(42 & "|evt|" & "OCR - Processing condition 'IF/NOT OCR OUTPUT " & operation & " " & operationValue & "'" & "|evt|2", "macro")
                        End If
                    End If

                    ' IS TRUE and TRUE give True for any non-empty text, and IS FALSE and FALSE
                    ' give True only for empty text. Text reaching this point was non-empty before
                    ' newline removal.
                    Select Case operation
                        Case "IS TRUE"
                            If strOCROutput <> "" Then
                                Return True
                            Else
                                Return False
                            End If
                        Case "IS FALSE"
                            If strOCROutput = "" Then
                                Return True
                            Else
                                Return False
                            End If
                        Case "TRUE"
                            If strOCROutput <> "" Then
                                Return True
                            Else
                                Return False
                            End If
                        Case "FALSE"
                            If strOCROutput = "" Then
                                Return True
                            Else
                                Return False
                            End If
                        ' SUCCESSFUL and UNSUCCESSFUL ignore the text and answer from
                        ' boolRunErrors, which any failure skipped above has already set.
                        Case "SUCCESSFUL"
                            If boolRunErrors = False Then
                                Return True
                            Else
                                Return False
                            End If
                        Case "UNSUCCESSFUL"
                            If boolRunErrors = True Then
                                Return True
                            Else
                                Return False
                            End If
                        ' IS and TEXT IS -C compare exactly, including case and the trailing LF
                        ' added above; TEXT IS ignores case only.
                        Case "IS"
                            If strOCROutput = operationValue Then
                                Return True
                            Else
                                Return False
                            End If
                        Case "TEXT IS"
                            If strOCROutput.ToLower = operationValue.ToLower Then
                                Return True
                            Else
                                Return False
                            End If
                        Case "TEXT IS -C"
                            If strOCROutput = operationValue Then
                                Return True
                            Else
                                Return False
                            End If
                        ' CONTAINS and TEXT CONTAINS remove every LF from the value, then look for
                        ' it in the trimmed, lower-cased text. For example, value 'ok' is found in
                        ' 'Status: OK' plus LF.
                        Case "CONTAINS"
                            operationValue = operationValue.Replace(vbLf, "")
                            If strOCROutput.Trim.ToLower.Contains(operationValue.ToLower) Then
                                Return True
                            Else
                                Return False
                            End If
                        Case "TEXT CONTAINS"
                            operationValue = operationValue.Replace(vbLf, "")
                            If strOCROutput.Trim.ToLower.Contains(operationValue.ToLower) Then
                                Return True
                            Else
                                Return False
                            End If
                        ' The -C forms of contains keep case and search the untrimmed text.
                        Case "CONTAINS -C"
                            operationValue = operationValue.Replace(vbLf, "")
                            If strOCROutput.Contains(operationValue) Then
                                Return True
                            Else
                                Return False
                            End If
                        Case "TEXT CONTAINS -C"
                            operationValue = operationValue.Replace(vbLf, "")
                            If strOCROutput.Contains(operationValue) Then
                                Return True
                            Else
                                Return False
                            End If
                        ' The text is trimmed and lower-cased first, so leading spaces in the OCR
                        ' result do not stop a match.
                        Case "STARTS WITH"
                            operationValue = operationValue.Replace(vbLf, "")
                            If strOCROutput.Trim.ToLower.StartsWith(operationValue.ToLower) Then
                                Return True
                            Else
                                Return False
                            End If
                        Case "TEXT STARTS WITH"
                            operationValue = operationValue.Replace(vbLf, "")
                            If strOCROutput.Trim.ToLower.StartsWith(operationValue.ToLower) Then
                                Return True
                            Else
                                Return False
                            End If
                        ' Trimming removes the LF added above, so value 'end' matches text 'The
                        ' end' plus LF.
                        Case "ENDS WITH"
                            operationValue = operationValue.Replace(vbLf, "")
                            If strOCROutput.Trim.ToLower.EndsWith(operationValue.ToLower) Then
                                Return True
                            Else
                                Return False
                            End If
                        Case "TEXT ENDS WITH"
                            operationValue = operationValue.Replace(vbLf, "")
                            If strOCROutput.Trim.ToLower.EndsWith(operationValue.ToLower) Then
                                Return True
                            Else
                                Return False
                            End If
                        ' The text is not trimmed here, so leading whitespace in the OCR result
                        ' makes a case-sensitive prefix fail.
                        Case "STARTS WITH -C"
                            operationValue = operationValue.Replace(vbLf, "")
                            If strOCROutput.StartsWith(operationValue) Then
                                Return True
                            Else
                                Return False
                            End If
                        Case "TEXT STARTS WITH -C"
                            operationValue = operationValue.Replace(vbLf, "")
                            If strOCROutput.StartsWith(operationValue) Then
                                Return True
                            Else
                                Return False
                            End If
                        ' The -C end tests trim the text first, then compare with case kept.
                        Case "ENDS WITH -C"
                            operationValue = operationValue.Replace(vbLf, "")
                            If strOCROutput.Trim.EndsWith(operationValue) Then
                                Return True
                            Else
                                Return False
                            End If
                        Case "TEXT ENDS WITH -C"
                            operationValue = operationValue.Replace(vbLf, "")
                            If strOCROutput.Trim.EndsWith(operationValue) Then
                                Return True
                            Else
                                Return False
                            End If
                        ' MATCH COUNT passes counter, the number of inputs that gave text, to
                        ' Condition_Run_OCR_IF_Math. TEXT COUNT passes the text itself with the
                        ' first two flags swapped.
                        Case "MATCH COUNT"
                            'file count:
                            If blnveryverbose = True Then
                                EventArrayAdd(42 & "|evt|" & "OCR - OCR MATCH COUNT: '" & counter & "' image files where found to contain text" & "|evt|2", "macro")
                            End If
                            'match against files in directory variable
                            Return Condition_Run_OCR_IF_Math(False, True, counter, operationValue, blnverbose, blnveryverbose)
                        Case "TEXT COUNT"
                            Return Condition_Run_OCR_IF_Math(True, False, strOCROutput, operationValue, blnverbose, blnveryverbose)
                        ' Any other operation containing CHANGES starts change detection, and
                        ' everything else is reported as an invalid operation.
                        Case Else

                            'continue if not one of these above
                            'Loop if we are detecting changes
                            If operation.Contains("CHANGES") Then
                                'parsing if there are any additional parameter
                                'TIME
                                Dim TimeNow As DateTime = Now
                                Dim TimeNow2 As DateTime
                                'TimesetupElapsedTime
                                Dim TimeElapsed As TimeSpan
                                'integer results
                                Dim tempTimeElapsed As Integer
                                ' Baseline that each new reading is compared with; it moves to the
                                ' new text after each counted change.
                                Dim strFirstOutput = strOCROutput
                                Dim intDelay As Integer = 0
                                ' With the default of one change, the loop takes the branch that
                                ' returns on the first difference.
                                Dim intChangeTimes As Integer = 1 'default
                                Dim intChangesCounted As Integer = 0
                                ' 0 means no timeout, so the loop runs until the change count is
                                ' met or boolStop is set.
                                Dim intTimeoutSeconds As Integer = 0 'default
                                Dim boolExitOCRChangesLoop As Boolean

                                If operation.Contains("::") = True Then
                                    ' Options follow 'CHANGES' either with keywords in any order,
                                    ' such as 'CHANGES::AMOUNT 3::TIMEOUT 30::DELAY 500', or by
                                    ' position as amount, timeout and delay, such as
                                    ' 'CHANGES::3::30::500'. The split keeps at most four pieces,
                                    ' so anything after a fourth '::' stays inside piece four.
                                    Dim ChangesArray() As String = Split(operation, "::", 4)
                                    Dim countChangesArray As Integer = 0
                                    For Each change In ChangesArray

                                        'ChangesArray(0) 'changes
                                        'ChangesArray(1) 'amount of changes
                                        'ChangesArray(2) 'timeout
                                        'ChangesArray(3) 'delay
                                        countChangesArray += 1
                                        ' Each piece is lower-cased, so the keywords match
                                        ' whatever case the operation had.
                                        change = change.Trim.ToLower
                                        If change.StartsWith("amount ") Then
                                            ' Both 'amount of changes 3' and 'amount 3' reduce to
                                            ' '3'. A non-numeric remainder stops the run with an
                                            ' error.
                                            change = change.Replace("amount of changes ", "")
                                            change = change.Replace("amount ", "")
                                            If IsNumeric(change) Then
                                                'convert
                                                intChangeTimes = CInt(change)
                                                If blnveryverbose Then
                                                    EventArrayAdd(42 & "|evt|" & "OCR - Changes::Amount " & intChangeTimes & "|evt|2", "macro")
                                                End If
                                            Else
                                                strErrorBack = " - expecting numeric value for the amount of changes but got '" & change & "'"
                                                boolRunErrors = True
                                                Return False
                                            End If
                                        ElseIf change.StartsWith("timeout ") Then
                                            ' 'timeout value 30' and 'timeout 30' both give 30,
                                            ' counted in whole seconds against the elapsed time.
                                            change = change.Replace("timeout value ", "")
                                            change = change.Replace("timeout ", "")
                                            If IsNumeric(change) Then
                                                'convert
                                                intTimeoutSeconds = CInt(change)
                                                If blnveryverbose Then
                                                    EventArrayAdd(42 & "|evt|" & "OCR - Changes::Timeout " & intTimeoutSeconds & "|evt|2", "macro")
                                                End If
                                            Else
                                                strErrorBack = " - expecting numeric value for the timeout value but got '" & change & "'"
                                                boolRunErrors = True
                                                Return False
                                            End If
                                        ElseIf change.StartsWith("delay ") Then
                                            ' 'delay between changes 500' and 'delay 500' both
                                            ' give 500, used as milliseconds by Thread.Sleep after
                                            ' each counted change.
                                            change = change.Replace("delay between changes ", "")
                                            change = change.Replace("delay ", "")
                                            If IsNumeric(change) Then
                                                'convert
                                                intDelay = CInt(change)
                                                If blnveryverbose Then
                                                    EventArrayAdd(42 & "|evt|" & "OCR - Changes::Delay " & intDelay & "|evt|2", "macro")
                                                End If
                                            Else
                                                strErrorBack = " - expecting numeric value for the delay between changes but got '" & change & "'"
                                                boolRunErrors = True
                                                Return False
                                            End If
                                        Else
                                            ' A bare number is placed by its position: piece 2 is
                                            ' the amount, piece 3 the timeout and piece 4 the
                                            ' delay. A number anywhere else is warned about and
                                            ' ignored.
                                            If IsNumeric(change) Then
                                                If countChangesArray = 2 Then
                                                    intChangeTimes = CInt(change)
                                                    If blnveryverbose Then
                                                        EventArrayAdd(42 & "|evt|" & "OCR - Changes::Amount " & intChangeTimes & "|evt|2", "macro")
                                                    End If
                                                ElseIf countChangesArray = 3 Then
                                                    intTimeoutSeconds = CInt(change)
                                                    If blnveryverbose Then
                                                        EventArrayAdd(42 & "|evt|" & "OCR - Changes::Timeout " & intTimeoutSeconds & "|evt|2", "macro")
                                                    End If
                                                ElseIf countChangesArray = 4 Then
                                                    intDelay = CInt(change)
                                                    If blnveryverbose Then
                                                        EventArrayAdd(42 & "|evt|" & "OCR - Changes::Delay " & intDelay & "|evt|2", "macro")
                                                    End If
                                                Else
                                                    EventArrayAdd("2|evt|" & "OCR - Changes::The value '" & change & "' is not one of Amount,Timeout, or Delay.  Ignoring..." & "|evt|2", "war")
                                                End If
                                            Else
                                                'if = changes then ignore
                                                If change.ToLower <> "changes" Then
                                                    ' The leading 'changes' piece is skipped silently,
                                                    ' while other unknown words are warned about and
                                                    ' ignored.
                                                    EventArrayAdd("2|evt|" & "OCR - Changes::The value '" & change & "' is not one of Amount,Timeout, or Delay.  Ignoring..." & "|evt|2", "war")
                                                End If
                                            End If
                                        End If

                                    Next

                                    If blnverbose Then
                                        EventArrayAdd(42 & "|evt|" & "OCR - Changes::Amount " & intChangeTimes & "::timeout " & intTimeoutSeconds & "::delay " & intDelay & "|evt|2", "macro")
                                    End If

                                End If

                                ' The While compares elapsed whole seconds with the timeout. With
                                ' no timeout, the elapsed value is pinned at -10000 before the
                                ' first pass and after every pass, so the condition stays true.
                                If intTimeoutSeconds = 0 Then
                                    'default value
                                    tempTimeElapsed = -10000
                                End If

                                EventArrayAdd(42 & "|evt|" & "OCR - Starting CHANGE detection" & "|evt|2", "macro")

                                While tempTimeElapsed < intTimeoutSeconds 'if timeoutsecs = 0 then 10000
                                    ' boolStop, set outside this method, ends the wait at once.
                                    ' Exit Function leaves the return value unset, so the caller
                                    ' receives Nothing rather than True or False.
                                    If boolStop = True Then
                                        Exit Function
                                    End If
                                    'Right now, this uses default location (later - add center point as well)
                                    bmp4 = New Bitmap(ocrW, ocrH)
                                    ' Each pass captures the rectangle from the 'at location'
                                    ' clause. Without that clause ocrW and ocrH are 0, the Bitmap
                                    ' constructor throws, and the outer handler returns False.
                                    Using g As Graphics = Graphics.FromImage(bmp4)
                                        g.CopyFromScreen(New Point(mouseOCRCaptureLocation.X, mouseOCRCaptureLocation.Y), New Point(0, 0), New Size(ocrW, ocrH))
                                    End Using

                                    ' The last argument is True only for these repeated readings.
                                    strOCROutput = Condition_Run_OCR_Engine(strLanguage, blnAtPosition, bmp4, strImageToProcess, blnverbose, blnveryverbose, True)
                                    ' The bitmap is disposed right after each reading, so only one
                                    ' capture is alive per pass.
                                    bmp4.Dispose()
                                    'trim/nocase the second output (same)

                                    'Newline removal
                                    If blnRemoveNewlines = True Then
                                        If strOCROutput.Contains(vbLf) Then
                                            strOCROutput = strOCROutput.Replace(vbLf, "")
                                        End If
                                    End If

                                    'value has changed
                                    If strOCROutput.EndsWith(vbLf) = False Then
                                        ' Every reading gets a trailing LF so it compares on the
                                        ' same terms as the baseline, which got one above when
                                        ' operationValue was not numeric.
                                        strOCROutput &= vbLf
                                    End If
                                    ' Each reading is compared with the last counted one, so
                                    ' text that changes from A to B and stays B counts once.
                                    If strOCROutput <> strFirstOutput Then
                                        'changes not nullerized
                                        If intChangeTimes <> 1 Then
                                            ' With an amount other than 1, each change is counted
                                            ' and timed from the start of detection. When the
                                            ' count reaches the amount, True is returned;
                                            ' otherwise the baseline moves to the new text and the
                                            ' loop waits intDelay milliseconds. For example, with
                                            ' amount 2 the readings A, B, B, C return True at C.
                                            ' An amount of 0 or less is never reached, so only the
                                            ' timeout or boolStop ends such a run.
                                            intChangesCounted += 1
                                            TimeNow2 = Now
                                            TimeElapsed = TimeNow2.Subtract(TimeNow)
                                            ' Elapsed time is rounded to whole seconds by
                                            ' formatting with '0' and converting back.
                                            tempTimeElapsed = CInt(TimeElapsed.TotalSeconds.ToString("0"))
                                            EventArrayAdd(42 & "|evt|" & "OCR - Change " & intChangesCounted & " of " & intChangeTimes & " detected in '" & tempTimeElapsed & "'" & " seconds.  " & "Text: " & "'" & strFirstOutput & "'" & " changed to " & "'" & strOCROutput.Trim & " '" & "|evt|2", "macro")
                                            strFirstOutput = strOCROutput
                                            If intChangeTimes = intChangesCounted Then
                                                boolExitOCRChangesLoop = True
                                                Return True
                                            Else
                                                'add delay between changes
                                                If intDelay > 0 Then
                                                    If blnveryverbose Then
                                                        EventArrayAdd(42 & "|evt|" & "OCR - Starting delay for " & intDelay & " milliseconds" & "|evt|2", "macro")
                                                    End If
                                                    ' The delay blocks this thread, and boolStop is not
                                                    ' checked again until the next pass.
                                                    Thread.Sleep(intDelay)
                                                    If blnveryverbose Then
                                                        EventArrayAdd(42 & "|evt|" & "OCR - Ended delay of " & intDelay & " milliseconds" & "|evt|2", "macro")
                                                    End If
                                                End If

                                            End If
                                        Else
                                            ' With the default amount of 1, the first reading that
                                            ' differs from the baseline returns True.
                                            boolExitOCRChangesLoop = True
                                            TimeNow2 = Now
                                            TimeElapsed = TimeNow2.Subtract(TimeNow)
                                            tempTimeElapsed = CInt(TimeElapsed.TotalSeconds.ToString("0"))
                                            EventArrayAdd(42 & "|evt|" & "OCR - Change detected in '" & tempTimeElapsed & "'" & " seconds.  " & "Text: " & "'" & strFirstOutput & "'" & " changed to " & "'" & strOCROutput.Trim & " '" & "|evt|2", "macro")
                                            Return True
                                        End If
                                    End If

                                    TimeNow2 = Now
                                    TimeElapsed = TimeNow2.Subtract(TimeNow)
                                    ' For example, with timeout 30 the loop stops once the rounded
                                    ' elapsed time reaches 30 seconds without enough changes.
                                    tempTimeElapsed = CInt(TimeElapsed.TotalSeconds.ToString("0"))
                                    If intTimeoutSeconds = 0 Then
                                        tempTimeElapsed = -10000
                                    End If
                                End While

                                If blnverbose Then
                                    EventArrayAdd(42 & "|evt|" & "OCR - Ended CHANGE detection" & "|evt|2", "macro")
                                End If

                                'if it exited while due to timeout
                                If boolExitOCRChangesLoop = False Then
                                    ' Reached only when the timeout ends the loop. The log reports
                                    ' the changes counted so far, and the result is False even if
                                    ' some changes were seen.
                                    TimeNow2 = Now
                                    TimeElapsed = TimeNow2.Subtract(TimeNow)
                                    tempTimeElapsed = CInt(TimeElapsed.TotalSeconds.ToString("0"))
                                    If intChangeTimes <> 1 Then
                                        EventArrayAdd(42 & "|evt|" & "OCR - " & intChangesCounted & " of " & intChangeTimes & " changes detected over " & tempTimeElapsed & " seconds" & "|evt|2", "macro")
                                    Else
                                        'Capture a single change
                                        EventArrayAdd(42 & "|evt|" & "OCR - No Change detected in '" & tempTimeElapsed & "'" & " seconds" & "|evt|2", "macro")
                                    End If

                                    'No change was detected with this timeout
                                    Return False
                                End If
                                If bmp4 IsNot Nothing Then
                                    bmp4.Dispose()
                                End If

                            Else

                                ' Operations not matched above and not containing CHANGES are
                                ' rejected with an error.
                                strErrorBack = " - Condition operation invalid '" & operation & "'.  Visit https://www.macrotool.example/conditions for valid operation syntax."
                                'Error code already recorded above - return
                                boolRunErrors = True
                                Return False

                            End If
                    End Select
                End If

            End If

        Catch ex As Exception
            ' A Tesseract start-up failure is recognised by its message text and reported as
            ' missing or damaged companion files; any other exception is reported with its own
            ' message.
            If ex.Message.Contains("Failed to initialise tesseract engine") Then
                'Most likely incomplete dll
                strErrorBack = " - OCR companion are missing/corrupt.  See https://www.macrotool.example/ocr "
            Else
                'Unexpected
                strErrorBack = " - an unexpected error has occured " & ex.Message
            End If
            boolRunErrors = True
            Return False
        End Try
        ' Reached only when fromIF is False and non-empty text has been sent to its file or
        ' variable, or to neither when no output clause was given.
        Return True

    End Function


End Class
