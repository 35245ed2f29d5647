Imports System.IO

'Lays out the built launcher in a fresh folder with the stand-in as the game, the levels and the
'DirectX installer, starts it under Mono on the display xvfb-run gives, and clicks it with xdotool.
Public Class Launcher
    Implements IDisposable

    Public Const Title As String = "Test Launcher"
    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Dim standIn As String
    Dim launched As Process

    'launcher.ini's nine lines, as config reads them
    Public Shared Function Ini(Optional ByVal game As String = "game.exe", Optional ByVal website As String = "none", Optional ByVal music As String = "N", Optional ByVal background As String = "N", Optional ByVal showLevels As String = "N", Optional ByVal restrict As String = "Y", Optional ByVal message As String = "Default") As String()
        Return {"launcher.ico", Title, game, website, music, background, showLevels, restrict, message}
    End Function

    Public Sub New(ByVal iniLines() As String)
        Dim bin = AppDomain.CurrentDomain.BaseDirectory
        Dim config = New DirectoryInfo(bin).Parent.Name
        Dim root = Path.Combine(bin, "..", "..", "..", "..")
        Dim built = Path.Combine(root, "src", "bin", config, "net48")
        standIn = Path.GetFullPath(Path.Combine(root, "stubs", "bin", config, "net48", "StandIn.exe"))
        'What the build puts there, without what the start command laid out or the stand-ins wrote
        Directory.CreateDirectory(Path.Combine(Folder, "media"))
        For Each file In Directory.GetFiles(built).Concat(Directory.GetFiles(Path.Combine(built, "media")))
            IO.File.Copy(file, Path.Combine(Folder, file.Substring(built.Length + 1)))
        Next
        IO.File.Delete(Path.Combine(Folder, "launcher.ini"))
        IO.File.Delete(Path.Combine(Folder, "started.log"))
        If iniLines IsNot Nothing Then IO.File.WriteAllLines(Path.Combine(Folder, "launcher.ini"), iniLines)
        Install("game", "game.exe")
        Install("DirectX", "dxsetup.exe")
    End Sub

    'Copies the stand-in into a folder under the launcher under the given name
    Public Sub Install(ByVal dir As String, ByVal name As String)
        Directory.CreateDirectory(Path.Combine(Folder, dir))
        IO.File.Copy(standIn, Path.Combine(Folder, dir, name))
    End Sub

    'A level folder X with X.exe and, unless setup is Nothing, a setup.ini of that one line
    Public Sub AddLevel(ByVal name As String, Optional ByVal setup As String = "levelcompleted=0")
        Install(Path.Combine("levels", name), name & ".exe")
        If setup IsNot Nothing Then IO.File.WriteAllText(Path.Combine(Folder, "levels", name, "setup.ini"), setup & vbLf)
    End Sub

    Public Sub Start()
        Dim info As New ProcessStartInfo("mono", "WindowsApplication1.exe")
        info.UseShellExecute = False
        info.WorkingDirectory = Folder
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        info.EnvironmentVariables("BROWSER") = "mono " & standIn
        launched = Process.Start(info)
    End Sub

    'Runs xdotool and returns what it printed
    Private Function XDoTool(ByVal args As String) As String
        Dim info As New ProcessStartInfo("xdotool", args)
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        Dim tool = Process.Start(info)
        Dim output = tool.StandardOutput.ReadToEnd()
        tool.WaitForExit()
        Return output.Trim()
    End Function

    'The id of the first shown window of that name, or "" once the wait runs out
    Public Function Window(ByVal name As String, Optional ByVal seconds As Integer = 20) As String
        Dim until = DateTime.Now.AddSeconds(seconds)
        Do
            Dim found = XDoTool("search --onlyvisible --name ""^" & name & "$""")
            If found <> "" Or DateTime.Now > until Then Return found.Split(vbLf)(0)
            Threading.Thread.Sleep(200)
        Loop
    End Function

    Public Sub Click(ByVal name As String, Optional ByVal x As Integer = 10, Optional ByVal y As Integer = 10)
        Dim id = Window(name)
        If id = "" Then Throw New Exception("No window " & name)
        XDoTool("mousemove --window " & id & " " & x & " " & y & " click 1")
    End Sub

    'Clicks thumbnail n where loadLevels places it in pnlLevels
    Public Sub ClickLevel(ByVal n As Integer)
        Window("Close")
        Click(Title, 8 + 3 + 123 * (n - 1) + 60, 250 + 3 + 60)
    End Sub

    'What the stand-in wrote in started.log in that folder, or "" once the wait runs out
    Public Function Log(ByVal dir As String, Optional ByVal seconds As Integer = 15) As String
        Dim file = Path.Combine(Folder, dir, "started.log")
        Dim until = DateTime.Now.AddSeconds(seconds)
        Do Until IO.File.Exists(file) Or DateTime.Now > until
            Threading.Thread.Sleep(200)
        Loop
        Threading.Thread.Sleep(300)
        Return If(IO.File.Exists(file), IO.File.ReadAllText(file), "")
    End Function

    Public Function Ended() As Boolean
        Return launched.WaitForExit(15000)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If launched IsNot Nothing AndAlso Not launched.HasExited Then launched.Kill() : launched.WaitForExit()
        Directory.Delete(Folder, True)
    End Sub
End Class
