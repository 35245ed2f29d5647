''' <summary>
''' A launcher window that configures itself at load from launcher.ini, read line by line in a fixed
''' order, and then starts a main game, a website or up to ten level executables. config fills the
''' shared fields and shows or hides the play, website and music buttons. When levels are on, it
''' calls loadLevels, which maps the subfolders of levels onto the thumbnails pic1 to pic10. Each
''' thumbnail click reads those fields; from level 2 on, it first checks the previous level's
''' setup.ini before launching. Every launch stops the music, sets btnMusic back to "Music" (its
''' caption doubles as the on/off state), switches the current directory to the target folder and
''' then switches it back to the startup path.
''' </summary>
Public Class frmLauncher

    'To add your own levels, simply add additional folders in the levels folder and rename the folder to the name of the level.exe game you desire to launch.
    'Place an accompanying picture file for each level in the levels folder parent in .png format with the name of the called level file.
    'Add or change any additional levels in the game by changing your correspending OnClick sub procedures.
    'Be sure to have the .ini file in the same folder that contains the .exe application.

    'Declare any variables
    Dim website As String
    ''' <summary>
    ''' Executable name relative to the game folder, taken verbatim from the third launcher.ini
    ''' line; "none" means btnPlay is hidden and disabled.
    ''' </summary>
    Dim GameFile As String
    ''' <summary>
    ''' level1 to level10 hold paths relative to the levels folder in the form name\name.exe. A
    ''' folder called Forest gives Forest\Forest.exe. They stay Nothing for thumbnails that
    ''' loadLevels never reaches.
    ''' </summary>
    Dim level1 As String
    Dim level2 As String
    Dim level3 As String
    Dim level4 As String
    Dim level5 As String
    Dim level6 As String
    Dim level7 As String
    Dim level8 As String
    Dim level9 As String
    Dim level10 As String
    ''' <summary>
    ''' Bare folder names, used both to set the current directory before a launch and to locate the
    ''' setup.ini that gates the next level.
    ''' </summary>
    Dim level1Dir As String
    Dim level2Dir As String
    Dim level3Dir As String
    Dim level4Dir As String
    Dim level5Dir As String
    Dim level6Dir As String
    Dim level7Dir As String
    Dim level8Dir As String
    Dim level9Dir As String
    Dim level10Dir As String
    ''' <summary>
    ''' Declared without a type, so this is an Object. It is set to True or False only when the
    ''' restrict line starts with Y or N.
    ''' </summary>
    Dim restrictLevels
    ''' <summary>
    ''' Full path of the setup.ini consulted by the most recent locked-level click; each pic handler
    ''' overwrites it before opening the file.
    ''' </summary>
    Dim previousLevel
    ''' <summary>
    ''' Either the exact word "Default", which selects the built-in per-level wording, or a custom
    ''' text shown unchanged for every locked level.
    ''' </summary>
    Dim levelMessage As String
    Dim sure As MsgBoxResult

    'Load the launcher.ini configurations

    Private Sub frmLauncher_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Launch configuration subroutine
        config()
    End Sub

    ''' <summary>
    ''' Each entry sits in its own Try, and every failure path calls End, which stops the process at
    ''' once. The read order is therefore fixed: icon, title, game file, website, music, background
    ''' image, show levels, restrict levels and level message. An extra, missing or swapped line
    ''' shifts every later entry. Reading past the last line throws, so a file that ends early
    ''' terminates the program with the message of the first entry that is missing.
    ''' </summary>
    Private Sub config()
        'Open the launcher.ini file to read the initial configurations
        Try
            ' File number 1 stays open for all the LineInput(1) calls below and is closed once the
            ' last entry is read, so no other code may reuse number 1 while config runs.
            FileOpen(1, Application.StartupPath & "\launcher.ini", OpenMode.Input)
        Catch
            MsgBox("launcher.ini was not found. Make sure the file is in the Application.StartupPath. Program will end.", MsgBoxStyle.OkOnly, "LAUNCHER.INI ERROR")
            End
        End Try

        'Go through each line of the initialization file and load it into our designated variable.
        Dim Line As String
        Try
            ' A relative icon name resolves against the process's current directory, not
            ' necessarily the startup path.
            Line = LineInput(1)
            Me.Icon = New Icon(Line)
        Catch
            MsgBox("Application Icon is blank, incorrect or not found. Make sure the entry is correct and the icon is in the Application.StartupPath. Program will end.", MsgBoxStyle.OkOnly, "LAUNCHER.INI ERROR")
            End
        End Try

        Try
            ' An empty title line just gives the form an empty caption; this Catch only runs when
            ' LineInput throws, as at the end of the file.
            Line = LineInput(1)
            Me.Text = Line
        Catch
            MsgBox("Title is blank. Make sure the entry is correct. Program will end.", MsgBoxStyle.OkOnly, "LAUNCHER.INI ERROR")
            End
        End Try

        Try
            GameFile = LineInput(1)
            ' In a VB string Select Case, Nothing compares equal to an empty string, so a blank
            ' line takes the first branch. The match against "none" is case-sensitive here, unlike
            ' the website entry, so "None" would be stored as the executable name.
            Select Case GameFile
                Case Nothing
                    MsgBox("Game file is blank. Make sure the entry is valid game .exe or none. Program will end.", MsgBoxStyle.OkOnly, "LAUNCHER.INI ERROR")
                    End
                Case "none"
                    btnPlay.Enabled = False
                    btnPlay.Visible = False
            End Select
        Catch
            MsgBox("There was a problem with the game executable. Make sure the entry is correct. Program will end.", MsgBoxStyle.OkOnly, "LAUNCHER.INI ERROR")
            End
        End Try

        Try
            ' Lowercased for matching only, so "None" or "NONE" also hides the button. The stored
            ' URL keeps its case.
            Line = LineInput(1)
            Select Case LCase(Line)
                Case Nothing
                    MsgBox("Website is blank. Make sure the entry is URL or none. Program will end.", MsgBoxStyle.OkOnly, "LAUNCHER.INI ERROR")
                    End
                Case "none"
                    btnWebsite.Hide()
                ' Every non-empty value other than none lands here; it is kept for
                ' btnWebsite_Click without any check that it is a URL.
                Case Is <> "none"
                    website = Line
            End Select
        Catch
            MsgBox("Website is incorrect. Make sure the entry is correct. Program will end.", MsgBoxStyle.OkOnly, "LAUNCHER.INI ERROR")
            End
        End Try

        Try
            ' Only the first character counts, uppercased, so "yes", "Y" and "y" all mean Y. An
            ' empty line makes Substring throw before the Select runs, giving the "incorrect"
            ' message. A first letter other than Y or N matches no case and leaves the button as
            ' the designer set it.
            Line = UCase(LineInput(1).Substring(0, 1))
            Select Case Line
                Case Nothing
                    MsgBox("Music is blank. Make sure the entry is Y or N. Program will end.", MsgBoxStyle.OkOnly, "LAUNCHER.INI ERROR")
                    End
                Case "N"
                    btnMusic.Hide()
                Case "Y"
                    ' Playback starts here and runs on while the form shows. The "Quiet" caption
                    ' tells btnMusic_Click that music is currently playing.
                    My.Computer.Audio.Play(Application.StartupPath & "\media\background.wav", AudioPlayMode.BackgroundLoop)
                    btnMusic.Text = "Quiet"
            End Select
        Catch
            MsgBox("Music incorrect or not found. Make sure the entry is correct. Program will end.", MsgBoxStyle.OkOnly, "LAUNCHER.INI ERROR")
            End
        End Try

        Try
            Line = UCase(LineInput(1).Substring(0, 1))
            Select Case Line
                Case Nothing
                    MsgBox("Background Image is blank. Make sure the entry is Y or N. Program will end.", MsgBoxStyle.OkOnly, "LAUNCHER.INI ERROR")
                    End
                Case "N"
                ' N has no branch body, so the designer's background stays; Y loads the image and
                ' throws into the Catch if background.png is missing.
                Case "Y"
                    Me.BackgroundImage = Image.FromFile(IO.Path.Combine(Application.StartupPath, "media", "background.png"))
            End Select
        Catch
            MsgBox("Background image incorrect or not found. Make sure the entry is correct. Program will end.", MsgBoxStyle.OkOnly, "LAUNCHER.INI ERROR")
            End
        End Try

        Try
            Line = UCase(LineInput(1).Substring(0, 1))
            Select Case Line
                Case Nothing
                    MsgBox("Show levels is blank. Make sure the entry is Y or N. Program will end.", MsgBoxStyle.OkOnly, "LAUNCHER.INI ERROR")
                    End
                Case "N"
                    ' Disposing removes the level panel and label for good, and loadLevels is
                    ' never called, so every level field stays Nothing.
                    pnlLevels.Dispose()
                    lblSelect.Dispose()
                    ' The designer hides btnPlay because it sits inside the area the level panel
                    ' covers. It is only shown once the panel is gone, unless the game is none.
                    btnPlay.Visible = btnPlay.Enabled
                Case "Y"
                    ' loadLevels catches its own errors and ends the program itself, so this
                    ' entry's Catch only sees failures outside it.
                    Call loadLevels()
            End Select
        Catch
            MsgBox("Levels incorrect or not found. Make sure the entry is correct and levels are configured properly in the levels folder. Program will end.", MsgBoxStyle.OkOnly, "LAUNCHER.INI ERROR")
            End
        End Try

        Try
            ' Read after the levels are loaded. The value only matters at click time, when the pic
            ' handlers test it.
            Line = UCase(LineInput(1).Substring(0, 1))
            Select Case Line
                Case Nothing
                    MsgBox("Restrict levels is blank. Make sure the entry is Y or N. Program will end.", MsgBoxStyle.OkOnly, "LAUNCHER.INI ERROR")
                    End
                Case "N"
                    restrictLevels = False
                Case "Y"
                    ' With True, a level opens only when the previous level's setup.ini holds a
                    ' line reading levelcompleted=1 in any letter case.
                    restrictLevels = True
            End Select
        Catch
            MsgBox("There was an error reading restrict levels in the .ini file. Make sure the entry is Y or N. Program will end.", MsgBoxStyle.OkOnly, "LAUNCHER.INI ERROR")
            End
        End Try

        Try
            Line = LineInput(1)
            ' The match on "Default" is exact and case-sensitive, so "default" is treated as a
            ' custom message and shown literally.
            Select Case Line
                Case Nothing
                    MsgBox("Level message is blank. Make sure the entry is 'Default' or 'your custom message'. Program will end.", MsgBoxStyle.OkOnly, "LAUNCHER.INI ERROR")
                    End
                Case "Default"
                    levelMessage = "Default"
                Case Else
                    levelMessage = Line
            End Select
        Catch
            MsgBox("There was an error reading Level message text in the .ini file. Make sure the entry is 'Default' or 'your custom message'. Program will end.", MsgBoxStyle.OkOnly, "LAUNCHER.INI ERROR")
            End
        End Try
        ' Reached only when all nine entries were read, because every failure above ends the
        ' program first.
        FileClose(1)

    End Sub

    'Cycle the levels folder, load thumbnail pics and allow launching of each besides level 1
    Private Sub loadLevels()
        ' Fills pic1 to pic10 from the subfolders of levels. A folder's position in name order
        ' is its level number, and therefore also decides which folder's setup.ini unlocks the
        ' next level.
        Try

            ' Counts folders seen so far; its value picks which thumbnail the current folder
            ' fills.
            Dim Pic As Integer
            Dim dir As String
            Dim leftPos As Integer
            Dim offset As Integer

            'used for better positioning of the thumbnail pics
            leftPos = 3
            ' offset stays 0 throughout, so each thumbnail's Left equals leftPos. leftPos grows by
            ' 123 per level, which puts the fourth thumbnail at 3 + 3 × 123 = 372.
            offset = 0
            Pic = 1

            'load each directory in the levels folder and anything in that directory, then load it into the proper thumbnail box we created within the design tab
            'rename each thumbnail picturebox according to the level folder name to be launched
            For Each dir In System.IO.Directory.GetDirectories(Application.StartupPath & "\levels").OrderBy(Function(d) d)
                ' The folders arrive sorted by the default string comparer, not by number. Level1,
                ' Level10 and Level2 therefore load as Level1, Level10, Level2, and Level10
                ' becomes the second thumbnail and is gated by Level1's setup.ini.
                Dim fNewInfo = New System.IO.DirectoryInfo(dir)
                Select Case Pic
                    Case 1
                        pic1.Left = (offset + leftPos)
                        pic1.ImageLocation = Application.StartupPath & "\levels\" & fNewInfo.Name & ".png"
                        ' Changing the control's Name does not touch the pic1 field, so the
                        ' Handles pic1.Click wiring keeps working.
                        pic1.Name = fNewInfo.Name
                        pic1.Cursor = Cursors.Hand
                        ToolTip.SetToolTip(pic1, fNewInfo.Name)
                        pic1.Visible = True
                        level1Dir = fNewInfo.Name
                        ' The executable must share its folder's name. The thumbnail picture, by
                        ' contrast, sits beside the folder in levels as name.png, not inside it.
                        level1 = fNewInfo.Name & "\" & fNewInfo.Name & ".exe"
                        leftPos = leftPos + 123
                    Case 2
                        pic2.Left = (offset + leftPos)
                        pic2.ImageLocation = Application.StartupPath & "\levels\" & fNewInfo.Name & ".png"
                        pic2.Name = fNewInfo.Name
                        pic2.Cursor = Cursors.Hand
                        ToolTip.SetToolTip(pic2, fNewInfo.Name)
                        pic2.Visible = True
                        level2Dir = fNewInfo.Name
                        level2 = fNewInfo.Name & "\" & fNewInfo.Name & ".exe"
                        leftPos = leftPos + 123
                    Case 3
                        pic3.Left = (offset + leftPos)
                        pic3.ImageLocation = Application.StartupPath & "\levels\" & fNewInfo.Name & ".png"
                        pic3.Name = fNewInfo.Name
                        pic3.Cursor = Cursors.Hand
                        ToolTip.SetToolTip(pic3, fNewInfo.Name)
                        pic3.Visible = True
                        level3Dir = fNewInfo.Name
                        level3 = fNewInfo.Name & "\" & fNewInfo.Name & ".exe"
                        leftPos = leftPos + 123
                    Case 4
                        pic4.Left = (offset + leftPos)
                        pic4.ImageLocation = Application.StartupPath & "\levels\" & fNewInfo.Name & ".png"
                        pic4.Name = fNewInfo.Name
                        pic4.Cursor = Cursors.Hand
                        ToolTip.SetToolTip(pic4, fNewInfo.Name)
                        pic4.Visible = True
                        level4Dir = fNewInfo.Name
                        level4 = fNewInfo.Name & "\" & fNewInfo.Name & ".exe"
                        leftPos = leftPos + 123
                    Case 5
                        pic5.Left = (offset + leftPos)
                        pic5.ImageLocation = Application.StartupPath & "\levels\" & fNewInfo.Name & ".png"
                        pic5.Name = fNewInfo.Name
                        pic5.Cursor = Cursors.Hand
                        ToolTip.SetToolTip(pic5, fNewInfo.Name)
                        pic5.Visible = True
                        level5Dir = fNewInfo.Name
                        level5 = fNewInfo.Name & "\" & fNewInfo.Name & ".exe"
                        leftPos = leftPos + 123
                    Case 6
                        pic6.Left = (offset + leftPos)
                        pic6.ImageLocation = Application.StartupPath & "\levels\" & fNewInfo.Name & ".png"
                        pic6.Name = fNewInfo.Name
                        pic6.Cursor = Cursors.Hand
                        ToolTip.SetToolTip(pic6, fNewInfo.Name)
                        pic6.Visible = True
                        level6Dir = fNewInfo.Name
                        level6 = fNewInfo.Name & "\" & fNewInfo.Name & ".exe"
                        leftPos = leftPos + 123
                    Case 7
                        pic7.Left = (offset + leftPos)
                        pic7.ImageLocation = Application.StartupPath & "\levels\" & fNewInfo.Name & ".png"
                        pic7.Name = fNewInfo.Name
                        pic7.Cursor = Cursors.Hand
                        ToolTip.SetToolTip(pic7, fNewInfo.Name)
                        pic7.Visible = True
                        level7Dir = fNewInfo.Name
                        level7 = fNewInfo.Name & "\" & fNewInfo.Name & ".exe"
                        leftPos = leftPos + 123
                    Case 8
                        pic8.Left = (offset + leftPos)
                        pic8.ImageLocation = Application.StartupPath & "\levels\" & fNewInfo.Name & ".png"
                        pic8.Name = fNewInfo.Name
                        pic8.Cursor = Cursors.Hand
                        ToolTip.SetToolTip(pic8, fNewInfo.Name)
                        pic8.Visible = True
                        level8Dir = fNewInfo.Name
                        level8 = fNewInfo.Name & "\" & fNewInfo.Name & ".exe"
                        leftPos = leftPos + 123
                    Case 9
                        pic9.Left = (offset + leftPos)
                        pic9.ImageLocation = Application.StartupPath & "\levels\" & fNewInfo.Name & ".png"
                        pic9.Name = fNewInfo.Name
                        pic9.Cursor = Cursors.Hand
                        ToolTip.SetToolTip(pic9, fNewInfo.Name)
                        pic9.Visible = True
                        level9Dir = fNewInfo.Name
                        level9 = fNewInfo.Name & "\" & fNewInfo.Name & ".exe"
                        leftPos = leftPos + 123
                    Case 10
                        pic10.Left = (offset + leftPos)
                        pic10.ImageLocation = Application.StartupPath & "\levels\" & fNewInfo.Name & ".png"
                        pic10.Name = fNewInfo.Name
                        pic10.Cursor = Cursors.Hand
                        ToolTip.SetToolTip(pic10, fNewInfo.Name)
                        pic10.Visible = True
                        level10Dir = fNewInfo.Name
                        level10 = fNewInfo.Name & "\" & fNewInfo.Name & ".exe"
                        ' Nothing reads leftPos after the tenth thumbnail, so this different step
                        ' has no visible effect.
                        leftPos = leftPos + 120
                    ' An eleventh folder ends the whole program, even though the first ten
                    ' thumbnails were already set up. End also bypasses the Catch below.
                    Case 11
                        MsgBox("There was an error loading the levels!", MsgBoxStyle.Exclamation)
                        'only understands 10 levels at this time
                        End
                End Select
                ' Folders past the first ten never get here, so Pic never goes past 11.
                Pic = Pic + 1
            Next

        Catch ex As Exception
            ' Covers a missing levels folder as well, since GetDirectories throws when the folder
            ' does not exist.
            MsgBox("Levels incorrect or not found. Make sure the entry is correct and levels are configured properly in the levels folder. Program will end.", MsgBoxStyle.OkOnly, "LEVEL LOADING ERROR")
            End
        End Try
    End Sub

    'Subroutines for launching each level and level one if previous level not necessary
    Private Sub pic1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pic1.Click
        ' Level 1 has no prerequisite and never reads a setup.ini, whatever the restrict setting
        ' is.
        Try
            ' Stopping the music and resetting the caption keeps btnMusic's text-based toggle in
            ' step with what is actually playing.
            My.Computer.Audio.Stop()
            btnMusic.Text = "Music"
            ' Process.Start gets no working directory of its own here, so the level starts in the
            ' launcher's current directory. That directory is switched to the level folder just
            ' before the call.
            System.IO.Directory.SetCurrentDirectory(Application.StartupPath & "\levels\" & level1Dir)
            ' If the folder or executable is missing, the Catch shows a message, and the line
            ' after End Try still restores the startup directory.
            Process.Start(Application.StartupPath & "\levels\" & level1)
        Catch
            MsgBox("Level incorrect or not found.", MsgBoxStyle.OkOnly, "LEVEL ERROR")
        End Try
        'setting directory back to parent folder for better level exe operation
        System.IO.Directory.SetCurrentDirectory(Application.StartupPath)
    End Sub

    Private Sub pic2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pic2.Click
        Try
            ' Level 2 is gated by the first folder's setup.ini, not its own. Folder order from
            ' loadLevels decides which file that is.
            previousLevel = Application.StartupPath & "\levels\" & level1Dir & "\setup.ini"
            ' File number 2 is kept apart from number 1, which config uses. A missing setup.ini
            ' throws here and goes straight to the outer Catch.
            FileOpen(2, previousLevel, OpenMode.Input)
            Do Until EOF(2)
                ' With restrictions off, the first line read launches the level whatever its text.
                ' The setup.ini must still exist and hold at least one line. A missing file goes
                ' to the Catch below, which says so, and an empty one shows the locked message.
                If LCase(LineInput(2)) = "levelcompleted=1" Or restrictLevels = False Then
                    ' This inner Try keeps a failed launch from reaching the outer Catch, which
                    ' would blame setup.ini instead.
                    Try
                        My.Computer.Audio.Stop()
                        btnMusic.Text = "Music"
                        System.IO.Directory.SetCurrentDirectory(Application.StartupPath & "\levels\" & level2Dir)
                        Process.Start(Application.StartupPath & "\levels\" & level2)
                    Catch
                        MsgBox("Level incorrect or not found.", MsgBoxStyle.OkOnly, "LEVEL ERROR")
                    End Try
                    ' The directory is restored and the file closed before Exit Sub, because the
                    ' FileClose after the loop is skipped on this path.
                    System.IO.Directory.SetCurrentDirectory(Application.StartupPath)
                    FileClose(2)
                    Exit Sub
                End If
            Loop
            ' Reached only when no line matched. A line such as levelcompleted=10 or
            ' levelcompleted=0 does not unlock, since the test is an exact match on the whole
            ' line.
            If levelMessage = "Default" Then
                MsgBox("This level is not available yet. Please complete level 1.")
            Else
                MsgBox(levelMessage)
            End If
            FileClose(2)
        Catch ex As Exception
            ' Covers a missing or unreadable setup.ini; a failed launch is reported by the inner
            ' Catch instead.
            MsgBox("The previous level's setup.ini is incorrect or not found.", MsgBoxStyle.OkOnly, "LEVEL ERROR")
        End Try
    End Sub

    Private Sub pic3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pic3.Click
        Try
            ' Same gate as pic2_Click, one level further on: level 3 needs a levelcompleted=1 line
            ' in the second folder's setup.ini.
            previousLevel = Application.StartupPath & "\levels\" & level2Dir & "\setup.ini"
            FileOpen(2, previousLevel, OpenMode.Input)
            Do Until EOF(2)
                If LCase(LineInput(2)) = "levelcompleted=1" Or restrictLevels = False Then
                    Try
                        My.Computer.Audio.Stop()
                        btnMusic.Text = "Music"
                        System.IO.Directory.SetCurrentDirectory(Application.StartupPath & "\levels\" & level3Dir)
                        Process.Start(Application.StartupPath & "\levels\" & level3)
                    Catch
                        MsgBox("Level incorrect or not found.", MsgBoxStyle.OkOnly, "LEVEL ERROR")
                    End Try
                    System.IO.Directory.SetCurrentDirectory(Application.StartupPath)
                    FileClose(2)
                    Exit Sub
                End If
            Loop
            If levelMessage = "Default" Then
                ' The built-in text names the full range 1-2, although only level 2's file is
                ' checked here.
                MsgBox("This level is not available yet. Please complete levels 1-2.")
            Else
                MsgBox(levelMessage)
            End If
            FileClose(2)
        Catch ex As Exception
            MsgBox("The previous level's setup.ini is incorrect or not found.", MsgBoxStyle.OkOnly, "LEVEL ERROR")
        End Try
    End Sub

    Private Sub pic4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pic4.Click
        Try
            ' Level 4 is gated only by the third folder's setup.ini; levels 1 and 2 are not
            ' rechecked.
            previousLevel = Application.StartupPath & "\levels\" & level3Dir & "\setup.ini"
            FileOpen(2, previousLevel, OpenMode.Input)
            Do Until EOF(2)
                If LCase(LineInput(2)) = "levelcompleted=1" Or restrictLevels = False Then
                    Try
                        My.Computer.Audio.Stop()
                        btnMusic.Text = "Music"
                        System.IO.Directory.SetCurrentDirectory(Application.StartupPath & "\levels\" & level4Dir)
                        ' Like every launch here, the executable path is levels plus level4, built
                        ' by loadLevels as name\name.exe.
                        Process.Start(Application.StartupPath & "\levels\" & level4)
                    Catch
                        MsgBox("Level incorrect or not found.", MsgBoxStyle.OkOnly, "LEVEL ERROR")
                    End Try
                    System.IO.Directory.SetCurrentDirectory(Application.StartupPath)
                    FileClose(2)
                    Exit Sub
                End If
            Loop
            If levelMessage = "Default" Then
                MsgBox("This level is not available yet. Please complete levels 1-3.")
            Else
                MsgBox(levelMessage)
            End If
            FileClose(2)
        Catch ex As Exception
            MsgBox("The previous level's setup.ini is incorrect or not found.", MsgBoxStyle.OkOnly, "LEVEL ERROR")
        End Try
    End Sub

    Private Sub pic5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pic5.Click
        Try
            ' Level 5 unlocks from the fourth folder's setup.ini, under the same exact-line match
            ' and restrict rule as the other levels.
            previousLevel = Application.StartupPath & "\levels\" & level4Dir & "\setup.ini"
            FileOpen(2, previousLevel, OpenMode.Input)
            Do Until EOF(2)
                If LCase(LineInput(2)) = "levelcompleted=1" Or restrictLevels = False Then
                    Try
                        My.Computer.Audio.Stop()
                        btnMusic.Text = "Music"
                        System.IO.Directory.SetCurrentDirectory(Application.StartupPath & "\levels\" & level5Dir)
                        Process.Start(Application.StartupPath & "\levels\" & level5)
                    Catch
                        MsgBox("Level incorrect or not found.", MsgBoxStyle.OkOnly, "LEVEL ERROR")
                    End Try
                    System.IO.Directory.SetCurrentDirectory(Application.StartupPath)
                    FileClose(2)
                    Exit Sub
                End If
            Loop
            If levelMessage = "Default" Then
                MsgBox("This level is not available yet. Please complete levels 1-4.")
            Else
                MsgBox(levelMessage)
            End If
            FileClose(2)
        Catch ex As Exception
            MsgBox("The previous level's setup.ini is incorrect or not found.", MsgBoxStyle.OkOnly, "LEVEL ERROR")
        End Try
    End Sub

    Private Sub pic6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pic6.Click
        Try
            ' Level 6 depends on the fifth folder's setup.ini. With restrictions off, any first
            ' line in it still unlocks the level.
            previousLevel = Application.StartupPath & "\levels\" & level5Dir & "\setup.ini"
            FileOpen(2, previousLevel, OpenMode.Input)
            Do Until EOF(2)
                If LCase(LineInput(2)) = "levelcompleted=1" Or restrictLevels = False Then
                    Try
                        My.Computer.Audio.Stop()
                        btnMusic.Text = "Music"
                        System.IO.Directory.SetCurrentDirectory(Application.StartupPath & "\levels\" & level6Dir)
                        Process.Start(Application.StartupPath & "\levels\" & level6)
                    Catch
                        MsgBox("Level incorrect or not found.", MsgBoxStyle.OkOnly, "LEVEL ERROR")
                    End Try
                    System.IO.Directory.SetCurrentDirectory(Application.StartupPath)
                    FileClose(2)
                    Exit Sub
                End If
            Loop
            If levelMessage = "Default" Then
                MsgBox("This level is not available yet. Please complete levels 1-5.")
            Else
                MsgBox(levelMessage)
            End If
            FileClose(2)
        Catch ex As Exception
            MsgBox("The previous level's setup.ini is incorrect or not found.", MsgBoxStyle.OkOnly, "LEVEL ERROR")
        End Try
    End Sub

    Private Sub pic7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pic7.Click
        Try
            ' Level 7 reads the sixth folder's setup.ini through the same file number 2, which is
            ' closed on both the launch and the locked paths.
            previousLevel = Application.StartupPath & "\levels\" & level6Dir & "\setup.ini"
            FileOpen(2, previousLevel, OpenMode.Input)
            Do Until EOF(2)
                If LCase(LineInput(2)) = "levelcompleted=1" Or restrictLevels = False Then
                    Try
                        My.Computer.Audio.Stop()
                        btnMusic.Text = "Music"
                        System.IO.Directory.SetCurrentDirectory(Application.StartupPath & "\levels\" & level7Dir)
                        Process.Start(Application.StartupPath & "\levels\" & level7)
                    Catch
                        MsgBox("Level incorrect or not found.", MsgBoxStyle.OkOnly, "LEVEL ERROR")
                    End Try
                    System.IO.Directory.SetCurrentDirectory(Application.StartupPath)
                    FileClose(2)
                    Exit Sub
                End If
            Loop
            If levelMessage = "Default" Then
                MsgBox("This level is not available yet. Please complete levels 1-6.")
            Else
                MsgBox(levelMessage)
            End If
            FileClose(2)
        Catch ex As Exception
            MsgBox("The previous level's setup.ini is incorrect or not found.", MsgBoxStyle.OkOnly, "LEVEL ERROR")
        End Try
    End Sub

    Private Sub pic8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pic8.Click
        Try
            ' Level 8 checks the seventh folder's setup.ini before starting the eighth folder's
            ' executable.
            previousLevel = Application.StartupPath & "\levels\" & level7Dir & "\setup.ini"
            FileOpen(2, previousLevel, OpenMode.Input)
            Do Until EOF(2)
                If LCase(LineInput(2)) = "levelcompleted=1" Or restrictLevels = False Then
                    Try
                        My.Computer.Audio.Stop()
                        btnMusic.Text = "Music"
                        System.IO.Directory.SetCurrentDirectory(Application.StartupPath & "\levels\" & level8Dir)
                        Process.Start(Application.StartupPath & "\levels\" & level8)
                    Catch
                        MsgBox("Level incorrect or not found.", MsgBoxStyle.OkOnly, "LEVEL ERROR")
                    End Try
                    System.IO.Directory.SetCurrentDirectory(Application.StartupPath)
                    FileClose(2)
                    Exit Sub
                End If
            Loop
            If levelMessage = "Default" Then
                MsgBox("This level is not available yet. Please complete levels 1-7.")
            Else
                MsgBox(levelMessage)
            End If
            FileClose(2)
        Catch ex As Exception
            MsgBox("The previous level's setup.ini is incorrect or not found.", MsgBoxStyle.OkOnly, "LEVEL ERROR")
        End Try
    End Sub

    Private Sub pic9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pic9.Click
        Try
            ' Level 9 depends on the eighth folder's setup.ini, in loadLevels' name order.
            previousLevel = Application.StartupPath & "\levels\" & level8Dir & "\setup.ini"
            FileOpen(2, previousLevel, OpenMode.Input)
            Do Until EOF(2)
                If LCase(LineInput(2)) = "levelcompleted=1" Or restrictLevels = False Then
                    Try
                        My.Computer.Audio.Stop()
                        btnMusic.Text = "Music"
                        System.IO.Directory.SetCurrentDirectory(Application.StartupPath & "\levels\" & level9Dir)
                        Process.Start(Application.StartupPath & "\levels\" & level9)
                    Catch
                        MsgBox("Level incorrect or not found.", MsgBoxStyle.OkOnly, "LEVEL ERROR")
                    End Try
                    System.IO.Directory.SetCurrentDirectory(Application.StartupPath)
                    FileClose(2)
                    Exit Sub
                End If
            Loop
            If levelMessage = "Default" Then
                MsgBox("This level is not available yet. Please complete levels 1-8.")
            Else
                MsgBox(levelMessage)
            End If
            FileClose(2)
        Catch ex As Exception
            MsgBox("The previous level's setup.ini is incorrect or not found.", MsgBoxStyle.OkOnly, "LEVEL ERROR")
        End Try
    End Sub

    Private Sub pic10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pic10.Click
        Try
            ' Level 10, the last thumbnail loadLevels can fill, is gated by the ninth folder's
            ' setup.ini.
            previousLevel = Application.StartupPath & "\levels\" & level9Dir & "\setup.ini"
            FileOpen(2, previousLevel, OpenMode.Input)
            Do Until EOF(2)
                If LCase(LineInput(2)) = "levelcompleted=1" Or restrictLevels = False Then
                    Try
                        My.Computer.Audio.Stop()
                        btnMusic.Text = "Music"
                        System.IO.Directory.SetCurrentDirectory(Application.StartupPath & "\levels\" & level10Dir)
                        Process.Start(Application.StartupPath & "\levels\" & level10)
                    Catch
                        MsgBox("Level incorrect or not found.", MsgBoxStyle.OkOnly, "LEVEL ERROR")
                    End Try
                    System.IO.Directory.SetCurrentDirectory(Application.StartupPath)
                    FileClose(2)
                    Exit Sub
                End If
            Loop
            If levelMessage = "Default" Then
                ' The custom levelMessage, when set, replaces this range text for every level
                ' alike, so it cannot name a specific level.
                MsgBox("This level is not available yet. Please complete levels 1-9.")
            Else
                MsgBox(levelMessage)
            End If
            FileClose(2)
        Catch ex As Exception
            MsgBox("The previous level's setup.ini is incorrect or not found.", MsgBoxStyle.OkOnly, "LEVEL ERROR")
        End Try
    End Sub

    'Close button method (just in case we lost the titlebar and border, excellent touch-screen handling)
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        End
    End Sub

    'Music button launch
    Private Sub btnMusic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMusic.Click
        ' The caption is the only record of whether music is playing: "Quiet" means playing and
        ' "Music" means stopped. Any other caption makes a click do nothing.
        Select Case btnMusic.Text
            Case "Quiet"
                btnMusic.Text = "Music"
                My.Computer.Audio.Stop()

            Case "Music"
                btnMusic.Text = "Quiet"
                ' Reloads background.wav from disk on each switch-on, so the file must still be
                ' there at click time.
                My.Computer.Audio.Play(Application.StartupPath & "\media\background.wav", AudioPlayMode.BackgroundLoop)
        End Select
    End Sub

    'Play button launch
    Private Sub btnPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlay.Click
        Try
            My.Computer.Audio.Stop()
            btnMusic.Text = "Music"
            ' Unlike the levels, the main game always starts from the game folder, and GameFile is
            ' taken relative to it.
            System.IO.Directory.SetCurrentDirectory(Application.StartupPath & "\game\")
            ' Reached only when the game entry was not "none", because otherwise config hides and
            ' disables btnPlay.
            Process.Start(Application.StartupPath & "\game\" & GameFile)
        Catch
            MsgBox("Game incorrect or not found.", MsgBoxStyle.OkOnly, "GAME ERROR")
        End Try
        'set the directory back to parent folder after launch for better level exe operation
        System.IO.Directory.SetCurrentDirectory(Application.StartupPath)
    End Sub

    'Website button launch
    Private Sub btnWebsite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWebsite.Click
        Try
            ' Process.Start with a URL opens it in the system's default handler for that address.
            ' Mono does not hand a URL to xdg-open, so on Unix xdg-open is started with it.
            If Environment.OSVersion.Platform = PlatformID.Unix Then
                ' website is filled only when the website entry was not none; otherwise config
                ' hides this button.
                Process.Start("xdg-open", website)
            Else
                Process.Start(website)
            End If
        Catch
            MsgBox("Link incorrect or not found.", MsgBoxStyle.OkOnly, "LINK ERROR")
        End Try
    End Sub

    'Launch DirectX setup from DirectX folder
    Private Sub btnDirectX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDirectX.Click
        Try
            ' The current directory is not switched here, so dxsetup starts in whichever directory
            ' the launcher is in at that moment.
            Process.Start(Application.StartupPath & "\DirectX\dxsetup.exe")
        Catch ex As Exception
            MsgBox("DirectX update did not complete. Contact the vendor for more help and information.")
        End Try
    End Sub
End Class
