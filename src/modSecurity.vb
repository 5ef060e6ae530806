Imports System.Security.Cryptography
Imports System.Text
Imports Microsoft.Win32

Module modSecurity

    ''' <summary>
    ''' Sent as compid with the activation request: a hash of what names this computer, so it is
    ''' the same on every call here and different on another machine.
    ''' </summary>
    Public Function ComputerIdentity() As String
        Dim bytHash() As Byte = MD5.Create().ComputeHash(Encoding.UTF8.GetBytes(Environment.MachineName & Environment.UserDomainName & Environment.ProcessorCount & Environment.OSVersion.ToString()))
        Return BitConverter.ToString(bytHash).Replace("-", "")
    End Function

    ''' <summary>
    ''' Registered once frmRegister has stored the name, the registration code and the 64
    ''' character activation key the server answered.
    ''' </summary>
    Public Function IsRegistered() As Boolean
        Dim RegInfo As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\AccuWallpaper")
        If RegInfo Is Nothing Then Return False
        IsRegistered = RegInfo.GetValue("Name", "") <> "" And RegInfo.GetValue("RegKey", "") <> "" And Len(RegInfo.GetValue("ActKey", "")) = 64
        RegInfo.Close()
    End Function

    ''' <summary>
    ''' The first day of the trial. The day the program first asks is recorded, and kept until
    ''' frmRegister erases it on registration.
    ''' </summary>
    Public Function GetInstallDate() As Date
        Dim RegTrial As RegistryKey = Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\EventSystem")
        If RegTrial.GetValue("EventRunKey") Is Nothing Then
            RegTrial.SetValue("EventRunKey", Date.Today.Ticks.ToString())
        End If
        GetInstallDate = New Date(CLng(RegTrial.GetValue("EventRunKey")))
        RegTrial.Close()
    End Function

End Module
