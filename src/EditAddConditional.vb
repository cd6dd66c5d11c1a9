Imports System.Security.Cryptography
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports MySql.Data.MySqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class EditAddConditional
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents ClearToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GotoMacroLineToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LoadMacroToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AddMacroFromFileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents WaitSecondsMinutesHoursToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SelectWindowByNameToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SelectWindowByProcessIDToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents KillProcessIDAndKillProcessNameToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RunViaCMDCToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RunViaCMDKToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RunProgramToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DownloadFromURIToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SendUDPPacketStringToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LogOffRestartShutdownComputerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DefineStringVariableToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DefineIntegerVariableToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EncryptFileFolderAndDecryptFileFolderToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MessagePromptToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator9 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator10 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator11 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator12 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator13 As ToolStripSeparator
    Friend WithEvents CopyToClipboardAndPasteFromClipboardToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PasteFromClipboardToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents chkIfElse As CheckBox
    Friend WithEvents ELSEToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PixelColorToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents InputBoxToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents YouTubeDemoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As ToolStripSeparator
    Friend WithEvents StringVariableToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents IntegerVariableToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents cmb3_Math As ComboBox
    Friend WithEvents txtcmb3_math_val As TextBox
    Friend WithEvents ClipboardToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemMouseClick As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemDefinePixelRangeVariable As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemMatches As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemPixelVariable As ToolStripMenuItem
    Friend WithEvents SFDImage As SaveFileDialog
    Friend WithEvents ToolStripMenuItemPixelRangeSave As ToolStripMenuItem
    Friend WithEvents THENTHENELSEToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemLastCondition As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2OCR As ToolStripMenuItem

    ''' <summary>
    ''' As an auto-implemented property this holds Nothing until assigned, the same as the
    ''' plain String fields below.
    ''' </summary>
    Public Property strEditAddConditional_pass As String 'USED TO CONFIRM WHETHER SHIFT-END KEYS ARE DEPRESSED
    Private strLoadedPath As String
    Private strLoadedName As String
    Private boolConditional_MousePos As Boolean 'USED TO CONFIRM THAT THE MOUSE SHOULD BE MONITORED FOR A CERTAIN POSITION
    Private boolConditional_MouseMovement As Boolean 'USED TO CONFIRM THAT THE MOUSE SHOULD BE MONITORED FOR MOVEMENT
    ''' <summary>
    ''' String fields start as Nothing, not an empty string. VB's = and &lt;&gt; treat Nothing as
    ''' equal to "", but calling a member such as .Length or .Trim on an unassigned one throws.
    ''' </summary>
    Private strConditionStatement As String
    ''' <summary>
    ''' Starts at 0 until assigned, so 0 cannot by itself tell an unset position from the first one.
    ''' </summary>
    Private intListNumber As Integer              'LIST POSITION NUMBER
    ''' <summary>
    ''' Boolean flags here start False until set.
    ''' </summary>
    Private boolProcess_calculateSize As Boolean 'store whether to calculate folder sizes
    Private boolProcess_hash As Boolean
    Private boolMathActive As Boolean 'IF CMB3 CONTAINS A COMMAND THAT USES A MATHEMATICAL OPERATION (E.G. plus, minus) SET THIS VARIABLE TO TRUE
    ''' <summary>
    ''' Starts at 0 until set, so 0 is the method picked whenever nothing assigns this.
    ''' </summary>
    Private intProcess As Integer 'STORES NUMBER TO PICK METHOD OF KILLING A PROCESS NAME
    Private bool4IntReq As Boolean    ' DETERMINES WHETHER AN INTEGER IS REQUIRED OR STRING MAY WORK AS WELL
    Private boolShowHelpNotification As Boolean                'CONFIRMS IF THE NOTIFICATION PROMPT SHOULD BE SHOWN OR NOT
    Private strElseConditionStatement As String                        'STORES THE ELSE STATEMENT ASSOCIATED WITH THE PRIMARY STATEMENT
    'EVALUATION STATEMENTS
    Private strHashPass As String  'TO CHECK IF PROCESS HASH IS KOSHER
    ''' <summary>
    ''' Public and settable from outside, so its value can be set before this form runs any of its
    ''' own code.
    ''' </summary>
    Public Property strEmailFileOption As String
End Class
