' Resets the application's settings key under HKCU to a full set of default values, and converts
' between a font's text form and a Font object. The defaults writer first resets the hotkey
' modifier fields in memory, so module state and the stored modifiers agree once it finishes. It
' logs the attempt, and then logs either the first failure or nothing more. StringFont shortens
' the text a Font prints into a "Name=…, Size=…, Units=…" form that GetFont parses back. GetFont
' also accepts the longer bracketed form the defaults writer stores for the macro font.
' RegValue_Exist_Check only tests whether a key path is present and closes any key it opens.
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports Microsoft.Win32.SafeHandles
Imports System.Environment
Imports System.IO
Imports MySql.Data
Imports MySql.Data.MySqlClient
Partial Module Module1

    ''' <summary>
    ''' Resets every setting under HKCU\SOFTWARE\Cybetor\MiniMouseMacroPro to its default and
    ''' returns True, or returns False after the first failure. It has no declared return type, so
    ''' the Boolean comes back as Object.
    ''' </summary>
    Public Function WriteDefaults_RegistrySetValue()
        ' These modifier fields are set to 1 before the writes below, so the in-memory hotkey
        ' state matches the modifier values stored further down. The master kill and playback
        ' speed modifiers are not reset here and are stored with whatever value they currently
        ' hold.
        intHKMouse_cmb = 1
        intHKRecord_cmb = 1
        intHKStop_cmb = 1
        intHKStopPlay_cmb = 1
        intHKClear_cmb = 1
        intHKPause_cmb = 1
        intHKPlay_cmb = 1


        ' Logged before any write, so the attempt is recorded even if the very first SetValue
        ' fails.
        EventArrayAdd("1|evt|Applying settings - Writing MMM keys To HKCU\Software\Cybetor\MiniMouseMacroPro\*)|evt|2", "info")
        ' Any exception from a write jumps straight to the Catch. Values written before it stay in
        ' the registry because nothing here rolls them back, so a False result can leave a partly
        ' reset key.
        Try
            ' SetValue creates the key path if it does not exist yet. A Boolean is stored as its
            ' string form, so False here ends up the same as the literal "False" written for On
            ' Top Enabled. Plain Integers such as the window size are stored as DWORD values.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Minimize to System Tray", False)
            ' Stores the running assembly's version string, so a reset also records which build
            ' wrote the defaults.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Version", My.Application.Info.Version.ToString())
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "On Top Enabled", "False")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "On Top Remove", False)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Exit After Macro", False)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Disable Tray Notification", False)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Disable Tray Icon", False)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Run at System Startup", False)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Startup Path", "")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Start Minimized", False)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Auto Shrink Play", False)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Auto Shrink Record", False)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Auto Relist on Play", False)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Disable Mouse Playback", False)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Never Write To INI", False)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Disable Key Duplicates", True)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Control Mouse Capture", True)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Run Macro On Open", False)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Edit Macro On Open", False)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hide Menu", False)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hide Top Panel", False)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hide Bottom Panel", False)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hide Bottom Bar", False)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Save Size on Exit", False)

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Enable Event Logging", True)
            ' A width of 363 and height of 215 at position 1,1 give the default main window
            ' bounds. They are written as numbers, not strings.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Main Window Width", 363)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Main Window Height", 215)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Main Window X", 1)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Main Window Y", 1)
            ' Unlike most entries, these three take the current module values instead of fixed
            ' defaults, so recording-to-file settings carry over through a reset.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Record to File", boolRecordtoFile)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Record to File Append", boolRecordtoFile_append)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Record to File Path", strRecordtoFile_FilePath)
            WriteSettings_registrySet("Load Last Saved Macro", False, "")
            WriteSettings_registrySet("Last Saved Macro", "", "")
            WriteSettings_registrySet("Global Background Color", "", "")


            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Delimiter", " | ")
            ' Each hotkey is a modifier, key and enabled triple, and every modifier here is 1 from
            ' the reset at the top. The seven enabled defaults use distinct function keys from F6
            ' to F12, so none of them share a key.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Mouse Modifier", intHKMouse_cmb)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Mouse Key", Keys.F7)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Mouse Enabled", True)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Record Modifier", intHKRecord_cmb)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Record Key", Keys.F8)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Record Enabled", True)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Stop Modifier", intHKStop_cmb)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Stop Key", Keys.F10)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Stop Enabled", True)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Clear Modifier", intHKClear_cmb)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Clear Key", Keys.F12)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Clear Enabled", True)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Pause Modifier", intHKPause_cmb)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Pause Key", Keys.F9)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Pause Enabled", True)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Play Modifier", intHKPlay_cmb)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Play Key", Keys.F11)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Play Enabled", True)

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Stop Playback Modifier", intHKStopPlay_cmb)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Stop Playback Key", Keys.F6)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Stop Playback Enabled", True)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Master Kill Enabled", False)
            ' Master kill and the two playback speed hotkeys default to disabled, use the letter
            ' keys K, P and O, and keep their current modifier values.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Master Kill Modifier", intHKMasterKill_cmb)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Master Kill Key", Keys.K)

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Playback Faster Enabled", False)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Playback Faster Modifier", intHKPlaybackUp_cmb)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Playback Faster Key", Keys.P)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Playback Slower Enabled", False)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Playback Slower Modifier", intHKPlaybackDown_cmb)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Hotkey Playback Slower Key", Keys.O)

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Disable Keyboard Capture", False)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Disable Mouse Click Capture", False)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Disable Drag And Drop", False)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Multi-key Capture", True)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Ignore Shift", True)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Ignore Left Shift", True)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Ignore Right Shift", True)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Ignore Ctrl", True)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Ignore Left Ctrl", True)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Ignore Right Ctrl", True)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Ignore Alt", True)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Ignore Left Alt", True)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Ignore Right Alt", True)

            ' Row counts and the loop value come from the current module fields rather than
            ' constants, so queue and quick launch sizes survive a reset.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Quick Launch Row Count", intQL_Row)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Macro Queue Enabled", False)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Macro Queue Startup Enabled", False)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Macro Queue Loop Enabled", False)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Macro Queue Loop Value", intMQ_Loop)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Macro Queue Row Count", intMQ_Row)

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Disable Update Check", False)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Disable Update Notification", False)

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Delete Registry On Exit", False)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Delete INI On Exit", False)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Never Write To INI", False)

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Enable Event Logging", False)
            ' Unlike the window sizes, these event counts and the log entry limit are written as
            ' strings.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Events All", "5000")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Events Info", "1000")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Events Warning", "1000")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Events Error", "1000")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Events Macro", "1000")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Events Recording", "1000")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Cybetor\MiniMouseMacroPro\", "Events Log Entry Limit", "2500")

            WriteSettings_registrySet("Enable Sound Success", "False", "")
            WriteSettings_registrySet("Enable Sound Fail", "False", "")
            WriteSettings_registrySet("Enable Sound Error", "False", "")

            WriteSettings_registrySet("Sound Success", "Success High", "")
            WriteSettings_registrySet("Sound Fail", "Fail High", "")
            WriteSettings_registrySet("Sound Error", "Error High", "")

            WriteSettings_registrySet("Clear Variables on Playback", "False", "")
            WriteSettings_registrySet("Enable Variable Saves", "True", "")
            ' Besides the hotkey modifiers, this is the one setting also copied into a module
            ' field here. Variable saving is therefore on in memory at once, without rereading the
            ' registry.
            boolEnableVariableSaves = True

            WriteSettings_registrySet("Key Capture Rate", "150", "")
            WriteSettings_registrySet("Mouse Capture Rate", "10", "")
            WriteSettings_registrySet(".mmmacro File Association", "False", "")
            ' The font is stored in the bracketed text form a Font prints, which GetFont accepts
            ' directly. When GetFont parses it, Units=3 is cast to GraphicsUnit.Point.
            WriteSettings_registrySet("Macro Font", "[Font: Name=Palatino Linotype, Size=9, Units=3, GdiCharSet=1, GdiVerticalFont=False]", "")
            WriteSettings_registrySet("Macro Color", "Color [ForestGreen]", "")
            WriteSettings_registrySet("Enable Key Down Capture", False, "")
            WriteSettings_registrySet("Stop Playback on Error", False, "")

            '////////////////EVT/////////////////////////////////////////////////////

            WriteSettings_registrySet("Event Log Output To File", False, "")
            WriteSettings_registrySet("Event Log Overwrite", False, "")
            WriteSettings_registrySet("Event Log Output File", "", "")

            '////DECIMAL DIAG KEYS////////////////
            WriteSettings_registrySet("DECIMAL", 0, "")
            WriteSettings_registrySet("DECIMAL1", 0, "")
            WriteSettings_registrySet("DECIMAL2", 0, "")
            WriteSettings_registrySet("DECIMAL3", 0, "")
            WriteSettings_registrySet("DECIMAL4", 0, "")

            '/////////Hints//////////////
            WriteSettings_registrySet("Dialog Range Picker Help", True, "")

            '////REMOTE//////////

            WriteSettings_registrySet("Enable remote connections", False, "")
            WriteSettings_registrySet("Enable with program load", False, "")
            WriteSettings_registrySet("Enable listening", False, "")
            WriteSettings_registrySet("IP", "0.0.0.0", "")
            WriteSettings_registrySet("PORT", "41414", "")
            WriteSettings_registrySet("Enable receiving with program load", False, "")

            WriteSettings_registrySet("Enable sending from this mmm", False, "")
            WriteSettings_registrySet("Enable sending with program load", False, "")
            WriteSettings_registrySet("Connection list enable", False, "")
            WriteSettings_registrySet("Connection list", "*", "")
            WriteSettings_registrySet("Node list", "", "")

        Catch ex As Exception
            ' The exception message is appended to the logged entry, and False tells the caller
            ' the key may be only partly reset.
            EventArrayAdd("3|evt|Applying settings - Writing MMM keys ERROR: " & ex.Message & "|evt|2", "err")
            Return False
        End Try
        ' Reached only when every write in the Try finished without throwing.
        Return True

    End Function

    ''' <summary>
    ''' Builds a Font from comma separated text whose first three parts are the name, size and unit;
    ''' later parts such as GdiCharSet are ignored. Any parse failure lands in the Catch, which
    ''' returns no Font, so the function then yields Nothing and callers have to check for it.
    ''' </summary>
    Function GetFont(ByVal theFont As String) As Font
        Try
            Dim slipFont As String()
            ' Example: the default macro font text splits into "[Font: Name=" plus the family
            ' name, " Size=9", " Units=3", and two more parts that are never read.
            slipFont = Split(theFont.Trim, ",")

            ' The bracketed form starts with "[Font: Name=". The shortened form from StringFont
            ' starts with "Name=" and takes the Else branch.
            If slipFont(0).ToLower.Contains("font") Then
                slipFont(0) = slipFont(0).Replace("[Font: Name=", "")
            Else
                slipFont(0) = slipFont(0).Replace("Name=", "")
            End If

            ' The leading spaces left after these Replace calls, as in " 9", are accepted by CSng
            ' and CInt below.
            slipFont(1) = slipFont(1).Replace("Size=", "")
            slipFont(2) = slipFont(2).Replace("Units=", "")
            Dim MyFontFamily As String = slipFont(0)
            ' Text with fewer than three parts throws on the index access above, and a non-numeric
            ' size throws here; both go to the Catch.
            Dim MyFontSize As Single = CSng(slipFont(1))
            ' The integer is cast to GraphicsUnit, so " 3" gives GraphicsUnit.Point and the
            ' default text yields a 9 point font.
            Dim MyFontUnit As GraphicsUnit = CInt(slipFont(2))

            Dim MyFont As New Font(MyFontFamily, MyFontSize, MyFontUnit)
            Return MyFont
        Catch ex As Exception
            theFont = theFont.Replace("]", "")

        End Try
    End Function
    ''' <summary>
    ''' Turns a Font's printed text into the short "Name=…, Size=…, Units=…" form that GetFont's
    ''' Else branch parses.
    ''' </summary>
    Function StringFont(ByVal theFont As String) As String
        ' Removing "]" first keeps it off the third part when the text has exactly three comma
        ' parts.
        theFont = theFont.Replace("]", "")
        Dim slipFont() As String
        slipFont = Split(theFont.Trim, ",")

        ' Worked example: "[Font: Name=X, Size=9, Units=3, GdiCharSet=1, GdiVerticalFont=False]"
        ' becomes "Name=X, Size=9, Units=3". The spaces after the commas are kept, and the last
        ' two parts are dropped.
        slipFont(0) = slipFont(0).Replace("[Font: ", "")

        ' Unlike GetFont, there is no Try here, so text with fewer than three comma parts throws
        ' an index error to the caller.
        theFont = (slipFont(0) & "," & slipFont(1) & "," & slipFont(2))
        Return theFont
    End Function

    ''' <summary>
    ''' Reports whether a subkey path exists, looking under HKCU when boolHKCU is True and otherwise
    ''' under HKCR when boolHKCR is True. When both are False it returns True without looking.
    ''' </summary>
    Function RegValue_Exist_Check(strKey As String, boolHKCU As Boolean, Optional boolHKCR As Boolean = False) As Boolean
        If boolHKCU Then
            Dim Reg3 As RegistryKey
            ' The HKCU key is opened with write access, while the HKCR one below is opened read
            ' only. Either way the handle is closed at once, and only its presence is returned.
            Reg3 = My.Computer.Registry.CurrentUser.OpenSubKey(strKey, True)
            If Not Reg3 Is Nothing Then
                Reg3.Close()
                Return True
            Else
                Return False
            End If

        Else
            If boolHKCR Then
                Dim Reg3 As RegistryKey
                Reg3 = My.Computer.Registry.ClassesRoot.OpenSubKey(strKey, False)
                If Not Reg3 Is Nothing Then
                    Reg3.Close()
                    Return True
                Else
                    Return False
                End If
            Else
                ' With neither hive selected, nothing is checked and the path is treated as
                ' existing.
                Return True
            End If

        End If
    End Function
End Module
