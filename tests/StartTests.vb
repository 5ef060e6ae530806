Imports Microsoft.Win32

''' <summary>
''' The program run as a process of its own, as a user starts it: Exit ends the process.
''' </summary>
Public Class StartTests

    Private Shared Function StartProgram() As Process
        ' Runs the built executable under mono in a separate process, so the test can watch it and
        ' kill it; UseShellExecute must be False to start it directly in the program folder.
        Return Process.Start(New ProcessStartInfo("mono", "AccuWallpaper.exe") With {.WorkingDirectory = ProgramFolder, .UseShellExecute = False})
    End Function

    ''' <summary>
    ''' Window searches print one window id per line, so an empty array means no window matched.
    ''' </summary>
    Private Shared Function XDoTool(ByVal arguments As String) As String()
        Using tool As Process = Process.Start(New ProcessStartInfo("xdotool", arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim output As String = tool.StandardOutput.ReadToEnd()
            tool.WaitForExit()
            Return output.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
        End Using
    End Function

    ''' <summary>
    ''' Polls every 200 ms for up to 30 seconds and returns silently on timeout, so each caller
    ''' asserts the outcome itself.
    ''' </summary>
    Private Shared Sub WaitFor(ByVal condition As Func(Of Boolean))
        Dim deadline As Date = Date.Now.AddSeconds(30)
        Do Until condition() OrElse Date.Now > deadline
            Threading.Thread.Sleep(200)
        Loop
    End Sub

    <Fact>
    Public Sub Start_WithoutSettings_OpensTheFirstRunWindow()
        File.Delete(SettingsFile)

        Using program As Process = StartProgram()
            Dim firstRun As String() = {}
            WaitFor(Function()
                        ' The anchored pattern matches only a visible window whose title is
                        ' exactly this.
                        firstRun = XDoTool("search --onlyvisible --name ""^AccuWallpaper - First Run$""")
                        Return firstRun.Any()
                    End Function)
            ' Read before Kill, so it shows the program was still running in Application.Run after
            ' the first run window appeared.
            Dim running As Boolean = Not program.HasExited
            program.Kill()

            Assert.NotEmpty(firstRun)
            Assert.True(running)
        End Using
    End Sub

    <Fact>
    Public Sub Exit_FromTheTrayMenu_RestoresTheUsersWallpaperAndEnds()
        WriteSettings("Iowa", "KDSM", DefaultPictures())
        SetWeather("KDSM Rain")
        File.Delete(WallpaperRecord)
        Dim ownWallpaper As String = Registry.CurrentUser.OpenSubKey("Control Panel\Desktop").GetValue("Wallpaper")
        ' Visible windows before the start, so the single new window afterwards can be taken as
        ' the tray icon.
        Dim windowsBefore As String() = XDoTool("search --onlyvisible --name """"")

        Using program As Process = StartProgram()
            ' The start updates at once
            WaitFor(Function() WallpapersSet().Any())
            Assert.Equal({ProgramFolder & "\wp.bmp"}, WallpapersSet())

            ' The new visible window is the tray icon: its menu's Exit is E&xit
            Dim trayIcon As String = XDoTool("search --onlyvisible --name """"").Except(windowsBefore).First()
            ' A right click at 12,12 opens the icon's menu, and the pause gives the menu time to
            ' appear before x picks Exit by its access key.
            XDoTool("mousemove --window " & trayIcon & " 12 12 click 3")
            Threading.Thread.Sleep(1000)
            XDoTool("key x")

            Assert.True(program.WaitForExit(30000))
            ' Exit adds a second record: the user's own wallpaper, read from the registry before
            ' the start, is set back.
            Assert.Equal({ProgramFolder & "\wp.bmp", ownWallpaper}, WallpapersSet())
        End Using
    End Sub

End Class
