' When the settings form closes, its screen location, width and height are copied into variables
' kept outside this handler.
Imports System.Net.Sockets
Imports MySql.Data.MySqlClient
Imports System.IO.Compression
Imports System.Net.Mail

Partial Public Class Settings
    Inherits System.Windows.Forms.Form


    Private Sub Settings_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Any exception is caught and discarded, so a failure here does not stop the form from
        ' closing.
        Try
            pntSettingsPageXposYpos = New Point(Location.X, Location.Y)
            intSettingsPageWidth = Width
            intSettingsPageHeight = Height

        Catch ex As Exception

        End Try
    End Sub
    
End Class
