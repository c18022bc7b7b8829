''' <summary>
''' Checks how the Optional Settings panel loads ELM.ini, or the older .SET files when ELM.ini is
''' absent, and how it saves, resets and greys out boxes. Tests seed files, open the panel with
''' Panel(), set boxes as a user would and read the ini back with Ini(). Many checks rest on values
''' stored differently from how the boxes show them: inverted flags, volume as a fraction, and mode
''' codes against list indexes.
''' </summary>
Public Class SettingsTests
    Inherits FormTest

    ''' <summary>
    ''' Non-default values for the load, browse and reset tests; CustomPat2 has an empty name and
    ''' CustomPat3 has none.
    ''' </summary>
    Private Shared ReadOnly FullIni() As String = {
        "[Settings]", "siren_on = 0", "sirenmode = 1", "siren_volume = 0.75", "sirendual = 0",
        "sflash-l-r = 0", "sflash-l-g = 0", "sflash-l-b = 255", "sflash-l-html = Blue",
        "sflash-r-r = 10", "sflash-r-g = 20", "sflash-r-b = 30", "sflash-r-html = #0A141E",
        "sflash-type = 2", "default_mode = 7", "ind_disabled = 1", "airalarm = 1",
        "[Keys]", "lightsoff = 65", "lightson = 66", "menu = 67", "indleft = 68", "indright = 69",
        "menuselect = 70", "hot1 = 71", "hot2 = 0", "hot3 = 72", "hot1act = 80", "hot3act = 30",
        "siren = 73", "siren_tone = 74",
        "[CustomPat1]", "name = Flash", "[CustomPat2]", "name =", "[CustomPat3]"}

    <Test>
    Public Sub BrowseLoadsTheChosenFolder()
        Dim form = Main()
        Dim other = Game
        ' Game and Elm point to a new folder before writing, so ELM.ini exists only where the
        ' browser will point; the window has already opened on the first folder.
        Game = Path.Combine(Path.GetTempPath(), "elm-other-" & Guid.NewGuid().ToString("N"))
        Elm = Path.Combine(Game, "CLEO", "ELM")
        WriteIni(FullIni)
        form.FolderBrowserDialog1.SelectedPath = Game
            ' The folder browser opens modally, and Shown's default OK accepts the preset
            ' SelectedPath.
            form.Button1.PerformClick()
        ' TearDown deletes only the folder now in Game, so the first one is removed here.
        Directory.Delete(other, True)
        Assert.That(form.txt_gtapath.Text, [Is].EqualTo(Game))
        ' default_mode 7 from FullIni shows as index 12.
        Assert.That(form.cbox_defmode.SelectedIndex, [Is].EqualTo(12))
    End Sub

    <Test>
    Public Sub OptionalSettingsOpenOnlyWhereElmIsInstalled()
        ' Without CLEO\ELM the panel refuses to open and shows a message.
        Dim form = Panel()
        Assert.That(Shown.Texts, Has.Exactly(1).StartsWith("ELM not found"))
        Assert.That(form.Panel2.Visible, [Is].False)

        ' WritePattern also creates CLEO\ELM, which is enough for the panel to open although
        ' ELM.ini is still missing.
        WritePattern("custlights.xml", 1, 100)
        form.Button6.PerformClick()
        Assert.That(form.Panel2.Visible, [Is].True)
        ' The panel shows readme.txt from the working folder that FormTest sets.
        Assert.That(form.TextBox1.Text, [Is].EqualTo(File.ReadAllText("readme.txt")))
        ' With no ELM.ini, the main key takes its default 123.
        Assert.That(form.cbox_key_main.SelectedValue, [Is].EqualTo(123))
        ' Opening the panel also loads slot 1's pattern into the dialog's default instance.
        Assert.That(ELMConfigTool.My.MyProject.Forms.custdiag.DataSet1.custlights.Rows.Count, [Is].EqualTo(1))

        ' The same button closes the panel and resets its caption.
        form.Button6.PerformClick()
        Assert.That(form.Panel2.Visible, [Is].False)
        Assert.That(form.Button6.Text, [Is].EqualTo("Optional Settings >>"))
    End Sub

    <Test>
    Public Sub LoadsEveryBoxFromElmIni()
        WriteIni(FullIni)
        Dim form = Panel()
        Assert.That({form.cbox_key_off.SelectedValue, form.cbox_key_main.SelectedValue, form.cbox_key_menu.SelectedValue,
                     form.cbox_key_left.SelectedValue, form.cbox_key_right.SelectedValue, form.cbox_key_menuselect.SelectedValue,
                     form.cbox_key_hot1.SelectedValue, form.cbox_key_hot2.SelectedValue, form.cbox_key_hot3.SelectedValue,
                     form.cbox_key_activate.SelectedValue, form.cbox_key_tone.SelectedValue},
                    [Is].EqualTo({65, 66, 67, 68, 69, 70, 71, 0, 72, 73, 74}))
        ' hot1act 80 and default_mode 7 both load as Custom 1 (index 12); 30 is index 3.
        Assert.That({form.cbox_action_hot1.SelectedIndex, form.cbox_action_hot2.SelectedIndex, form.cbox_action_hot3.SelectedIndex, form.cbox_defmode.SelectedIndex},
                    [Is].EqualTo({12, 0, 3, 12}))
        ' The stored flags are inverted: sirenmode 1 is Enabled (0), sirendual 0 and airalarm 1 as below.
        Assert.That({form.cbox_siren.SelectedIndex, form.cbox_siren_dual.SelectedIndex, form.cbox_aircraft_alarm.SelectedIndex, form.cbox_ind_enabled.SelectedIndex},
                    [Is].EqualTo({0, 1, 0, 1}))
        ' siren_volume 0.75 loads as 75 on the slider.
        Assert.That(form.hs_volume.Value, [Is].EqualTo(75))
        ' Pure blue is the Blue preset; any other colour is Custom.
        Assert.That({form.cbox_sflash_left.SelectedIndex, form.cbox_sflash_right.SelectedIndex, form.cbox_sflash_type.SelectedIndex},
                    [Is].EqualTo({1, 4, 2}))
        ' Index 0 is skipped; an empty or missing name falls back to "Custom" and the slot number.
        Assert.That(form.custname.Skip(1).Take(3), [Is].EqualTo({"Flash", "Custom 2", "Custom 3"}))
    End Sub

    <Test>
    Public Sub MissingOrZeroValuesKeepTheDefaults()
        ' lightsoff 0 keeps its default 121 and siren_volume 0 keeps 100, while hot1 0 stays 0.
        WriteIni("[Settings]", "siren_volume = 0", "sflash-l-r = 0", "[Keys]", "lightsoff = 0", "hot1 = 0", "[CustomPat1]", "[CustomPat2]", "[CustomPat3]")
        Dim form = Panel()
        Assert.That({form.cbox_key_off.SelectedValue, form.cbox_key_main.SelectedValue, form.cbox_key_menu.SelectedValue,
                     form.cbox_key_left.SelectedValue, form.cbox_key_right.SelectedValue, form.cbox_key_menuselect.SelectedValue,
                     form.cbox_key_hot1.SelectedValue, form.cbox_key_activate.SelectedValue, form.cbox_key_tone.SelectedValue},
                    [Is].EqualTo({121, 123, 122, 189, 187, 72, 0, 219, 221}))
        Assert.That(form.hs_volume.Value, [Is].EqualTo(100))
        ' The defaults are index 0 for the mode and the left flash, and index 1 for auto off.
        Assert.That({form.cbox_defmode.SelectedIndex, form.cbox_sflash_left.SelectedIndex, form.cbox_autooff.SelectedIndex},
                    [Is].EqualTo({0, 0, 1}))
    End Sub

    <Test>
    Public Sub LoadsTheOlderSetFilesWithoutElmIni()
        Directory.CreateDirectory(Elm)
        For Each setting In {"KEYs-lightson=65", "KEYs-menu=66", "KEYs-lightsoff=67", "KEYs-indleft=68", "KEYs-indright=69",
                             "SET-defmode=30", "SET-indenabled=1", "SET-sirenon=0", "SFLASH-L-R=255", "SFLASH-L-G=255",
                             "SFLASH-R-R=1", "SFLASH-R-HTML=#010000", "SFLASH-TYPE=3"}
            Dim parts = setting.Split("="c)
            ' Each .SET file is named after its setting and holds the quoted value on one line,
            ' e.g. KEYs-lightson.SET holding "65".
            File.WriteAllText(Path.Combine(Elm, parts(0) & ".SET"), """" & parts(1) & """" & vbCrLf)
        Next
        Dim form = Panel()
        Assert.That({form.cbox_key_main.SelectedValue, form.cbox_key_menu.SelectedValue, form.cbox_key_off.SelectedValue,
                     form.cbox_key_left.SelectedValue, form.cbox_key_right.SelectedValue}, [Is].EqualTo({65, 66, 67, 68, 69}))
        ' SET-defmode 30 maps to index 3, the same pairing that saving uses in reverse;
        ' SET-sirenon 0 shows as index 0.
        Assert.That({form.cbox_defmode.SelectedIndex, form.cbox_ind_enabled.SelectedIndex, form.cbox_siren_activate.SelectedIndex},
                    [Is].EqualTo({3, 1, 0}))
        ' #010000 matches no preset, so the right side loads as Custom (4), as 10,20,30 does from
        ' FullIni.
        Assert.That({form.cbox_sflash_left.SelectedIndex, form.cbox_sflash_right.SelectedIndex, form.cbox_sflash_type.SelectedIndex},
                    [Is].EqualTo({3, 4, 3}))
    End Sub

    <Test>
    Public Sub SaveWritesElmIniThatLoadsBackTheSame()
        ' Slot 1 has two steps and slot 3 has one; slot 2 has no file.
        WritePattern("custlights.xml", 1, 100, 13, 50)
        WritePattern("custlights3.xml", 0, 10)
        Dim form = Panel()
        form.cbox_key_main.SelectedValue = 65
        form.cbox_key_hot2.SelectedValue = 90
        ' Action index 12 saves as 80 and mode index 3 saves as 30, the reverse of the load
        ' mappings.
        form.cbox_action_hot2.SelectedIndex = 12
        form.cbox_defmode.SelectedIndex = 3
        form.cbox_siren.SelectedIndex = 0
        form.hs_volume.Value = 75
        form.cbox_autooff.SelectedIndex = 0
        form.cbox_siren_activate.SelectedIndex = 1
        ' Button2 saves without opening any window.
        form.Button2.PerformClick()

        Assert.That(Shown.Texts, [Is].Empty)
        Assert.That(Ini("Keys", "lightson"), [Is].EqualTo("65"))
        ' menu was not touched, so it is written with its default 122.
        Assert.That(Ini("Keys", "menu"), [Is].EqualTo("122"))
        Assert.That(Ini("Keys", "hot2act"), [Is].EqualTo("80"))
        Assert.That(Ini("Settings", "default_mode"), [Is].EqualTo("30"))
        ' Siren index 0 saves sirenmode 1, the inversion noted in the load test.
        Assert.That({Ini("Settings", "sirenmode"), Ini("Settings", "sirendual"), Ini("Settings", "airalarm")}, [Is].EqualTo({"1", "0", "0"}))
        Assert.That(Ini("Settings", "siren_volume"), [Is].EqualTo("0.75"))
        ' CustomPat1 is built from custlights.xml: cuscount 2, cusp1 is the second step's type 13,
        ' cusw1 is its pause 50, and the name is the default because none was set.
        Assert.That({Ini("CustomPat1", "cuscount"), Ini("CustomPat1", "cusp1"), Ini("CustomPat1", "cusw1"), Ini("CustomPat1", "name")},
                    [Is].EqualTo({"2", "13", "50", "Custom 1"}))
        ' A slot without a file saves a count of 0; slot 3's single step saves type 0 as cusp0.
        Assert.That({Ini("CustomPat2", "cuscount"), Ini("CustomPat3", "cuscount"), Ini("CustomPat3", "cusp0")}, [Is].EqualTo({"0", "1", "0"}))

        ' Dropping the default Form1 makes Panel() build a new window that loads the saved ini.
        ELMConfigTool.My.MyProject.Forms.Form1 = Nothing
        form = Panel()
        Assert.That({form.cbox_key_main.SelectedValue, form.cbox_key_hot2.SelectedValue}, [Is].EqualTo({65, 90}))
        Assert.That({form.cbox_action_hot2.SelectedIndex, form.cbox_defmode.SelectedIndex, form.cbox_siren.SelectedIndex, form.hs_volume.Value},
                    [Is].EqualTo({12, 3, 0, 75}))
        Assert.That({form.cbox_autooff.SelectedIndex, form.cbox_siren_activate.SelectedIndex}, [Is].EqualTo({0, 1}))
    End Sub

    <Test>
    Public Sub ResetPutsTheDefaultsBackAndSaysToSave()
        WriteIni(FullIni)
        Dim form = Panel()
        form.Button4.PerformClick()
        Assert.That(Shown.Texts, [Is].EqualTo({"Settings Reset - Remember to save!"}))
        Assert.That({form.cbox_key_main.SelectedValue, form.cbox_key_menu.SelectedValue, form.cbox_key_menuselect.SelectedValue,
                     form.cbox_key_off.SelectedValue, form.cbox_key_left.SelectedValue, form.cbox_key_right.SelectedValue},
                    [Is].EqualTo({123, 122, 72, 121, 189, 187}))
        Assert.That({form.cbox_ind_enabled.SelectedIndex, form.cbox_defmode.SelectedIndex, form.cbox_sflash_left.SelectedIndex,
                     form.cbox_sflash_right.SelectedIndex, form.cbox_aircraft_alarm.SelectedIndex}, [Is].EqualTo({0, 0, 0, 0, 1}))
        ' hot1 keeps 71 from FullIni, so the reset leaves it alone.
        Assert.That(form.cbox_key_hot1.SelectedValue, [Is].EqualTo(71))
    End Sub

    <Test>
    Public Sub AreaFlashPresetsAndCustomColourAreSaved()
        Directory.CreateDirectory(Elm)
        Dim form = Panel()
        ' The right side takes preset 2; with the left side still at index 0, the flash type box
        ' stays disabled.
        form.cbox_sflash_right.SelectedIndex = 2
        Assert.That(form.cbox_sflash_type.Enabled, [Is].False)
        ' Queued before choosing Custom, which opens the modal Color window; the script sets that
        ' window's last panel to 10,20,30 and presses OK.
        Shown.Answer(New Action(Of Form)(
            Sub(colours)
                colours.Controls.OfType(Of Panel)().Last().BackColor = Color.FromArgb(10, 20, 30)
                colours.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
            End Sub))
        form.cbox_sflash_left.SelectedIndex = 4
        Assert.That(Shown.Texts, [Is].EqualTo({"Color"}))
        ' With both sides set, the type box is enabled.
        Assert.That(form.cbox_sflash_type.Enabled, [Is].True)
        form.Button2.PerformClick()

        ' The left side saves the picked 10,20,30, and right preset 2 saves 255,0,0.
        Assert.That({Ini("Settings", "sflash-l-r"), Ini("Settings", "sflash-l-g"), Ini("Settings", "sflash-l-b")}, [Is].EqualTo({"10", "20", "30"}))
        Assert.That({Ini("Settings", "sflash-r-r"), Ini("Settings", "sflash-r-g"), Ini("Settings", "sflash-r-b")}, [Is].EqualTo({"255", "0", "0"}))
        ' 10, 20 and 30 are 0A, 14 and 1E in hex.
        Assert.That(Ini("Settings", "sflash-l-html"), [Is].EqualTo("#0A141E"))

        ' Putting the right side back to index 0 saves 0,0,0 and disables the type box again, even
        ' though the left side stays Custom.
        form.cbox_sflash_right.SelectedIndex = 0
        form.Button2.PerformClick()
        Assert.That(Ini("Settings", "sflash-r-r") & Ini("Settings", "sflash-r-g") & Ini("Settings", "sflash-r-b"), [Is].EqualTo("000"))
        Assert.That(form.cbox_sflash_type.Enabled, [Is].False)
    End Sub

    <Test>
    Public Sub DependentBoxesGreyOut()
        Directory.CreateDirectory(Elm)
        Dim form = Panel()
        ' Index 1 turns off indicators and the siren, and key 0 leaves hot key 1 unset.
        form.cbox_ind_enabled.SelectedIndex = 1
        form.cbox_siren.SelectedIndex = 1
        form.cbox_key_hot1.SelectedValue = 0
        Assert.That({form.cbox_key_left.Enabled, form.cbox_key_right.Enabled, form.cbox_key_activate.Enabled,
                     form.cbox_key_tone.Enabled, form.hs_volume.Enabled, form.cbox_action_hot1.Enabled}, Has.All.False)
        form.cbox_ind_enabled.SelectedIndex = 0
        form.cbox_siren.SelectedIndex = 0
        form.cbox_key_hot1.SelectedValue = 65
        Assert.That({form.cbox_key_left.Enabled, form.cbox_key_right.Enabled, form.cbox_key_activate.Enabled,
                     form.cbox_key_tone.Enabled, form.hs_volume.Enabled, form.cbox_action_hot1.Enabled}, Has.All.True)
    End Sub
End Class
