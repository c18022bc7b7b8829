''' <summary>
''' Runs the install button against each test's game folder and checks the results. A successful
''' install copies the mod files, backs up the game text under a free name, removes an old CLEO_TEXT
''' file and writes ELM.ini with defaults; a missing folder gets an error.
''' </summary>
Public Class InstallTests
    Inherits FormTest

    ''' <summary>
    ''' Paths, relative to the game folder, that the install must create.
    ''' </summary>
    Private Shared ReadOnly ModFiles() As String = {"CLEO/emergencylights.cs", "CLEO/ELM/ELM-lightson.s", "CLEO/ELM/ELM-sirenson.s",
        "CLEO/ELM/ELM-airalarm.s", "CLEO/ELM/ind_1.mp3", "CLEO/ELM/ind_2.mp3", "CLEO/ELM/siren_1.mp3", "CLEO/ELM/siren_2.mp3",
        "CLEO/ELM/siren_3.mp3", "Text/american.gxt"}

    <Test>
    Public Sub InstallCopiesTheModBacksUpTheGameTextAndWritesElmIni()
        Dim text = Path.Combine(Game, "Text", "american.gxt")
        File.WriteAllText(text, "first")
        ' Because .backup is already taken, the install must use .backupV2 and leave the older
        ' backup alone.
        File.WriteAllText(text & ".backup", "older")
        Directory.CreateDirectory(Path.Combine(Game, "CLEO", "CLEO_TEXT"))
        File.WriteAllText(Path.Combine(Game, "CLEO", "CLEO_TEXT", "EME.fxt"), "")
        Dim form = Main()
        form.Button5.PerformClick()

        ' Two windows open, and the second reports success.
        Assert.That(Shown.Texts.Count, [Is].EqualTo(2))
        Assert.That(Shown.Texts(1), Does.StartWith("The ELM are now installed."))
        Assert.That(ModFiles.Where(Function(f) Not File.Exists(Path.Combine(Game, f))), [Is].Empty)
        Assert.That(File.ReadAllText(text & ".backupV2"), [Is].EqualTo("first"))
        Assert.That(File.Exists(Path.Combine(Game, "CLEO", "CLEO_TEXT", "EME.fxt")), [Is].False)
        Assert.That({Ini("Settings", "default_mode"), Ini("Keys", "lightson"), Ini("CustomPat3", "name")}, [Is].EqualTo({"10", "123", "Custom 3"}))

        ' A second install finds .backupV2 taken and moves on to .backupV3.
        form.Button5.PerformClick()
        Assert.That(File.Exists(text & ".backupV3"), [Is].True)
    End Sub

    <Test>
    Public Sub InstallIntoAMissingFolderSaysSo()
        Dim form = Main()
        form.txt_gtapath.Text = Path.Combine(Game, "missing")
        ' The install uses the folder in the path box, not the registry.
        form.Button5.PerformClick()
        Assert.That(Shown.Texts.Last(), [Is].EqualTo("ERROR: GTA SA Path not found!"))
        ' Nothing is created at the missing path.
        Assert.That(Directory.Exists(Path.Combine(Game, "missing")), [Is].False)
    End Sub
End Class
