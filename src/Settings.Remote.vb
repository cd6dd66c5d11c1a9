Imports System.Net.Sockets

Partial Public Class Settings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Callback shape taking a target object and a text string, for code that needs to pass a
    ''' method of this form around as a value.
    ''' </summary>
    Public Delegate Sub setobjtextcallBack(ByVal obj As Object, ByVal text As String)
    ''' <summary>
    ''' Callback shape taking only the target object.
    ''' </summary>
    Public Delegate Sub setobjcallBack(ByVal obj As Object)
    ''' <summary>
    ''' Callback shape taking only a text string.
    ''' </summary>
    Public Delegate Sub settextcallback(ByVal text As String)
    ''' <summary>
    ''' Callback shape taking a single Integer.
    ''' </summary>
    Public Delegate Sub setintcallback(ByVal i As Integer)

#Region "Advanced - Remote Connections"

    '########################################################
    '######################## START #########################
    'REMOTE TAB - Variables
    Private Sub txtPort_TextChanged(sender As Object, e As EventArgs) Handles txtPort.TextChanged
        ' The port is kept as the raw text on every change, with no check here, so partial values
        ' typed on the way to the final port are stored too, and so is empty text.
        strLocalPort = txtPort.Text
        ' Called after strLocalPort is set, so anything TABRemoteShow reads from that field
        ' already sees the new port text.
        TABRemoteShow()
    End Sub

    Private Sub rtxtRemoteConnectionList_KeyUp(sender As Object, e As KeyEventArgs) Handles rtxtRemoteConnectionList.KeyUp
        ' The whitelist is rebuilt only while it is enabled. While it is disabled,
        ' strConnectionList keeps whatever it held last, even if the box is edited.
        If boolConnectionListEnable_remote = True Then
            ' The list is rebuilt from scratch on each key release, so deleted lines drop out
            ' rather than piling up.
            strConnectionList = ""
            ' Lines splits the box text at its line breaks. An empty box gives no lines, which
            ' leaves strConnectionList as "".
            For Each strLine In rtxtRemoteConnectionList.Lines
                ' Only a line that is exactly empty is skipped. A line of spaces is kept with its
                ' spaces, so "  " becomes "  ," in the stored list.
                If strLine <> "" Then strConnectionList &= strLine & ","
            Next
        End If
    End Sub
    'REMOTE TAB - Mouse - LABELS
    Private Sub PBRemoteHelp_MouseEnter(sender As Object, e As EventArgs) Handles PBRemoteHelp.MouseEnter
        ' Each hover handler writes its help into the shared remote text box, and the matching
        ' MouseLeave calls TABRemoteShow to put the default view back. Every new hover target
        ' needs both halves.
        SetText_rtxtRemote("Remote Connection Info" & vbNewLine &
                           "Click the link to visit https://www.cybetor.com/remote")
    End Sub

    ''' <summary>
    ''' Leaving the help picture box restores the default remote tab view through TABRemoteShow, the
    ''' same call each MouseLeave here makes.
    ''' </summary>
    Private Sub PBRemoteHelp_MouseLeave(sender As Object, e As EventArgs) Handles PBRemoteHelp.MouseLeave
        TABRemoteShow()
    End Sub


    ''' <summary>
    ''' The label and the help picture box show the same text, so edits to one string must be copied
    ''' to the other.
    ''' </summary>
    Private Sub lblRemoteconnectioninfo_MouseEnter(sender As Object, e As EventArgs) Handles lblRemoteconnectioninfo.MouseEnter
        ' Same two-line text as the help picture box, written straight to the shared remote text
        ' box through SetText_rtxtRemote.
        SetText_rtxtRemote("Remote Connection Info" & vbNewLine &
                           "Click the link to visit https://www.cybetor.com/remote")
    End Sub

    ''' <summary>
    ''' Restores the default view once the pointer leaves the label.
    ''' </summary>
    Private Sub lblRemoteconnectioninfo_MouseLeave(sender As Object, e As EventArgs) Handles lblRemoteconnectioninfo.MouseLeave
        TABRemoteShow()
    End Sub

    Private Sub lblRemoteEnableDisable_MouseEnter(sender As Object, e As EventArgs) Handles lblRemoteEnableDisable.MouseEnter
        ' The state word is read from the flag when the mouse enters. It is not refreshed if the
        ' flag changes while the pointer stays over the control.
        Dim enabled As String = "Disabled"
        ' The word stays "Disabled" unless boolRemoteEnabled is exactly True.
        If boolRemoteEnabled = True Then enabled = "Enabled"
        ' The last line reports the state word picked above, so the same help reads "Remote
        ' Connections: Enabled" or "Remote Connections: Disabled".
        SetText_rtxtRemote("Enable Remote Connections" & vbNewLine &
                           "Enable or disable the global setting for all remote networking features." & vbNewLine & vbNewLine &
                           "Remote Connections: " & enabled)
    End Sub

    ''' <summary>
    ''' Restores the default view, replacing the global-enable help.
    ''' </summary>
    Private Sub lblRemoteEnableDisable_MouseLeave(sender As Object, e As EventArgs) Handles lblRemoteEnableDisable.MouseLeave
        TABRemoteShow()
    End Sub

    ''' <summary>
    ''' Reads the load-time flag, not boolRemoteEnabled, so the state shown can differ from the
    ''' global switch.
    ''' </summary>
    Private Sub lblEnablewithprogramload_MouseEnter(sender As Object, e As EventArgs) Handles lblEnablewithprogramload.MouseEnter
        Dim enabled As String = "Disabled"
        ' The word stays "Disabled" unless the load flag is True.
        If boolenablewithprogramload_remote = True Then enabled = "Enabled"
        ' Text matches PBEnablewithprogramload_MouseEnter word for word.
        SetText_rtxtRemote("Enable with program load" & vbNewLine &
                           "Enable or disable the global setting for all remote networking features when Mini Mouse Macro loads." & vbNewLine & vbNewLine &
                           "Enable with program load: " & enabled)
    End Sub

    ''' <summary>
    ''' Restores the default view after the program-load help.
    ''' </summary>
    Private Sub lblEnablewithprogramload_MouseLeave(sender As Object, e As EventArgs) Handles lblEnablewithprogramload.MouseLeave
        TABRemoteShow()
    End Sub

    ''' <summary>
    ''' Shows the listening help and state. The state comes from boolipport_remote.
    ''' </summary>
    Private Sub lbipoort_MouseEnter(sender As Object, e As EventArgs) Handles lbipoort.MouseEnter
        Dim enabled As String = "Disabled"
        ' The word stays "Disabled" unless boolipport_remote is True.
        If boolipport_remote = True Then enabled = "Enabled"
        ' The same listening text is repeated in PBipport_MouseEnter, so change both together.
        SetText_rtxtRemote("Enable Listening" & vbNewLine &
                           "Enable or disable listening (receiving) for remote Mini Mouse Macro commands." & vbNewLine & vbNewLine &
                           "With Listening enabled Mini Mouse Macro will be able to receive commands on the IP:PORT defined." & vbNewLine & vbNewLine &
                           "Listening on an IP of 0.0.0.0 allows for connections on any local interface." & vbNewLine & vbNewLine &
                           "Listening: " & enabled)
    End Sub

    ''' <summary>
    ''' Restores the default view after the listening help.
    ''' </summary>
    Private Sub lbipoort_MouseLeave(sender As Object, e As EventArgs) Handles lbipoort.MouseLeave
        TABRemoteShow()
    End Sub

    ''' <summary>
    ''' Shows the receive-on-load help and its state.
    ''' </summary>
    Private Sub lbEnablereceivingwithprogramload_MouseEnter(sender As Object, e As EventArgs) Handles lbEnablereceivingwithprogramload.MouseEnter
        Dim enabled As String = "Disabled"
        ' Reads boolenablewithprogramload_remote, the same flag the "Enable with program load"
        ' hover reads, so both hovers always report the same state.
        If boolenablewithprogramload_remote = True Then enabled = "Enabled"
        ' Text matches PBEnablereceivingwithprogramload_MouseEnter.
        SetText_rtxtRemote("Enable receiving with program load" & vbNewLine &
                           "Enable or disable listening (receiving) on the IP:PORT defined when Mini Mouse Macro loads." & vbNewLine & vbNewLine &
                           "Receiving with program load: " & enabled)
    End Sub

    ''' <summary>
    ''' Restores the default view after the receive-on-load help.
    ''' </summary>
    Private Sub lbEnablereceivingwithprogramload_MouseLeave(sender As Object, e As EventArgs) Handles lbEnablereceivingwithprogramload.MouseLeave
        TABRemoteShow()
    End Sub

    ''' <summary>
    ''' Shows the sending help and state, taken from boolenablesendingfromthismmm_remote.
    ''' </summary>
    Private Sub lbenablesendingfromthismmm_MouseEnter(sender As Object, e As EventArgs) Handles lbenablesendingfromthismmm.MouseEnter
        Dim enabled As String = "Disabled"
        ' The word stays "Disabled" unless the sending flag is True.
        If boolenablesendingfromthismmm_remote = True Then enabled = "Enabled"
        ' The same sending text is repeated in PBenablesendingfromthismmm_MouseEnter, so change
        ' both together.
        SetText_rtxtRemote("Enable Sending" & vbNewLine &
                           "Enable or disable sending commands to remote listening Mini Mouse Macro hosts." & vbNewLine & vbNewLine &
                           "With Sending enabled Mini Mouse Macro will be able to send Mini Mouse Macro commands to a defined IP:PORT." & vbNewLine & vbNewLine &
                           "Sending: " & enabled)
    End Sub

    ''' <summary>
    ''' Restores the default view after the sending help.
    ''' </summary>
    Private Sub lbenablesendingfromthismmm_MouseLeave(sender As Object, e As EventArgs) Handles lbenablesendingfromthismmm.MouseLeave
        TABRemoteShow()
    End Sub

    ''' <summary>
    ''' Shows the send-on-load help. Its state comes from a separate flag,
    ''' boolenablesendingwithprogramload_remote.
    ''' </summary>
    Private Sub lbenablesendingwithprogramload_MouseEnter(sender As Object, e As EventArgs) Handles lbenablesendingwithprogramload.MouseEnter
        Dim enabled As String = "Disabled"
        ' The word stays "Disabled" unless the send-on-load flag is True.
        If boolenablesendingwithprogramload_remote = True Then enabled = "Enabled"
        ' Text matches PBenablesendingwithprogramload_MouseEnter.
        SetText_rtxtRemote("Enable Sending with program load" & vbNewLine &
                           "Enable or disable the 'Sending' commands feature when Mini Mouse Macro loads." & vbNewLine & vbNewLine &
                           "Sending with program load: " & enabled)
    End Sub

    ''' <summary>
    ''' Restores the default view after the send-on-load help.
    ''' </summary>
    Private Sub lbenablesendingwithprogramload_MouseLeave(sender As Object, e As EventArgs) Handles lbenablesendingwithprogramload.MouseLeave
        TABRemoteShow()
    End Sub

    ''' <summary>
    ''' Shows the whitelist on/off state. This is the same flag that decides whether the KeyUp
    ''' handler rebuilds strConnectionList.
    ''' </summary>
    Private Sub lblConnectionlistenable_MouseEnter(sender As Object, e As EventArgs) Handles lblConnectionlistenable.MouseEnter
        Dim enabled As String = "Disabled"
        ' The word stays "Disabled" unless boolConnectionListEnable_remote is True.
        If boolConnectionListEnable_remote = True Then enabled = "Enabled"
        ' Text matches PBConnectionListEnable_MouseEnter.
        SetText_rtxtRemote("Connection List" & vbNewLine &
                           "Enable or disable the whitelisting of allowed remote connections." & vbNewLine & vbNewLine &
                           "Connection List: " & enabled)
    End Sub

    ''' <summary>
    ''' Restores the default view after the whitelist toggle help.
    ''' </summary>
    Private Sub lblConnectionlistenable_MouseLeave(sender As Object, e As EventArgs) Handles lblConnectionlistenable.MouseLeave
        TABRemoteShow()
    End Sub

    ''' <summary>
    ''' Hovering over the whitelist box itself shows the format help. This replaces whatever
    ''' TABRemoteShow last put in the remote text box.
    ''' </summary>
    Private Sub rtxtRemoteConnectionList_MouseEnter(sender As Object, e As EventArgs) Handles rtxtRemoteConnectionList.MouseEnter
        Dim enabled As String = "Disabled"
        ' Same flag and test as the whitelist toggle hover, so both report the same state.
        If boolConnectionListEnable_remote = True Then enabled = "Enabled"
        ' The wildcard and format rules here are help text only. The KeyUp handler stores the
        ' lines as typed without checking them against these rules.
        SetText_rtxtRemote("Connection Whitelist" & vbNewLine &
                           "A list of allowed remote peers.  One IP address, host name, or network per line." & vbNewLine & vbNewLine &
                           "The use of '*' for a wildcard is accepted only in the 4th octet." & vbNewLine & vbNewLine &
                           "A valid list looks like this:" & vbNewLine &
                           "10.0.0.10" & vbNewLine &
                           "192.168.1.*" & vbNewLine &
                           "win10.home.local" & vbNewLine &
                           "www.example.com" & vbNewLine & vbNewLine &
                           "Connection Whitelist: " & enabled)
    End Sub

    ''' <summary>
    ''' Restores the default view when the pointer leaves the whitelist box, including while the
    ''' user is still editing it.
    ''' </summary>
    Private Sub rtxtRemoteConnectionList_MouseLeave(sender As Object, e As EventArgs) Handles rtxtRemoteConnectionList.MouseLeave
        TABRemoteShow()
    End Sub

    'REMOTE TAB - Mouse - PICBOXES
    Private Sub PBEnablewithprogramload_MouseEnter(sender As Object, e As EventArgs) Handles PBEnablewithprogramload.MouseEnter
        ' The picture box handlers repeat their label counterparts word for word and read the same
        ' flags, so any wording or flag change must be made in both places.
        Dim enabled As String = "Disabled"
        ' Same flag test as lblEnablewithprogramload_MouseEnter.
        If boolenablewithprogramload_remote = True Then enabled = "Enabled"
        ' Text matches lblEnablewithprogramload_MouseEnter.
        SetText_rtxtRemote("Enable with program load" & vbNewLine &
                           "Enable or disable the global setting for all remote networking features when Mini Mouse Macro loads." & vbNewLine & vbNewLine &
                           "Enable with program load: " & enabled)
    End Sub

    ''' <summary>
    ''' Restores the default view after the picture box hover.
    ''' </summary>
    Private Sub PBEnablewithprogramload_MouseLeave(sender As Object, e As EventArgs) Handles PBEnablewithprogramload.MouseLeave
        TABRemoteShow()
    End Sub

    ''' <summary>
    ''' Picture box twin of lbipoort_MouseEnter, reading boolipport_remote.
    ''' </summary>
    Private Sub PBipport_MouseEnter(sender As Object, e As EventArgs) Handles PBipport.MouseEnter
        Dim enabled As String = "Disabled"
        ' The word stays "Disabled" unless boolipport_remote is True.
        If boolipport_remote = True Then enabled = "Enabled"
        SetText_rtxtRemote("Enable Listening" & vbNewLine &
                           "Enable or disable listening (receiving) for remote Mini Mouse Macro commands." & vbNewLine & vbNewLine &
                           "With Listening enabled Mini Mouse Macro will be able to receive commands on the IP:PORT defined." & vbNewLine & vbNewLine &
                           "Listening on an IP of 0.0.0.0 allows for connections on any local interface." & vbNewLine & vbNewLine &
                           "Listening: " & enabled)
    End Sub

    ''' <summary>
    ''' Restores the default view after the listening picture box hover.
    ''' </summary>
    Private Sub PBipport_MouseLeave(sender As Object, e As EventArgs) Handles PBipport.MouseLeave
        TABRemoteShow()
    End Sub

    ''' <summary>
    ''' Picture box twin of lbEnablereceivingwithprogramload_MouseEnter.
    ''' </summary>
    Private Sub PBEnablereceivingwithprogramload_MouseEnter(sender As Object, e As EventArgs) Handles PBEnablereceivingwithprogramload.MouseEnter
        Dim enabled As String = "Disabled"
        ' Reads boolenablewithprogramload_remote, the same flag as its label twin, so both show
        ' the same state.
        If boolenablewithprogramload_remote = True Then enabled = "Enabled"
        ' Text matches lbEnablereceivingwithprogramload_MouseEnter.
        SetText_rtxtRemote("Enable receiving with program load" & vbNewLine &
                           "Enable or disable listening (receiving) on the IP:PORT defined when Mini Mouse Macro loads." & vbNewLine & vbNewLine &
                           "Receiving with program load: " & enabled)
    End Sub

    ''' <summary>
    ''' Restores the default view after the receive-on-load picture box hover.
    ''' </summary>
    Private Sub PBEnablereceivingwithprogramload_MouseLeave(sender As Object, e As EventArgs) Handles PBEnablereceivingwithprogramload.MouseLeave
        TABRemoteShow()
    End Sub

    ''' <summary>
    ''' Picture box twin of lbenablesendingfromthismmm_MouseEnter.
    ''' </summary>
    Private Sub PBenablesendingfromthismmm_MouseEnter(sender As Object, e As EventArgs) Handles PBenablesendingfromthismmm.MouseEnter
        Dim enabled As String = "Disabled"
        ' The word stays "Disabled" unless boolenablesendingfromthismmm_remote is True.
        If boolenablesendingfromthismmm_remote = True Then enabled = "Enabled"
        ' Text matches lbenablesendingfromthismmm_MouseEnter.
        SetText_rtxtRemote("Enable Sending" & vbNewLine &
                           "Enable or disable sending commands to remote listening Mini Mouse Macro hosts." & vbNewLine & vbNewLine &
                           "With Sending enabled Mini Mouse Macro will be able to send Mini Mouse Macro commands to a defined IP:PORT." & vbNewLine & vbNewLine &
                           "Sending: " & enabled)
    End Sub

    ''' <summary>
    ''' Restores the default view after the sending picture box hover.
    ''' </summary>
    Private Sub PBenablesendingfromthismmm_MouseLeave(sender As Object, e As EventArgs) Handles PBenablesendingfromthismmm.MouseLeave
        TABRemoteShow()
    End Sub

    ''' <summary>
    ''' Picture box twin of lbenablesendingwithprogramload_MouseEnter.
    ''' </summary>
    Private Sub PBenablesendingwithprogramload_MouseEnter(sender As Object, e As EventArgs) Handles PBenablesendingwithprogramload.MouseEnter
        Dim enabled As String = "Disabled"
        ' The word stays "Disabled" unless boolenablesendingwithprogramload_remote is True.
        If boolenablesendingwithprogramload_remote = True Then enabled = "Enabled"
        ' Text matches lbenablesendingwithprogramload_MouseEnter.
        SetText_rtxtRemote("Enable Sending with program load" & vbNewLine &
                           "Enable or disable the 'Sending' commands feature when Mini Mouse Macro loads." & vbNewLine & vbNewLine &
                           "Sending with program load: " & enabled)
    End Sub

    ''' <summary>
    ''' Restores the default view after the send-on-load picture box hover.
    ''' </summary>
    Private Sub PBenablesendingwithprogramload_MouseLeave(sender As Object, e As EventArgs) Handles PBenablesendingwithprogramload.MouseLeave
        TABRemoteShow()
    End Sub

    ''' <summary>
    ''' Picture box twin of lblConnectionlistenable_MouseEnter, reading the whitelist flag.
    ''' </summary>
    Private Sub PBConnectionListEnable_MouseEnter(sender As Object, e As EventArgs) Handles PBConnectionListEnable.MouseEnter
        Dim enabled As String = "Disabled"
        ' The word stays "Disabled" unless boolConnectionListEnable_remote is True.
        If boolConnectionListEnable_remote = True Then enabled = "Enabled"
        ' Text matches lblConnectionlistenable_MouseEnter.
        SetText_rtxtRemote("Connection List" & vbNewLine &
                           "Enable or disable the whitelisting of allowed remote connections." & vbNewLine & vbNewLine &
                           "Connection List: " & enabled)
    End Sub

    ''' <summary>
    ''' Restores the default view after the whitelist picture box hover.
    ''' </summary>
    Private Sub PBConnectionListEnable_MouseLeave(sender As Object, e As EventArgs) Handles PBConnectionListEnable.MouseLeave
        TABRemoteShow()
    End Sub

    ''' <summary>
    ''' Picture box twin of lblRemoteEnableDisable_MouseEnter, reading boolRemoteEnabled when the
    ''' pointer enters.
    ''' </summary>
    Private Sub PBRemoteEnableDisable_MouseEnter(sender As Object, e As EventArgs) Handles PBRemoteEnableDisable.MouseEnter
        Dim enabled As String = "Disabled"
        ' The word stays "Disabled" unless boolRemoteEnabled is True.
        If boolRemoteEnabled = True Then enabled = "Enabled"
        ' Text matches lblRemoteEnableDisable_MouseEnter.
        SetText_rtxtRemote("Enable Remote Connections" & vbNewLine &
                           "Enable or disable the global setting for all remote networking features." & vbNewLine & vbNewLine &
                           "Remote Connections: " & enabled)
    End Sub

    ''' <summary>
    ''' Restores the default view, the last of the MouseLeave handlers that pair with each hover
    ''' above.
    ''' </summary>
    Private Sub PBRemoteEnableDisable_MouseLeave(sender As Object, e As EventArgs) Handles PBRemoteEnableDisable.MouseLeave
        TABRemoteShow()
    End Sub

#End Region


End Class
