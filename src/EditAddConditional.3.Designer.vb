Partial Class EditAddConditional
    Inherits System.Windows.Forms.Form

    Friend WithEvents CToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WindowTitleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents radFor As System.Windows.Forms.RadioButton
    Friend WithEvents FORToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OutputToFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitForStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NextForMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContainsMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContainsCMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InputFromFileToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ANDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChangesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PixelRangeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SetTitleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents booleanvariableToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents definebooleanvarToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DrawStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MouseMovementMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TexttoSpeechToolItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PlaySystemSoundToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DecimalVariableToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DefineDecimalVarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KeypressMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents keypressfromfilemenuitem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DebugToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents loadmacrofromurlToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents addmacrofromurluItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemIDLE As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemrunmacroinline As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolMenuFileCopyMoveDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SFDSaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolStripMenuItemFileCreate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileHashToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoteToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SendEmailToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PixelCaptureMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemMousetoImage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuDetectImage As System.Windows.Forms.ToolStripMenuItem
End Class
