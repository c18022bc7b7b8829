''' <summary>
''' Each test gets a game folder of its own, named by the registry value that Form1 reads, the
''' tool's files (bin\, readme.txt) in the working folder, and new default instances of Form1 and
''' custdiag.
''' </summary>
Public MustInherit Class FormTest
    Protected Const RegistryKey As String = "Software\Rockstar Games\GTA San Andreas\Installation"
    Protected Game As String
    Protected Elm As String

    <SetUp>
    Public Sub MakeGameFolder()
        Game = Path.Combine(Path.GetTempPath(), "elm-game-" & Guid.NewGuid().ToString("N"))
        Elm = Path.Combine(Game, "CLEO", "ELM")
        Directory.CreateDirectory(Path.Combine(Game, "Text"))
        File.WriteAllText(Path.Combine(Game, "gta_sa.exe"), "")
        Microsoft.Win32.Registry.LocalMachine.CreateSubKey(RegistryKey).SetValue("Exepath", """" & Path.Combine(Game, "gta_sa.exe") & """")
        Environment.CurrentDirectory = TestContext.CurrentContext.TestDirectory
    End Sub

    <TearDown>
    Public Sub DropForms()
        ELMConfigTool.My.MyProject.Forms.custdiag = Nothing
        ELMConfigTool.My.MyProject.Forms.Form1 = Nothing
        Directory.Delete(Game, True)
    End Sub

    ''' <summary>The main window as the program opens it.</summary>
    Protected Function Main() As ELMConfigTool.Form1
        Dim form = ELMConfigTool.My.MyProject.Forms.Form1
        If Not form.Visible Then form.Show()
        Application.DoEvents()
        Return form
    End Function

    Protected Function Ini() As String
        Return File.ReadAllText(Path.Combine(Elm, "ELM.ini"))
    End Function
End Class
