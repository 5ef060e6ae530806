Imports System.IO
Imports Microsoft.Win32

Module modMain

    Public Sub Main()
        'The installer makes our registration key on Windows; make it if it isn't there
        Registry.LocalMachine.CreateSubKey("SOFTWARE\AccuWallpaper").Close()

        'The engine form stays hidden - creating it puts the tray icon up
        frmEngineItems.NotifyIcon1.Visible = True

        If File.Exists(My.Application.Info.DirectoryPath & "\settings.cfg") = True Then
            'Update right away, then every 10 minutes
            frmEngineItems.Timer1_Tick(frmEngineItems, EventArgs.Empty)
            frmEngineItems.Timer1.Start()
        Else
            'No settings yet - the first run window's OK starts the updates
            frmFirstRun.Show()
        End If

        'Run until Exit ends the program
        Application.Run()
    End Sub

    Public Function isVista() As Boolean
        Return Environment.OSVersion.Version.Major >= 6
    End Function

    Public Sub nowRegistered(ByVal strName As String)
        frmEngineItems.RegisterToolStripMenuItem.Text = "Registered to " & strName
    End Sub

End Module
