' Stand-in for the Tesseract .NET wrapper, which is not served here. It holds only the members
' that Main.Condition_Run_OCR_Engine calls, and does the work through Debian's tesseract command
' (/usr/bin/tesseract): the image is written to a temporary PNG file and read back as text.
Imports System.Diagnostics
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO

Namespace Tesseract

    Public Enum EngineMode
        [Default] = 3
    End Enum

    ''' <summary>
    ''' An image handed to the engine. It is kept as a PNG file for the tesseract command.
    ''' </summary>
    Public Class Pix
        Implements IDisposable

        Friend strFile As String
        Private boolTemp As Boolean

        Public Shared Function LoadFromFile(filename As String) As Pix
            If File.Exists(filename) = False Then Throw New IOException("Failed to load image '" & filename & "'.")
            Dim p As New Pix
            p.strFile = filename
            Return p
        End Function

        Friend Shared Function FromBitmap(img As Bitmap) As Pix
            Dim p As New Pix
            p.strFile = Path.Combine(Path.GetTempPath(), "mmm_ocr_" & Guid.NewGuid().ToString("N") & ".png")
            img.Save(p.strFile, ImageFormat.Png)
            p.boolTemp = True
            Return p
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            If boolTemp Then
                Try
                    File.Delete(strFile)
                Catch ex As Exception
                End Try
                boolTemp = False
            End If
        End Sub
    End Class

    Public NotInheritable Class PixConverter
        Public Shared Function ToPix(img As Bitmap) As Pix
            Return Pix.FromBitmap(img)
        End Function
    End Class

    ''' <summary>
    ''' The result of one Process call: the text the tesseract command printed.
    ''' </summary>
    Public Class Page
        Implements IDisposable

        Private ReadOnly strText As String

        Friend Sub New(text As String)
            strText = text
        End Sub

        Public Function GetText() As String
            Return strText
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class TesseractEngine
        Implements IDisposable

        Private Const strTesseractCommand As String = "/usr/bin/tesseract"
        Private ReadOnly strDataPath As String
        Private ReadOnly strLanguage As String

        ''' <summary>
        ''' datapath is the tessdata folder, language the traineddata name (e.g. "eng"). As with the
        ''' wrapper, a missing command or language file fails here with "Failed to initialise
        ''' tesseract engine.".
        ''' </summary>
        Public Sub New(datapath As String, language As String, engineMode As EngineMode)
            ' The program writes Windows paths; the command needs the platform's separators.
            strDataPath = datapath.Replace("\"c, Path.DirectorySeparatorChar).TrimEnd(Path.DirectorySeparatorChar)
            strLanguage = language
            If File.Exists(strTesseractCommand) = False Or File.Exists(Path.Combine(strDataPath, language & ".traineddata")) = False Then
                Throw New Exception("Failed to initialise tesseract engine.")
            End If
        End Sub

        Public Function Process(image As Pix) As Page
            Dim psi As New ProcessStartInfo(strTesseractCommand)
            psi.Arguments = """" & image.strFile & """ stdout --tessdata-dir """ & strDataPath & """ -l " & strLanguage
            psi.UseShellExecute = False
            psi.RedirectStandardOutput = True
            psi.RedirectStandardError = True
            psi.CreateNoWindow = True
            Using p As System.Diagnostics.Process = System.Diagnostics.Process.Start(psi)
                ' Standard error is read on its own task so neither pipe can fill up and block.
                Dim errTask = p.StandardError.ReadToEndAsync()
                Dim strOut As String = p.StandardOutput.ReadToEnd()
                p.WaitForExit()
                If p.ExitCode <> 0 Then
                    Throw New Exception("Failed to process image: " & errTask.Result.Trim())
                End If
                ' tesseract ends its output with a form feed; the wrapper's text does not.
                Return New Page(strOut.Replace(vbFormFeed, ""))
            End Using
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace
