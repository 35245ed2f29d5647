Imports System.IO
Imports Xunit

'One test a job of the launcher, each clicking the real program as a player would
Public Class LauncherTests

    'The message box title that MsgBox gives when the code names none
    Const AppTitle As String = "WindowsApplication1"

    <Fact>
    Public Sub StartReadsTitleAndHidesWebsiteAndMusic()
        ' The one-second waits below make each absence check end quickly; the Window calls above
        ' wait up to twenty seconds, so they also wait for the launcher to come up.
        Using launcher As New Launcher(Launcher.Ini(website:="none", music:="N", background:="Y"))
            launcher.Start()
            Assert.NotEqual("", launcher.Window(Launcher.Title))
            Assert.NotEqual("", launcher.Window("Close"))
            Assert.Equal("", launcher.Window("Website", 1))
            Assert.Equal("", launcher.Window("Quiet", 1))
            Assert.Equal("", launcher.Window("Music", 1))
        End Using
    End Sub

    <Fact>
    Public Sub PlayStartsGameInGameFolder()
        ' With showLevels N, PLAY is expected to start game.exe directly.
        Using launcher As New Launcher(Launcher.Ini(showLevels:="N"))
            launcher.Start()
            launcher.Click("PLAY")
            ' started.log is written in the started program's working folder, so finding it under
            ' game shows the game ran with game as its working folder.
            Assert.Contains("game.exe", launcher.Log("game"))
        End Using
    End Sub

    <Fact>
    Public Sub FirstThumbnailStartsFirstLevelByName()
        Using launcher As New Launcher(Launcher.Ini(showLevels:="Y"))
            ' The levels are added out of name order, so the first thumbnail opening Alpha shows
            ' that loadLevels sorts the levels by name.
            launcher.AddLevel("Gamma")
            launcher.AddLevel("Alpha")
            launcher.AddLevel("Beta")
            launcher.Start()
            ' ClickLevel(1) clicks at 8+3+0+60 = 71 across and 250+3+60 = 313 down inside the
            ' launcher window.
            launcher.ClickLevel(1)
            Assert.Contains("Alpha.exe", launcher.Log(Path.Combine("levels", "Alpha")))
        End Using
    End Sub

    <Fact>
    Public Sub SecondLevelStartsOnlyOnceFirstIsCompleted()
        Using launcher As New Launcher(Launcher.Ini(showLevels:="Y", restrict:="Y"))
            launcher.AddLevel("Level1", "levelcompleted=0")
            launcher.AddLevel("Level2")
            launcher.Start()
            launcher.ClickLevel(2)
            ' Click waits for the refusal message's OK button, so the started.log check that
            ' follows comes after level 2 was refused.
            launcher.Click("OK")
            Assert.False(File.Exists(Path.Combine(launcher.Folder, "levels", "Level2", "started.log")))
            ' The key is written in mixed case, so Level2 starting afterwards shows the key is
            ' matched without regard to case.
            File.WriteAllText(Path.Combine(launcher.Folder, "levels", "Level1", "setup.ini"), "LevelCompleted=1" & vbLf)
            launcher.ClickLevel(2)
            Assert.Contains("Level2.exe", launcher.Log(Path.Combine("levels", "Level2")))
        End Using
        ' With restrict N, the only check left is whether the previous level has a setup.ini, so a
        ' missing file gives LEVEL ERROR but levelcompleted=0 is accepted.
        Using launcher As New Launcher(Launcher.Ini(showLevels:="Y", restrict:="N"))
            launcher.AddLevel("Level1", Nothing)
            launcher.AddLevel("Level2")
            launcher.Start()
            launcher.ClickLevel(2)
            Assert.NotEqual("", launcher.Window("LEVEL ERROR"))
            launcher.Click("OK")
            File.WriteAllText(Path.Combine(launcher.Folder, "levels", "Level1", "setup.ini"), "levelcompleted=0" & vbLf)
            launcher.ClickLevel(2)
            Assert.Contains("Level2.exe", launcher.Log(Path.Combine("levels", "Level2")))
        End Using
    End Sub

    <Fact>
    Public Sub MusicTurnsOffAndOnAndStopsForALevel()
        Using launcher As New Launcher(Launcher.Ini(music:="Y", showLevels:="Y"))
            launcher.AddLevel("Level1")
            launcher.Start()
            ' Each click swaps the button, so Quiet showing again after Music means the music is
            ' back on.
            launcher.Click("Quiet")
            launcher.Click("Music")
            Assert.NotEqual("", launcher.Window("Quiet"))
            launcher.ClickLevel(1)
            ' Starting a level shows Music again, that is, the music was stopped.
            Assert.NotEqual("", launcher.Window("Music"))
        End Using
    End Sub

    <Fact>
    Public Sub WebsiteOpensUrlAsWrittenInBrowser()
        ' BROWSER points at the copied program run under Mono, which logs its arguments in the
        ' launcher folder; the mixed case checks that the address is passed on unchanged.
        Using launcher As New Launcher(Launcher.Ini(website:="HTTP://Example.COM/Page"))
            launcher.Start()
            launcher.Click("Website")
            Assert.Contains("HTTP://Example.COM/Page", launcher.Log(""))
        End Using
    End Sub

    <Fact>
    Public Sub DirectXStartsInstallerOrShowsMessage()
        Using launcher As New Launcher(Launcher.Ini())
            launcher.Start()
            launcher.Click("DirectX")
            ' The log is read from the launcher folder, not from DirectX, since the installer
            ' inherits the launcher's working folder.
            Assert.Contains("dxsetup.exe", launcher.Log(""))
            File.Delete(Path.Combine(launcher.Folder, "DirectX", "dxsetup.exe"))
            launcher.Click("DirectX")
            ' Once the installer is gone, the message comes from MsgBox with no title given.
            Assert.NotEqual("", launcher.Window(AppTitle))
        End Using
    End Sub

    <Fact>
    Public Sub CloseEndsProgram()
        Using launcher As New Launcher(Launcher.Ini())
            launcher.Start()
            launcher.Click("Close")
            Assert.True(launcher.Ended())
        End Using
    End Sub

    'Each bad setup shows its message and the program ends once it is answered. No case has
    'media/background.png: only the background one reaches that line.
    <Fact>
    Public Sub BadSetupShowsMessageAndEnds()
        ' Each case gives the launcher.ini lines, where Nothing writes no file, then the expected
        ' message window's title and the number of levels to add.
        Dim cases = {
            New Object() {Nothing, "LAUNCHER.INI ERROR", 0},
            New Object() {Launcher.Ini(game:=""), "LAUNCHER.INI ERROR", 0},
            New Object() {Launcher.Ini().Take(3).ToArray(), "LAUNCHER.INI ERROR", 0},
            New Object() {Launcher.Ini(background:="Y"), "LAUNCHER.INI ERROR", 0},
            New Object() {Launcher.Ini(showLevels:="Y"), AppTitle, 11}}
        For Each c In cases
            Using launcher As New Launcher(c(0))
                File.Delete(Path.Combine(launcher.Folder, "media", "background.png"))
                For level As Integer = 1 To c(2)
                    ' The two-digit names Level01 to Level11 keep name order the same as number
                    ' order.
                    launcher.AddLevel("Level" & level.ToString("00"))
                Next
                launcher.Start()
                Assert.NotEqual("", launcher.Window(c(1)))
                launcher.Click("OK")
                ' Answering the message must end the program within fifteen seconds.
                Assert.True(launcher.Ended())
            End Using
        Next
    End Sub
End Class
