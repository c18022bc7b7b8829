''' <summary>
''' Configures an emergency-lights game mod from a Windows Forms dialog: it finds the game folder in
''' the registry, copies the mod's files into it, and reads and writes the mod's settings. Settings
''' live as combo box selections. loadsettings first puts every box at its default, then applies
''' values from ELM.ini through Nini, or from one-value .SET files when there is no INI.
''' savesettings_ini writes the boxes back as the INI sections Settings, Keys and CustomPat1 to
''' CustomPat3. loadkeys must run before any load, because key boxes are chosen by SelectedValue
''' against the tables it binds, and the set_loading flag, the sflash RGB fields and the two
''' ColorDialogs are shared by the loaders and the area-flash handlers.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' Passed as the v query value of the support link, so the page receives this tool's version.
    ''' </summary>
    Private elmVERSION As String = "9.1"
    ''' <summary>
    ''' Red, green and blue parts of the right and left area-flash colours. When the side handlers
    ''' set them they hold 0 to 255. All three at zero means that side's flash is off, and the
    ''' loaders read that back as index 0. They are saved as the sflash-r-* and sflash-l-* values.
    ''' </summary>
    Private sflash_r_r As Integer = 0
    Private sflash_r_g As Integer = 0
    Private sflash_r_b As Integer = 0
    Private sflash_l_r As Integer = 0
    Private sflash_l_g As Integer = 0
    Private sflash_l_b As Integer = 0
    ''' <summary>
    ''' Nini source for ELM.ini, opened anew by loadsettings when the file exists and by every
    ''' savesettings_ini call. loadsettings_ini, save_custpatterns_ini and save_custpattern_ini all
    ''' read and write through this one object, so it must be open before they run.
    ''' </summary>
    Private source As Nini.Config.IniConfigSource
    ''' <summary>
    ''' Pattern names for slots 1 to 3; indexes 0 and 4 are not used here. They default to "Custom
    ''' 1" to "Custom 3" and are written as the name key of CustomPat1 to CustomPat3.
    ''' </summary>
    Public custname(4) As String

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim address As String = "http://elm-support.example/ELM-support.php?v=" & elmVERSION
        Try
            Process.Start(address)
        Catch ex As System.ComponentModel.Win32Exception
            ' Mono looks up xdg-open for an address but does not run it, so it is run by name.
            Process.Start("xdg-open", address)
        End Try
    End Sub
    ''' <summary>
    ''' Shows readme.txt in TextBox1. The relative name resolves against the working directory, and
    ''' when the file is absent the box keeps whatever it already held.
    ''' </summary>
    Private Sub openreadme()
        Dim readmePath As String = "readme.txt"
        If System.IO.File.Exists(readmePath) Then
            Dim mystreamreader As System.IO.StreamReader
            mystreamreader = New System.IO.StreamReader(readmePath)
            TextBox1.Text = mystreamreader.ReadToEnd
            mystreamreader.Close()
        End If
    End Sub
    ''' <summary>
    ''' Toggles the optional-settings panel. Opening needs the mod folder under the game path. It
    ''' then fills the readme, binds the key boxes and only after that loads settings, because
    ''' loading selects keys by value and needs the bound tables. Closing only shrinks the form and
    ''' hides the panel; nothing is saved.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If Button6.Text = "Optional Settings >>" Then
            If System.IO.Directory.Exists(txt_gtapath.Text & "\CLEO\ELM") Then
                openreadme()
                loadkeys()
                loadsettings()
                Button6.Text = "Optional Settings <<"
                ' 737 is the expanded height that shows Panel2. Collapsing goes back to 151, the
                ' same compact height Form1_Load starts with.
                Me.Height = 737
                Panel2.Visible = True
                If System.IO.File.Exists(txt_gtapath.Text & "\CLEO\ELM\custlights.xml") Then
                    ' Cleared before reading so rows from an earlier open do not stay in
                    ' custdiag's table alongside the file's rows.
                    custdiag.DataSet1.custlights.Clear()
                    custdiag.DataSet1.custlights.ReadXml(txt_gtapath.Text & "\CLEO\ELM\custlights.xml")
                End If
            Else
                MsgBox("ELM not found - please ensure the GTA path is correct and the mod is installed")
            End If
        Else
            Button6.Text = "Optional Settings >>"
            Me.Height = 151
            Panel2.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Builds the Keys table of key codes and names, then binds every key box. The first seven
    ''' boxes are bound before the -DISABLED- row (keyid 0) is added at position 0. Only menu select
    ''' and the three hotkey boxes offer that row, always as index 0.
    ''' </summary>
    Private Sub loadkeys()
        Dim key_table = Me.DataSet1.Tables("Keys")
        ' Cleared so that opening the panel again does not append a second copy of every key.
        key_table.Rows.Clear()
        With key_table
            ' Codes follow the Windows virtual-key numbering, for example 123 is F12 and 219 is
            ' '['. Saved settings store these numbers, so a saved key can only be shown in the
            ' boxes if its code is listed here.
            .Rows.Add(8, "Backspace")
            .Rows.Add(9, "Tab")
            .Rows.Add(13, "Enter")
            .Rows.Add(16, "Shift (both)")
            .Rows.Add(17, "Ctrl (both)")
            .Rows.Add(19, "Pause")
            .Rows.Add(20, "Caps Lock")
            .Rows.Add(27, "Esc")
            .Rows.Add(32, "Spacebar")
            .Rows.Add(33, "Page Up")
            .Rows.Add(34, "Page Down")
            .Rows.Add(35, "End")
            .Rows.Add(36, "Home")
            .Rows.Add(37, "(left arrow)")
            .Rows.Add(38, "(up arrow)")
            .Rows.Add(39, "(right arrow)")
            .Rows.Add(40, "(down arrow)")
            .Rows.Add(45, "Insert")
            .Rows.Add(46, "Delete")
            .Rows.Add(48, "0")
            .Rows.Add(49, "1")
            .Rows.Add(50, "2")
            .Rows.Add(51, "3")
            .Rows.Add(52, "4")
            .Rows.Add(53, "5")
            .Rows.Add(54, "6")
            .Rows.Add(55, "7")
            .Rows.Add(56, "8")
            .Rows.Add(57, "9")
            .Rows.Add(65, "A or a")
            .Rows.Add(66, "B or b")
            .Rows.Add(67, "C or c")
            .Rows.Add(68, "D or d")
            .Rows.Add(69, "E or e")
            .Rows.Add(70, "F or f")
            .Rows.Add(71, "G or g")
            .Rows.Add(72, "H or h")
            .Rows.Add(73, "I or i")
            .Rows.Add(74, "J or j")
            .Rows.Add(75, "K or k")
            .Rows.Add(76, "L or l")
            .Rows.Add(77, "M or m")
            .Rows.Add(78, "N or n")
            .Rows.Add(79, "O or o")
            .Rows.Add(80, "P or p")
            .Rows.Add(81, "Q or q")
            .Rows.Add(82, "R or r")
            .Rows.Add(83, "S or s")
            .Rows.Add(84, "T or t")
            .Rows.Add(85, "U or u")
            .Rows.Add(86, "V or v")
            .Rows.Add(87, "W or w")
            .Rows.Add(88, "X or x")
            .Rows.Add(89, "Y or y")
            .Rows.Add(90, "Z or z")
            .Rows.Add(96, "0 (numpad with Num Lock on)")
            .Rows.Add(97, "1 (numpad with Num Lock on)")
            .Rows.Add(98, "2 (numpad with Num Lock on)")
            .Rows.Add(99, "3 (numpad with Num Lock on)")
            .Rows.Add(100, "4 (numpad with Num Lock on)")
            .Rows.Add(101, "5 (numpad with Num Lock on)")
            .Rows.Add(102, "6 (numpad with Num Lock on)")
            .Rows.Add(103, "7 (numpad with Num Lock on)")
            .Rows.Add(104, "8 (numpad with Num Lock on)")
            .Rows.Add(105, "9 (numpad with Num Lock on)")
            .Rows.Add(106, "* (numpad)")
            .Rows.Add(107, "+ (numpad)")
            .Rows.Add(109, "- (numpad)")
            .Rows.Add(110, ". (numpad)")
            .Rows.Add(111, "/ (numpad)")
            .Rows.Add(112, "F1")
            .Rows.Add(113, "F2")
            .Rows.Add(114, "F3")
            .Rows.Add(115, "F4")
            .Rows.Add(116, "F5")
            .Rows.Add(117, "F6")
            .Rows.Add(118, "F7")
            .Rows.Add(119, "F8")
            .Rows.Add(120, "F9")
            .Rows.Add(121, "F10")
            .Rows.Add(122, "F11")
            .Rows.Add(123, "F12")
            .Rows.Add(144, "Num Lock")
            .Rows.Add(145, "Scroll Lock")
            .Rows.Add(186, ";")
            .Rows.Add(187, "=")
            .Rows.Add(188, ",")
            .Rows.Add(189, "-")
            .Rows.Add(190, ".")
            .Rows.Add(191, "/")
            .Rows.Add(192, "`")
            .Rows.Add(219, "[")
            .Rows.Add(220, "\")
            .Rows.Add(221, "]")
            .Rows.Add(222, "'")
        End With
        ' Each of these seven boxes gets a copy taken before the disabled row exists, so none of
        ' them can be set to keyid 0.
        loadkeysbox(cbox_key_main)
        loadkeysbox(cbox_key_menu)
        loadkeysbox(cbox_key_off)
        loadkeysbox(cbox_key_left)
        loadkeysbox(cbox_key_right)
        loadkeysbox(cbox_key_activate)
        loadkeysbox(cbox_key_tone)
        ' keyid 0 matches how the loaders treat zero. For most keys a stored 0 is replaced by the
        ' default code. For the hotkeys, 0 selects this row and their handlers then grey the
        ' action box.
        Dim NewRow As DataRow = Me.DataSet1.Keys.NewRow()
        NewRow("keyid") = 0
        NewRow("keyname") = "-DISABLED-"
        key_table.Rows.InsertAt(NewRow, 0)
        ' Boxes bound from here on copy the table with -DISABLED- at index 0, which the hotkey
        ' handlers test for by index.
        loadkeysbox(cbox_key_menuselect)
        loadkeysbox(cbox_key_hot1, True)
        loadkeysbox(cbox_key_hot2, True)
        loadkeysbox(cbox_key_hot3, True)

    End Sub
    ''' <summary>
    ''' Binds a box to its own copy of Keys. WinForms boxes that share one data source share a
    ''' currency position and would change together, so each box gets a separate table.
    ''' DisplayMember shows the name and ValueMember makes SelectedValue the key code.
    ''' </summary>
    Private Sub loadkeysbox(ByVal combox As ComboBox, Optional ByVal disabled_option As Boolean = False)
        Dim NewSet As DataSet1.KeysDataTable
        NewSet = CType(Me.DataSet1.Keys.Copy(), DataSet1.KeysDataTable)
        If disabled_option Then

        End If
        combox.DataSource = NewSet
        combox.DisplayMember = "keyname"
        combox.ValueMember = "keyid"
    End Sub

    Private Sub load_tooltips()
        ToolTip1.SetToolTip(cbox_ind_enabled, "Enables/Disables car indicators")
        ToolTip1.SetToolTip(cbox_defmode, "Sets the initial light pattern when the mod is activated")
        ToolTip1.SetToolTip(cbox_autooff, "Auto off mode automatically de-activates the mod when car is exited")

        ToolTip1.SetToolTip(cbox_siren_activate, "When enabled, the mod activates on emergency cars/bikes when the siren is switched on")
        ToolTip1.SetToolTip(cbox_sflash_left, "Creates the area flash the selected color around cars when activated on strobe mods")
        ToolTip1.SetToolTip(cbox_sflash_right, "Creates the area flash the selected color around cars when activated on strobe mods")
        ToolTip1.SetToolTip(cbox_sflash_type, "Sets the area flash type")
    End Sub


    ''' <summary>
    ''' Starts collapsed, reads the game's install folder from the registry into txt_gtapath, and
    ''' marks the title with whether the process runs elevated.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Height = 151
        load_tooltips()
        Try
            Dim DataKey As String = "Software\Rockstar Games\GTA San Andreas\Installation"
            Dim regkey As Microsoft.Win32.RegistryKey
            ' OpenSubKey returns Nothing when the key is absent. GetValue on Nothing then throws
            ' and reaches the same message as a missing folder.
            regkey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(DataKey)
            ' Exepath holds the game executable's path, possibly in quotes. The quotes are
            ' stripped and the folder is kept, so "D:\Game\game.exe" becomes D:\Game.
            Dim keyData As String = CStr(regkey.GetValue("Exepath"))
            If System.IO.Directory.Exists(System.IO.Path.GetDirectoryName(keyData.Replace("""", ""))) Then
                txt_gtapath.Text = System.IO.Path.GetDirectoryName(keyData.Replace("""", ""))
            Else
                MsgBox("Unable to retieve GTA install path automatically. Please check path is correct")
            End If
        Catch ex As Exception
            MsgBox("Unable to retieve GTA install path automatically. Please check path is correct")
        End Try

        ' On a standard account Button5 gets a shield, because installing from that button
        ' restarts elevated instead of copying files.
        If Not (VistaSecurity.IsAdmin()) Then
            Me.Text = Me.Text & " (Standard)"
            VistaSecurity.AddShieldToButton(Me.Button5)
        Else
            Me.Text = Me.Text & " (Elevated)"
        End If
    End Sub

    ''' <summary>
    ''' Each INI value only moves a box off its default when it holds the non-default value. A
    ''' missing value, or a zero but for autoenabled, leaves the default in place.
    ''' </summary>
    Private Sub loadsettings_ini()
        ' Expects source to be open on ELM.ini. config.Get returns a string, or Nothing for a
        ' missing key, and the implicit Integer conversion turns Nothing into 0. That is why 0
        ' stands for "not stored" throughout.
        Dim config As Nini.Config.IConfig
        Dim val_tmp As Integer
        config = source.Configs("Settings")
        ' The "1" fallback keeps a missing autoenabled from reading as 0, which would move auto
        ' off to index 0.
        val_tmp = config.Get("autoenabled", "1")
        If val_tmp = 0 Then cbox_autooff.SelectedIndex = 0

        val_tmp = config.Get("siren_on")
        If val_tmp = 1 Then cbox_siren_activate.SelectedIndex = 1

        val_tmp = config.Get("sirenmode")
        ' sirenmode is stored inverted relative to the box: 1 means index 0. Unlike the flags
        ' above, both branches set the box, so a missing value (0) selects index 1. sirendual
        ' below works the same way.
        If val_tmp = 0 Then cbox_siren.SelectedIndex = 1 Else cbox_siren.SelectedIndex = 0
        ' Volume is stored as a fraction of the scrollbar value, so 0.75 becomes 75. A missing or
        ' zero value is treated as full volume, 100.
        If config.Get("siren_volume") = 0 Then
            hs_volume.Value = 100
        Else
            hs_volume.Value = config.Get("siren_volume") * 100
        End If
        val_tmp = config.Get("sirendual")
        If val_tmp = 0 Then cbox_siren_dual.SelectedIndex = 1 Else cbox_siren_dual.SelectedIndex = 0


        ' The RGB fields are filled before the side boxes are selected below. set_loading, held at
        ' 1 by loadsettings, keeps those selections from rewriting these fields or opening a
        ' colour dialog.
        sflash_r_r = config.Get("sflash-r-r")
        sflash_r_g = config.Get("sflash-r-g")
        sflash_r_b = config.Get("sflash-r-b")
        ' The html strings restore the ColorDialog colours. A custom side starts its dialog from
        ' this colour, and savesettings_ini writes it back.
        ColorDialog2.Color = ColorTranslator.FromHtml(config.Get("sflash-r-html"))

        sflash_l_r = config.Get("sflash-l-r")
        sflash_l_g = config.Get("sflash-l-g")
        sflash_l_b = config.Get("sflash-l-b")
        ColorDialog1.Color = ColorTranslator.FromHtml(config.Get("sflash-l-html"))

        ' The flash type is stored as the box index itself, so a missing value selects index 0.
        cbox_sflash_type.SelectedIndex = config.Get("sflash-type")
        ' Each colour maps back to a side index: (0,0,255) is 1 blue, (255,0,0) is 2 red and
        ' (255,255,0) is 3 yellow, the same colours the side handlers set. Any other non-zero mix,
        ' for example (10,200,30), is 4 custom. All zero leaves index 0, off.
        If sflash_l_r + sflash_l_g + sflash_l_b > 0 Then
            If sflash_l_r = 0 And sflash_l_g = 0 And sflash_l_b = 255 Then
                cbox_sflash_left.SelectedIndex = 1
            ElseIf sflash_l_r = 255 And sflash_l_g = 0 And sflash_l_b = 0 Then
                cbox_sflash_left.SelectedIndex = 2
            ElseIf sflash_l_r = 255 And sflash_l_g = 255 And sflash_l_b = 0 Then
                cbox_sflash_left.SelectedIndex = 3
            Else
                cbox_sflash_left.SelectedIndex = 4
            End If
        End If
        If sflash_r_r + sflash_r_g + sflash_r_b > 0 Then
            If sflash_r_r = 0 And sflash_r_g = 0 And sflash_r_b = 255 Then
                cbox_sflash_right.SelectedIndex = 1
            ElseIf sflash_r_r = 255 And sflash_r_g = 0 And sflash_r_b = 0 Then
                cbox_sflash_right.SelectedIndex = 2
            ElseIf sflash_r_r = 255 And sflash_r_g = 255 And sflash_r_b = 0 Then
                cbox_sflash_right.SelectedIndex = 3
            Else
                cbox_sflash_right.SelectedIndex = 4
            End If
        End If


        val_tmp = config.Get("default_mode")
        ' Stored mode codes go through the load direction of translate_mode, so 30 gives index 3.
        ' An unknown or missing code gives index 0.
        cbox_defmode.SelectedIndex = translate_mode(val_tmp, "load")

        val_tmp = config.Get("ind_disabled")
        If val_tmp = 1 Then cbox_ind_enabled.SelectedIndex = 1

        val_tmp = config.Get("airalarm")
        ' airalarm 1 selects index 0, which matches the save, where index 0 writes 1 and any other
        ' index writes 0.
        If val_tmp = 1 Then cbox_aircraft_alarm.SelectedIndex = 0

        config = source.Configs("Keys")
        ' Each key value is a key code applied by SelectedValue. A value of 0 or a missing value
        ' falls back to that key's default, which is 121 (F10) for lights off.
        val_tmp = config.Get("lightsoff")
        If Not (val_tmp = 0) Then
            cbox_key_off.SelectedValue = val_tmp
        Else
            cbox_key_off.SelectedValue = 121
        End If
        ' Default 123 (F12).
        val_tmp = config.Get("lightson")
        If Not (val_tmp = 0) Then
            cbox_key_main.SelectedValue = val_tmp
        Else
            cbox_key_main.SelectedValue = 123
        End If
        ' Default 122 (F11).
        val_tmp = config.Get("menu")
        If Not (val_tmp = 0) Then
            cbox_key_menu.SelectedValue = val_tmp
        Else
            cbox_key_menu.SelectedValue = 122
        End If
        ' Default 189 ('-').
        val_tmp = config.Get("indleft")
        If Not (val_tmp = 0) Then
            cbox_key_left.SelectedValue = val_tmp
        Else
            cbox_key_left.SelectedValue = 189
        End If
        ' Default 187 ('=').
        val_tmp = config.Get("indright")
        If Not (val_tmp = 0) Then
            cbox_key_right.SelectedValue = val_tmp
        Else
            cbox_key_right.SelectedValue = 187
        End If
        ' Default 72 (H). A stored 0 gives the default here and never selects the -DISABLED- row
        ' this box also offers.
        val_tmp = config.Get("menuselect")
        If Not (val_tmp = 0) Then
            cbox_key_menuselect.SelectedValue = val_tmp
        Else
            cbox_key_menuselect.SelectedValue = 72
        End If
        ' For hotkeys, 0 is a real choice. It selects the -DISABLED- row, and the hotkey handler
        ' then greys the matching action box.
        val_tmp = config.Get("hot1")
        If Not (val_tmp = 0) Then
            cbox_key_hot1.SelectedValue = val_tmp
        Else
            cbox_key_hot1.SelectedValue = 0
        End If
        val_tmp = config.Get("hot2")
        If Not (val_tmp = 0) Then
            cbox_key_hot2.SelectedValue = val_tmp
        Else
            cbox_key_hot2.SelectedValue = 0
        End If
        val_tmp = config.Get("hot3")
        If Not (val_tmp = 0) Then
            cbox_key_hot3.SelectedValue = val_tmp
        Else
            cbox_key_hot3.SelectedValue = 0
        End If
        ' Hotkey actions use the same mode codes as default_mode. A 0 means unset and leaves the
        ' index 0 that loadsettings preset.
        val_tmp = config.Get("hot1act")
        If Not (val_tmp = 0) Then cbox_action_hot1.SelectedIndex = translate_mode(val_tmp, "load")
        val_tmp = config.Get("hot2act")
        If Not (val_tmp = 0) Then cbox_action_hot2.SelectedIndex = translate_mode(val_tmp, "load")
        val_tmp = config.Get("hot3act")
        If Not (val_tmp = 0) Then cbox_action_hot3.SelectedIndex = translate_mode(val_tmp, "load")


        ' The siren key defaults to 219 ('[') and the tone key to 221 (']'), the same codes
        ' loadsettings presets.
        val_tmp = config.Get("siren")
        If Not (val_tmp = 0) Then
            cbox_key_activate.SelectedValue = val_tmp
        Else
            cbox_key_activate.SelectedValue = 219
        End If

        val_tmp = config.Get("siren_tone")
        If Not (val_tmp = 0) Then
            cbox_key_tone.SelectedValue = val_tmp
        Else
            cbox_key_tone.SelectedValue = 221
        End If
        ' A name that is missing compares equal to "" in VB, so a missing name and a blank name
        ' both fall back to the same labels loadsettings set.
        custname(1) = source.Configs("CustomPat1").Get("name")
        custname(2) = source.Configs("CustomPat2").Get("name")
        custname(3) = source.Configs("CustomPat3").Get("name")
        If custname(1) = "" Then custname(1) = "Custom 1"
        If custname(2) = "" Then custname(2) = "Custom 2"
        If custname(3) = "" Then custname(3) = "Custom 3"

    End Sub

    ''' <summary>
    ''' Puts every option at its default, then applies saved values from ELM.ini when it exists,
    ''' otherwise from the older one-value .SET files. set_loading is 1 for the whole run, so the
    ''' area-flash handlers only update the type box's enabled state. Key boxes are selected by
    ''' value, so loadkeys must have bound them first.
    ''' </summary>
    Private Sub loadsettings()
        set_loading = 1
        cbox_ind_enabled.SelectedIndex = 0
        cbox_defmode.SelectedIndex = 0
        cbox_autooff.SelectedIndex = 1
        cbox_siren_activate.SelectedIndex = 0
        cbox_siren.SelectedIndex = 1
        cbox_siren_dual.SelectedIndex = 1

        ' With set_loading at 1, resetting the sides to index 0 does not zero the RGB fields. They
        ' keep their values until a source below replaces them.
        cbox_sflash_left.SelectedIndex = 0
        cbox_sflash_right.SelectedIndex = 0
        cbox_sflash_type.SelectedIndex = 0

        cbox_action_hot1.SelectedIndex = 0
        cbox_action_hot2.SelectedIndex = 0
        cbox_action_hot3.SelectedIndex = 0
        cbox_aircraft_alarm.SelectedIndex = 1

        ' Only the siren keys are preset here. The other key boxes are set in the branches below.
        cbox_key_activate.SelectedValue = 219
        cbox_key_tone.SelectedValue = 221

        Dim basepath As String = txt_gtapath.Text & "\CLEO\ELM\"
        custname(1) = "Custom 1"
        custname(2) = "Custom 2"
        custname(3) = "Custom 3"
        ' When the INI is present it is the only source and the .SET files are not read.
        If System.IO.File.Exists(basepath & "ELM.ini") Then
            Try
                source = New Nini.Config.IniConfigSource(basepath & "ELM.ini")
                ' Any exception from parsing or from loadsettings_ini is shown as a message. Boxes
                ' set before the failure keep their new values and the rest keep the defaults
                ' above.
                loadsettings_ini()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Dim strtemp As String
            ' Each legacy file holds one quoted value. Trim and then removing the quotes turns
            ' "122" into 122. Text that is not a number makes CInt throw, and this branch has no
            ' handler, so the exception goes to the caller.
            If System.IO.File.Exists(basepath & "KEYs-lightson.SET") Then
                strtemp = System.IO.File.ReadAllText(basepath & "KEYs-lightson.SET")
                strtemp = strtemp.Trim
                strtemp = strtemp.Replace("""", "")
                cbox_key_main.SelectedValue = CInt(strtemp)
            Else
                cbox_key_main.SelectedValue = 123
            End If
            If System.IO.File.Exists(basepath & "KEYs-menu.SET") Then
                strtemp = System.IO.File.ReadAllText(basepath & "KEYs-menu.SET")
                strtemp = strtemp.Trim
                strtemp = strtemp.Replace("""", "")
                cbox_key_menu.SelectedValue = CInt(strtemp)
            Else
                cbox_key_menu.SelectedValue = 122
            End If
            If System.IO.File.Exists(basepath & "KEYs-lightsoff.SET") Then
                strtemp = System.IO.File.ReadAllText(basepath & "KEYs-lightsoff.SET")
                strtemp = strtemp.Trim
                strtemp = strtemp.Replace("""", "")
                cbox_key_off.SelectedValue = CInt(strtemp)
            Else
                cbox_key_off.SelectedValue = 121
            End If
            If System.IO.File.Exists(basepath & "KEYs-indleft.SET") Then
                strtemp = System.IO.File.ReadAllText(basepath & "KEYs-indleft.SET")
                strtemp = strtemp.Trim
                strtemp = strtemp.Replace("""", "")
                cbox_key_left.SelectedValue = CInt(strtemp)
            Else
                cbox_key_left.SelectedValue = 189
            End If
            If System.IO.File.Exists(basepath & "KEYs-indright.SET") Then
                strtemp = System.IO.File.ReadAllText(basepath & "KEYs-indright.SET")
                strtemp = strtemp.Trim
                strtemp = strtemp.Replace("""", "")
                cbox_key_right.SelectedValue = CInt(strtemp)
            Else
                cbox_key_right.SelectedValue = 187
            End If

            'Variables and loading defaults
            If System.IO.File.Exists(basepath & "SET-defmode.SET") Then
                strtemp = System.IO.File.ReadAllText(basepath & "SET-defmode.SET")
                strtemp = strtemp.Trim
                strtemp = strtemp.Replace("""", "")
                ' Legacy mode codes map to box indexes as in the load direction of translate_mode,
                ' with 7 standing for index 12. A code not listed leaves index 0.
                If strtemp = 11 Then cbox_defmode.SelectedIndex = 1
                If strtemp = 1 Then cbox_defmode.SelectedIndex = 2
                If strtemp = 30 Then cbox_defmode.SelectedIndex = 3
                If strtemp = 31 Then cbox_defmode.SelectedIndex = 4
                If strtemp = 4 Then cbox_defmode.SelectedIndex = 5
                If strtemp = 50 Then cbox_defmode.SelectedIndex = 6
                If strtemp = 51 Then cbox_defmode.SelectedIndex = 7
                If strtemp = 60 Then cbox_defmode.SelectedIndex = 8
                If strtemp = 61 Then cbox_defmode.SelectedIndex = 9
                If strtemp = 70 Then cbox_defmode.SelectedIndex = 10
                If strtemp = 71 Then cbox_defmode.SelectedIndex = 11
                If strtemp = 7 Then cbox_defmode.SelectedIndex = 12
            End If

            If System.IO.File.Exists(basepath & "SET-indenabled.SET") Then
                strtemp = System.IO.File.ReadAllText(basepath & "SET-indenabled.SET")
                strtemp = strtemp.Trim
                strtemp = strtemp.Replace("""", "")
                ' A flag file only moves its box when it holds the stated value. A missing file
                ' keeps the default set above.
                If strtemp = 1 Then cbox_ind_enabled.SelectedIndex = 1
            End If
            If System.IO.File.Exists(basepath & "SET-autoenabled.SET") Then
                strtemp = System.IO.File.ReadAllText(basepath & "SET-autoenabled.SET")
                strtemp = strtemp.Trim
                strtemp = strtemp.Replace("""", "")
                If strtemp = 1 Then cbox_autooff.SelectedIndex = 1
            End If
            If System.IO.File.Exists(basepath & "SET-sirenon.SET") Then
                strtemp = System.IO.File.ReadAllText(basepath & "SET-sirenon.SET")
                strtemp = strtemp.Trim
                strtemp = strtemp.Replace("""", "")
                If strtemp = 0 Then cbox_siren_activate.SelectedIndex = 0
            End If

            ' The RGB parts are assigned from strings through implicit Integer conversion. A part
            ' whose file is missing keeps its current field value, which may come from before this
            ' load.
            If System.IO.File.Exists(basepath & "SFLASH-L-R.SET") Then
                strtemp = System.IO.File.ReadAllText(basepath & "SFLASH-L-R.SET")
                strtemp = strtemp.Trim
                strtemp = strtemp.Replace("""", "")
                sflash_l_r = strtemp
            End If
            If System.IO.File.Exists(basepath & "SFLASH-L-G.SET") Then
                strtemp = System.IO.File.ReadAllText(basepath & "SFLASH-L-G.SET")
                strtemp = strtemp.Trim
                strtemp = strtemp.Replace("""", "")
                sflash_l_g = strtemp
            End If
            If System.IO.File.Exists(basepath & "SFLASH-L-B.SET") Then
                strtemp = System.IO.File.ReadAllText(basepath & "SFLASH-L-B.SET")
                strtemp = strtemp.Trim
                strtemp = strtemp.Replace("""", "")
                sflash_l_b = strtemp
            End If
            ' Uses the same colour-to-index rule as the INI loader, so (255,255,0) gives index 3.
            If sflash_l_r + sflash_l_g + sflash_l_b > 0 Then
                If sflash_l_r = 0 And sflash_l_g = 0 And sflash_l_b = 255 Then
                    cbox_sflash_left.SelectedIndex = 1
                ElseIf sflash_l_r = 255 And sflash_l_g = 0 And sflash_l_b = 0 Then
                    cbox_sflash_left.SelectedIndex = 2
                ElseIf sflash_l_r = 255 And sflash_l_g = 255 And sflash_l_b = 0 Then
                    cbox_sflash_left.SelectedIndex = 3
                Else
                    cbox_sflash_left.SelectedIndex = 4
                End If
            End If
            If System.IO.File.Exists(basepath & "SFLASH-L-HTML.SET") Then
                strtemp = System.IO.File.ReadAllText(basepath & "SFLASH-L-HTML.SET")
                strtemp = strtemp.Trim
                strtemp = strtemp.Replace("""", "")
                ColorDialog1.Color = ColorTranslator.FromHtml(strtemp)
            End If

            If System.IO.File.Exists(basepath & "SFLASH-R-R.SET") Then
                strtemp = System.IO.File.ReadAllText(basepath & "SFLASH-R-R.SET")
                strtemp = strtemp.Trim
                strtemp = strtemp.Replace("""", "")
                sflash_r_r = strtemp
            End If
            If System.IO.File.Exists(basepath & "SFLASH-R-G.SET") Then
                strtemp = System.IO.File.ReadAllText(basepath & "SFLASH-R-G.SET")
                strtemp = strtemp.Trim
                strtemp = strtemp.Replace("""", "")
                sflash_r_g = strtemp
            End If
            If System.IO.File.Exists(basepath & "SFLASH-R-B.SET") Then
                strtemp = System.IO.File.ReadAllText(basepath & "SFLASH-R-B.SET")
                strtemp = strtemp.Trim
                strtemp = strtemp.Replace("""", "")
                sflash_r_b = strtemp
            End If
            If sflash_r_r + sflash_r_g + sflash_r_b > 0 Then
                If sflash_r_r = 0 And sflash_r_g = 0 And sflash_r_b = 255 Then
                    cbox_sflash_right.SelectedIndex = 1
                ElseIf sflash_r_r = 255 And sflash_r_g = 0 And sflash_r_b = 0 Then
                    cbox_sflash_right.SelectedIndex = 2
                ElseIf sflash_r_r = 255 And sflash_r_g = 255 And sflash_r_b = 0 Then
                    cbox_sflash_right.SelectedIndex = 3
                Else
                    cbox_sflash_right.SelectedIndex = 4
                End If
            End If
            If System.IO.File.Exists(basepath & "SFLASH-R-HTML.SET") Then
                strtemp = System.IO.File.ReadAllText(basepath & "SFLASH-R-HTML.SET")
                strtemp = strtemp.Trim
                strtemp = strtemp.Replace("""", "")
                ColorDialog2.Color = ColorTranslator.FromHtml(strtemp)
            End If

            If System.IO.File.Exists(basepath & "SFLASH-TYPE.SET") Then
                strtemp = System.IO.File.ReadAllText(basepath & "SFLASH-TYPE.SET")
                strtemp = strtemp.Trim
                strtemp = strtemp.Replace("""", "")
                ' Only a positive type is applied. Zero leaves the index 0 that was reset above.
                If strtemp > 0 Then
                    cbox_sflash_type.SelectedIndex = strtemp
                End If
            End If
        End If

        ' Cleared last, so later user changes to the side boxes update the RGB fields and open
        ' dialogs again.
        set_loading = 0
    End Sub
    ''' <summary>
    ''' Writes the form's state to ELM.ini through Nini. A missing file is first created empty with
    ''' the five sections, because every Set call below looks its section up by name. An existing
    ''' file is reopened, so keys that are not written here survive. Nothing reaches disk until
    ''' source.Save at the end.
    ''' </summary>
    Private Sub savesettings_ini()
        Dim path As String = txt_gtapath.Text & "\CLEO\ELM\"
        Try
            If Not (System.IO.File.Exists(path & "ELM.ini")) Then
                System.IO.File.WriteAllText(path & "ELM.ini", "")
                source = New Nini.Config.IniConfigSource(path & "ELM.ini")

                source.Configs.Add("Settings")
                source.Configs.Add("Keys")
                source.Configs.Add("CustomPat1")
                source.Configs.Add("CustomPat2")
                source.Configs.Add("CustomPat3")
            Else
                source = New Nini.Config.IniConfigSource(path & "ELM.ini")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        source.Configs("Settings").Set("haschanged", "1")
        source.Configs("Settings").Set("autoenabled", cbox_autooff.SelectedIndex)
        source.Configs("Settings").Set("siren_on", cbox_siren_activate.SelectedIndex)
        ' These encodings mirror the loader. Index 0 writes 1 and any other index writes 0, for
        ' sirenmode, sirendual and airalarm alike.
        If cbox_siren.SelectedIndex = 0 Then source.Configs("Settings").Set("sirenmode", 1) Else source.Configs("Settings").Set("sirenmode", 0)
        If cbox_siren_dual.SelectedIndex = 0 Then source.Configs("Settings").Set("sirendual", 1) Else source.Configs("Settings").Set("sirendual", 0)
        ' The scrollbar value is divided by 100, so 75 is stored as 0.75, and the loader
        ' multiplies it back.
        source.Configs("Settings").Set("siren_volume", hs_volume.Value / 100)
        source.Configs("Settings").Set("ind_disabled", cbox_ind_enabled.SelectedIndex)
        If cbox_aircraft_alarm.SelectedIndex = 0 Then source.Configs("Settings").Set("airalarm", 1) Else source.Configs("Settings").Set("airalarm", 0)
        ' Box indexes become mode codes through the save direction of translate_mode, so index 4
        ' writes 31.
        source.Configs("Settings").Set("default_mode", translate_mode(cbox_defmode.SelectedIndex))
        ' The RGB fields are written whatever the side box shows. A side switched off by the user
        ' has already had its fields zeroed by its handler.
        source.Configs("Settings").Set("sflash-r-r", sflash_r_r)
        source.Configs("Settings").Set("sflash-r-g", sflash_r_g)
        source.Configs("Settings").Set("sflash-r-b", sflash_r_b)
        source.Configs("Settings").Set("sflash-r-html", ColorTranslator.ToHtml(ColorDialog2.Color))

        source.Configs("Settings").Set("sflash-l-r", sflash_l_r)
        source.Configs("Settings").Set("sflash-l-g", sflash_l_g)
        source.Configs("Settings").Set("sflash-l-b", sflash_l_b)
        source.Configs("Settings").Set("sflash-l-html", ColorTranslator.ToHtml(ColorDialog1.Color))

        source.Configs("Settings").Set("sflash-type", cbox_sflash_type.SelectedIndex)

        ' SelectedValue is the key code from the bound table. A hotkey on its -DISABLED- row
        ' writes 0, which the loader reads back as disabled.
        source.Configs("Keys").Set("lightsoff", cbox_key_off.SelectedValue)
        source.Configs("Keys").Set("lightson", cbox_key_main.SelectedValue)
        source.Configs("Keys").Set("menu", cbox_key_menu.SelectedValue)
        source.Configs("Keys").Set("indleft", cbox_key_left.SelectedValue)
        source.Configs("Keys").Set("indright", cbox_key_right.SelectedValue)
        source.Configs("Keys").Set("menuselect", cbox_key_menuselect.SelectedValue)
        source.Configs("Keys").Set("hot1", cbox_key_hot1.SelectedValue)
        source.Configs("Keys").Set("hot2", cbox_key_hot2.SelectedValue)
        source.Configs("Keys").Set("hot3", cbox_key_hot3.SelectedValue)
        ' Hotkey actions are saved as mode codes. Index 0 writes 10, never 0, so the loader's
        ' non-zero check still applies it and maps it back to index 0.
        source.Configs("Keys").Set("hot1act", translate_mode(cbox_action_hot1.SelectedIndex))
        source.Configs("Keys").Set("hot2act", translate_mode(cbox_action_hot2.SelectedIndex))
        source.Configs("Keys").Set("hot3act", translate_mode(cbox_action_hot3.SelectedIndex))

        source.Configs("Keys").Set("siren", cbox_key_activate.SelectedValue)
        source.Configs("Keys").Set("siren_tone", cbox_key_tone.SelectedValue)
        ' Patterns are set before Save, so one write covers the settings, the keys and the
        ' patterns.
        Call save_custpatterns_ini()
        source.Save()

    End Sub
    ''' <summary>
    ''' For slots 1 to 3, reads each pattern's XML file into custdiag's table and copies it into
    ''' CustomPat1 to CustomPat3. A slot without a file gets cuscount 0 and keeps none of its rows.
    ''' </summary>
    Private Sub save_custpatterns_ini()
        Dim path = txt_gtapath.Text & "\CLEO\ELM\"
        If System.IO.File.Exists(path & "custlights.xml") Then
            ' Cleared before each read, so one slot's rows do not carry over into the next slot.
            custdiag.DataSet1.custlights.Clear()
            custdiag.DataSet1.custlights.ReadXml(path & "custlights.xml")
            Call save_custpattern_ini("1")
        Else
            source.Configs("CustomPat1").Set("cuscount", 0)
        End If
        If System.IO.File.Exists(path & "custlights2.xml") Then
            custdiag.DataSet1.custlights.Clear()
            custdiag.DataSet1.custlights.ReadXml(path & "custlights2.xml")
            Call save_custpattern_ini("2")
        Else
            source.Configs("CustomPat2").Set("cuscount", 0)
        End If
        If System.IO.File.Exists(path & "custlights3.xml") Then
            custdiag.DataSet1.custlights.Clear()
            custdiag.DataSet1.custlights.ReadXml(path & "custlights3.xml")
            Call save_custpattern_ini("3")
        Else
            source.Configs("CustomPat3").Set("cuscount", 0)
        End If


        ' Names are written for every slot, even one without a file, from custname as loaded or
        ' defaulted.
        source.Configs("CustomPat1").Set("name", custname(1))
        source.Configs("CustomPat2").Set("name", custname(2))
        source.Configs("CustomPat3").Set("name", custname(3))

    End Sub
    ''' <summary>
    ''' Writes the table in row order. cuscount is the row count, and each row gives cusp&lt;n&gt;
    ''' from type and cusw&lt;n&gt; from waitafter, with n counting from 0. Three rows give cusp0 to
    ''' cusp2 whatever their old sequence values. Keys with higher numbers from a longer earlier
    ''' pattern are not removed here; cuscount limits which ones count.
    ''' </summary>
    Private Sub save_custpattern_ini(ByVal pattern As String)
        source.Configs("CustomPat" & pattern).Set("cuscount", custdiag.DataSet1.custlights.Rows.Count)
        Dim i As Integer = 0
        For Each row As DataRow In custdiag.DataSet1.custlights
            ' The sequence column is renumbered in place, so custdiag's table changes too.
            row("sequence") = i
            source.Configs("CustomPat" & pattern).Set("cusp" & row("sequence").ToString, row("type").ToString)
            source.Configs("CustomPat" & pattern).Set("cusw" & row("sequence").ToString, row("waitafter").ToString)
            i = i + 1
        Next
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Dim path = txt_gtapath.Text & "\CLEO\ELM\"
        Dim ext_save As Integer = 0
        If ext_save = 0 Then
            ' A save failure is shown as a message instead of leaving the click handler.
            Try
                Call savesettings_ini()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        Else
            If cbox_sflash_right.SelectedIndex = 0 Then
                If System.IO.File.Exists(path & "SFLASH-R-R.SET") Then System.IO.File.Delete(path & "SFLASH-R-R.SET")
                If System.IO.File.Exists(path & "SFLASH-R-G.SET") Then System.IO.File.Delete(path & "SFLASH-R-G.SET")
                If System.IO.File.Exists(path & "SFLASH-R-B.SET") Then System.IO.File.Delete(path & "SFLASH-R-B.SET")
                If System.IO.File.Exists(path & "SFLASH-R-HTML.SET") Then System.IO.File.Delete(path & "SFLASH-R-HTML.SET")
            Else
                System.IO.File.WriteAllText(path & "SFLASH-R-R.SET", """" & sflash_r_r & """")
                System.IO.File.WriteAllText(path & "SFLASH-R-G.SET", """" & sflash_r_g & """")
                System.IO.File.WriteAllText(path & "SFLASH-R-B.SET", """" & sflash_r_b & """")
                System.IO.File.WriteAllText(path & "SFLASH-R-HTML.SET", """" & ColorTranslator.ToHtml(ColorDialog2.Color) & """")
            End If

            If cbox_sflash_left.SelectedIndex = 0 Then
                If System.IO.File.Exists(path & "SFLASH-L-R.SET") Then System.IO.File.Delete(path & "SFLASH-L-R.SET")
                If System.IO.File.Exists(path & "SFLASH-L-G.SET") Then System.IO.File.Delete(path & "SFLASH-L-G.SET")
                If System.IO.File.Exists(path & "SFLASH-L-B.SET") Then System.IO.File.Delete(path & "SFLASH-L-B.SET")
                If System.IO.File.Exists(path & "SFLASH-L-HTML.SET") Then System.IO.File.Delete(path & "SFLASH-L-HTML.SET")
            Else
                System.IO.File.WriteAllText(path & "SFLASH-L-R.SET", """" & sflash_l_r & """")
                System.IO.File.WriteAllText(path & "SFLASH-L-G.SET", """" & sflash_l_g & """")
                System.IO.File.WriteAllText(path & "SFLASH-L-B.SET", """" & sflash_l_b & """")
                System.IO.File.WriteAllText(path & "SFLASH-L-HTML.SET", """" & ColorTranslator.ToHtml(ColorDialog2.Color) & """")
            End If

            If cbox_sflash_type.SelectedIndex = 0 Then
                If System.IO.File.Exists(path & "SFLASH-Type.SET") Then System.IO.File.Delete(path & "SFLASH-Type.SET")
            Else
                System.IO.File.WriteAllText(path & "SFLASH-Type.SET", """" & cbox_sflash_type.SelectedIndex & """")
            End If
            If cbox_key_main.SelectedValue = 123 Then
                If System.IO.File.Exists(path & "KEYs-lightson.SET") Then System.IO.File.Delete(path & "KEYs-lightson.SET")

                System.IO.File.WriteAllText(path & "KEYs-lightson.SET", """" & cbox_key_main.SelectedValue & """")
            End If

            If cbox_key_menu.SelectedValue = 122 Then
                If System.IO.File.Exists(path & "KEYs-menu.SET") Then System.IO.File.Delete(path & "KEYs-menu.SET")
            Else
                System.IO.File.WriteAllText(path & "KEYs-menu.SET", """" & cbox_key_menu.SelectedValue & """")
            End If
            If cbox_key_off.SelectedValue = 121 Then
                If System.IO.File.Exists(path & "KEYs-lightsoff.SET") Then System.IO.File.Delete(path & "KEYs-lightsoff.SET")
            Else
                System.IO.File.WriteAllText(path & "KEYs-lightsoff.SET", """" & cbox_key_off.SelectedValue & """")
            End If
            If cbox_key_left.SelectedValue = 189 Then
                If System.IO.File.Exists(path & "KEYs-indleft.SET") Then System.IO.File.Delete(path & "KEYs-indleft.SET")
            Else
                System.IO.File.WriteAllText(path & "KEYs-indleft.SET", """" & cbox_key_left.SelectedValue & """")
            End If
            If cbox_key_right.SelectedValue = 187 Then
                If System.IO.File.Exists(path & "KEYs-indright.SET") Then System.IO.File.Delete(path & "KEYs-indright.SET")
            Else
                System.IO.File.WriteAllText(path & "KEYs-indright.SET", """" & cbox_key_right.SelectedValue & """")
            End If


            If cbox_ind_enabled.SelectedIndex = 0 Then
                If System.IO.File.Exists(path & "SET-indenabled.SET") Then System.IO.File.Delete(path & "SET-indenabled.SET")
            Else
                System.IO.File.WriteAllText(path & "SET-indenabled.SET", """1""")
            End If
            If cbox_autooff.SelectedIndex = 0 Then
                If System.IO.File.Exists(path & "SET-autoenabled.SET") Then System.IO.File.Delete(path & "SET-autoenabled.SET")
            Else
                System.IO.File.WriteAllText(path & "SET-autoenabled.SET", """1""")
            End If
            If cbox_siren_activate.SelectedIndex = 1 Then
                If System.IO.File.Exists(path & "SET-sirenon.SET") Then System.IO.File.Delete(path & "SET-sirenon.SET")
            Else
                System.IO.File.WriteAllText(path & "SET-sirenon.SET", """0""")
            End If
            If cbox_defmode.SelectedIndex = 0 Then
                If System.IO.File.Exists(path & "SET-defmode.SET") Then System.IO.File.Delete(path & "SET-defmode.SET")
            Else
                Dim gtadefmode As Integer = 0
                If cbox_defmode.SelectedIndex = 1 Then gtadefmode = 11
                If cbox_defmode.SelectedIndex = 2 Then gtadefmode = 1
                If cbox_defmode.SelectedIndex = 3 Then gtadefmode = 30
                If cbox_defmode.SelectedIndex = 4 Then gtadefmode = 31
                If cbox_defmode.SelectedIndex = 5 Then gtadefmode = 4
                If cbox_defmode.SelectedIndex = 6 Then gtadefmode = 50
                If cbox_defmode.SelectedIndex = 7 Then gtadefmode = 51
                If cbox_defmode.SelectedIndex = 8 Then gtadefmode = 60
                If cbox_defmode.SelectedIndex = 9 Then gtadefmode = 61
                If cbox_defmode.SelectedIndex = 10 Then gtadefmode = 70
                If cbox_defmode.SelectedIndex = 11 Then gtadefmode = 71
                If cbox_defmode.SelectedIndex = 12 Then gtadefmode = 7
                System.IO.File.WriteAllText(path & "SET-defmode.SET", """" & gtadefmode & """")
            End If
        End If

    End Sub
    ''' <summary>
    ''' Converts between defmode and hotkey box indexes and the mode codes the mod stores. "save",
    ''' the default, maps an index to a code, and "load" maps a code to an index. Anything not
    ''' listed returns 0 in either direction. As a round trip, index 9 saves as 61 and 61 loads as
    ''' 9.
    ''' </summary>
    Private Function translate_mode(ByVal index As Integer, Optional ByVal direction As String = "save") As Integer
        Dim gtadefmode As Integer = 0
        If direction = "save" Then
            If index = 0 Then gtadefmode = 10
            If index = 1 Then gtadefmode = 11
            If index = 2 Then gtadefmode = 1
            If index = 3 Then gtadefmode = 30
            If index = 4 Then gtadefmode = 31
            If index = 5 Then gtadefmode = 4
            If index = 6 Then gtadefmode = 50
            If index = 7 Then gtadefmode = 51
            If index = 8 Then gtadefmode = 60
            If index = 9 Then gtadefmode = 61
            If index = 10 Then gtadefmode = 70
            If index = 11 Then gtadefmode = 71
            If index = 12 Then gtadefmode = 80
            If index = 13 Then gtadefmode = 81
            If index = 14 Then gtadefmode = 82
            If index = 15 Then gtadefmode = 8
        Else
            ' The load table accepts both 7 and 80 for index 12; 7 is the code the .SET loader
            ' uses for that index.
            If index = 10 Then gtadefmode = 0
            If index = 11 Then gtadefmode = 1
            If index = 1 Then gtadefmode = 2
            If index = 30 Then gtadefmode = 3
            If index = 31 Then gtadefmode = 4
            If index = 4 Then gtadefmode = 5
            If index = 50 Then gtadefmode = 6
            If index = 51 Then gtadefmode = 7
            If index = 60 Then gtadefmode = 8
            If index = 61 Then gtadefmode = 9
            If index = 70 Then gtadefmode = 10
            If index = 71 Then gtadefmode = 11
            If index = 7 Then gtadefmode = 12
            If index = 80 Then gtadefmode = 12
            If index = 81 Then gtadefmode = 13
            If index = 82 Then gtadefmode = 14
            If index = 8 Then gtadefmode = 15
        End If
        Return gtadefmode
    End Function

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        loadkeys()
        loadsettings()
    End Sub

    ''' <summary>
    ''' Index 1 means indicators disabled (saved as ind_disabled 1), so the indicator key boxes are
    ''' greyed.
    ''' </summary>
    Private Sub cbox_ind_enabled_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_ind_enabled.SelectedIndexChanged
        If cbox_ind_enabled.SelectedIndex = 1 Then
            cbox_key_left.Enabled = False
            cbox_key_right.Enabled = False
        Else
            cbox_key_left.Enabled = True
            cbox_key_right.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Reloads settings from the chosen folder, so the boxes show that installation's values.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim result As System.Windows.Forms.DialogResult = FolderBrowserDialog1.ShowDialog()
        If result = Windows.Forms.DialogResult.OK Then
            txt_gtapath.Text = FolderBrowserDialog1.SelectedPath
            loadsettings()
        End If
    End Sub

    ''' <summary>
    ''' Installs after confirmation. Files are copied only when VistaSecurity.IsAdmin is true.
    ''' Otherwise VistaSecurity.RestartElevated is called and nothing is installed in this run. The
    ''' "bin\..." sources are relative paths and resolve against the working directory.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim MyValue As MsgBoxResult = MsgBox("Are you sure you want to install the ELM?", MsgBoxStyle.OkCancel, "ELM Install?")
        If MyValue = MsgBoxResult.Ok Then
            Try
                If VistaSecurity.IsAdmin() Then
                    If IO.Directory.Exists(txt_gtapath.Text) Then
                        If Not (IO.Directory.Exists(txt_gtapath.Text & "\CLEO")) Then IO.Directory.CreateDirectory(txt_gtapath.Text & "\CLEO")
                        If Not (IO.Directory.Exists(txt_gtapath.Text & "\CLEO\ELM")) Then IO.Directory.CreateDirectory(txt_gtapath.Text & "\CLEO\ELM")
                        Try
                            ' The existing american.gxt is moved to the first unused backup name
                            ' before the packaged copy goes in. A failure here is reported and the
                            ' install carries on.
                            If System.IO.File.Exists(txt_gtapath.Text & "\Text\american.gxt") Then System.IO.File.Move(txt_gtapath.Text & "\Text\american.gxt", getbackupfilename(txt_gtapath.Text & "\Text\american.gxt"))
                            System.IO.File.Copy("bin\text\american.gxt", txt_gtapath.Text & "\Text\american.gxt", True)
                        Catch ex As Exception
                            MsgBox("ERROR Over Writing text\american.gxt - YOU WILL SEE NO MENU TEXT IN GAME!" & vbCrLf & "To fix this click the ELM Support link and see the common issues page")
                        End Try

                        ' Every copy passes overwrite True, so reinstalling replaces earlier mod
                        ' files in place.
                        System.IO.File.Copy("bin\CLEO\emergencylights.cs", txt_gtapath.Text & "\CLEO\emergencylights.cs", True)
                        System.IO.File.Copy("bin\CLEO\ELM\ELM-lightson.s", txt_gtapath.Text & "\CLEO\ELM\ELM-lightson.s", True)
                        System.IO.File.Copy("bin\CLEO\ELM\ELM-sirenson.s", txt_gtapath.Text & "\CLEO\ELM\ELM-sirenson.s", True)
                        System.IO.File.Copy("bin\CLEO\ELM\ELM-airalarm.s", txt_gtapath.Text & "\CLEO\ELM\ELM-airalarm.s", True)
                        System.IO.File.Copy("bin\CLEO\ELM\ind_1.mp3", txt_gtapath.Text & "\CLEO\ELM\ind_1.mp3", True)
                        System.IO.File.Copy("bin\CLEO\ELM\ind_2.mp3", txt_gtapath.Text & "\CLEO\ELM\ind_2.mp3", True)
                        System.IO.File.Copy("bin\CLEO\ELM\siren_1.mp3", txt_gtapath.Text & "\CLEO\ELM\siren_1.mp3", True)
                        System.IO.File.Copy("bin\CLEO\ELM\siren_2.mp3", txt_gtapath.Text & "\CLEO\ELM\siren_2.mp3", True)
                        System.IO.File.Copy("bin\CLEO\ELM\siren_3.mp3", txt_gtapath.Text & "\CLEO\ELM\siren_3.mp3", True)

                        If System.IO.File.Exists(txt_gtapath.Text & "\CLEO\CLEO_TEXT\EME.fxt") Then System.IO.File.Delete(txt_gtapath.Text & "\CLEO\CLEO_TEXT\EME.fxt")


                        Try
                            ' Binding the keys, loading and then saving writes a full ELM.ini
                            ' holding the current or default settings. loadkeys comes first
                            ' because loadsettings selects keys by value.
                            loadkeys()
                            loadsettings()
                            savesettings_ini()
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try


                        MsgBox("The ELM are now installed. Please ensure you have CLEO v4 and GTA SA version 1.0 otherwise the game may crash on loading. Downgrade patch link in readme.txt")

                    Else
                        MsgBox("ERROR: GTA SA Path not found!")
                    End If
                Else
                    VistaSecurity.RestartElevated()
                End If
            Catch ex As Exception
                MsgBox("ERROR OCCURED INSTALLING MOD: " & ex.Message)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Puts the main options back to defaults in the boxes only; nothing is written until the user
    ''' saves. Setting the sides to index 0 while set_loading is 0 makes their handlers zero the RGB
    ''' fields.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        'Reset to defaults
        cbox_key_main.SelectedValue = 123
        cbox_key_menu.SelectedValue = 122
        cbox_key_menuselect.SelectedValue = 72
        cbox_key_off.SelectedValue = 121
        cbox_key_left.SelectedValue = 189
        cbox_key_right.SelectedValue = 187

        cbox_ind_enabled.SelectedIndex = 0
        cbox_ind_enabled.SelectedIndex = 0
        cbox_autooff.SelectedIndex = 1
        cbox_siren_activate.SelectedIndex = 1
        cbox_defmode.SelectedIndex = 0
        cbox_sflash_right.SelectedIndex = 0
        cbox_sflash_left.SelectedIndex = 0
        cbox_aircraft_alarm.SelectedIndex = 1
        MsgBox("Settings Reset - Remember to save!")
    End Sub
    ''' <summary>
    ''' 1 while loadsettings runs. The area-flash handlers check it, so selections made by code do
    ''' not open a colour dialog or overwrite the loaded RGB fields.
    ''' </summary>
    Private set_loading As Integer = 0
    ''' <summary>
    ''' Side indexes are 0 off, 1 blue, 2 red, 3 yellow and 4 custom. The type box is usable only
    ''' when both sides are on, and that check runs even while loading.
    ''' </summary>
    Private Sub cbox_sflash_left_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_sflash_left.SelectedIndexChanged
        If (Not (cbox_sflash_right.SelectedIndex = 0)) And (Not (cbox_sflash_left.SelectedIndex = 0)) Then cbox_sflash_type.Enabled = True Else cbox_sflash_type.Enabled = False
        If set_loading = 0 Then
            If cbox_sflash_left.SelectedIndex = 1 Then ColorDialog1.Color = Color.Blue
            If cbox_sflash_left.SelectedIndex = 2 Then ColorDialog1.Color = Color.Red
            If cbox_sflash_left.SelectedIndex = 3 Then ColorDialog1.Color = Color.Yellow
            ' Custom starts the dialog from the current colour when the side already has one,
            ' otherwise from blue. Cancel puts back the colour the dialog held before, not the
            ' blue.
            If cbox_sflash_left.SelectedIndex = 4 Then
                Dim oldcolor As Color = ColorDialog1.Color
                If sflash_l_r + sflash_l_g + sflash_l_b > 0 Then
                Else
                    ColorDialog1.Color = Color.Blue
                End If
                If ColorDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                Else
                    ColorDialog1.Color = oldcolor
                End If
            End If
            ' The RGB fields always follow the dialog colour, so red gives 255,0,0. Off gives
            ' 0,0,0, which the loaders read back as index 0.
            If cbox_sflash_left.SelectedIndex = 0 Then
                sflash_l_r = 0
                sflash_l_g = 0
                sflash_l_b = 0
            Else
                sflash_l_r = ColorDialog1.Color.R
                sflash_l_g = ColorDialog1.Color.G
                sflash_l_b = ColorDialog1.Color.B
            End If
        End If

    End Sub


    ''' <summary>
    ''' Mirrors the left handler for the right side, using ColorDialog2 and the sflash_r fields.
    ''' </summary>
    Private Sub cbox_sflash_right_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_sflash_right.SelectedIndexChanged
        If (Not (cbox_sflash_right.SelectedIndex = 0)) And (Not (cbox_sflash_left.SelectedIndex = 0)) Then cbox_sflash_type.Enabled = True Else cbox_sflash_type.Enabled = False
        If set_loading = 0 Then
            If cbox_sflash_right.SelectedIndex = 1 Then ColorDialog2.Color = Color.Blue
            If cbox_sflash_right.SelectedIndex = 2 Then ColorDialog2.Color = Color.Red
            If cbox_sflash_right.SelectedIndex = 3 Then ColorDialog2.Color = Color.Yellow
            If cbox_sflash_right.SelectedIndex = 4 Then
                Dim oldcolor As Color = ColorDialog2.Color
                If sflash_r_r + sflash_r_g + sflash_r_b > 0 Then
                Else
                    ColorDialog2.Color = Color.Blue
                End If
                If ColorDialog2.ShowDialog = Windows.Forms.DialogResult.OK Then
                Else
                    ColorDialog2.Color = oldcolor
                End If
            End If
            If cbox_sflash_right.SelectedIndex = 0 Then
                sflash_r_r = 0
                sflash_r_g = 0
                sflash_r_b = 0
            Else
                sflash_r_r = ColorDialog2.Color.R
                sflash_r_g = ColorDialog2.Color.G
                sflash_r_b = ColorDialog2.Color.B
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens the custom pattern editor. On OK it saves all settings, which reads the pattern XML
    ''' files again and copies them into the INI.
    ''' </summary>
    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If custdiag.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Try

                savesettings_ini()

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
        ' The closed dialog still holds the last rows read, so the next open starts from a new one
        ' that loads slot 1 from its file.
        custdiag.Dispose()
    End Sub

    ''' <summary>
    ''' Index 0 is the -DISABLED- row, so the action box is greyed while no hotkey is set.
    ''' </summary>
    Private Sub cbox_key_hot1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_key_hot1.SelectedIndexChanged
        If cbox_key_hot1.SelectedIndex = 0 Then
            cbox_action_hot1.Enabled = False
        Else
            cbox_action_hot1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same rule as hotkey 1: index 0 greys the action box.
    ''' </summary>
    Private Sub cbox_key_hot2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_key_hot2.SelectedIndexChanged
        If cbox_key_hot2.SelectedIndex = 0 Then
            cbox_action_hot2.Enabled = False
        Else
            cbox_action_hot2.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same rule as hotkey 1: index 0 greys the action box.
    ''' </summary>
    Private Sub cbox_key_hot3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_key_hot3.SelectedIndexChanged
        If cbox_key_hot3.SelectedIndex = 0 Then
            cbox_action_hot3.Enabled = False
        Else
            cbox_action_hot3.Enabled = True
        End If
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            System.IO.File.Move(txt_gtapath.Text & "\Text\french.gxt", getbackupfilename(txt_gtapath.Text & "\Text\french.gxt"))
            System.IO.File.Copy("bin\text\american.gxt", txt_gtapath.Text & "\text\french.gxt", True)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Returns the first name that does not exist yet: file.backup, then file.backupV2,
    ''' file.backupV3 and so on. If .backup and .backupV2 are taken, it returns .backupV3.
    ''' </summary>
    Private Function getbackupfilename(ByVal filepath As String) As String
        Dim ext As Integer = 2
        Dim returner As String = filepath & ".backup"
        If System.IO.File.Exists(returner) Then
            While System.IO.File.Exists(returner)
                returner = filepath & ".backupV" & ext
                ext = ext + 1
            End While
        End If
        Return returner
    End Function

    ''' <summary>
    ''' Index 0, saved as sirenmode 1, enables the siren keys and the volume bar. Any other index
    ''' greys them.
    ''' </summary>
    Private Sub cbox_siren_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_siren.SelectedIndexChanged
        If cbox_siren.SelectedIndex = 0 Then
            cbox_key_activate.Enabled = True
            cbox_key_tone.Enabled = True
            hs_volume.Enabled = True
        Else
            cbox_key_activate.Enabled = False
            cbox_key_tone.Enabled = False
            hs_volume.Enabled = False
        End If
    End Sub
End Class
