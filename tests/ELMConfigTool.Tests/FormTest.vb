''' <summary>
''' Each test gets a game folder of its own, named by the registry value that Form1 reads, the
''' tool's files (bin\, readme.txt) in the working folder, and new default instances of Form1 and
''' custdiag.
''' </summary>
Public MustInherit Class FormTest
    Protected Const RegistryKey As String = "Software\Rockstar Games\GTA San Andreas\Installation"
    Protected Game As String
    Protected Elm As String
    ''' <summary>Answers and keeps the modal windows that the program opens during the test.</summary>
    Protected Shown As Dialogs
    Private previousExepath As Object

    <SetUp>
    Public Sub MakeGameFolder()
        Game = Path.Combine(Path.GetTempPath(), "elm-game-" & Guid.NewGuid().ToString("N"))
        Elm = Path.Combine(Game, "CLEO", "ELM")
        Directory.CreateDirectory(Path.Combine(Game, "Text"))
        File.WriteAllText(Path.Combine(Game, "gta_sa.exe"), "")
        Using key = Microsoft.Win32.Registry.LocalMachine.CreateSubKey(RegistryKey)
            previousExepath = key.GetValue("Exepath")
            key.SetValue("Exepath", """" & Path.Combine(Game, "gta_sa.exe") & """")
        End Using
        Environment.CurrentDirectory = TestContext.CurrentContext.TestDirectory
        Shown = New Dialogs()
    End Sub

    <TearDown>
    Public Sub DropForms()
        ELMConfigTool.My.MyProject.Forms.custdiag = Nothing
        ELMConfigTool.My.MyProject.Forms.Form1 = Nothing
        Shown.Dispose()
        Using key = Microsoft.Win32.Registry.LocalMachine.CreateSubKey(RegistryKey)
            If previousExepath IsNot Nothing Then key.SetValue("Exepath", previousExepath)
        End Using
        Directory.Delete(Game, True)
    End Sub

    ''' <summary>The main window as the program opens it.</summary>
    Protected Function Main() As ELMConfigTool.Form1
        Dim form = ELMConfigTool.My.MyProject.Forms.Form1
        If Not form.Visible Then form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>The main window with its Optional Settings panel opened.</summary>
    Protected Function Panel() As ELMConfigTool.Form1
        Dim form = Main()
        form.Button6.PerformClick()
        Return form
    End Function

    ''' <summary>Writes CLEO\ELM\ELM.ini from lines such as "[Keys]" and "menu = 67".</summary>
    Protected Sub WriteIni(ParamArray lines() As String)
        Directory.CreateDirectory(Elm)
        File.WriteAllLines(Path.Combine(Elm, "ELM.ini"), lines)
    End Sub

    Protected Function Ini(section As String, key As String) As String
        Return New Nini.Config.IniConfigSource(Path.Combine(Elm, "ELM.ini")).Configs(section).Get(key)
    End Function

    ''' <summary>Writes a pattern file in CLEO\ELM from pairs of light type and pause.</summary>
    Protected Sub WritePattern(name As String, ParamArray typeAndPause() As Integer)
        Dim data As New ELMConfigTool.DataSet1()
        For i = 0 To typeAndPause.Length - 1 Step 2
            data.custlights.AddcustlightsRow(CShort(i \ 2), CShort(typeAndPause(i)), typeAndPause(i + 1).ToString())
        Next
        Directory.CreateDirectory(Elm)
        data.custlights.WriteXml(Path.Combine(Elm, name))
    End Sub
End Class
