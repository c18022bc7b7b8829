Public Class StartTests
    Inherits FormTest

    <Test>
    Public Sub OpensOnTheGameFolderFromTheRegistry()
        Dim form = Main()
        Assert.That(form.txt_gtapath.Text, [Is].EqualTo(Game))
        Assert.That(form.Text, Does.EndWith("(Elevated)"))
    End Sub

    <Test>
    Public Sub WithoutTheRegistryValueSaysSo()
        Microsoft.Win32.Registry.LocalMachine.OpenSubKey(RegistryKey, True).DeleteValue("Exepath")
        Main()
        Assert.That(Shown.Texts, Has.Exactly(1).StartsWith("Unable to retieve GTA install path"))
    End Sub
End Class
