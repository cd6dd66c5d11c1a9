Partial Class Main
    Inherits System.Windows.Forms.Form

    Friend WithEvents SoundsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VariablesToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents SoundsToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents AddRemarkToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AddRemarkToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents SkipMouseXYToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ScreenRecordToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TimerScreenRecord As Timer
    Friend WithEvents PBRecord As PictureBox
    Friend WithEvents PBClear As PictureBox
    Friend WithEvents PBStop As PictureBox
    Friend WithEvents EventLogToolStrinpMenuItem As ToolStripMenuItem
    Friend WithEvents EventLogToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BugTrackToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents sssToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ssToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents sToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents resetToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents fToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ffToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents fffToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PlaybackSpeedToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FasterCustomToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SlowerCustomToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents FCToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents fffToolStripMenuItem3 As ToolStripMenuItem
    Friend WithEvents ffToolStripMenuItem4 As ToolStripMenuItem
    Friend WithEvents fToolStripMenuItem5 As ToolStripMenuItem
    Friend WithEvents RToolStripMenuItem6 As ToolStripMenuItem
    Friend WithEvents sToolStripMenuItem7 As ToolStripMenuItem
    Friend WithEvents ssToolStripMenuItem8 As ToolStripMenuItem
    Friend WithEvents sssToolStripMenuItem9 As ToolStripMenuItem
    Friend WithEvents SCToolStripMenuItem10 As ToolStripMenuItem
    Friend WithEvents RecentMacroToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MouseScrollToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MouseScrollUPToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MouseScrollDownToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ConsoleStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents CommentToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AddToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RemoveToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AddANDToolStripMenuItem As ToolStripMenuItem
End Class
