Partial Class Main
    Inherits System.Windows.Forms.Form

    Friend WithEvents GB_Down As ToolStripMenuItem
    Friend WithEvents MassChangeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TimeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ClearListToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PanelTop As Panel
    Friend WithEvents PanelBottom As Panel
    Friend WithEvents PanelBLeft As Panel
    Friend WithEvents PanelCentre As Panel
    Friend WithEvents SaveToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LoadToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PlayToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents PlayToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents LoopToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SaveMacroToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents LoadMacroToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents MacroQueueToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents ProgramOptionsToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents RecordOptionsToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents HotkeysToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents QuickLaunchToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents MacroQueueToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents UpdatesToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents LoadedSettingsToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents MacroToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents UninstallToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents MacroToolStripMenuItem3 As ToolStripMenuItem
    Friend WithEvents RecordMouseMovementsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RecordMacroToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents StopMacroToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ClearMacroToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents AddMacroEntryToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents PlayMacroToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents PauseMacroToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents StopMacroToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents SaveMacroToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents LoadMacroToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents SaveAsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PBSaveas As PictureBox
    Friend WithEvents SaveAsToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents SaveasToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents ValueToolStripMenuItem As ToolStripMenuItem
End Class
