Imports AccuWallpaper

Public Class WindowTests
    Implements IDisposable

    <Fact>
    Public Sub FirstRun_ListsTheStateStationsSorted_AndOKSavesTheStationFeedAndDefaultPictures()
        File.Delete(SettingsFile)
        ' An empty weather file makes every station answer 404, so no feed reply affects the
        ' window.
        SetWeather()

        Using firstRun As New frmFirstRun
            firstRun.Show()
            ' Choosing a state fills the station list, and the expected pair checks both its
            ' contents and its sorted order.
            firstRun.lstState.SelectedIndex = firstRun.lstState.Items.IndexOf("Kansas")
            Assert.Equal({"Lawrence Municipal Airport", "Wichita Mid-Continent Airport"}, firstRun.lstWeatherStation.Items.Cast(Of String)())

            ' Massachusetts, later in list.xml, has a station of the same name
            firstRun.lstWeatherStation.SelectedItem = "Lawrence Municipal Airport"
            ' OK must save the feed of KLWC, the Kansas station, so the station lookup has to use
            ' the chosen state.
            firstRun.cmdOK.PerformClick()
        End Using

        ' Expected values in file order: the state, the station feed URL, then one default picture
        ' for each group in the order of Groups.
        Assert.Equal({"Kansas", FeedUrl("KLWC")}.Concat(DefaultPictures()), SettingsValues())
    End Sub

    <Fact>
    Public Sub Settings_LoadsTheFile_AndApplyWritesTheDefaultPicturesInTheSameOrder()
        ' These pictures differ from the defaults, so the saved file shows whether the defaults
        ' button replaced them.
        Dim pictures As String() = Groups.Select(Function(group) "/pictures/" & group & ".png").ToArray()
        WriteSettings("Kansas", "KLWC", pictures)
        SetWeather()

        Using settings As New frmSettings
            settings.Show()
            ' The first and last picture boxes hold the first and last groups' pictures, which
            ' checks that loading maps file lines to boxes in order.
            Assert.Equal("Kansas", settings.lstState.Text)
            Assert.Equal("Lawrence Municipal Airport", settings.lstWeatherStation.SelectedItem)
            Assert.Equal(pictures.First(), settings.txtFairClear.Text)
            Assert.Equal(pictures.Last(), settings.txtFunnelCloud.Text)

            settings.cmdDefaultWallpapers.PerformClick()
            ' Apply must write the settings file while the window stays open for the Using block
            ' to dispose.
            settings.cmdApply.PerformClick()
        End Using

        Assert.Equal({"Kansas", FeedUrl("KLWC")}.Concat(DefaultPictures()), SettingsValues())
    End Sub

    <Fact>
    Public Sub Settings_ApplyAfterAStateChangeWithNoStationChosen_AsksForOneAndKeepsTheFile()
        WriteSettings("Iowa", "KDSM", DefaultPictures())
        Dim before As String = File.ReadAllText(SettingsFile)

        Using settings As New frmSettings
            settings.Show()
            settings.lstState.Text = "Texas"
            ' After the state changes, no station is chosen, so Apply must show a box titled
            ' Selection Required and leave the file untouched.
            Assert.Equal("Selection Required", CloseMessageBoxOf(AddressOf settings.cmdApply.PerformClick))
        End Using

        Assert.Equal(before, File.ReadAllText(SettingsFile))
    End Sub

    <Fact>
    Public Sub Settings_Cancel_LeavesTheFileAsItWas()
        WriteSettings("Iowa", "KDSM", DefaultPictures())
        Dim before As String = File.ReadAllText(SettingsFile)

        Using settings As New frmSettings
            settings.Show()
            settings.lstState.Text = "Texas"
            settings.txtSnow.Text = "/pictures/Snow.png"
            settings.cmdCancel.PerformClick()
            ' Cancel must leave the window not visible and discard both the state and the picture
            ' edits.
            Assert.False(settings.Visible)
        End Using

        Assert.Equal(before, File.ReadAllText(SettingsFile))
    End Sub

    <Fact>
    Public Sub AboutItem_ShowsTheProgramNameAndVersion()
        Dim engine As frmEngineItems = Global.AccuWallpaper.My.MyProject.Forms.frmEngineItems
        ' Uses the default instance, so Dispose can find the engine form through m_frmEngineItems
        ' and close it.
        engine.AboutToolStripMenuItem.PerformClick()

        Dim about As frmAbout = Assert.Single(OpenForms(Of frmAbout)())
        ' My.Application.Info describes the program that runs: here, the test runner
        Dim program = Global.AccuWallpaper.My.MyProject.Application.Info
        Assert.Equal(program.ProductName, about.lblProductName.Text)
        Assert.Equal("Version " & program.Version.ToString(), about.lblVersion.Text)
        ' OK closes the about window, so afterwards no open about window remains.
        about.cmdOK.PerformClick()
        Assert.Empty(OpenForms(Of frmAbout)())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseEngine(Global.AccuWallpaper.My.MyProject.Forms.m_frmEngineItems)
    End Sub

End Class
