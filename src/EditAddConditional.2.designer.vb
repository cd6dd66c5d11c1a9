Partial Class EditAddConditional
    Inherits System.Windows.Forms.Form

    Friend WithEvents IntegerVariablesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RandomVariablesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IFNITToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RUNACTIONToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileFolderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileSizeAndFolderSizeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileMD5HashToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProcessNameAndProcessIDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FolderFileCountToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TimeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DateToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TimeAndDateToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents KeyboardKeypressToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MousePOSEqualsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MousePOSNearToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NetworkHostPingReplyToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NetworkPacketDetectedToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ReceiveUDPPacketStringToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TCPPortOpenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExistToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NotExistToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents IsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents IsNotToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FileContainsStringToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FileContainsStringRToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GreaterThanToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As ToolStripMenuItem
    Friend WithEvents SourceAddressToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DestinationAddressToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PacketContainsStringToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PacktetTypeTCPAndPacketTypeUDPPacketTypeICMPToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PacketCountTCPUDPICMPAndPacketCountTotalToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PacketSourcePortNumberPacketDestPortNumberToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StringFoundToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ContinueToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StopToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PauseToolStripMenuItem As ToolStripMenuItem
End Class
