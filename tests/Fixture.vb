Imports System.Windows.Forms
Imports AccuWallpaper

''' <summary>
''' The program's folder and files as the tests set them up: settings.cfg, the weather the
''' stand-in server answers (the file named by AW_WEATHER) and the record of wallpapers set.
''' </summary>
Module Fixture
    Public ReadOnly ProgramFolder As String = Global.AccuWallpaper.My.MyProject.Application.Info.DirectoryPath
    Public ReadOnly SettingsFile As String = Path.Combine(ProgramFolder, "settings.cfg")
    Public ReadOnly WallpaperRecord As String = Path.Combine(ProgramFolder, "wallpaper.txt")
    Public ReadOnly Groups As String() = {"FairClear", "AFewClouds", "PartlyCloudy", "MostlyCloudy", "Overcast", "FogMist", "Smoke", "IcePelletsHail", "FreezingRain", "Snow", "LightRain", "Rain", "Thunderstorm", "Dust", "Haze", "Windy", "FunnelCloud"}

    Public Function FeedUrl(ByVal stationId As String) As String
        Return "http://weather.gov/xml/current_obs/" & stationId & ".xml"
    End Function

    Public Function DefaultPictures() As String()
        Return Groups.Select(Function(group) ProgramFolder & "\Defaults\" & group & ".jpg").ToArray()
    End Function

    Public Sub WriteSettings(ByVal state As String, ByVal stationId As String, ByVal pictures As String())
        Dim lines As New List(Of String) From {"State" & vbTab & "= " & state, "Station" & vbTab & "= " & FeedUrl(stationId)}
        For i As Integer = 0 To Groups.Length - 1
            lines.Add(Groups(i) & vbTab & "= " & pictures(i))
        Next
        File.WriteAllLines(SettingsFile, lines)
    End Sub

    ''' <summary>The value of each line of settings.cfg, in file order.</summary>
    Public Function SettingsValues() As String()
        Return File.ReadAllLines(SettingsFile).Select(Function(line) line.Substring(line.IndexOf("=") + 2)).ToArray()
    End Function

    ''' <summary>Lines of "station-id weather text" for the stand-in feed; stations left out get 404.</summary>
    Public Sub SetWeather(ByVal ParamArray lines As String())
        File.WriteAllLines(Environment.GetEnvironmentVariable("AW_WEATHER"), lines)
    End Sub

    Public Function WallpapersSet() As String()
        Return If(File.Exists(WallpaperRecord), File.ReadAllLines(WallpaperRecord), New String() {})
    End Function

    ''' <summary>
    ''' Disposes an engine form and its tray icon. Mono's NotifyIcon is not in the form's
    ''' components, and left to its finalizer it reaches for the display after the runner closed it.
    ''' </summary>
    Public Sub CloseEngine(ByVal engine As frmEngineItems)
        If engine Is Nothing Then Return
        engine.NotifyIcon1.Dispose()
        engine.Dispose()
    End Sub

    ''' <summary>Runs a click that shows a message box, closes the box and returns its title.</summary>
    Public Function CloseMessageBoxOf(ByVal click As Action) As String
        Dim title As String = Nothing
        Using closer As New Timer With {.Interval = 200}
            AddHandler closer.Tick, Sub()
                                        Dim box As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(form) form.Modal)
                                        If box Is Nothing Then Return
                                        title = box.Text
                                        box.Close()
                                    End Sub
            closer.Start()
            click()
        End Using
        Return title
    End Function

    Public Function OpenForms(Of T As Form)() As T()
        Return Application.OpenForms.OfType(Of T)().ToArray()
    End Function
End Module
