<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Settings
    Inherits System.Windows.Forms.Form

    'Form refrence https://msdn.microsoft.com/en-us/library/system.windows.forms.form(v=vs.110).aspx

    Private components As System.ComponentModel.IContainer
    'Value: Browse for folders; stores path to program folder
    'Background worker, background process to check if a update is availabe on server

    'Tooltip that can be added to any enabled options form within the program
    'Background worker thread that open the macro string in the edit tab.
    'Font dialog that allows option macro tab to bring up a select ion of fonts.
    'Context menu strip for right right click in tab options macro
    'Main Menu for buttin Context Copy
    'Refreshes the macro while auto refresh is on.
    'Refress Macro
    'Main menu cut
    'Main menu True paste
    'Main save text
    'Main load text
    'Main clear text 
    'Sounds | File find
    'Save FIle dialog
    Friend WithEvents PBRemoteEnableDisable As PictureBox
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents Label5 As Label
    Friend WithEvents lbipoort As Label
    Friend WithEvents txtServerIP As TextBox
    ''' <summary>
    ''' This is free text. Converting it to a number must allow for empty or non-numeric input.
    ''' </summary>
    Friend WithEvents txtPort As TextBox
    Friend WithEvents rtxtRemote As RichTextBox
    Friend WithEvents FLPRemote As FlowLayoutPanel
    Friend WithEvents PBEnablewithprogramload As PictureBox
    Friend WithEvents lblEnablewithprogramload As Label
    Friend WithEvents lblRemoteEnableDisable As Label
    Friend WithEvents lbEnablereceivingwithprogramload As Label
    Friend WithEvents PBEnablereceivingwithprogramload As PictureBox
    Friend WithEvents PBipport As PictureBox
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents lbenablesendingwithprogramload As Label
    Friend WithEvents PBenablesendingwithprogramload As PictureBox
    Friend WithEvents lbenablesendingfromthismmm As Label
    Friend WithEvents PBenablesendingfromthismmm As PictureBox
    Friend WithEvents PBRemoteHelp As PictureBox
    Friend WithEvents GBRemoteHelp As GroupBox
    Friend WithEvents lblRemoteconnectioninfo As Label
    Friend WithEvents GBRemote_ConnectionList As GroupBox
    Friend WithEvents rtxtRemoteConnectionList As RichTextBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents lblConnectionlistenable As Label
    Friend WithEvents PBConnectionListEnable As PictureBox
    Friend WithEvents PBRemoteConnections As PictureBox
    Friend WithEvents lblHash As Label
    Friend WithEvents lblRemote As Label
    Friend WithEvents lblReplaceAll As Label
    Friend WithEvents lblTimeMacro As Label
    Friend WithEvents chkStopPlaybackOnError As CheckBox
    Friend WithEvents chkLoadLastSavedMacro As CheckBox
    Friend WithEvents PBVarShow As PictureBox
    Friend WithEvents picOptionsBGColor As PictureBox
    Friend WithEvents lblOptions_BackgroundColor As Label
    ''' <summary>
    ''' One As clause covers both names, so both fields are Object and every member call on them is
    ''' late bound. A missing member fails only at run time. A class-level Dim is Private.
    ''' </summary>
    Dim PerfCounter, pcMemory As Object
    ''' <summary>
    ''' This array is Nothing until it is assigned or ReDim'd. Reading Length before then throws
    ''' NullReferenceException.
    ''' </summary>
    Dim strArr() As String
    ''' <summary>
    ''' Boolean fields start False until code sets them.
    ''' </summary>
    Dim boolAutoRefresh As Boolean
    Dim boolVariableAutoRefresh As Boolean
    ''' <summary>
    ''' A plain Thread has no synchronization context, so any read or write of a control from it
    ''' must go through Invoke or BeginInvoke. Unless IsBackground is set it is a foreground thread,
    ''' and it keeps the process alive after this window closes.
    ''' </summary>
    Dim Thread_GetVarsRefreshText As System.Threading.Thread
    Dim boolEditMacroFirstDragandDrop As Boolean
    ''' <summary>
    ''' This string starts as Nothing, not as an empty string. String.IsNullOrEmpty covers both
    ''' cases.
    ''' </summary>
    Dim strAutoRefreshNewString As String
    ''' <summary>
    ''' This field is Public, so other forms can read and change it without going through this
    ''' window.
    ''' </summary>
    Public boolEventEntryLimitHigh As Boolean
    ''' <summary>
    ''' This list is Nothing until it is assigned. Its elements are Object, so code that uses them
    ''' is late bound.
    ''' </summary>
    Private lstPBs As List(Of Object)
End Class
