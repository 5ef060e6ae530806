Imports System.Drawing
Imports AccuWallpaper

Public Class UpdateTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance of this class for each test, so each test gets its own engine
    ''' form, which Dispose closes.
    ''' </summary>
    Private ReadOnly engine As New frmEngineItems

    <Fact>
    Public Sub Update_SetsThePictureOfTheWeather_AndNothingAgainWhileItStays()
        ' An 8 by 6 all-red picture is used only for LightRain, so the size of wp.bmp and its
        ' pixel at 4,3 show which picture was set.
        Dim lightRain As String = Path.Combine(Path.GetTempPath(), "LightRainPicture.png")
        Using picture As New Bitmap(8, 6)
            Graphics.FromImage(picture).Clear(Color.Red)
            picture.Save(lightRain)
        End Using
        Dim pictures As String() = DefaultPictures()
        pictures(Array.IndexOf(Groups, "LightRain")) = lightRain
        WriteSettings("Iowa", "KDSM", pictures)
        SetWeather("KDSM Light Rain")
        File.Delete(WallpaperRecord)

        engine.Timer1_Tick(engine, EventArgs.Empty)

        Assert.Equal("AccuWallpaper: Light Rain", engine.NotifyIcon1.Text)
        Using wallpaper As New Bitmap(Path.Combine(ProgramFolder, "wp.bmp"))
            Assert.Equal(New Size(8, 6), wallpaper.Size)
            Assert.Equal(Color.Red.ToArgb(), wallpaper.GetPixel(4, 3).ToArgb())
        End Using
        Assert.Equal({ProgramFolder & "\wp.bmp"}, WallpapersSet())

        ' The weather has not changed on the second tick, so no second wallpaper is recorded.
        engine.Timer1_Tick(engine, EventArgs.Empty)
        Assert.Single(WallpapersSet())
    End Sub

    <Fact>
    Public Sub Update_WithAFailedDownload_ChangesNothing()
        ' The weather file has only KDSM, so the KCID download gets 404; the tooltip must stay the
        ' plain program name, and no wallpaper is set.
        WriteSettings("Iowa", "KCID", DefaultPictures())
        SetWeather("KDSM Light Rain")
        File.Delete(WallpaperRecord)

        engine.Timer1_Tick(engine, EventArgs.Empty)

        Assert.Equal("AccuWallpaper", engine.NotifyIcon1.Text)
        Assert.Empty(WallpapersSet())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseEngine(engine)
    End Sub

End Class
