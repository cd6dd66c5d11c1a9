' Reads process environment variables into shared string fields, and saves and loads settings as
' named values under one fixed key in the current user's registry hive. GetEnvVars must run before
' other code reads the strENV_ fields. The two registry functions are independent of it and of
' each other, and each turns any exception into a False return.
Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.Net.Mail
Imports System.Data.OleDb
Imports Tesseract
Imports System.Threading.Thread

Imports System.Runtime.InteropServices
Imports MiniMouseMacro.CommonVariables

Partial Module Module1


    ''' <summary>
    ''' Variables not matched below are ignored, and a listed variable absent from the environment
    ''' leaves its field unchanged.
    ''' </summary>
    Public Sub GetEnvVars()


        Dim DE As DictionaryEntry

        For Each DE In Environment.GetEnvironmentVariables()

            ' Lowercasing makes the match case-insensitive; for example, "USERPROFILE" becomes
            ' "userprofile" and fills strENV_Userprofile.
            Dim strKey As String = DE.Key.ToString.ToLower
            Select Case strKey
                Case Is = "systemdrive"
                    strENV_Systemdrive = DE.Value.ToString
                Case Is = "path"
                    strENV_Path = DE.Value.ToString
                Case Is = "userprofile"
                    strENV_Userprofile = DE.Value.ToString
                Case Is = "logonserver"
                    strENV_Logonserver = DE.Value.ToString
                Case Is = "temp"
                    strENV_temp = DE.Value.ToString
                Case Is = "username"
                    strENV_Username = DE.Value.ToString
                Case Is = "systemroot"
                    strENV_systemroot = DE.Value.ToString
                Case Is = "onedrive"
                    strENV_Onedrive = DE.Value.ToString
                Case Is = "homepath"
                    strENV_Homepath = DE.Value.ToString
                Case Is = "computername"
                    strENV_Computername = DE.Value.ToString
                Case Is = "windir"
                    strENV_Windir = DE.Value.ToString
                Case Is = "programfiles"
                    strENV_programfiles = DE.Value.ToString
                Case Is = "comspec"
                    strENV_Comspec = DE.Value.ToString
                Case Is = "userdomain"
                    strENV_Userdomain = DE.Value.ToString
                Case Is = "localappdata"
                    strENV_localappdata = DE.Value.ToString
                Case Is = "appdata"
                    strENV_appdata = DE.Value.ToString
                Case Is = "public"
                    strENV_public = DE.Value.ToString

            End Select

        Next

    End Sub

    ''' <summary>
    ''' Returns True after a successful write and False on any exception.
    ''' </summary>
    Public Function WriteSettings_registrySet(strName As String, strValue As String, Optional obj As Object = "") As Object

        Try

            ' A non-string obj never equals "", so it is written in place of strValue; for
            ' example, passing 5 stores the object 5, while omitting obj stores strValue.
            If obj IsNot Nothing AndAlso Not obj.Equals("") Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", strName, obj)
            Else
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", strName, strValue)
            End If

        Catch ex As Exception
            Return False
        End Try
        Return True

    End Function

    ''' <summary>
    ''' Returns "" when the value name is missing under an existing key, and Nothing when the key
    ''' does not exist.
    ''' </summary>
    Public Function GetSettings_registryGet(strName As String) As Object

        Dim objsenname As Object

        Try
            objsenname = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", strName, "")
        Catch ex As Exception
            ' A Boolean False is returned on failure, so callers get an Object whose type depends
            ' on the outcome.
            Return False
        End Try

        Return objsenname

    End Function

End Module
