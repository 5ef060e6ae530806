' Runs a tray program that, on each timer tick, downloads a weather XML file and reads the current
' conditions from it. When the conditions differ from the last reading, it looks the text up in
' per-condition list files and makes the matching image the desktop wallpaper. settings.cfg is the
' shared configuration: its second line holds the download URL, and its third through nineteenth
' lines hold one image path per condition, which SetWallpaper selects by line position. The first
' successful tick records the user's wallpaper registry values so the exit handler can put them
' back. Each tick ends with a registration or trial check that can end the program.
Imports System.IO
Imports System.Xml
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports System.Net

Public Class frmEngineItems
    ''' <summary>
    ''' The ANSI entry point is bound, so the wallpaper path is marshalled as an ANSI string.
    ''' </summary>
    Private Declare Ansi Function SystemParametersInfo Lib "user32" Alias "SystemParametersInfoA" (ByVal uAction As Integer, ByVal uParam As Integer, ByVal lpvParam As String, ByVal fuWinIni As Integer) As Integer
    Private Const SPI_SETDESKWALLPAPER As Integer = 20

    ''' <summary>
    ''' One client and one XmlDocument are reused on every tick rather than created per download.
    ''' </summary>
    Dim webc As New WebClient
    Dim xDoc As New XmlDocument
    Dim xNodeList As XmlNodeList
    Dim xNode As XmlNode
    ''' <summary>
    ''' Opens HKCU\Control Panel\Desktop for writing when the form is constructed. Both the tick
    ''' handler and the exit handler read and write through this one key.
    ''' </summary>
    Dim WallStyle As RegistryKey = Registry.CurrentUser.OpenSubKey("Control Panel").OpenSubKey("Desktop", True)
    ''' <summary>
    ''' Stays True until the first tick that downloads successfully. The exit handler uses it to
    ''' tell whether the original values below were ever captured.
    ''' </summary>
    Dim blnFirstTick As Boolean = True

    Dim strOriginalWallpaper, strOriginalTile, strOriginalStyle As String

    Private Sub SettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsToolStripMenuItem.Click
        If isVista() = True Then frmSettings.Icon = New Icon(My.Application.Info.DirectoryPath & "\vista.ico")
        frmSettings.Show()
    End Sub

    ''' <summary>
    ''' Puts back the three wallpaper settings captured on the first tick, hides the tray icon, and
    ''' ends the process with End. Close events therefore do not run.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        'Only restore if the original values were captured
        If blnFirstTick = False Then
            WallStyle.SetValue("TileWallpaper", strOriginalTile)
            WallStyle.SetValue("WallpaperStyle", strOriginalStyle)
            ' The flag value 0 applies the original path without writing it to the user profile or
            ' broadcasting the change.
            SystemParametersInfo(SPI_SETDESKWALLPAPER, 0, strOriginalWallpaper, 0)
        End If

        'Close out the tray icon if the program exits gracefully
        NotifyIcon1.Visible = False

        End
    End Sub

    ''' <summary>
    ''' Each run rereads settings.cfg, so a URL edited there takes effect on the next tick.
    ''' </summary>
    Public Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        'Grab our URL from our settings file
        Dim strTempServer As String
        Dim objSR As StreamReader = File.OpenText(My.Application.Info.DirectoryPath & "\settings.cfg")
        strTempServer = objSR.ReadLine()
        ' The first line is read and discarded; only the second line is kept as the server URL.
        strTempServer = objSR.ReadLine()
        strTempServer = Mid(strTempServer, InStr(strTempServer, "=") + 2)
        objSR.Close()

        'Download a new weather XML file
        Try
            ' Appending the tick count makes every request URL different, so a cache cannot hand
            ' back the previous file. This assumes the configured URL has no query string of its
            ' own. If the download fails, the whole tick is skipped, including the trial check.
            webc.DownloadFile(strTempServer & "?t=" & Date.Now.Ticks.ToString(), My.Application.Info.DirectoryPath & "\weather.xml")
        Catch ex As Exception
            Exit Sub
        End Try

        'Load our XML file in and find the weather code
        xDoc.XmlResolver = Nothing
        ' With the resolver set to Nothing, external DTDs and entities are not fetched while
        ' loading.
        xDoc.Load(My.Application.Info.DirectoryPath & "\weather.xml")
        xNodeList = xDoc.SelectNodes("/current_observation")
        Dim strCurrentWeather As String
        ' The weather text is the twelfth child of the first current_observation element. It
        ' depends on the node order in the feed, not on an element name.
        strCurrentWeather = xNodeList(0).ChildNodes.Item(11).InnerText
        NotifyIcon1.Text = "AccuWallpaper: " & strCurrentWeather

        ' The originals are captured only once, and only after a download succeeds. Later ticks
        ' never overwrite them with values this program has set.
        If blnFirstTick = True Then
            strOriginalTile = WallStyle.GetValue("TileWallpaper")
            strOriginalStyle = WallStyle.GetValue("WallpaperStyle")
            strOriginalWallpaper = WallStyle.GetValue("Wallpaper")
            blnFirstTick = False
        End If

        'Set the registry values so that we don't run into a problem with scaled or tiled backgrounds
        WallStyle.SetValue("TileWallpaper", "0")
        ' These two values are rewritten on every tick, even when the weather is unchanged.
        WallStyle.SetValue("WallpaperStyle", "2")

        'There must be a change in the weather or there's no point in checking
        If strCurrentWeather <> Me.Tag Then
            ' A reader left open by an exception, such as a picture that cannot be loaded, is
            ' closed all the same.
            Try
                'Loop through each of our "conditions" - first off are FAIR and CLEAR (3)

                objSR = File.OpenText(My.Application.Info.DirectoryPath & "\Conditions\FairClear.txt")
                ' Every condition file is scanned in full, even after a match. If the same text
                ' appears in several files, each match calls SetWallpaper and the last file in
                ' this order wins. For example, a text listed in both Rain.txt and Windy.txt ends
                ' on the Windy image. A text listed in no file leaves the wallpaper as it was.
                Do While objSR.Peek <> -1
                    If strCurrentWeather = objSR.ReadLine() Then SetWallpaper("FairClear")
                Loop
                objSR.Close()

                'A Few Clouds
                objSR = File.OpenText(My.Application.Info.DirectoryPath & "\Conditions\AFewClouds.txt")
                Do While objSR.Peek <> -1
                    If strCurrentWeather = objSR.ReadLine() Then SetWallpaper("AFewClouds")
                Loop
                objSR.Close()

                'Partly Cloudy
                objSR = File.OpenText(My.Application.Info.DirectoryPath & "\Conditions\PartlyCloudy.txt")
                Do While objSR.Peek <> -1
                    If strCurrentWeather = objSR.ReadLine() Then SetWallpaper("PartlyCloudy")
                Loop
                objSR.Close()

                'Mostly Cloudy
                objSR = File.OpenText(My.Application.Info.DirectoryPath & "\Conditions\MostlyCloudy.txt")
                Do While objSR.Peek <> -1
                    If strCurrentWeather = objSR.ReadLine() Then SetWallpaper("MostlyCloudy")
                Loop
                objSR.Close()

                'Overcast
                objSR = File.OpenText(My.Application.Info.DirectoryPath & "\Conditions\Overcast.txt")
                Do While objSR.Peek <> -1
                    If strCurrentWeather = objSR.ReadLine() Then SetWallpaper("Overcast")
                Loop
                objSR.Close()

                'Fog/Mist
                objSR = File.OpenText(My.Application.Info.DirectoryPath & "\Conditions\FogMist.txt")
                Do While objSR.Peek <> -1
                    If strCurrentWeather = objSR.ReadLine() Then SetWallpaper("FogMist")
                Loop
                objSR.Close()

                'Smoke
                objSR = File.OpenText(My.Application.Info.DirectoryPath & "\Conditions\Smoke.txt")
                Do While objSR.Peek <> -1
                    If strCurrentWeather = objSR.ReadLine() Then SetWallpaper("Smoke")
                Loop
                objSR.Close()

                'Ice/Pellets/Hail
                objSR = File.OpenText(My.Application.Info.DirectoryPath & "\Conditions\IcePelletsHail.txt")
                Do While objSR.Peek <> -1
                    If strCurrentWeather = objSR.ReadLine() Then SetWallpaper("IcePelletsHail")
                Loop
                objSR.Close()

                'Freezing Rain
                objSR = File.OpenText(My.Application.Info.DirectoryPath & "\Conditions\FreezingRain.txt")
                Do While objSR.Peek <> -1
                    If strCurrentWeather = objSR.ReadLine() Then SetWallpaper("FreezingRain")
                Loop
                objSR.Close()

                'Snow
                objSR = File.OpenText(My.Application.Info.DirectoryPath & "\Conditions\Snow.txt")
                Do While objSR.Peek <> -1
                    If strCurrentWeather = objSR.ReadLine() Then SetWallpaper("Snow")
                Loop
                objSR.Close()

                'Light Rain
                objSR = File.OpenText(My.Application.Info.DirectoryPath & "\Conditions\LightRain.txt")
                Do While objSR.Peek <> -1
                    If strCurrentWeather = objSR.ReadLine() Then SetWallpaper("LightRain")
                Loop
                objSR.Close()

                'Rain
                objSR = File.OpenText(My.Application.Info.DirectoryPath & "\Conditions\Rain.txt")
                Do While objSR.Peek <> -1
                    If strCurrentWeather = objSR.ReadLine() Then SetWallpaper("Rain")
                Loop
                objSR.Close()

                'Thunderstorm
                objSR = File.OpenText(My.Application.Info.DirectoryPath & "\Conditions\Thunderstorm.txt")
                Do While objSR.Peek <> -1
                    If strCurrentWeather = objSR.ReadLine() Then SetWallpaper("Thunderstorm")
                Loop
                objSR.Close()

                'Dust
                objSR = File.OpenText(My.Application.Info.DirectoryPath & "\Conditions\Dust.txt")
                Do While objSR.Peek <> -1
                    If strCurrentWeather = objSR.ReadLine() Then SetWallpaper("Dust")
                Loop
                objSR.Close()

                'Haze
                objSR = File.OpenText(My.Application.Info.DirectoryPath & "\Conditions\Haze.txt")
                Do While objSR.Peek <> -1
                    If strCurrentWeather = objSR.ReadLine() Then SetWallpaper("Haze")
                Loop
                objSR.Close()

                'Windy
                objSR = File.OpenText(My.Application.Info.DirectoryPath & "\Conditions\Windy.txt")
                Do While objSR.Peek <> -1
                    If strCurrentWeather = objSR.ReadLine() Then SetWallpaper("Windy")
                Loop
                objSR.Close()

                'Funnel Cloud
                objSR = File.OpenText(My.Application.Info.DirectoryPath & "\Conditions\FunnelCloud.txt")
                Do While objSR.Peek <> -1
                    If strCurrentWeather = objSR.ReadLine() Then SetWallpaper("FunnelCloud")
                Loop
                objSR.Close()
            Finally
                objSR.Close()
            End Try

            'Set the current weather
            Me.Tag = strCurrentWeather

        End If

        ' When IsRegistered returns True, the register menu entries are hidden on every tick.
        If IsRegistered() = True Then
            RegisterToolStripMenuItem.Visible = False
            ToolStripMenuItem3.Visible = False
        Else 'It's not registered - they have the trialware
            Dim CurrentDate As Date = Date.Now

            ' The trial ends once fifteen days have passed since the install date. For example, an
            ' install at noon expires at noon fifteen days later, and from then on the prompt
            ' appears on every tick.
            If GetInstallDate().AddDays(15) <= CurrentDate = True Then
                'Wish they would register, but otherwise kick them to the curb :(
                Dim msgboxPrompt As MsgBoxResult
                msgboxPrompt = MsgBox("Your trial period has expired.  Would you like to register?", vbYesNo, "AccuWallpaper")
                If msgboxPrompt = vbYes Then
                    ' The register form receives the "CancelClose" tag before it is shown modally,
                    ' which marks that it was opened from the expiry prompt.
                    frmRegister.Tag = "CancelClose"
                    If isVista() = True Then frmRegister.Icon = New Icon(My.Application.Info.DirectoryPath & "\vista.ico")
                    frmRegister.ShowDialog()
                Else
                    ' Declining the prompt goes through the exit handler, so the original
                    ' wallpaper is restored before the process ends.
                    Call ExitToolStripMenuItem_Click(Me, EventArgs.Empty)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Maps a condition name to a line position in settings.cfg, from 3 to 19. That line's path
    ''' becomes the wallpaper. The names must match the ones passed by Timer1_Tick exactly.
    ''' </summary>
    Private Sub SetWallpaper(ByVal strWeather As String)
        'Now here's where it get's complicated. There's probably a better way to do this, but before I figure that out
        'I'm going to hard-code it
        Dim intWallpaperToSet As Integer
        If strWeather = "FairClear" Then intWallpaperToSet = 3
        If strWeather = "AFewClouds" Then intWallpaperToSet = 4
        If strWeather = "PartlyCloudy" Then intWallpaperToSet = 5
        If strWeather = "MostlyCloudy" Then intWallpaperToSet = 6
        If strWeather = "Overcast" Then intWallpaperToSet = 7
        If strWeather = "FogMist" Then intWallpaperToSet = 8
        If strWeather = "Smoke" Then intWallpaperToSet = 9
        If strWeather = "IcePelletsHail" Then intWallpaperToSet = 10
        If strWeather = "FreezingRain" Then intWallpaperToSet = 11
        If strWeather = "Snow" Then intWallpaperToSet = 12
        If strWeather = "LightRain" Then intWallpaperToSet = 13
        If strWeather = "Rain" Then intWallpaperToSet = 14
        If strWeather = "Thunderstorm" Then intWallpaperToSet = 15
        If strWeather = "Dust" Then intWallpaperToSet = 16
        If strWeather = "Haze" Then intWallpaperToSet = 17
        If strWeather = "Windy" Then intWallpaperToSet = 18
        If strWeather = "FunnelCloud" Then intWallpaperToSet = 19

        Dim objSR As StreamReader = File.OpenText(My.Application.Info.DirectoryPath & "\settings.cfg")
        Dim i As Integer
        Dim strWallpaper As String
        Dim strWPLine As String
        ' Reads forward until the chosen line is reached. For example, "Snow" gives 12, so the
        ' loop reads twelve lines and strWPLine holds the twelfth.
        For i = 1 To intWallpaperToSet
            strWPLine = objSR.ReadLine()
        Next
        ' Parsed the same way as the server URL: the text starting two characters after the "=" is
        ' used as the path.
        strWallpaper = Mid(strWPLine, InStr(strWPLine, "=") + 2)
        objSR.Close()

        ' File.Exists and GetFullPath resolve a relative path against the current working
        ' directory, not the application folder.
        If File.Exists(strWallpaper) = True Then
            PictureBox1.Image = System.Drawing.Image.FromFile(Path.GetFullPath(strWallpaper))
            ' The picture is always re-saved as a bitmap at one fixed path in the application
            ' folder. The desktop call then points at that copy, whatever the source format was.
            PictureBox1.Image.Save(Path.GetFullPath(My.Application.Info.DirectoryPath & "\wp.bmp"), System.Drawing.Imaging.ImageFormat.Bmp)
            SystemParametersInfo(SPI_SETDESKWALLPAPER, 0, My.Application.Info.DirectoryPath & "\wp.bmp", 0)
            ' Disposing the image releases the lock that Image.FromFile holds on the source file.
            PictureBox1.Image.Dispose()
        Else
            ' The message shows the whole settings line, including its key, so the user can see
            ' which entry is wrong.
            MsgBox("Could not find wallpaper file - " & strWPLine, MsgBoxStyle.Critical, "AccuWallpaper - Error!")
        End If

    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        If isVista() = True Then frmAbout.Icon = New Icon(My.Application.Info.DirectoryPath & "\vista.ico")
        frmAbout.Show()
    End Sub

    Private Sub RegisterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegisterToolStripMenuItem.Click
        ' The register form opens only while the menu text is exactly "Register"; any other text
        ' makes the click do nothing.
        If RegisterToolStripMenuItem.Text = "Register" Then
            If isVista() = True Then frmRegister.Icon = New Icon(My.Application.Info.DirectoryPath & "\vista.ico")
            frmRegister.Show()
        End If
    End Sub

End Class
