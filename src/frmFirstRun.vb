' First-run setup form that reads a weather-station index from list.xml in the application folder
' and lets the user choose a state and one of its stations. On OK it writes settings.cfg with the
' state, the chosen station's code and a default image path for each weather condition. The Load
' handler must fill xDoc before either selection handler runs, and both handlers reuse the shared
' xNodeList and xNode fields. After saving, it closes itself, runs frmEngineItems' Timer1_Tick
' once directly and then starts that timer.
Option Strict On
Option Explicit On

Imports System.IO
Imports System.Xml

Public Class frmFirstRun

    ''' <summary>
    ''' Holds 50 abbreviations at indexes 0 to 49, ordered by state name. lstState.SelectedIndex is
    ''' used straight as an index here, so lstState must list the same states in the same order.
    ''' Otherwise the wrong abbreviation is matched, and any index above 49 throws.
    ''' </summary>
    Dim strStateAbr(49) As String
    Dim xDoc As New XmlDocument
    Dim xNodeList As XmlNodeList
    Dim xNode As XmlNode

    Private Sub frmFirstRun_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call LoadAbr()
        ' With no resolver, loading does not fetch external resources such as DTDs. Load throws if
        ' list.xml is missing or malformed.
        xDoc.XmlResolver = Nothing
        xDoc.Load(My.Application.Info.DirectoryPath & "\list.xml")
    End Sub

    Private Sub LoadAbr()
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

    Private Sub lstState_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstState.SelectedIndexChanged
        'get the selected state
        Dim strAbr As String = strStateAbr(lstState.SelectedIndex)
        'strAbr contains the State abreviation value
        lstWeatherStation.Items.Clear()
        ' Clearing first keeps stations from a previously selected state out of the list.
        xNodeList = xDoc.SelectNodes("/wx_station_index/station")
        For Each xNode In xNodeList
            ' Station children are read by position: child 1 is the state abbreviation and child 2
            ' is the display name. For example, selecting index 0 gives "AL", and every station
            ' whose child 1 reads "AL" has its child 2 added.
            If xNode.ChildNodes.Item(1).InnerText = strAbr Then
                lstWeatherStation.Items.Add(xNode.ChildNodes.Item(2).InnerText)
            End If
        Next
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' An empty Text means nothing is selected. Both checks must pass before settings.cfg is
        ' touched.
        If lstState.Text <> "" Then
            If lstWeatherStation.Text <> "" Then
                Dim strStationCode As String = ""
                ' CreateText replaces any existing settings.cfg.
                Dim objWriter As StreamWriter = File.CreateText(My.Application.Info.DirectoryPath & "\settings.cfg")
                ' Each line is a key, tabs for alignment, "= ", then the value.
                objWriter.WriteLine("State" & vbTab & vbTab & "= " & lstState.Text)
                xNodeList = xDoc.SelectNodes("/wx_station_index/station")
                For Each xNode In xNodeList
                    ' Matches by name among the chosen state's stations. With no match,
                    ' Station is written empty.
                    If xNode.ChildNodes.Item(2).InnerText = lstWeatherStation.SelectedItem.ToString AndAlso xNode.ChildNodes.Item(1).InnerText = strStateAbr(lstState.SelectedIndex) Then
                        ' Child 7 holds the station code. If several stations match, the last one
                        ' in document order wins.
                        strStationCode = xNode.ChildNodes.Item(7).InnerText
                    End If
                Next
                objWriter.WriteLine("Station" & vbTab & vbTab & "= " & strStationCode)
                ' Each condition gets the matching image from the Defaults folder under the
                ' application directory.
                objWriter.WriteLine("Fair Clear" & vbTab & "= " & My.Application.Info.DirectoryPath & "\Defaults\" & "FairClear.jpg")
                objWriter.WriteLine("A Few Clouds" & vbTab & "= " & My.Application.Info.DirectoryPath & "\Defaults\" & "AFewClouds.jpg")
                objWriter.WriteLine("Partly Cloudy" & vbTab & "= " & My.Application.Info.DirectoryPath & "\Defaults\" & "PartlyCloudy.jpg")
                objWriter.WriteLine("Mostly Cloudy" & vbTab & "= " & My.Application.Info.DirectoryPath & "\Defaults\" & "MostlyCloudy.jpg")
                objWriter.WriteLine("Overcast" & vbTab & "= " & My.Application.Info.DirectoryPath & "\Defaults\" & "Overcast.jpg")
                objWriter.WriteLine("Fog/Mist" & vbTab & "= " & My.Application.Info.DirectoryPath & "\Defaults\" & "FogMist.jpg")
                objWriter.WriteLine("Smoke" & vbTab & vbTab & "= " & My.Application.Info.DirectoryPath & "\Defaults\" & "Smoke.jpg")
                objWriter.WriteLine("Ice Pellets/Hail" & "= " & My.Application.Info.DirectoryPath & "\Defaults\" & "IcePelletsHail.jpg")
                objWriter.WriteLine("Freezing Rain" & vbTab & "= " & My.Application.Info.DirectoryPath & "\Defaults\" & "FreezingRain.jpg")
                objWriter.WriteLine("Snow" & vbTab & vbTab & "= " & My.Application.Info.DirectoryPath & "\Defaults\" & "Snow.jpg")
                objWriter.WriteLine("Light Rain" & vbTab & "= " & My.Application.Info.DirectoryPath & "\Defaults\" & "LightRain.jpg")
                objWriter.WriteLine("Rain" & vbTab & vbTab & "= " & My.Application.Info.DirectoryPath & "\Defaults\" & "Rain.jpg")
                objWriter.WriteLine("Thunderstorm" & vbTab & "= " & My.Application.Info.DirectoryPath & "\Defaults\" & "Thunderstorm.jpg")
                objWriter.WriteLine("Dust" & vbTab & vbTab & "= " & My.Application.Info.DirectoryPath & "\Defaults\" & "Dust.jpg")
                objWriter.WriteLine("Haze" & vbTab & vbTab & "= " & My.Application.Info.DirectoryPath & "\Defaults\" & "Haze.jpg")
                objWriter.WriteLine("Windy" & vbTab & vbTab & "= " & My.Application.Info.DirectoryPath & "\Defaults\" & "Windy.jpg")
                objWriter.WriteLine("Funnel Cloud" & vbTab & "= " & My.Application.Info.DirectoryPath & "\Defaults\" & "FunnelCloud.jpg")
                ' Closing flushes the buffered writer and releases the file before the engine tick
                ' below runs.
                objWriter.Close()
                ' Closing the form does not end this handler, so the two calls below still
                ' execute.
                Me.Close()
                'ceci definitivament une hack
                frmEngineItems.Timer1_Tick(Me, EventArgs.Empty)
                ' The direct tick call gives an immediate first run instead of waiting a full
                ' timer interval.
                frmEngineItems.Timer1.Start()
            Else
                ' The form stays open, so the user can pick a station and press OK again.
                MsgBox("You must select a weather station.", vbInformation, "Selection Required")
            End If
        Else
            ' A state must be chosen first, because the station list is filled only from that
            ' choice.
            MsgBox("You must select a State.", vbInformation, "Selection Required")
        End If
    End Sub

End Class
