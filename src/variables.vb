''' <summary>
''' Lists the current variables: %STRING%, %INTEGER%, %DECIMAL% and %BOOLEAN% (slots 0-4 always,
''' higher slots when they hold a value), the custom string variables and the pixel range
''' variables. The selected value is shown in rtxtVars; a pixel range variable opens its image in
''' showImage.
''' </summary>
Public Class variables

    ''' <summary>
    ''' One entry per lstVars item: the kind (S, I, D, B, C custom string, P pixel range) and the
    ''' index in its array, e.g. "S:3".
    ''' </summary>
    Private lstVarKinds As New List(Of String)

    Private Sub variables_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        doFillVars()
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        doFillVars()
    End Sub

    Private Sub doAddVar(strName As String, strKind As String)
        lstVars.Items.Add(strName)
        lstVarKinds.Add(strKind)
    End Sub

    ''' <summary>
    ''' Slot 0 has no number in its name (%STRING%), slot 3 is %STRING3%, as in TABVariablesShow.
    ''' </summary>
    Private Sub doFillVars()
        lstVars.Items.Clear()
        lstVarKinds.Clear()
        rtxtVars.Text = ""
        Try
            For I As Integer = 0 To strMyVariable1.Count - 1
                If I < 5 Or strMyVariable1(I) <> "" Then doAddVar("%STRING" & If(I = 0, "", CStr(I)) & "%", "S:" & I)
            Next
            For I As Integer = 0 To intMyVariable1.Count - 1
                If I < 5 Or intMyVariable1(I) <> 0 Then doAddVar("%INTEGER" & If(I = 0, "", CStr(I)) & "%", "I:" & I)
            Next
            For I As Integer = 0 To decMyDecimal.Count - 1
                If I < 5 Or decMyDecimal(I) <> 0 Then doAddVar("%DECIMAL" & If(I = 0, "", CStr(I)) & "%", "D:" & I)
            Next
            For I As Integer = 0 To strMyBoolean.Count - 1
                If I < 5 Or strMyBoolean(I) <> "" Then doAddVar("%BOOLEAN" & If(I = 0, "", CStr(I)) & "%", "B:" & I)
            Next
            ' Custom entries are stored as "NAME::value".
            If boolstrCustomVariablesIsDefined = True Then
                For I As Integer = 0 To strCustomVariables.Count - 1
                    doAddVar(Split(strCustomVariables(I), "::")(0), "C:" & I)
                Next
            End If
            If boolstrCustomBmpVariablesIsDefined = True Then
                For I As Integer = 0 To strCustomBmpVariables.Count - 1
                    doAddVar(Split(strCustomBmpVariables(I), "::")(0), "P:" & I)
                Next
            End If
        Catch ex As Exception
            EventArrayAdd("3|evt|Variables - Failed to list the variables: " & ex.Message & "|evt|1", "err")
        End Try
    End Sub

    Private Sub lstVars_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstVars.SelectedIndexChanged
        If lstVars.SelectedIndex < 0 Then Exit Sub
        Dim strKind() As String = Split(lstVarKinds(lstVars.SelectedIndex), ":")
        Dim I As Integer = CInt(strKind(1))
        Try
            Select Case strKind(0)
                Case "S"
                    rtxtVars.Text = strMyVariable1(I)
                Case "I"
                    rtxtVars.Text = CStr(intMyVariable1(I))
                Case "D"
                    rtxtVars.Text = CStr(decMyDecimal(I))
                Case "B"
                    rtxtVars.Text = strMyBoolean(I)
                Case "C"
                    Dim strSplit() As String = Split(strCustomVariables(I), "::", 2)
                    If strSplit.Count > 1 Then rtxtVars.Text = strSplit(1) Else rtxtVars.Text = ""
                Case "P"
                    doShowPixelRange(lstVars.SelectedItem.ToString)
            End Select
        Catch ex As Exception
            EventArrayAdd("3|evt|Variables - Failed to show '" & lstVars.SelectedItem.ToString & "': " & ex.Message & "|evt|1", "err")
        End Try
    End Sub

    ''' <summary>
    ''' %NAME% converts to the variable's index in bmpCustomBmpVariables, the same lookup showImage
    ''' does for its own variable box.
    ''' </summary>
    Private Sub doShowPixelRange(strName As String)
        Dim strVarName As String = "%" & strName.Replace("%", "") & "%"
        Dim strIndex As String = Main.Condition_ConvertVariables(strVarName, "")
        rtxtVars.Text = strVarName & ": " & strIndex
        showImage.bmp1 = bmpCustomBmpVariables(CInt(strIndex))
        showImage.strOut = rtxtVars.Text
        showImage.strVarName = strVarName
        ' An open showImage takes the new image and text on its next timer tick.
        showImage.boolLoadIt = True
        showImage.Show()
        showImage.BringToFront()
    End Sub

End Class
