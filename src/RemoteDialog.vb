''' <summary>
''' The remote node list, strNodeList: entries "Name(IP:Port)" joined by "|", the characters
''' RemoteConnectionEditDialog keeps out of a name. Entries are added and edited through
''' RemoteConnectionEditDialog (strRemoteConnectionEditDialogTitle and strRemoteNode* in and out).
''' The list is saved with the other settings; "Use as remote host" sets strRemoteIP/strRemotePort,
''' the host that CONNECT SEND commands go to.
''' </summary>
Public Class RemoteDialog

    Private Sub RemoteDialog_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lstNodes.Items.Clear()
        If strNodeList <> "" Then
            For Each strNode As String In Split(strNodeList, "|")
                If strNode <> "" Then lstNodes.Items.Add(strNode)
            Next
        End If
    End Sub

    Private Sub doSaveNodes()
        Dim strNodes As String = ""
        For Each strNode As String In lstNodes.Items
            If strNodes <> "" Then strNodes &= "|"
            strNodes &= strNode
        Next
        strNodeList = strNodes
        EventArrayAdd("1|evt|Remote - Node list set to '" & strNodeList & "'|evt|2", "info")
    End Sub

    ''' <summary>
    ''' Splits "Name(IP:Port)" into strRemoteNodeName, strRemoteNodeIP and strRemoteNodePort. The
    ''' port follows the last ":" so the IP part may hold colons.
    ''' </summary>
    Private Sub doSplitNode(strNode As String)
        Dim intOpen As Integer = strNode.IndexOf("(")
        Dim intClose As Integer = strNode.LastIndexOf(")")
        strRemoteNodeName = strNode
        strRemoteNodeIP = ""
        strRemoteNodePort = ""
        If intOpen < 0 Or intClose < intOpen Then Exit Sub
        strRemoteNodeName = strNode.Substring(0, intOpen)
        Dim strAddress As String = strNode.Substring(intOpen + 1, intClose - intOpen - 1)
        Dim intColon As Integer = strAddress.LastIndexOf(":")
        If intColon < 0 Then
            strRemoteNodeIP = strAddress
        Else
            strRemoteNodeIP = strAddress.Substring(0, intColon)
            strRemoteNodePort = strAddress.Substring(intColon + 1)
        End If
    End Sub

    Private Function doEditNode(strTitle As String) As Boolean
        strRemoteConnectionEditDialogTitle = strTitle
        RemoteConnectionEditDialog.boolFromAddRemote = False
        Return RemoteConnectionEditDialog.ShowDialog() = DialogResult.OK
    End Function

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        strRemoteNodeName = ""
        strRemoteNodeIP = ""
        strRemoteNodePort = ""
        If doEditNode("Add Host") Then
            lstNodes.Items.Add(strRemoteNodeName & "(" & strRemoteNodeIP & ":" & strRemoteNodePort & ")")
            doSaveNodes()
        End If
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click, lstNodes.DoubleClick
        Dim intIndex As Integer = lstNodes.SelectedIndex
        If intIndex < 0 Then Exit Sub
        doSplitNode(lstNodes.Items(intIndex).ToString)
        If doEditNode("Edit Host") Then
            lstNodes.Items(intIndex) = strRemoteNodeName & "(" & strRemoteNodeIP & ":" & strRemoteNodePort & ")"
            doSaveNodes()
        End If
    End Sub

    Private Sub btnRemove_Click(sender As Object, e As EventArgs) Handles btnRemove.Click
        If lstNodes.SelectedIndex < 0 Then Exit Sub
        lstNodes.Items.RemoveAt(lstNodes.SelectedIndex)
        doSaveNodes()
    End Sub

    Private Sub btnSetRemote_Click(sender As Object, e As EventArgs) Handles btnSetRemote.Click
        If lstNodes.SelectedIndex < 0 Then Exit Sub
        doSplitNode(lstNodes.SelectedItem.ToString)
        strRemoteIP = strRemoteNodeIP
        strRemotePort = strRemoteNodePort
        EventArrayAdd("1|evt|Remote - Remote host set to " & strRemoteIP & ":" & strRemotePort & " (" & strRemoteNodeName & ")|evt|1", "info")
    End Sub

End Class
