''' <summary>
''' Shows whether the OCR and MySQL plugins are present beside the program. The OCR action checks
''' the same two files before it runs (Main.Condition_Run_OCR).
''' </summary>
Public Class plugins

    Private Sub plugins_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        doShowPlugins()
    End Sub

    Private Sub doShowPlugins()
        Dim strTesseract As String = Application.StartupPath & "\Tesseract.dll"
        Dim strTessdata As String = Application.StartupPath & "\tessdata\eng.traineddata"
        Dim strMysql As String = Application.StartupPath & "\MySql.Data.dll"
        Try
            ' OCR counts as enabled only when both the wrapper DLL and the English training data
            ' exist; if the check throws, both flags keep their earlier values and the report
            ' below still shows them.
            boolPluginOCREnabled = My.Computer.FileSystem.FileExists(strTesseract) And My.Computer.FileSystem.FileExists(strTessdata)
            boolPluginMYSQLEnabled = My.Computer.FileSystem.FileExists(strMysql)
        Catch ex As Exception
            EventArrayAdd("3|evt|Plugins - Failed to check the plugin files: " & ex.Message & "|evt|1", "err")
        End Try

        ' Each plugin's state is followed by the full paths checked, so a NOT FOUND entry shows
        ' where the files are expected.
        Dim strOut As String = "Plugins:" & vbNewLine & vbNewLine
        strOut = strOut & "OCR (Tesseract): " & If(boolPluginOCREnabled, "ENABLED", "NOT FOUND") & vbNewLine
        strOut = strOut & "  " & strTesseract & vbNewLine
        strOut = strOut & "  " & strTessdata & vbNewLine & vbNewLine
        strOut = strOut & "MySQL: " & If(boolPluginMYSQLEnabled, "ENABLED", "NOT FOUND") & vbNewLine
        strOut = strOut & "  " & strMysql & vbNewLine
        rtxtOutput.Text = strOut
        ' Each load logs the result, with the flags written as True or False.
        EventArrayAdd("1|evt|Plugins - OCR enabled=" & boolPluginOCREnabled & ", MySQL enabled=" & boolPluginMYSQLEnabled & "|evt|2", "info")
    End Sub

End Class
