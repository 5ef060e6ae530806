''' <summary>
''' Takes a name and registration code, sends them with the computer identity to a web service, and
''' acts on the text that comes back. A 64-character reply is saved as the activation key, together
''' with the name and code, under the key held in RegInfo. Other steps then follow, including
''' notifying modMain and running frmEngineItems' tick handler. Replies of "nomatch" and "overuse"
''' each get their own message. boolstatus records whether any of these outcomes was reported, so
''' that a generic server error appears only when none was.
''' </summary>
Public Class frmRegister
    ''' <summary>
    ''' Opened writable when the form is created, so storing the values later needs write access to
    ''' this machine-wide key.
    ''' </summary>
    Private RegInfo As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE").OpenSubKey("AccuWallpaper", True)

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start("http://www.vendor-site.example/purchase.html")
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' A Tag of "CancelClose" makes cancel end the whole application, so the tray icon is
        ' hidden before End stops the process.
        If Me.Tag = "CancelClose" Then
            frmEngineItems.NotifyIcon1.Visible = False
            End
        Else
            Close()
        End If
    End Sub

    Private Sub cmdRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRegister.Click
        Dim boolstatus As Boolean = False

        If txtName.Text = "" Or txtRegCode.Text = "" Then
            Call MsgBox("Please enter a name and registration code.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "AccuWallpaper Error")
            Exit Sub
        Else
            Dim ActivationKey As String = ""
            ' The name and code go into the query string exactly as typed.
            Dim strURL As String = "http://www.vendor-site.example/gen/activationkey.php?name=" & Me.txtName.Text & "&regkey=" & Me.txtRegCode.Text & "&compid=" & modSecurity.ComputerIdentity
            Try
                Dim sResult As String
                Dim req As System.Net.WebRequest = System.Net.WebRequest.Create(strURL)
                Dim stm As System.IO.Stream = req.GetResponse().GetResponseStream()
                Dim stmReader As New System.IO.StreamReader(stm)
                Dim iCount As Integer = 0
                sResult = ""
                ' ReadLine returns Nothing at the end of the stream, and every line before that is
                ' appended with no separator, so a multi-line reply becomes one string.
                Do Until sResult Is Nothing
                    iCount = iCount + 1
                    sResult = stmReader.ReadLine
                    If Not sResult Is Nothing Then ActivationKey += sResult
                Loop
            Catch ex As Exception
                Call MsgBox("There was a problem connecting to the internet.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Check Internet Connectivity")
            End Try

            ' Only the length is checked: any 64-character reply is accepted, whatever it
            ' contains.
            If Len(ActivationKey) = 64 Then
                RegInfo.SetValue("RegKey", Me.txtRegCode.Text)
                RegInfo.SetValue("Name", Me.txtName.Text)
                RegInfo.SetValue("ActKey", ActivationKey)
                RegInfo.Close()
                ' Once the three values are stored, EventRunKey is removed from a separate subkey
                ' that is opened writable.
                Dim RegKeyErase As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE").OpenSubKey("Microsoft").OpenSubKey("EventSystem", True)
                RegKeyErase.DeleteValue("EventRunKey")
                RegKeyErase.Close()
                Call MsgBox("AccuWallpaper has been Registered!", MsgBoxStyle.OkOnly, "AccuWallpaper Registration")
                Call modMain.nowRegistered(Me.txtName.Text)
                ' Calls the engine form's tick handler directly instead of waiting for its timer.
                Call frmEngineItems.Timer1_Tick(Me, System.EventArgs.Empty)
                boolstatus = True
                Me.Close()
            End If

            ' These checks are separate Ifs, but a 64-character key cannot equal either word, so
            ' at most one outcome runs.
            If ActivationKey = "nomatch" Then
                Call MsgBox("You've entered an invalid name or registration key." & vbNewLine & _
                    "Please copy and paste the registration key to prevent errors.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Invalid Registration")
                boolstatus = True
            End If

            If ActivationKey = "overuse" Then
                Call MsgBox("The registration key you are using has been registered on too many computers." & vbNewLine & _
                    "The maximum number of computers is 3.  If you would like to dispute this please use the contact information at " & vbNewLine & _
                    "http://www.vendor-site.example to request a review.  Please include your transaction ID in the e-mail.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Overused Registration")
                boolstatus = True
            End If
        End If

        ' Reached with False when the reply was neither 64 characters nor a known word, including
        ' the empty reply left by a connection failure.
        If boolstatus = False Then
            Call MsgBox("There was an error communicating with the server.  Please try again later.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Try Again Later")
        End If
    End Sub
End Class
