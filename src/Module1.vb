Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Imports System.Net.Sockets
Imports MySql.Data.MySqlClient
Imports System.Net.Mail
Imports Microsoft.Win32

Partial Module Module1
    Public boolShowNetworkPackets As Boolean 'for show net packets in Network Events Grid
    Public mycomputerconnections() As Net.NetworkInformation.NetworkInterface
    Public strAdapter As String 'which network adapter to work with. if the computer has more than one network card this is 0,1,2 etc
    Public boolHasBuiltSocket As Boolean 'has built tcp server winsock

    Public boolScrolltoendrtxt As Boolean = True 'scroll event display to end of event textbox
    Public boolScrolltoendgrid As Boolean = True 'scroll event display to end of event grid
    Public boolDisplayinGrid As Boolean = True 'display event data in grid
    Public boolDisplayinrTxt As Boolean = True ' display event data in rTxtbox

    Public boolNetworkPacket As Boolean

    Public boolIsDevVersion As Boolean = False 'for testing/tweaking features. when false these features are disabled to prevent confusing real/trial versions
    Public boolIsFreeVersion As Boolean = True ' free or pro version
    Public boolStarted As Boolean ' has a macro been added to the queue
    Public boolConditionalDisplay As Boolean ' when true a conditional dialog is displayed
    Public boolConditionTrue As Boolean ' what value the result of the conditional check is
    Public boolRecordMouseMovements As Boolean
    Public boolFromEditAddConditional As Boolean ' true if conditions are added from editormm.vb
    Public str2value As String = ""
    Public str2Evalue As String = "" 'hold post evaluation entries to display in the event viewer
    Public boolElse As Boolean 'has an else been found
    Public strErrorBack As String ' holds listindex of error report
    Public strMyArray As String() 'holdes multiple loops or custom variables
    Public boolMyArrayIsDefined As Boolean
    Public intstrMyArray As Integer = 2147483645 'max array size

    ''' <summary>
    ''' New String(99) allocates 100 elements, so the valid indexes are 0 to 99. The same applies to
    ''' the three arrays below.
    ''' </summary>
    Public strMyVariable1() As String = New String(99) {}
    Public intMyVariable1() As Integer = New Integer(99) {}
    Public strMyBoolean() As String = New String(99) {}
    Public decMyDecimal() As Decimal = New Decimal(99) {}
    ''' <summary>
    ''' The date and time are taken once, when the module is first initialized, and converted to
    ''' text in the current culture. They do not update afterwards.
    ''' </summary>
    Public strMyDate As String = Today.Date
    Public strMyTime As String = TimeOfDay
    Public strClipboardText As String
    Public strClipboardList As String
    Public boolAddANDAction As Boolean
    Public boolMouseMovementCondition As Boolean
    Public strMouseMovementCondition As String
    Public boolDialogRangePickerHelp As Boolean
    Public strPasswordKey As String
    Public strPixelColor As String
    Public strPixelRange As String
    Public intPlaybackErrorReportHeight As Integer = 254
    Public intPlaybackErrorReportWidth As Integer = 700
    Public intEditAddEntryHeight As Integer = 199
    Public intEditAddEntryWidth As Integer = 600
    Public strSpeech As String
    Public strPlaySystemSound As String
    Public intFL_I() As Integer
    Public strFL_Line As String
    Public strFL_File As String
    Public strFL_FilePath As String
    Public strFL_Folder As String
    Public strFL_FileName As String
    Public strFL_FileExt As String
    Public strFL_FilePathRoot As String
    Public strFL_FileCreationTime As String
    Public strFL_FileWriteTime As String
    Public strFL_FileAccessTime As String
    Public boolFirstRunClick As Boolean
    ''' <summary>
    ''' FLAGS is 2 Or 1 = 3, so SetWindowPos ignores x, y, cx and cy and only changes the z-order.
    ''' </summary>
    Public Const SWP_NOMOVE = 2
    Public Const SWP_NOSIZE = 1
    Public Const FLAGS = SWP_NOMOVE Or SWP_NOSIZE
    ''' <summary>
    ''' These are hWndInsertAfter values: -1 puts the window above all non-topmost windows, and -2
    ''' takes it out of the topmost group.
    ''' </summary>
    Public Const HWND_TOPMOST = -1
    Public Const HWND_NOTOPMOST = -2

    Public boolArgHelp As Boolean = False
    ''' <summary>
    ''' A hotkey registered with RegisterHotKey arrives at the window as this message.
    ''' </summary>
    Public Const WM_HOTKEY = &H312
    Public intVersion As String
    Public boolIsOnTop As Boolean
    Public boolMacroSaved As Boolean
    Public boolAbortClose As Boolean
    Public strEditAddEntry_from As String
    Public strEditAddEntry_time As String
    Public strEditAddEntry_edit As String
    Public strEditAddEntry_hotkey As String
    Public intEditAddEntry_loop As Integer
    Public strSelectedTabStartup As String
    ''End Buttons on top startup settings
    ''Runtime enabled settings
    Public boolOnTopEnabled As Boolean = False ' = true to keep mdiparent ontop
    Public boolOnTopCheckBoxRemoved As Boolean = True
    Public boolExitAfterMacro As Boolean = False
    Public boolDisableTrayBaloon As Boolean = False
    Public boolDisableTaskTrayBaloonNotification As Boolean = False
    Public boolDisableTrayIcon As Boolean = False
    Public boolRunatSystemStartup As Boolean = False
    Public boolStartMinimized As Boolean = False
    Public boolDisableAutoSave As Boolean = False
    Public strStartupPath As String = ""
    Public boolAutoOnPlay As Boolean = False
    Public boolAutoOnRecord As Boolean = False
    Public boolDisableMousePlayback As Boolean = False
    Public boolHideMenu As Boolean = False
    Public boolHideTopPanel As Boolean = False
    Public boolHideBottomPanel As Boolean = False
    Public boolHideBottomBar As Boolean = False
    ''start up settings for program files and after exit settings
    Public boolmmmfileassociation As Boolean = False
    Public boolEditMacroonOpen As Boolean = False
    Public boolRunMacroonOpen As Boolean = False
    Public boolSaveSizeonExit As Boolean
    Public boolShowVersion As Boolean
    Public boolRelistOnPlay As Boolean
    Public boolStopPlaybackOnError As Boolean
    Public boolMinimizeToSystemTrayGlobal As Boolean
    Public boolLoadLastSavedMacro As Boolean
    Public strLastSavedMacro As String
    Public boolNumlockRecording As Boolean = True
    Public boolMultiKeyON As Boolean = True
    Public boolIgnore_Shift As Boolean
    Public boolIgnore_ShiftL As Boolean
    Public boolIgnore_shiftR As Boolean
    Public boolIgnore_Ctrl As Boolean
    Public boolIgnore_CtrlL As Boolean
    Public boolIgnore_CtrlR As Boolean
    Public boolIgnore_Alt As Boolean
    Public boolIgnore_AltL As Boolean
    Public boolIgnore_AltR As Boolean
    Public boolDisableMouseClickCapture As Boolean 'block mouse clicks during capture
    Public boolDisableKeyboardCapture As Boolean 'block keystrokes during capture
    Public boolDisableDragandDrop As Boolean ' prevent drag and drop (not possible for multi processing though
    Public boolDisableKeyDuplicates As Boolean = True 'prevent duplicated keystrokes for up and down events 
    Public boolControlMouseCapture As Boolean = True 'allows programmatically recording mouse movements into macro 
    Public intSleepLClick As Integer = 150
    Public intMouseCaptureRatio As Integer = 10
    ''' <summary>
    ''' The delimiter includes a space on each side, so text split on it must use the whole
    ''' three-character string, not just the bar.
    ''' </summary>
    Public strDelim As String = " | "
    Public strPreviousKey As String
    Public boolRecordtoFile As Boolean
    Public boolRecordtoFile_append As Boolean
    ''' <summary>
    ''' Built from the application folder at module initialization, so the default output file sits
    ''' next to the executable.
    ''' </summary>
    Public strRecordtoFile_FilePath As String = My.Application.Info.DirectoryPath & "\MMM_out.mmmacro"
    Public boolDialogMouseMovements_MouseRecording As Boolean 'plays during or after recording
    '' hotkey settings
    '' Types: ctrl = 2, shift = 1, Alt = 4
    Public intHKMouse_cmb As Integer = 1
    Public intHKRecord_cmb As Integer = 1
    Public intHKStop_cmb As Integer = 1
    Public intHKClear_cmb As Integer = 1
    Public intHKPause_cmb As Integer = 1
    Public intHKPlay_cmb As Integer = 1
    Public intHKStopPlay_cmb As Integer = 1
    Public intHKMasterKill_cmb As Integer = 1
    Public intHKPlaybackUp_cmb As Integer = 1
    Public intHKPlaybackDown_cmb As Integer = 1
    ''' <summary>
    ''' D0 and D9 are the digit keys on the main keyboard row, not the numeric keypad.
    ''' </summary>
    Public keyHotKey_Mouse As System.Windows.Forms.Keys = Keys.F7
    Public keyHotKey_Record As System.Windows.Forms.Keys = Keys.F8
    Public keyHotKey_stop As System.Windows.Forms.Keys = Keys.F10
    Public keyHotKey_clear As System.Windows.Forms.Keys = Keys.F12
    Public keyHotKey_pause As System.Windows.Forms.Keys = Keys.F9
    Public keyHotKey_Play As System.Windows.Forms.Keys = Keys.F11
    Public keyHotKey_StopPlay As System.Windows.Forms.Keys = Keys.F6
    Public keyHotKey_MasterKill As System.Windows.Forms.Keys = Keys.K
    Public keyHotKey_PlaybackUp As System.Windows.Forms.Keys = Keys.D0
    Public keyHotKey_PlaybackDown As System.Windows.Forms.Keys = Keys.D9
    Public strHotkey_RecordMacro As String
    Public strHotkey_MouseCapture As String
    Public strHotKey_StopMacro As String
    Public strHotkey_ClearMacro As String
    Public strHotkey_PauseMacro As String
    Public strHotKey_PlayMacro As String
    Public strHotkey_StopPlayback As String
    Public strHotkey_MasterKill As String
    Public strHotkey_PlaybackUp As String
    Public strHotkey_PlaybackDown As String
    ' hotkey enabled
    Dim boolHotkey_RecoverFromTray_Enabled As Boolean = False
    Public boolHotkey_RecordMacro_Enabled As Boolean = True
    Public boolHotkey_MouseCapture_Enabled As Boolean = True
    Public boolHotkey_StopMacro_Enabled As Boolean = True
    Public boolHotkey_ClearMacro_Enabled As Boolean = True
    Public boolHotkey_PauseMacro_Enabled As Boolean = True
    Public boolHotkey_PlayMacro_Enabled As Boolean = True
    Public boolHotkey_StopPlayback_Enabled As Boolean = True
    ''' <summary>
    ''' MasterKill is the only hotkey disabled by default.
    ''' </summary>
    Public boolHotKey_MasterKill_Enabled As Boolean = False
    Public boolHotKey_PlaybackUp_Enabled As Boolean = True
    Public boolHotkey_PlaybackDown_Enabled As Boolean = True
    Public strQL_Row() As String 'for passing string array for queue from playback to form
    ''' <summary>
    ''' -1 means no queue row is selected, since valid list indexes start at 0.
    ''' </summary>
    Public intQL_Row As Integer = -1 ' queue listindex position
    Dim intQ_temp As Integer = 12345
    Dim boolQFound As Boolean = False
    Public boolMacroQueue As Boolean = False 'queue is populated or not
    Public boolMacroQueue_Startup As Boolean = False 'on startup load or not
    Public boolMacroQueue_Loop As Boolean = False 'loop queue or not
    Public intMQ_Loop As Integer = 0 ' queues how many times to loop queue
    Dim intMQ_temp As Integer = 12345
    ''' <summary>
    ''' -1 means no macro queue row is selected.
    ''' </summary>
    Public intMQ_Row As Integer = -1
    Public strMQ_Row() As String
    Dim boolMQFound As Boolean = False
    Public strMQ_Row_FromArgs As String = ""
    Public boolDisableUpdateNotification As Boolean = False 'dont prompt user if updates available 
    Public boolDisableUpdateCheck As Boolean = False 'dont check for updates
    Public boolClearVariablesonPlayback As Boolean
    Public boolEnableVariableSaves As Boolean
    Public intReturn As Integer
    Public intMouseX As Integer
    Public intMouseY As Integer
    Private PerfCounter As Object
    Private pcMemory As Object
    Public fntFont As Font
    Public clrForeColor As Color
    Public strGlobalBackgroundColor As String
    Public strGlobalForegroundColor As String
    Public intFrameCount As Integer = 0
    Public bmpScreenCapture As Bitmap
    Public boolScreenRecord As Boolean
    Public thread_screencapture As System.Threading.Thread
    Public thread_captureScreeny As System.Threading.Thread
    Public boolScreenRecDisplayContinuous As Boolean ' plays as a video to screen realtime (not using picturebox yet as ref to save)
    Public boolScreenRecPlayback As Boolean ' plays as video from the recorded frames
    Public intNumFrameFiles As Integer
    Public lstNumFrameFiles
    Public boolEnableSoundSuccess As Boolean
    Public boolEnableSoundFail As Boolean
    Public boolEnableSoundError As Boolean
    Public strSoundSuccess As String = "Success high"
    Public strSoundFail As String = "Fail high"
    Public strSoundError As String = "Error high"
    ''' <summary>
    ''' Each player is built from an embedded resource when the module initializes. The strSound
    ''' defaults above name the same high variants.
    ''' </summary>
    Public WAVSuccess As New System.Media.SoundPlayer(My.Resources.success_high)
    Public WAVFail As New System.Media.SoundPlayer(My.Resources.fail_high)
    Public WAVError As New System.Media.SoundPlayer(My.Resources.error_high)
    Public boolDeleteRegOnExit As Boolean = False
    Public boolDeleteIniOnExit As Boolean = False
    Public boolNeverWritetoRegistry As Boolean = False
    Public boolNeverWritetoIni As Boolean = False
    Public strDisplaySettings As String
    Public strLoadedMacroPath As String
    Public strLoadedMacroName As String
    Public strMacroPaths() As String
    Public boolKeyDownCatch As Boolean 'default false
    Public boolEnableKeyDown As Boolean 'default false when a macro runs a keydown event the key is 'held' until up event is recognized

    Public strKeyStatus As String = ""
    Public strConditionalDialogResult As String
    Public boolKeyDownIsHeld As Boolean 'Boolean so Playback knows which keys need to be put up if play has been stopped
    Public intMainX As Integer = 999999 'sets original form position to bottomright so its not seen then when the panels are shown it moves to top left
    Public intMainY As Integer
    Public intMainW As Integer
    Public intMainH As Integer
    Public strDrawString As String
    ''' <summary>
    ''' New String(4) gives 5 elements, indexes 0 to 4.
    ''' </summary>
    Public strPathPaint() As String = New String(4) {}
    '' Env Vars
    Public strENV_Systemdrive As String
    Public strENV_Path As String
    Public strENV_Userprofile As String
    Public strENV_Logonserver As String
    Public strENV_temp As String
    Public strENV_Username As String
    Public strENV_systemroot As String
    Public strENV_Onedrive As String
    Public strENV_Homepath As String
    Public strENV_Computername As String
    Public strENV_Windir As String
    Public strENV_programfiles As String
    Public strENV_Comspec As String
    Public strENV_Userdomain As String
    Public strENV_localappdata As String
    Public strENV_appdata As String
    Public strENV_public As String
    Public strLastLog As String ' last event comment added (eventAdd)'long line of the last event added (event to front panel) (eventDisplay)
    Public strLastLogEvent As String 'last event action added (eventadd)
    '' End Env Vars
    '' TCP Remote Node Vars
    Public boolRemoteEnabled As Boolean
    Public boolenablewithprogramload_remote As Boolean
    Public boolipport_remote As Boolean
    Public boolEnablereceivingwithprogramload_remote As Boolean
    Public boolenablesendingfromthismmm_remote As Boolean
    Public boolenablesendingwithprogramload_remote As Boolean
    Public boolConnectionListEnable_remote As Boolean
    Public strConnectionList As String
    Public boolTerminalIsActive As Boolean
    Public strRemoteConnectionEditDialogTitle As String
    Public strRemoteNodeName As String
    Public strRemoteNodeIP As String
    Public strRemoteNodePort As String
    Public strNodeList As String
    Public boolRemoteOutputSend As Boolean
    Public strRemouteOutputSend As String
    '' End TCP Remote Node Vars
    Public strHashCurrentValue As String
    Public strCustomVariables() As String

    Public bmpCustomBmpVariables As Bitmap()
    Public strCustomBmpVariables() As String
    Public boolCustomVariables() As Boolean
    Public decCustomVariables() As Decimal
    Public intCustomIntVariables() As String

    Public booldecCustomVeriablesIsDefined As Boolean
    Public boolstrCustomVariablesIsDefined As Boolean
    Public boolbmpCustomBmpVariablesIsDefined As Boolean
    Public boolstrCustomBmpVariablesIsDefined As Boolean
    Public boolboolCustomVariablesIsDefined As Boolean

    Public intstrCustomVariables As Integer = 2147483645
    Public intdecCustomVariables As Integer = 2147483645
    Public intboolCustomVariables As Integer = 2147483645
    Public intbmpCustombmpVariables As Integer = 2147483645
    Public intstrCustombmpVariables As Integer = 2147483645

    Public ifBlocks() As String
    Public intIfBlocks As Integer = 214789645
    Public boolIfBlocksVariablesIsDefined As Boolean
    Public statRunTimeTotal As Timespan
    Public pntVariablePageXposYpos As Point
    Public intVariablePageWidth As Short
    Public intVariablePageHeight As Short
    Public pntSettingsPageXposYpos As Point
    Public intSettingsPageWidth As Short
    Public intSettingsPageHeight As Short
    Public blDimensioned_strMacroPath As Boolean
    ''' <summary>
    ''' Created at declaration, so the session exists before LoadSettings runs, and its events can
    ''' be handled in this module.
    ''' </summary>
    Public WithEvents tcpsession As New TCPServices
    Public boolListenerStarted As Boolean

    '' tcp settings here because they also used in some other modules like to check server connection and for winsock usermessages
    Public strRemoteIP As String
    Public strRemotePort As String
    Public strLocalIP As String = "0.0.0.0"
    ''' <summary>
    ''' The port is held as text and must parse to an integer between 1 and 65535 before it can be
    ''' used for a socket.
    ''' </summary>
    Public strLocalPort As String = "41414"
    Public boolRemoteEventViewer As Boolean
    Public strRemoteEventViewerSendSocket As String
    Public strRemoteReceivedString As String
    Public boolEventVerboseV As Boolean = True 'regular events
    Public boolEventVerboseVV As Boolean = False 'veryverbose
    ''store events here
    Public intIEvent As Integer = 0 'event number index that increases after each event
    Public intEventNum As Integer 'finds entries in gridview for updating the row when an event is updated
    Public strEventText As String 'holds event text for populating richtextbox
    Public intEventVerbose As Integer ' sets how verbose the event writes are 0-log all events 1-log on major events 2-log on just most major events
    Public boolEventScroll As Boolean = True ' auto scroll to last created event in eventviewer
    Public strEvents() As String
    Public strInfo() As String
    Public strWar() As String
    Public strErr() As String
    Public strMacro() As String
    Public strRecording() As String
    Public blDimensioned As Boolean
    Public blDimensionedI As Boolean
    Public blDimensionedW As Boolean
    Public blDimensionedE As Boolean
    Public blDimensionedM As Boolean
    Public blDimensionedR As Boolean
    Public boolEventLoggingEnabled As Boolean = False
    Public boolEventsInfo As Boolean = True
    Public boolEventsWar As Boolean = True
    Public boolEventsError As Boolean = True
    Public boolEventsMacro As Boolean = True
    Public boolEventsMacro_events As Boolean = True
    Public boolEventsMacro_conditions As Boolean = True
    Public boolEventsMacro_evaluations As Boolean = True
    Public boolEventsrecording As Boolean = True
    Public boolMenuViewRecord As Boolean = True
    Public boolMenuViewPlay As Boolean = True
    Public boolMenuViewSaveload As Boolean = True
    Public boolMenuViewOutputcontrols As Boolean = True
    Public boolEventHasBeenAdded As Boolean 'if true has been added. if false then there is a corresponding event to remove later in playback
    ''' <summary>
    ''' The combined event list is capped at 5000 entries and each category list at 1000.
    ''' </summary>
    Public intstrEvent_All As Integer = 5000
    Public intstrEvent_info As Integer = 1000
    Public intstrEvent_war As Integer = 1000
    Public intstrEvent_err As Integer = 1000
    Public intstrEvent_macro As Integer = 1000
    Public intstrEvent_record As Integer = 1000
    Public intEventLogEntryLimit As Integer = 1000
    Public boolEventLogWriteOut As Boolean
    Public strEventLogWriteOutFile As String
    Public boolEventLogWriteOutException As Boolean = False
    Public boolEventLogWriteOutOverwrite As Boolean
    Public boolEventLogWriteOutOverWriteComplete As Boolean
    Public boolPluginOCREnabled As Boolean
    Public boolPluginMYSQLEnabled As Boolean
    '' event log state saving stuff
    Public boolTCPSendLiveEvents As Boolean = True
    Public boolTCPConnection As Boolean
    Public strCommand As String 'external commands strings. external to the program received from TCP Winsock from port number settings below
    Public boolTerminalEventLogActive As Boolean
    Public boolTerminalError As Boolean
    Public strTerminalError As String
    ' Key press events
    Public Declare Function SetWindowPos Lib "user32" (ByVal hwnd As IntPtr, ByVal hWndInsertAfter As IntPtr, ByVal x As Integer, ByVal y As Integer, _
    ByVal cx As Integer, ByVal cy As Integer, ByVal wFlags As Integer) As Integer

    ''' <summary>
    ''' The high bit of the returned Short is set, making the value negative, when the key is down
    ''' at the moment of the call.
    ''' </summary>
    Public Declare Auto Function GetAsyncKeyState Lib "user32.dll" (ByVal vKey As System.Windows.Forms.Keys) As Short

    ''' <summary>
    ''' The id must be unique for this window and is needed again to unregister. The call returns 0
    ''' when the key combination is already registered elsewhere.
    ''' </summary>
    Public Declare Function RegisterHotKey Lib "user32" (ByVal hwnd As IntPtr, ByVal id As Integer, ByVal fsModifiers As Integer, ByVal vk As Integer) As Integer

    ''' <summary>
    ''' The hwnd and id must match the values given to RegisterHotKey, or the hotkey stays
    ''' registered.
    ''' </summary>
    Public Declare Function UnregisterHotKey Lib "user32" (ByVal hwnd As IntPtr, ByVal id As Integer) As Integer

    ''' <summary>
    ''' Settings come from one source only. The free version reads the registry alone. Otherwise the
    ''' INI beside the executable is preferred, then the registry, then freshly written registry
    ''' defaults. Each fallback runs only when the step before it returns False.
    ''' </summary>
    Public Sub LoadSettings()
        ' The free version never reads or writes the INI here, even when the file exists.
        If boolIsFreeVersion Then
            If GetSettings_registryGetValue() = False Then
                If WriteDefaults_RegistrySetValue() = False Then
                Else
                    ' The defaults just written are read back, so the globals (fntFont, the
                    ' hotkeys) hold what the next save writes.
                    GetSettings_registryGetValue()
                End If
            End If
        Else
            ' This path is checked again in the Catch below, so the INI name and folder must match
            ' in both places.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\MMM_Settings.ini") Then
                ' When the INI exists but Read_INI returns False, the registry is tried next, just
                ' as if there were no INI.
                If Read_INI() = False Then
                    If GetSettings_registryGetValue() = False Then
                        If WriteDefaults_RegistrySetValue() = False Then
                            ' An INI is only created when reading the registry and writing its
                            ' defaults both return False.
                            Save_INI()
                        Else
                            GetSettings_registryGetValue()
                        End If
                    End If
                End If
            Else
                If GetSettings_registryGetValue() = False Then
                    If WriteDefaults_RegistrySetValue() = False Then
                        Save_INI()
                    Else
                        GetSettings_registryGetValue()
                    End If
                End If
            End If
        End If
        ' This runs whatever the calls above returned. If every source failed, the initializer
        ' values declared in this module are what get applied.
        Try
            LoadActiveSettingResults()
        Catch ex As Exception
            ' The dialog only appears when an INI file exists. With registry-only settings, a
            ' failure here shows nothing and loading goes on.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\MMM_Settings.ini") Then MsgBox("There has been an error loading in the settings for Mini Mouse Macro." & vbCrLf & vbCrLf & "This could be due to a corrupt or bad MMM_Settings.ini file." & vbCrLf & "Delete this file and reload." & vbCrLf & vbCrLf & "If the problem is persistant please contact Cybetor.com", MsgBoxStyle.Critical, "Error loading settings")
        End Try
        ' Environment variables are read in their own Try, so a failure there cannot undo the
        ' settings already applied. It is only logged in the warning category.
        Try
            GetEnvVars()
        Catch ex As Exception
            EventArrayAdd("2|evt|Loading settings - Environment Variables failed to load|evt|2", "war")
        End Try
    End Sub

 End Module
