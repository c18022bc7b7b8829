''' <summary>
''' Checks what the main window does at start: the game folder it takes from the registry, its
''' title, the message when the registry value is gone, and how the support link is handed to the
''' system's URL opener.
''' </summary>
Public Class StartTests
    Inherits FormTest

    <Test>
    Public Sub OpensOnTheGameFolderFromTheRegistry()
        Dim form = Main()
        ' FormTest stores the exe path in quotes; the window shows only its folder.
        Assert.That(form.txt_gtapath.Text, [Is].EqualTo(Game))
        Assert.That(form.Text, Does.EndWith("(Elevated)"))
    End Sub

    <Test>
    Public Sub WithoutTheRegistryValueSaysSo()
        ' Removes the value so that startup cannot find it.
        Microsoft.Win32.Registry.LocalMachine.OpenSubKey(RegistryKey, True).DeleteValue("Exepath")
        Main()
        Assert.That(Shown.Texts, Has.Exactly(1).StartsWith("Unable to retieve GTA install path"))
    End Sub

    <Test>
    Public Sub SupportLinkHandsItsAddressToTheOpener()
        Dim bin = Path.Combine(Game, "bin")
        Dim opened = Path.Combine(Game, "opened")
        Directory.CreateDirectory(bin)
        ' The xdg-open script put first on PATH writes its arguments to a temporary file and then
        ' renames it, so the file appears only when complete.
        File.WriteAllText(Path.Combine(bin, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$@"" > """ & opened & ".tmp"" && mv """ & opened & ".tmp"" """ & opened & """" & vbLf)
        Diagnostics.Process.Start("chmod", "+x " & Path.Combine(bin, "xdg-open")).WaitForExit()
        Dim searchPath = Environment.GetEnvironmentVariable("PATH")
        ' PATH changes for this process only and is restored in Finally.
        Environment.SetEnvironmentVariable("PATH", bin & Path.PathSeparator & searchPath)
        Dim form = Main()
        Try
            Dim click = GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            ' OnLinkClicked is protected, so it is invoked to raise LinkClicked as a click would.
            click.Invoke(form.LinkLabel1, {New LinkLabelLinkClickedEventArgs(form.LinkLabel1.Links(0))})
        Finally
            Environment.SetEnvironmentVariable("PATH", searchPath)
        End Try
        Dim waited = Diagnostics.Stopwatch.StartNew()
        ' The opener runs in its own process, so the file is polled for up to 10 seconds.
        While Not File.Exists(opened) AndAlso waited.ElapsedMilliseconds < 10000
            Threading.Thread.Sleep(50)
        End While
        ' The support address must carry the version as a query, and the window must stay open
        ' after handing it on.
        Assert.That(File.ReadAllText(opened).Trim(), [Is].EqualTo("http://elm-support.example/ELM-support.php?v=9.1"))
        Assert.That(form.Visible, [Is].True)
    End Sub
End Class
