''' <summary>
''' Elevation helpers for the install button: who the user is, the shield on a button, and a
''' restart that asks for administrator rights.
''' </summary>
Public Class VistaSecurity
    Public Shared Function IsAdmin() As Boolean
        Dim principal As New System.Security.Principal.WindowsPrincipal(System.Security.Principal.WindowsIdentity.GetCurrent())
        Return principal.IsInRole(System.Security.Principal.WindowsBuiltInRole.Administrator)
    End Function

    Public Shared Sub AddShieldToButton(ByVal b As Button)
        b.Image = New Bitmap(SystemIcons.Shield.ToBitmap(), 16, 16)
        b.ImageAlign = ContentAlignment.MiddleLeft
        b.TextImageRelation = TextImageRelation.ImageBeforeText
    End Sub

    ''' <summary>
    ''' Starts this program again with the "runas" verb, which asks for elevation, and ends this
    ''' instance.
    ''' </summary>
    Public Shared Sub RestartElevated()
        Dim startInfo As New ProcessStartInfo(Application.ExecutablePath)
        startInfo.UseShellExecute = True
        startInfo.WorkingDirectory = Environment.CurrentDirectory
        startInfo.Verb = "runas"
        Process.Start(startInfo)
        Application.Exit()
    End Sub
End Class
