Imports Microsoft.Win32
Imports AccuWallpaper

Public Class RegistrationTests
    Implements IDisposable

    <Fact>
    Public Sub IsRegistered_OnlyWithTheNameCodeAndActivationKeyStored()
        ' Passing False keeps DeleteSubKeyTree from throwing when the key is absent, so the test
        ' starts with no registration whether or not an earlier run left one.
        Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\AccuWallpaper", False)
        Assert.False(IsRegistered())

        Using RegInfo As RegistryKey = Registry.LocalMachine.CreateSubKey("SOFTWARE\AccuWallpaper")
            ' An empty key still fails, because IsRegistered reads each missing value as an empty
            ' string.
            Assert.False(IsRegistered())
            RegInfo.SetValue("Name", "Jane Doe")
            RegInfo.SetValue("RegKey", "ABCD-1234")
            Assert.False(IsRegistered())
            ' IsRegistered checks only the activation key's length, which must be exactly 64
            ' characters, and not what those characters are.
            RegInfo.SetValue("ActKey", New String("A"c, 64))
            Assert.True(IsRegistered())
        End Using
        Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\AccuWallpaper")
    End Sub

    <Fact>
    Public Sub GetInstallDate_RecordsTodayOnTheFirstCall_AndKeepsIt()
        Dim installDate As Date = GetInstallDate()

        Assert.Equal(Date.Today, installDate)
        Assert.NotNull(Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\EventSystem").GetValue("EventRunKey"))
        ' The second call finds the stored ticks and reads them instead of writing today again, so
        ' it returns the same date.
        Assert.Equal(installDate, GetInstallDate())
    End Sub

    <Fact>
    Public Sub RegisterItem_OpensTheRegisterWindow_UntilNowRegisteredNamesTheUser()
        Registry.LocalMachine.CreateSubKey("SOFTWARE\AccuWallpaper").Close()
        Dim engine As frmEngineItems = Global.AccuWallpaper.My.MyProject.Forms.frmEngineItems

        ' Before nowRegistered runs, the Register item must open a frmRegister window, and Cancel
        ' must close it.
        engine.RegisterToolStripMenuItem.PerformClick()
        Dim register As frmRegister = Assert.Single(OpenForms(Of frmRegister)())
        register.cmdCancel.PerformClick()
        Assert.Empty(OpenForms(Of frmRegister)())

        nowRegistered("Jane Doe")
        Assert.NotEqual("Register", engine.RegisterToolStripMenuItem.Text)
        ' Once the item shows the user's name, the test expects a click to open no register
        ' window.
        engine.RegisterToolStripMenuItem.PerformClick()
        Assert.Empty(OpenForms(Of frmRegister)())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Uses the backing field instead of the My.Forms property, whose getter would create an
        ' engine form only so that it could be disposed.
        CloseEngine(Global.AccuWallpaper.My.MyProject.Forms.m_frmEngineItems)
    End Sub

End Class
