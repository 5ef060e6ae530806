' Loads a weather-station index from list.xml and a settings file, settings.cfg, from the
' program's folder, shows the saved state, station and seventeen wallpaper image paths, and writes
' them all back when Apply is clicked. settings.cfg is read strictly by position, one ReadLine per
' value, so the order of WriteLine calls in cmdApply_Click must match the order of ReadLine calls
' in frmSettings_Load. Choosing a state maps the combo's index through strStateAbr to a two-letter
' code and lists the station nodes whose child 1 holds that code. In each station node, child 2 is
' the name shown and child 7 is the code saved to the file. xDoc is loaded once when the form
' loads and is reused by the state-change and Apply handlers.
Imports System.IO
Imports System.Xml

Public Class frmSettings
    ''' <summary>
    ''' Holds 50 entries, indices 0 to 49. lstState.SelectedIndex is used directly as an index here,
    ''' so lstState's items must be in the same order as these codes.
    ''' </summary>
    Dim strStateAbr(49) As String
    ''' <summary>
    ''' Loaded once in frmSettings_Load and only queried afterwards, so list.xml is read once per
    ''' opening of the form.
    ''' </summary>
    Dim xDoc As New XmlDocument
    ''' <summary>
    ''' xNodeList and xNode are shared by three handlers as the query result and loop variable, and
    ''' nothing carries over between the loops.
    ''' </summary>
    Dim xNodeList As XmlNodeList
    Dim xNode As XmlNode
    Private Sub frmSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both the abbreviation table and xDoc must be ready before lstState.Text is set below,
        ' because that assignment can raise SelectedIndexChanged, and that handler reads both.
        Call LoadAbr()
        ' With no resolver, the document loads without fetching any external resources it refers
        ' to.
        xDoc.XmlResolver = Nothing
        xDoc.Load(My.Application.Info.DirectoryPath & "\list.xml") '===Open XML File
        Dim strTmp As String                                       '==Temp variable declared
        ' Each value comes from its fixed line number in the file, not from its label. A file with
        ' lines missing or in a different order fills the wrong controls.
        Dim f_ObjStream As StreamReader = File.OpenText(My.Application.Info.DirectoryPath & "\settings.cfg")     '==Declare file reader
        strTmp = f_ObjStream.ReadLine                              '==Read config line by line
        ' The value starts two characters after the first "=", which skips "= ". For example, in
        ' "State<tab><tab>= Ohio" the "=" is at position 8, so Mid starts at 10 and gives "Ohio".
        ' Setting Text to a listed state selects it, and lstState_SelectedIndexChanged then fills
        ' lstWeatherStation, which the station lookup below needs.
        lstState.Text = Mid(strTmp, InStr(strTmp, "=") + 2)        '==Set state combo box
        strTmp = f_ObjStream.ReadLine                              '==Read the next line
        ' The file stores the station code, not its name, so the code is mapped back to a name
        ' through list.xml.
        strTmp = Mid(strTmp, InStr(strTmp, "=") + 2)               '==Strip out the station value
        xNodeList = xDoc.SelectNodes("/wx_station_index/station")  '==Set node list to search
        For Each xNode In xNodeList
            ' This searches every station, not only those in the chosen state. If several nodes
            ' have this code, the last match decides the selection. If none matches, the selection
            ' is left unchanged.
            If xNode.ChildNodes.Item(7).InnerText = strTmp Then    '==When current node is value in config, select the station
                ' FindString returns the first item that starts with the name, ignoring case. A
                ' name that is a prefix of another can therefore select the earlier item. If no
                ' item matches, it returns -1, which leaves nothing selected.
                lstWeatherStation.SelectedIndex = lstWeatherStation.FindString(xNode.ChildNodes.Item(2).InnerText)
            End If
        Next
        ' The remaining seventeen lines are image paths, in the same order that cmdApply_Click
        ' writes them.
        strTmp = f_ObjStream.ReadLine
        txtFairClear.Text = Mid(strTmp, InStr(strTmp, "=") + 2)
        strTmp = f_ObjStream.ReadLine
        txtAFewClouds.Text = Mid(strTmp, InStr(strTmp, "=") + 2)
        strTmp = f_ObjStream.ReadLine
        txtPartlyCloudy.Text = Mid(strTmp, InStr(strTmp, "=") + 2)
        strTmp = f_ObjStream.ReadLine
        txtMostlyCloudy.Text = Mid(strTmp, InStr(strTmp, "=") + 2)
        strTmp = f_ObjStream.ReadLine
        txtOvercast.Text = Mid(strTmp, InStr(strTmp, "=") + 2)
        strTmp = f_ObjStream.ReadLine
        txtFogMist.Text = Mid(strTmp, InStr(strTmp, "=") + 2)
        strTmp = f_ObjStream.ReadLine
        txtSmoke.Text = Mid(strTmp, InStr(strTmp, "=") + 2)
        strTmp = f_ObjStream.ReadLine
        txtIcePelletsHail.Text = Mid(strTmp, InStr(strTmp, "=") + 2)
        strTmp = f_ObjStream.ReadLine
        txtFreezingRain.Text = Mid(strTmp, InStr(strTmp, "=") + 2)
        strTmp = f_ObjStream.ReadLine
        txtSnow.Text = Mid(strTmp, InStr(strTmp, "=") + 2)
        strTmp = f_ObjStream.ReadLine
        txtLightRain.Text = Mid(strTmp, InStr(strTmp, "=") + 2)
        strTmp = f_ObjStream.ReadLine
        txtRain.Text = Mid(strTmp, InStr(strTmp, "=") + 2)
        strTmp = f_ObjStream.ReadLine
        txtThunderstorm.Text = Mid(strTmp, InStr(strTmp, "=") + 2)
        strTmp = f_ObjStream.ReadLine
        txtDust.Text = Mid(strTmp, InStr(strTmp, "=") + 2)
        strTmp = f_ObjStream.ReadLine
        txtHaze.Text = Mid(strTmp, InStr(strTmp, "=") + 2)
        strTmp = f_ObjStream.ReadLine
        txtWindy.Text = Mid(strTmp, InStr(strTmp, "=") + 2)
        strTmp = f_ObjStream.ReadLine
        txtFunnelCloud.Text = Mid(strTmp, InStr(strTmp, "=") + 2)
        f_ObjStream.Close()
    End Sub
    ''' <summary>
    ''' Fills the table that lstState_SelectedIndexChanged and cmdApply_Click read. It must run
    ''' before either of them.
    ''' </summary>
    Private Sub LoadAbr() 'Loads the state abreviations for XML search
        strStateAbr(0) = "AL"
        strStateAbr(1) = "AK"
        strStateAbr(2) = "AZ"
        strStateAbr(3) = "AR"
        strStateAbr(4) = "CA"
        strStateAbr(5) = "CO"
        strStateAbr(6) = "CT"
        strStateAbr(7) = "DE"
        strStateAbr(8) = "FL"
        strStateAbr(9) = "GA"
        strStateAbr(10) = "HI"
        strStateAbr(11) = "ID"
        strStateAbr(12) = "IL"
        strStateAbr(13) = "IN"
        strStateAbr(14) = "IA"
        strStateAbr(15) = "KS"
        strStateAbr(16) = "KY"
        strStateAbr(17) = "LA"
        strStateAbr(18) = "ME"
        strStateAbr(19) = "MD"
        strStateAbr(20) = "MA"
        strStateAbr(21) = "MI"
        strStateAbr(22) = "MN"
        strStateAbr(23) = "MS"
        strStateAbr(24) = "MO"
        strStateAbr(25) = "MT"
        strStateAbr(26) = "NE"
        strStateAbr(27) = "NV"
        strStateAbr(28) = "NH"
        strStateAbr(29) = "NJ"
        strStateAbr(30) = "NM"
        strStateAbr(31) = "NY"
        strStateAbr(32) = "NC"
        strStateAbr(33) = "ND"
        strStateAbr(34) = "OH"
        strStateAbr(35) = "OK"
        strStateAbr(36) = "OR"
        strStateAbr(37) = "PA"
        strStateAbr(38) = "RI"
        strStateAbr(39) = "SC"
        strStateAbr(40) = "SD"
        strStateAbr(41) = "TN"
        strStateAbr(42) = "TX"
        strStateAbr(43) = "UT"
        strStateAbr(44) = "VT"
        strStateAbr(45) = "VA"
        strStateAbr(46) = "WA"
        strStateAbr(47) = "WV"
        strStateAbr(48) = "WI"
        strStateAbr(49) = "WY"
    End Sub
    Private Sub lstState_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstState.SelectedIndexChanged
        Dim strAbr As String
        strAbr = strStateAbr(lstState.SelectedIndex)
        ' Clearing the list also drops any selected station, so after a state change a station
        ' must be chosen again before Apply.
        lstWeatherStation.Items.Clear()
        xNodeList = xDoc.SelectNodes("/wx_station_index/station")
        For Each xNode In xNodeList
            ' Stations are added in document order, and duplicate names are added as they appear.
            If xNode.ChildNodes.Item(1).InnerText = strAbr Then
                lstWeatherStation.Items.Add(xNode.ChildNodes.Item(2).InnerText)
            End If
        Next
    End Sub
    Private Sub cmdFairClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFairClear.Click
        ' Every browse button uses this one OpenFileDialog instance. If the dialog is cancelled,
        ' the text box keeps its previous path.
        If OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtFairClear.Text = OpenFileDialog.FileName
        End If
    End Sub
    Private Sub cmdAFewClouds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAFewClouds.Click
        If OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtAFewClouds.Text = OpenFileDialog.FileName
        End If
    End Sub
    Private Sub cmdPartlyCloudy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPartlyCloudy.Click
        If OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtPartlyCloudy.Text = OpenFileDialog.FileName
        End If
    End Sub
    Private Sub cmdMostlyCloudy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMostlyCloudy.Click
        If OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtMostlyCloudy.Text = OpenFileDialog.FileName
        End If
    End Sub
    Private Sub cmdOvercast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOvercast.Click
        If OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtOvercast.Text = OpenFileDialog.FileName
        End If
    End Sub
    Private Sub cmdFogMist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFogMist.Click
        If OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtFogMist.Text = OpenFileDialog.FileName
        End If
    End Sub
    Private Sub cmdSmoke_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSmoke.Click
        If OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtSmoke.Text = OpenFileDialog.FileName
        End If
    End Sub
    Private Sub cmdIcePelletsHail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIcePelletsHail.Click
        If OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtIcePelletsHail.Text = OpenFileDialog.FileName
        End If
    End Sub
    Private Sub cmdFreezingRain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFreezingRain.Click
        If OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtFreezingRain.Text = OpenFileDialog.FileName
        End If
    End Sub
    Private Sub cmdSnow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSnow.Click
        If OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtSnow.Text = OpenFileDialog.FileName
        End If
    End Sub
    Private Sub cmdLightRain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLightRain.Click
        If OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtLightRain.Text = OpenFileDialog.FileName
        End If
    End Sub
    Private Sub cmdRain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRain.Click
        If OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtRain.Text = OpenFileDialog.FileName
        End If
    End Sub
    Private Sub cmdThunderstorm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdThunderstorm.Click
        If OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtThunderstorm.Text = OpenFileDialog.FileName
        End If
    End Sub
    Private Sub cmdDust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDust.Click
        If OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtDust.Text = OpenFileDialog.FileName
        End If
    End Sub
    Private Sub cmdHaze_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHaze.Click
        If OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtHaze.Text = OpenFileDialog.FileName
        End If
    End Sub
    Private Sub cmdWindy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWindy.Click
        If OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtWindy.Text = OpenFileDialog.FileName
        End If
    End Sub
    Private Sub cmdFunnelCloud_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFunnelCloud.Click
        If OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtFunnelCloud.Text = OpenFileDialog.FileName
        End If
    End Sub
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Closes without writing, so edits made on the form are discarded and settings.cfg is
        ' unchanged.
        Me.Close()
    End Sub
    Private Sub cmdApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApply.Click
        Dim f_ObjStream As StreamWriter
        Dim strStationCode As String = "" 'Declare strings
        ' A state change clears the station list, so a station must be chosen again before the
        ' old file is replaced.
        If lstWeatherStation.Text = "" Then
            MsgBox("You must select a weather station.", vbInformation, "Selection Required")
            Exit Sub
        End If
        ' After the delete, the old settings survive only in the form's controls until the new
        ' file is written and closed.
        If File.Exists(My.Application.Info.DirectoryPath & "\settings.cfg") Then
            Kill(My.Application.Info.DirectoryPath & "\settings.cfg")
        End If
        f_ObjStream = File.CreateText(My.Application.Info.DirectoryPath & "\settings.cfg")
        ' The tabs only align the labels. The reader ignores the label and takes the text starting
        ' two characters after the first "=", so every line must keep "= " in front of its value.
        f_ObjStream.WriteLine("State" & vbTab & vbTab & "= " & lstState.Text) 'Record state
        xNodeList = xDoc.SelectNodes("/wx_station_index/station")
        ' The station is matched by name within the selected state. If none matches,
        ' strStationCode stays empty and an empty Station value is saved.
        For Each xNode In xNodeList 'Loop for station
            ' The state code is checked as well as the name, so a station with the same name in
            ' another state is not picked. If several match within the state, the last one's code
            ' is kept.
            If xNode.ChildNodes.Item(2).InnerText = lstWeatherStation.SelectedItem.ToString AndAlso xNode.ChildNodes.Item(1).InnerText = strStateAbr(lstState.SelectedIndex) Then
                strStationCode = xNode.ChildNodes.Item(7).InnerText
            End If
        Next
        ' Saves the code from child 7 rather than the displayed name. frmSettings_Load matches
        ' against this code to restore the selection.
        f_ObjStream.WriteLine("Station" & vbTab & vbTab & "= " & strStationCode) 'Record station
        f_ObjStream.WriteLine("Fair Clear" & vbTab & "= " & txtFairClear.Text)
        f_ObjStream.WriteLine("A Few Clouds" & vbTab & "= " & txtAFewClouds.Text)
        f_ObjStream.WriteLine("Partly Cloudy" & vbTab & "= " & txtPartlyCloudy.Text)
        f_ObjStream.WriteLine("Mostly Cloudy" & vbTab & "= " & txtMostlyCloudy.Text)
        f_ObjStream.WriteLine("Overcast" & vbTab & "= " & txtOvercast.Text)
        f_ObjStream.WriteLine("Fog/Mist" & vbTab & "= " & txtFogMist.Text)
        f_ObjStream.WriteLine("Smoke" & vbTab & vbTab & "= " & txtSmoke.Text)
        ' Has no tab before "=", which still reads back correctly because only the text after "= "
        ' is used.
        f_ObjStream.WriteLine("Ice Pellets/Hail" & "= " & txtIcePelletsHail.Text)
        f_ObjStream.WriteLine("Freezing Rain" & vbTab & "= " & txtFreezingRain.Text)
        f_ObjStream.WriteLine("Snow" & vbTab & vbTab & "= " & txtSnow.Text)
        f_ObjStream.WriteLine("Light Rain" & vbTab & "= " & txtLightRain.Text)
        f_ObjStream.WriteLine("Rain" & vbTab & vbTab & "= " & txtRain.Text)
        f_ObjStream.WriteLine("Thunderstorm" & vbTab & "= " & txtThunderstorm.Text)
        f_ObjStream.WriteLine("Dust" & vbTab & vbTab & "= " & txtDust.Text)
        f_ObjStream.WriteLine("Haze" & vbTab & vbTab & "= " & txtHaze.Text)
        f_ObjStream.WriteLine("Windy" & vbTab & vbTab & "= " & txtWindy.Text)
        f_ObjStream.WriteLine("Funnel Cloud" & vbTab & "= " & txtFunnelCloud.Text) 'Write to file
        ' Closing flushes the writer, so the whole file is written before the engine form is
        ' called below.
        f_ObjStream.Close()
        ' Tag is cleared before Timer1_Tick is called directly with frmEngineItems as sender. This
        ' runs the tick right away instead of waiting for the timer.
        frmEngineItems.Tag = ""
        frmEngineItems.Timer1_Tick(frmEngineItems, System.EventArgs.Empty) 'Re-run engine
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only fills the text boxes with paths under the program's Defaults folder, without checking
    ''' that the files exist. Nothing is saved until Apply.
    ''' </summary>
    Private Sub cmdDefaultWallpapers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDefaultWallpapers.Click
        txtFairClear.Text = My.Application.Info.DirectoryPath & "\Defaults\FairClear.jpg"
        txtAFewClouds.Text = My.Application.Info.DirectoryPath & "\Defaults\AFewClouds.jpg"
        txtPartlyCloudy.Text = My.Application.Info.DirectoryPath & "\Defaults\PartlyCloudy.jpg"
        txtMostlyCloudy.Text = My.Application.Info.DirectoryPath & "\Defaults\MostlyCloudy.jpg"
        txtOvercast.Text = My.Application.Info.DirectoryPath & "\Defaults\Overcast.jpg"
        txtFogMist.Text = My.Application.Info.DirectoryPath & "\Defaults\FogMist.jpg"
        txtSmoke.Text = My.Application.Info.DirectoryPath & "\Defaults\Smoke.jpg"
        txtIcePelletsHail.Text = My.Application.Info.DirectoryPath & "\Defaults\IcePelletsHail.jpg"
        txtFreezingRain.Text = My.Application.Info.DirectoryPath & "\Defaults\FreezingRain.jpg"
        txtSnow.Text = My.Application.Info.DirectoryPath & "\Defaults\Snow.jpg"
        txtLightRain.Text = My.Application.Info.DirectoryPath & "\Defaults\LightRain.jpg"
        txtRain.Text = My.Application.Info.DirectoryPath & "\Defaults\Rain.jpg"
        txtThunderstorm.Text = My.Application.Info.DirectoryPath & "\Defaults\Thunderstorm.jpg"
        txtDust.Text = My.Application.Info.DirectoryPath & "\Defaults\Dust.jpg"
        txtHaze.Text = My.Application.Info.DirectoryPath & "\Defaults\Haze.jpg"
        txtWindy.Text = My.Application.Info.DirectoryPath & "\Defaults\Windy.jpg"
        txtFunnelCloud.Text = My.Application.Info.DirectoryPath & "\Defaults\FunnelCloud.jpg"
    End Sub
End Class
