Option Strict On
Option Explicit On

Namespace My.Resources

    'Strongly typed access to the program's resources; all art is a blank placeholder and all sounds a short silence.
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("MiniMouseMacro.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property _0_circ() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_0_circ", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _2_circ() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_2_circ", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _3_circ() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_3_circ", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _4_circ() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_4_circ", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property add() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("add", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property addAND() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("addAND", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property addPicture() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("addPicture", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Air_Element_26() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Air_Element_26", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property animals_mouse_on_top_of_a_cheese() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("animals_mouse_on_top_of_a_cheese", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property arrowcleft() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("arrowcleft", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property arrowcright() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("arrowcright", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property audiowav() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("audiowav", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property audiowav2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("audiowav2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property audiowav3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("audiowav3", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property audiowav4() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("audiowav4", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property audiowav5() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("audiowav5", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property audiowav6() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("audiowav6", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property audiowav7() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("audiowav7", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bug() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bug", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cancel() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cancel", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cells() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cells", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property circlespath() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("circlespath", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Clear25() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Clear25", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property closemenu() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("closemenu", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cls() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cls", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CLS_26() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CLS_26", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property collect0() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("collect0", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property collect1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("collect1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property collect2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("collect2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Collect_24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Collect_24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property color() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("color", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property colorChart48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("colorChart48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property comment() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("comment", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property computer_windows10() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("computer_windows10", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property console() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("console", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Copy_25() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Copy_25", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Digital_Patreon_Logo_FieryCoral() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Digital_Patreon_Logo_FieryCoral", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property document_save_51() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("document_save_51", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property document_save_as_5() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("document_save_as_5", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property down() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("down", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property download() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("download", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property downloadCircle() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("downloadCircle", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property draw() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("draw", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Earth_Element_26() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Earth_Element_26", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property error_high() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("error_high", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property error_low() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("error_low", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eventsall() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("eventsall", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Export2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Export2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Export_25() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Export_25", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fail_high() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("fail_high", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property fail_low() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("fail_low", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property find() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("find", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property findreplace() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("findreplace", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property folder_old_1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("folder_old_1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property foldertree() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("foldertree", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property forum() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("forum", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property go_down_7() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("go_down_7", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property go_up_7() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("go_up_7", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property hash() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("hash", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property help48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("help48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Help_24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Help_24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Import1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Import1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Import2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Import2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property indent() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("indent", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property info48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("info48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Info_24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Info_24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property line48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("line48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property loop_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("loop_icon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property masterkill() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("masterkill", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property media_record() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("media_record", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property mouse_ico1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("mouse_ico1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property mousescroll() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("mousescroll", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property numericfield() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("numericfield", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property onetomany() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("onetomany", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property onetoone() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("onetoone", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property openlog() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("openlog", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property openlogfile() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("openlogfile", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pixel_location() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pixel_location", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pixel_location_start() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pixel_location_start", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PlaybackSpeed() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PlaybackSpeed", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property plugicon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("plugicon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Plus25() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Plus25", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property questionmark() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("questionmark", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property recentfileload() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("recentfileload", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property redo() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("redo", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property refresh() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("refresh", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Refresh_50() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Refresh_50", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property refreshcircle() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("refreshcircle", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property remote() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("remote", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Remote_Network() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Remote_Network", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Remote_Network_Color() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Remote_Network_Color", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property rightarrow() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("rightarrow", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property savenocircle() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("savenocircle", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property savewithcircle() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("savewithcircle", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property scrolldown() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("scrolldown", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property scrollup() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("scrollup", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Send_File_26() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Send_File_26", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property settings_5() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("settings_5", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Speaker_48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Speaker_48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property submit_check() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("submit_check", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property submit_fail() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("submit_fail", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property submit_ok() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("submit_ok", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property success_high() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("success_high", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property success_low() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("success_low", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property swipedown() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("swipedown", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property swipeup() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("swipeup", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property system_help_3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("system_help_3", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property test() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("test", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property test_tube() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("test_tube", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property test_tube_animated() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("test_tube_animated", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property textcolor() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("textcolor", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property toggleOff() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("toggleOff", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ToggleOn() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ToggleOn", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property undo() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("undo", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Unindent() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Unindent", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property up() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("up", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property upload1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("upload1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property uploadcircle() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("uploadcircle", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property user_home() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("user_home", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property View() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("View", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property X() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("X", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property xY() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("xY", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Yin_Yang_24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Yin_Yang_24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Yin_Yang_241() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Yin_Yang_241", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Yin_Yang_242() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Yin_Yang_242", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Yin_Yang_243() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Yin_Yang_243", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
