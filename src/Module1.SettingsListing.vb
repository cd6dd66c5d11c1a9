Partial Module Module1

    '//////////////////////////////////////////////////////
    '//Read all variables from the registry.  
    '///////////////////////////////////////////////////////
    Public Function DisplayRegistrySettings() As String
        ' Any exception below ends in the Catch at the bottom and returns an empty string,
        ' including a failed conversion of one stored value. Callers therefore cannot tell
        ' "nothing stored" apart from "could not read".
        Try
            ' One converter is reused for every hotkey key name read below.
            Dim converter As New System.Windows.Forms.KeysConverter
            ' In a VB Dim list, the closing As String applies to every name before it, so both
            ' locals here are Strings and take the CStr results below unchanged.
            Dim boolonTopEnabled_, strversion_ As String

            ' CStr turns whatever GetValue returns into text. A string value passes through, a
            ' DWORD becomes its decimal digits, and a missing value yields the "" default.
            boolonTopEnabled_ = CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "On Top Enabled", ""))
            strversion_ = CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Version", ""))

            ' These locals receive Object values from GetValue without casts. This compiles only
            ' with Option Strict Off, and each assignment converts at run time.
            Dim boolontopremove, boolmintray, boolexitaftermacro, booldisabletraynotify, booldisabletrayicon, boolrunatstartup As Boolean, strstartuppath As String
            ' These flags work like the ones above. Each is filled by an implicit run-time
            ' conversion from the registry Object, so each stored value must be text or a number
            ' that VB can read as a Boolean.
            Dim boolstartminimized, boolautoshrink, boolautoshrinkrecord, boolAutorelistonPlay, boolloadlastsave As Boolean
            Dim boolplayonload, boolmmmassociation, boolEditMacroOnOpen As Boolean, boolstoponerror As Boolean
            ' The output order is fixed by the concatenation further down, not by these
            ' declarations. Save Size on Exit and Show Version are printed well after the hide
            ' flags, around the Dialog Range Picker Help line.
            Dim boolHideMenu, boolHideTopPanel, boolHideBottomPanel, boolHideBottomBar, boolsavesizeonexit, boolshowversion As Boolean
            ' Keeping the window geometry as String means a DWORD such as 800 arrives as the text
            ' "800" and is listed unchanged. No range check is applied, so negative values print
            ' exactly as stored.
            Dim strmainwheight, strmainwwidth, strmainwx, strmainwy As String
            Dim strLastSaveMacro As String
            ' Under Option Strict Off the Object from GetValue is converted to Boolean at run
            ' time. The "" default is what arrives when a value is missing, and converting "" to
            ' Boolean throws. So a single absent flag sends control to the outer Catch, and the
            ' whole listing comes back empty.
            boolontopremove = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "On Top Remove", "")
            ' Worked conversions for these Boolean reads: a DWORD 0 gives False and any other
            ' number gives True. The text "True" or "false" converts regardless of case, the text
            ' "1" gives True, and text such as "yes" throws. When the settings key itself is
            ' absent, GetValue returns Nothing, which converts to False without an error.
            boolmintray = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Minimize to System Tray", "")
            ' Read order matters only on the error path. The first value that fails to convert
            ' stops every read after it, because control jumps straight to the outer Catch.
            boolexitaftermacro = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Exit After Macro", "")
            ' The tray notification and tray icon flags are separate values, each converted on its
            ' own. Each prints as True or False whatever form it was stored in, so a DWORD 1 and
            ' the text "True" list identically.
            booldisabletraynotify = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Disable Tray Notification", "")
            booldisabletrayicon = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Disable Tray Icon", "")
            ' This is the stored startup flag. The Run entry at the end of the listing is gated on
            ' the module-level boolRunatSystemStartup instead, so this registry value is shown on
            ' its own line whatever that field holds.
            boolrunatstartup = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Run at System Startup", "")
            ' Startup Path is listed raw, and its only other use here is the non-empty test that
            ' decides whether the Run entry is appended at the end.
            strstartuppath = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Startup Path", "")
            boolstartminimized = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Start Minimized", "")
            boolautoshrink = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Auto Shrink Play", "")
            ' Auto Shrink Play and Auto Shrink Record are separate values read one after the
            ' other. The listing prints them together, right after Exit After Macro.
            boolautoshrinkrecord = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Auto Shrink Record", "")
            boolAutorelistonPlay = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Auto Relist on Play", "")
            ' This local is declared and converted in one statement. Its conversion always runs,
            ' so a missing "Disable Mouse Playback" value empties the listing just as the other
            ' flags do.
            Dim boolmouseplaybackdisabled As Boolean = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Disable Mouse Playback", "")
            boolmmmassociation = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", ".mmmacro File Association", "")
            boolplayonload = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Run Macro On Open", "")
            boolEditMacroOnOpen = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Edit Macro On Open", "")
            ' The four hide flags are read in the order Menu, Top Panel, Bottom Panel, Bottom Bar,
            ' and they are printed in that same order.
            boolHideMenu = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hide Menu", "")
            boolHideTopPanel = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hide Top Panel", "")
            boolHideBottomPanel = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hide Bottom Panel", "")
            boolHideBottomBar = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hide Bottom Bar", "")
            boolsavesizeonexit = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Save Size on Exit", "")
            boolshowversion = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Show Version", "")
            ' Window size and position are kept as strings, so a missing value prints as blank
            ' instead of failing a numeric conversion.
            strmainwwidth = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Main Window Width", "")
            ' Height is read after Width, but the listing prints Height first. The output order
            ' comes from the concatenation below, not from the order of these reads.
            strmainwheight = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Main Window Height", "")
            ' X and Y are kept as text too, so an unusual or negative position is printed exactly
            ' as stored.
            strmainwx = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Main Window X", "")
            strmainwy = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Main Window Y", "")
            boolstoponerror = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Stop Playback on Error", "")
            ' These settings are read through GetSettings_registryGet by value name alone. CBool
            ' here throws on text that is neither a Boolean nor a number, which ends in the outer
            ' Catch.
            boolloadlastsave = CBool(GetSettings_registryGet("Load Last Saved Macro"))
            ' GetSettings_registryGet hands back a Boolean False when the read itself throws, and
            ' CStr turns that into the text "False". A failed read therefore lists "False" as the
            ' last saved macro instead of emptying the listing, while a missing value comes back
            ' as "" and lists blank.
            strLastSaveMacro = CStr(GetSettings_registryGet("Last Saved Macro"))
            ' This local has the same name as the module-level strGlobalBackgroundColor that
            ' Save_INI writes, and inside this function it hides that field. The Global Background
            ' Color line therefore shows the registry value, not the colour held in memory.
            Dim strGlobalBackgroundColor As String = CStr(GetSettings_registryGet("Global Background Color"))
            ' The initializer does the implicit Boolean conversion at the point of declaration, so
            ' a missing "Record to File" value throws here just as a separate assignment would.
            Dim booleannRecordtofile As Boolean = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Record to File", "")
            Dim boolRecordtofileAppend As Boolean = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Record to File Append", "")
            ' The path goes out as stored. If it contains ", ", the listed line gains an extra
            ' separator inside its value part.
            Dim strRecordtofilepath As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Record to File Path", "")
            ' The delimiter is listed raw right after the ", " separator. A stored " | " therefore
            ' shows as ",  | " with a doubled space, and the line carries a trailing space before
            ' vbCrLf.
            Dim strdelimiter As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Delimiter", "")

            ' The reads below show that inthotkey_mod and inthotkey_key hold the Stop hotkey. The
            ' Pause hotkey has a key local but no modifier local, because its modifier line is
            ' built from intHKPause_cmb.
            Dim inthotkeymouse_mod, inthotkeyrecord_mod, inthotkey_mod, inthotkeystopplayback_mod, inthotkeyclear_mod, inthotkeyplay_mod As Integer
            Dim ntkmaster_mod As Integer
            Dim ntkplayfaster_mod As Integer
            Dim ntkplayslower_mod As Integer
            ' CInt of the "" default throws when a modifier value is missing, which again empties
            ' the whole listing. The modifier is kept and shown as its plain number, not as key
            ' names.
            inthotkeymouse_mod = CInt(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Mouse Modifier", ""))
            ' CInt rounds text with a fraction to the nearest even whole number, so a stored "2.5"
            ' lists as 2 and "3.5" as 4. A DWORD value is taken as is.
            inthotkeyrecord_mod = CInt(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Record Modifier", ""))
            inthotkey_mod = CInt(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Stop Modifier", ""))
            ' Hotkey Stop Playback Modifier is a separate value from the Hotkey Stop Modifier read
            ' just above. Each gets its own CInt and its own listed line, so a bad value in either
            ' one empties the whole listing.
            inthotkeystopplayback_mod = CInt(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Stop Playback Modifier", ""))
            inthotkeyclear_mod = CInt(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Clear Modifier", ""))
            inthotkeyplay_mod = CInt(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Play Modifier", ""))
            ntkmaster_mod = CInt(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Master Kill Modifier", ""))
            ntkplayfaster_mod = CInt(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Playback Faster Modifier", ""))
            ntkplayslower_mod = CInt(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Playback Slower Modifier", ""))

            ' These locals hold Keys enum values, so ToString in the listing prints names such as
            ' "F5" rather than numbers. The modifier locals above are plain Integers and print as
            ' digits.
            Dim inthotkeymouse_key, inthotkeyrecord_key, inthotkey_key, inthotkeystopplayback_key, inthotkeyclear_key, inthotkeyplay_key, inthotkeypause_key As System.Windows.Forms.Keys
            Dim ntkmaster_key, ntkplayfaster_key, ntkplayslower_key As System.Windows.Forms.Keys
            ' The key is stored as its name text and turned back into a Keys value through
            ' KeysConverter. ToString in the listing renders it as a name again. Text that is not
            ' a recognizable key name makes the converter throw, which ends in the outer Catch.
            inthotkeymouse_key = CInt(converter.ConvertFromString(CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Mouse Key", ""))))
            inthotkeyrecord_key = CInt(converter.ConvertFromString(CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Record Key", ""))))
            inthotkey_key = CInt(converter.ConvertFromString(CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Stop Key", ""))))
            inthotkeyclear_key = CInt(converter.ConvertFromString(CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Clear Key", ""))))
            ' The Pause key is converted here even though its modifier comes from memory, so a bad
            ' stored Pause key still empties the listing.
            inthotkeypause_key = CInt(converter.ConvertFromString(CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Pause Key", ""))))
            inthotkeyplay_key = CInt(converter.ConvertFromString(CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Play Key", ""))))
            inthotkeystopplayback_key = CInt(converter.ConvertFromString(CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Stop Playback Key", ""))))
            ' ToString prints a combined key, such as Control with F5, as a comma-separated list
            ' of names. Those commas then run into the listing's own ", " separator.
            ntkmaster_key = CInt(converter.ConvertFromString(CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Master Kill Key", ""))))
            ntkplayfaster_key = CInt(converter.ConvertFromString(CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Playback Faster Key", ""))))
            ntkplayslower_key = CInt(converter.ConvertFromString(CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Playback Slower Key", ""))))
            ' Despite their int prefix, the enabled locals are declared Boolean. They take the
            ' same implicit Boolean conversion as the flags above and print as True or False.
            Dim inthotkeyclear_enabled As Boolean
            Dim inthotkeymouse_enabled As Boolean
            Dim inthotkeypause_enabled As Boolean
            Dim inthotkeyplay_enabled As Boolean
            Dim inthotkeystopplayback_enabled As Boolean
            Dim inthotkeystop_enabled As Boolean
            Dim inthotkeyrecord_enabled As Boolean
            Dim ntkmaster_enabled As Boolean
            Dim ntkplayfaster_enabled As Boolean
            Dim ntkplayslower_enabled As Boolean
            ' The enabled flags follow the same conversion rule. A stored 1 lists as True and 0 as
            ' False, and a present but empty value ends in the outer Catch.
            inthotkeyclear_enabled = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Clear Enabled", "")
            inthotkeymouse_enabled = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Mouse Enabled", "")
            inthotkeypause_enabled = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Pause Enabled", "")
            inthotkeyplay_enabled = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Play Enabled", "")
            inthotkeystopplayback_enabled = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Stop Playback Enabled", "")
            inthotkeystop_enabled = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Stop Enabled", "")
            inthotkeyrecord_enabled = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Record Enabled", "")
            ntkmaster_enabled = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Master Kill Enabled", "")
            ntkplayfaster_enabled = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Playback Faster Enabled", "")
            ntkplayslower_enabled = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Playback Slower Enabled", "")
            Dim boolDisableKeyduplicates, boolcontrolmousecapture As Boolean
            ' The two capture rates are filled only after the Events block and the Dialog Range
            ' Picker Help read, so a failure in either of those leaves them unread.
            Dim intkeycapturerate, intmousecapturerate As Integer
            Dim booldisablekeyboardcapture As Boolean
            booldisablekeyboardcapture = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Disable Keyboard Capture", "")
            boolDisableKeyduplicates = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Disable Key Duplicates", "")
            ' intEventLogMax holds the Events Log Entry Limit. Like the other Events locals, it is
            ' listed as digits with no range check, so a zero or negative limit is shown as
            ' stored.
            Dim intEventLogAll, intEventLogInformation, intEventLogWarning, intEventLogError, intEventLogMacro, intEventLogRecording, intEventLogMax As Integer

            ' Each Events value is converted with CInt, so each must be stored as a number. A
            ' blank or non-numeric entry throws and empties the listing.
            intEventLogAll = CInt(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Events All", ""))
            ' Each Events value becomes an Integer and is printed as digits, so a DWORD 1 and the
            ' text "1" both list as 1.
            intEventLogInformation = CInt(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Events Info", ""))
            intEventLogWarning = CInt(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Events Warning", ""))
            intEventLogError = CInt(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Events Error", ""))
            intEventLogMacro = CInt(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Events Macro", ""))
            intEventLogRecording = CInt(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Events Recording", ""))
            intEventLogMax = CInt(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Events Log Entry Limit", ""))

            ' CBool accepts each shape the helper returns. A stored flag converts normally,
            ' Nothing (key missing) gives False, and the Boolean False from a failed read stays
            ' False. Only a present value that is empty or non-Boolean text throws.
            Dim dialogRangePickerHelp As Boolean = CBool(GetSettings_registryGet("Dialog Range Picker Help"))

            ' The capture rates are converted to Integer implicitly. A missing or non-numeric rate
            ' throws and empties the listing.
            intkeycapturerate = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Key Capture Rate", "")
            intmousecapturerate = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Mouse Capture Rate", "")
            boolcontrolmousecapture = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Control Mouse Capture", "")
            Dim boolEnableVAR, boolcleardatas As Boolean

            ' The variable-save flag is only listed. The STRING, INTEGER and DECIMAL values below
            ' are read and printed whether or not it is set.
            boolEnableVAR = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Enable Variable Saves", "")
            ' Clear Variables on Playback is read right after the save flag but listed after the
            ' last DECIMAL line, under the label Clear Variables On Playback.
            boolcleardatas = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Clear Variables on Playback", "")
            Dim strVAR As String
            Dim strVAR1 As String
            Dim strVAR2 As String
            Dim strVAR3 As String
            Dim strVAR4 As String
            ' If the settings key itself does not exist, GetValue returns Nothing rather than the
            ' "" default. The & operator treats a Nothing string as empty, so these variable
            ' entries then print blank.
            strVAR = CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "STRING", ""))
            strVAR1 = CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "STRING1", ""))
            strVAR2 = CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "STRING2", ""))
            strVAR3 = CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "STRING3", ""))
            strVAR4 = CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "STRING4", ""))
            ' These are declared as String, so whatever text is stored under the INTEGER values is
            ' shown as is and cannot fail a numeric conversion.
            Dim intVAR As String
            Dim intVAR1 As String
            Dim intVAR2 As String
            Dim intVAR3 As String
            Dim intVAR4 As String
            intVAR = CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "INTEGER", ""))
            intVAR1 = CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "INTEGER1", ""))
            intVAR2 = CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "INTEGER2", ""))
            intVAR3 = CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "INTEGER3", ""))
            intVAR4 = CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "INTEGER4", ""))
            Dim boolEnableSoundSucess, boolEnableSoundfail, boolEnableSoundError, booldraganddrop As Boolean


            ' strVAR6 to strVAR10 hold DECIMAL to DECIMAL4, in that order. Like the INTEGER
            ' values, they are kept as text.
            Dim strVAR6 As String
            Dim strVAR7 As String
            Dim strVAR8 As String
            Dim strVAR9 As String
            Dim strVAR10 As String
            ' Registry value names are not case-sensitive, so the listed label "Decimal" still
            ' names the value read as "DECIMAL". The same holds for the "String" and "Integer"
            ' labels.
            strVAR6 = CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "DECIMAL", ""))
            strVAR7 = CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "DECIMAL1", ""))
            strVAR8 = CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "DECIMAL2", ""))
            strVAR9 = CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "DECIMAL3", ""))
            strVAR10 = CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "DECIMAL4", ""))
            boolEnableSoundSucess = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Enable Sound Success", "")
            boolEnableSoundfail = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Enable Sound Fail", "")
            boolEnableSoundError = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Enable Sound Error", "")
            Dim strSoundSucess As String
            Dim strSoundfail As String
            Dim strSoundError As String
            ' The sound paths pass through CStr untouched. A missing value gives "" and a missing
            ' key gives Nothing, and both print blank after the separator.
            strSoundSucess = CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Sound Success", ""))
            strSoundfail = CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Sound Fail", ""))
            strSoundError = CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Sound Error", ""))
            Dim booldisablemouseclickcapture As Boolean = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Disable Mouse Click Capture", "")
            booldraganddrop = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Disable Drag And Drop", "")
            ' The row count is converted to Integer implicitly. A missing value throws here, and a
            ' stored count later drives the Quick Launch row loop.
            Dim intQuickLaunchButtonRowCount As Integer = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Quick Launch Row Count", "")
            ' Macro Queue Enabled is printed in a separate append after the Quick Launch rows, so
            ' in the output it follows those rows.
            Dim boolEnableMacroQueue As Boolean = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Macro Queue Enabled", "")
            ' This count drives the Macro Queue row loop and follows the same -1 and range rules
            ' as the Quick Launch count.
            Dim intMacroQueueButtonRowCount As Integer = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Macro Queue Row Count", "")
            Dim booldisableMultikeycapture, boolignoreshift, boolignorealt, boolignorectrl As Boolean
            Dim boolignoreleftshift, boolignorerightshift, boolignorerightctrl, boolignoreleftctrl, boolignoreleftalt, boolignorerightalt As Boolean
            Dim boolDisableUpdateNotification, boolDisableUpdateCheck, boolDeleteRegistryOnExit, boolDeleteINIOnExit, boolNeverWriteINI As Boolean
            ' These start as "" so that if the inner Try below fails part way, the unread entries
            ' still concatenate as blank lines.
            Dim strrecentmacro0 As String = "", strrecentmacro1 As String = "", strrecentmacro2 As String = "", strrecentmacro3 As String = "", strrecentmacro4 As String = ""
            Dim strrecentmacro5 As String = "", strrecentmacro6 As String = "", strrecentmacro7 As String = "", strrecentmacro8 As String = "", strrecentmacro9 As String = ""
            booldisableMultikeycapture = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Multi-key Capture", "")
            boolignoreshift = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Ignore Shift", "")
            boolignoreleftshift = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Ignore Left Shift", "")
            boolignorerightshift = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Ignore Right Shift", "")
            boolignorectrl = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Ignore Ctrl", "")
            boolignoreleftctrl = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Ignore Left Ctrl", "")
            boolignorerightctrl = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Ignore Right Ctrl", "")
            boolignorealt = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Ignore Alt", "")
            boolignoreleftalt = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Ignore Left Alt", "")
            boolignorerightalt = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Ignore Right Alt", "")
            boolDisableUpdateNotification = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Disable Update Notification", "")
            boolDisableUpdateCheck = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Disable Update Check", "")
            ' Delete Registry On Exit and Delete INI On Exit are only reported. Nothing in this
            ' function deletes a value, a key or a file.
            boolDeleteRegistryOnExit = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Delete Registry On Exit", "")
            boolDeleteINIOnExit = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Delete INI On Exit", "")
            boolNeverWriteINI = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Never Write To INI", "")
            Dim booleanEnableEventLog As Boolean = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Enable Event Logging", "")
            ' The recent-file reads have their own Try, so a failure here does not discard the
            ' rest of the listing. Entries read before the failure keep their value, and the rest
            ' stay at the "" they were given when declared.
            Try
                strrecentmacro0 = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Recent Macro 0", "")
                strrecentmacro1 = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Recent Macro 1", "")
                strrecentmacro2 = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Recent Macro 2", "")
                strrecentmacro3 = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Recent Macro 3", "")
                strrecentmacro4 = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Recent Macro 4", "")
                strrecentmacro5 = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Recent Macro 5", "")
                strrecentmacro6 = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Recent Macro 6", "")
                strrecentmacro7 = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Recent Macro 7", "")
                strrecentmacro8 = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Recent Macro 8", "")
                strrecentmacro9 = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Recent Macro 9", "")
            Catch ex As Exception
            End Try

            ' These two go through the helper, so the font and colour lines show "False" on a read
            ' failure and blank when the value is missing. Any commas inside the stored text
            ' appear within the value part.
            Dim strFont As String = CStr(GetSettings_registryGet("Macro Font"))
            Dim strFontColor As String = CStr(GetSettings_registryGet("Macro Color"))
            ' The key-down and log-output flags use CBool on the helper result. Only present text
            ' that is neither Boolean nor numeric ends the listing, while a failed read quietly
            ' becomes False.
            Dim boolenablekeydownLibrary As Boolean = CBool(GetSettings_registryGet("Enable Key Down Capture"))
            Dim booleventlogtofileLibrary As Boolean = CBool(GetSettings_registryGet("Event Log Output To File"))
            Dim booleventlogoverwriteLibrary As Boolean = CBool(GetSettings_registryGet("Event Log Overwrite"))
            ' The log output path is listed under the label Enable Log Output File. Like every
            ' text value here, it appears exactly as the helper returned it.
            Dim strEventlogoutputfilepath As String = CStr(GetSettings_registryGet("Event Log Output File"))


            ' The remote-connection flags are read through the helper in the same way and are
            ' listed in the order they are read here.
            Dim retbooleanEnableRemoteConnections, retboolconenableonstartup, retboolenablelisten As Boolean
            retbooleanEnableRemoteConnections = CBool(GetSettings_registryGet("Enable remote connections"))
            retboolconenableonstartup = CBool(GetSettings_registryGet("Enable with program load"))
            retboolenablelisten = CBool(GetSettings_registryGet("Enable listening"))
            Dim strlocalip, strlocalPort As String
            ' IP and PORT stay as text and are listed exactly as stored, with no parsing or range
            ' check.
            strlocalip = CStr(GetSettings_registryGet("IP"))
            strlocalPort = CStr(GetSettings_registryGet("PORT"))
            Dim receivewithprogramload As Boolean = CBool(GetSettings_registryGet("Enable receiving with program load"))
            Dim receivedatatomanymacro As Boolean = CBool(GetSettings_registryGet("Enable sending from this mmm"))
            Dim sendwithprogramload As Boolean = CBool(GetSettings_registryGet("Enable sending with program load"))
            ' Connection list enable also uses CBool, so the same rule applies: a failed read
            ' becomes False, and only present text that cannot be read as a Boolean throws.
            Dim boolconinfoEnable As Boolean = CBool(GetSettings_registryGet("Connection list enable"))
            Dim strconInfoList, strnodelist As String
            ' Connection and node lists are single strings listed verbatim. Any separators inside
            ' them appear unchanged within the value part of their line.
            strconInfoList = CStr(GetSettings_registryGet("Connection list"))
            strnodelist = CStr(GetSettings_registryGet("Node list"))

            ' The result is built by repeated & concatenation: first as one long expression, then
            ' by appending in the row loops and the Run step. Each append copies the text gathered
            ' so far.
            Dim displayRegistry As String = ""
            ' Each line has the form key path, value name, value, separated by ", " and followed
            ' by vbCrLf. For example, the path is followed by "Start Minimized" and then "True".
            ' Values are written raw, so a value that itself contains ", " (a path, a font or a
            ' list) cannot be split back unambiguously. Version is taken from the running
            ' assembly. On Top Enabled, Disable Mouse Playback, .mmmacro File Association and
            ' Hotkey Pause Modifier are taken from module-level fields rather than from the values
            ' read above.
            displayRegistry = "HKCU\Software\Cybetor\MiniMouseMacroPro\, Version, " & My.Application.Info.Version.ToString & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, On Top Enabled, " & CStr(boolOnTopEnabled) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, On Top Remove, " & CStr(boolontopremove) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Minimize to System Tray, " & CStr(boolmintray) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Exit After Macro, " & CStr(boolexitaftermacro) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Auto Shrink Play, " & CStr(boolautoshrink) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Auto Shrink Record, " & CStr(boolautoshrinkrecord) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Auto Relist on Play, " & CStr(boolAutorelistonPlay) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Disable Mouse Playback, " & CStr(boolDisableMousePlayback) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Disable Tray Notification, " & CStr(booldisabletraynotify) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Disable Tray Icon, " & CStr(booldisabletrayicon) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Run at System Startup, " & CStr(boolrunatstartup) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Load Last Saved Macro, " & CStr(boolloadlastsave) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Last Saved Macro, " & CStr(strLastSaveMacro) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Startup Path, " & CStr(strstartuppath) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Start Minimized, " & CStr(boolstartminimized) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, .mmmacro File Association, " & CStr(boolmmmfileassociation) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Run Macro On Open, " & CStr(boolplayonload) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Edit Macro On Open, " & CStr(boolEditMacroOnOpen) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Stop Playback on Error, " & CStr(boolstoponerror) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Hide Menu, " & CStr(boolHideMenu) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Hide Top Panel, " & CStr(boolHideTopPanel) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Hide Bottom Panel, " & CStr(boolHideBottomPanel) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Hide Bottom Bar, " & CStr(boolHideBottomBar) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Save Size on Exit, " & CStr(boolsavesizeonexit) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Dialog Range Picker Help, " & CStr(dialogRangePickerHelp) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Show Version, " & CStr(boolshowversion) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Main Window Height, " & strmainwheight & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Main Window Width, " & strmainwwidth & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Main Window X, " & strmainwx & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Main Window Y, " & strmainwy & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Disable Keyboard Capture, " & CStr(booldisablekeyboardcapture) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Disable Mouse Click Capture, " & CStr(booldisablemouseclickcapture) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Enable Key Down Capture, " & CStr(boolenablekeydownLibrary) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Disable Key Duplicates, " & CStr(boolDisableKeyduplicates) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Key Capture Rate, " & CStr(intkeycapturerate) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Control Mouse Capture, " & CStr(boolcontrolmousecapture) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Mouse Capture Rate, " & CStr(intmousecapturerate) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Enable Variable Saves, " & CStr(boolEnableVAR) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, String, " & CStr(strVAR) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, STRING1, " & CStr(strVAR1) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, STRING2, " & CStr(strVAR2) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, STRING3, " & CStr(strVAR3) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, STRING4, " & CStr(strVAR4) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Integer, " & CStr(intVAR) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, INTEGER1, " & CStr(intVAR1) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, INTEGER2, " & CStr(intVAR2) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, INTEGER3, " & CStr(intVAR3) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, INTEGER4, " & CStr(intVAR4) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Decimal, " & CStr(strVAR6) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, DECIMAL1, " & CStr(strVAR7) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, DECIMAL2, " & CStr(strVAR8) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, DECIMAL3, " & CStr(strVAR9) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, DECIMAL4, " & CStr(strVAR10) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Clear Variables On Playback, " & CStr(boolcleardatas) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Enable Sound Success, " & CStr(boolEnableSoundSucess) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Enable Sound Fail, " & CStr(boolEnableSoundfail) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Enable Sound Error, " & CStr(boolEnableSoundError) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Sound Success, " & CStr(strSoundSucess) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Sound Fail, " & CStr(strSoundfail) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Sound Error, " & CStr(strSoundError) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Disable Drag And Drop, " & CStr(booldraganddrop) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Delimiter, " & CStr(strdelimiter) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Record to File, " & CStr(booleannRecordtofile) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Record to File Append, " & CStr(boolRecordtofileAppend) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Record to File Path, " & CStr(strRecordtofilepath) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Multi - key Capture, " & CStr(booldisableMultikeycapture) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Ignore Shift, " & CStr(boolignoreshift) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Ignore Left Shift, " & CStr(boolignoreleftshift) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Ignore Right Shift, " & CStr(boolignorerightshift) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Ignore Ctrl, " & CStr(boolignorectrl) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Ignore Left Ctrl, " & CStr(boolignoreleftctrl) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Ignore Right Ctrl, " & CStr(boolignorerightctrl) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Ignore Alt, " & CStr(boolignorealt) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Ignore Left Alt, " & CStr(boolignoreleftalt) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Ignore Right Alt, " & CStr(boolignorerightalt) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Hotkey Mouse Modifier, " & CStr(inthotkeymouse_mod) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Hotkey Mouse Key, " & inthotkeymouse_key.ToString & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Hotkey Mouse Enabled, " & CStr(inthotkeymouse_enabled) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Hotkey Record Modifier, " & CStr(inthotkeyrecord_mod) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Hotkey Record Key, " & inthotkeyrecord_key.ToString & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Hotkey Record Enabled, " & CStr(inthotkeyrecord_enabled) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Hotkey Stop Modifier, " & CStr(inthotkey_mod) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Hotkey Stop Key, " & inthotkey_key.ToString & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Hotkey Stop Enabled, " & CStr(inthotkeystop_enabled) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Hotkey Clear Modifier, " & CStr(inthotkeyclear_mod) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Hotkey Clear Key, " & inthotkeyclear_key.ToString & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Hotkey Clear Enabled, " & CStr(inthotkeyclear_enabled) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Hotkey Pause Modifier, " & CStr(intHKPause_cmb) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Hotkey Pause Key, " & inthotkeypause_key.ToString & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Hotkey Pause Enabled, " & CStr(inthotkeypause_enabled) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Hotkey Play Modifier, " & CStr(inthotkeyplay_mod) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Hotkey Play Key, " & inthotkeyplay_key.ToString & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Hotkey Play Enabled, " & CStr(inthotkeyplay_enabled) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Hotkey Stop Playback Modifier, " & CStr(inthotkeystopplayback_mod) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Hotkey Stop Playback Key, " & inthotkeystopplayback_key.ToString & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Hotkey Stop Playback Enabled, " & CStr(inthotkeystopplayback_enabled) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Hotkey Master Kill Modifier, " & CStr(ntkmaster_mod) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Hotkey Master Kill Key, " & ntkmaster_key.ToString & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Hotkey Master Kill Enabled, " & CStr(ntkmaster_enabled) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Hotkey Playback Faster Modifier, " & CStr(ntkplayfaster_mod) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Hotkey Playback Faster Key, " & ntkplayfaster_key.ToString & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Hotkey Playback Faster Enabled, " & CStr(ntkplayfaster_enabled) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Hotkey Playback Slower Modifier, " & CStr(ntkplayslower_mod) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Hotkey Playback Slower Key, " & ntkplayslower_key.ToString & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Hotkey Playback Slower Enabled, " & CStr(ntkplayslower_enabled) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Disable Update Notification, " & CStr(boolDisableUpdateNotification) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Disable Update Check, " & CStr(boolDisableUpdateCheck) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Delete Registry On Exit, " & CStr(boolDeleteRegistryOnExit) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Delete INI On Exit, " & CStr(boolDeleteINIOnExit) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Never Write To INI, " & CStr(boolNeverWriteINI) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Recent Macro 0, " & strrecentmacro0 & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Recent Macro 1, " & strrecentmacro1 & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Recent Macro 2, " & strrecentmacro2 & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Recent Macro 3, " & strrecentmacro3 & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Recent Macro 4, " & strrecentmacro4 & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Recent Macro 5, " & strrecentmacro5 & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Recent Macro 6, " & strrecentmacro6 & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Recent Macro 7, " & strrecentmacro7 & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Recent Macro 8, " & strrecentmacro8 & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Recent Macro 9, " & strrecentmacro9 & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Enable Event Logging, " & CStr(booleanEnableEventLog) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Enable Log Output To File, " & CStr(booleventlogtofileLibrary) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Enable Log Overwrite, " & CStr(booleventlogoverwriteLibrary) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Enable Log Output File, " & CStr(strEventlogoutputfilepath) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Events All, " & CStr(intEventLogAll) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Events Info, " & CStr(intEventLogInformation) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Events Warning, " & CStr(intEventLogWarning) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Events Error, " & CStr(intEventLogError) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Events Macro, " & CStr(intEventLogMacro) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Events Recording, " & CStr(intEventLogRecording) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Events Log Entry Limit, " & CStr(intEventLogMax) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Enable remote connections, " & CStr(retbooleanEnableRemoteConnections) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Enable with program load, " & CStr(retboolconenableonstartup) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Enable listening, " & CStr(retboolenablelisten) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, IP, " & strlocalip & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, PORT, " & strlocalPort & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Enable receiving with program load, " & CStr(receivewithprogramload) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Enable sending from this mmm, " & CStr(receivedatatomanymacro) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Enable sending with program load, " & CStr(sendwithprogramload) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Connection list enable, " & CStr(boolconinfoEnable) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Connection list, " & strconInfoList & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Node list, " & strnodelist & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Macro Font, " & CStr(strFont) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Macro Color, " & CStr(strFontColor) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Global Background Color, " & CStr(strGlobalBackgroundColor) & vbCrLf _
        & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Quick Launch Row Count, " & CStr(intQuickLaunchButtonRowCount) & vbCrLf

            ' A count of -1 means there are no rows to list. The count comes from the registry,
            ' but the row text comes from strQL_Row in memory. The count must not exceed the
            ' entries strQL_Row holds, because an index past its end throws and the listing comes
            ' back empty.
            If intQuickLaunchButtonRowCount <> -1 Then
                ' i counts from 0 and is compared with the stored count before each append, so the
                ' loop runs exactly count times for any count of 0 or more.
                Dim i As Integer = 0
                ' Rows are numbered from 0. A count of 3 lists Quick Launch Row 0, 1 and 2, and a
                ' count of 0 lists none. A count below -1 never equals i, so the loop only stops
                ' when strQL_Row(i) throws.
                Do While i <> intQuickLaunchButtonRowCount
                    ' Rows are indexed by position, unlike Save_INI, which skips Nothing entries
                    ' and renumbers. For strQL_Row holding {a, Nothing, b} and a count of 3, this
                    ' lists Row 0 as a, Row 1 blank and Row 2 as b, because & treats the Nothing
                    ' entry as empty.
                    displayRegistry = displayRegistry & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Quick Launch Row " & CStr(i) & ", " & strQL_Row(i) & vbCrLf
                    i += 1
                Loop
            End If

            ' Macro Queue Startup Enabled, Loop Enabled and Loop Value come from module-level
            ' fields, not from this registry pass.
            displayRegistry = displayRegistry & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Macro Queue Enabled, " & CStr(boolEnableMacroQueue) & vbCrLf _
                & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Macro Queue Startup Enabled, " & CStr(boolMacroQueue_Startup) & vbCrLf _
                & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Macro Queue Loop Enabled, " & CStr(boolMacroQueue_Loop) & vbCrLf _
                & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Macro Queue Loop Value, " & CStr(intMQ_Loop) & vbCrLf _
                & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Macro Queue Row Count, " & CStr(intMacroQueueButtonRowCount) & vbCrLf

            ' This follows the same rule as the Quick Launch rows. A count of -1 skips the rows;
            ' any other count must fit the entries held in strMQ_Row, which supplies the text.
            If intMacroQueueButtonRowCount <> -1 Then
                ' This i is declared inside the Macro Queue block. The Quick Launch i above is
                ' scoped to its own If block, so the two never share a value.
                Dim i As Integer = 0
                Do While i <> intMacroQueueButtonRowCount
                    ' This numbering is positional too. A Nothing entry in strMQ_Row prints as a
                    ' blank value under its own index instead of being skipped, so these numbers
                    ' can differ from the MacroQueueRow numbers that Save_INI writes.
                    displayRegistry = displayRegistry & "HKCU\Software\Cybetor\MiniMouseMacroPro\, Macro Queue Row " & CStr(i) & ", " & strMQ_Row(i) & vbCrLf
                    i += 1
                Loop
            End If

            ' The Run entry is added only when the module-level startup flag is True and a Startup
            ' Path is stored. It is read from the Windows per-user autostart key, not from the
            ' program's own settings key.
            If boolRunatSystemStartup = True Then
                ' VB string comparison treats Nothing as equal to "", so a startup path that came
                ' back Nothing, because the key was missing, also skips the Run entry.
                If strstartuppath <> "" Then
                    ' A missing Run value gives the "" default, so the appended line then ends
                    ' with the ", " separator and nothing after it. A missing Run key gives
                    ' Nothing, which also prints blank.
                    Dim strmmmentry As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Microsoft\Windows\CurrentVersion\Run\", "MiniMouseMacro", "")
                    ' This entry has no trailing vbCrLf. The result therefore ends with a line
                    ' break except when this entry is the last one appended.
                    displayRegistry = displayRegistry & "HKCU\Software\Microsoft\Windows\CurrentVersion\Run\, MiniMouseMacro, " & strmmmentry
                End If
            End If

            ' Reaching this Return means every conversion in the outer Try succeeded. The only
            ' failures allowed along the way are those inside the recent-macro Try and the failed
            ' reads that the helper turns into False.
            Return displayRegistry

        Catch ex As Exception
            ' The exception is discarded, so the empty string is the only signal of failure.
            Dim displayRegistry As String = ""
            ' A variable declared inside Try is not in scope in its Catch, so this block declares
            ' its own displayRegistry and returns it empty.
            Return displayRegistry
        End Try

    End Function

End Module
