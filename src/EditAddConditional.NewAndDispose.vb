' Windows form whose constructor builds its controls through InitializeComponent and whose Dispose
' frees the components container before base cleanup; it holds empty-initialized strings and eight
' comparison operator labels.
Partial Public Class EditAddConditional
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナで必要です。

    Private str1text As String = ""
    Private str2text As String = ""
    Private str3text As String = ""
    Private str3value As String = ""
    Private str4text As String = ""
    Private str4value As String = ""
    Private str4Value0 As String = ""
    Private str3FindString As String = ""
    Private strcmb3Items() As String = {"EXIST", "NOT EXIST", "IS", "IS NOT", "GREATER THAN", "LESS THAN", "GREATER THAN EQUAL TO", "LESS THAN EQUAL TO"}
    Private str3Evalue As String = ""
    Private str3EFindString As String = ""
    Public str4Evalue As String = ""
    Public str4Evalue0 As String = ""
    Private str1Etext As String = ""
    Private str2Etext As String = ""
    Private str3Etext As String = ""
    Private str4Etext As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Only a managed dispose with an existing container releases components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally, so base cleanup runs even if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
