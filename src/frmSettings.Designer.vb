<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.grpWeatherInfo = New System.Windows.Forms.GroupBox
        Me.lstWeatherStation = New System.Windows.Forms.ListBox
        Me.lstState = New System.Windows.Forms.ComboBox
        Me.grpWallpapers = New System.Windows.Forms.GroupBox
        Me.cmdDefaultWallpapers = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.cmdOvercast = New System.Windows.Forms.Button
        Me.txtOvercast = New System.Windows.Forms.TextBox
        Me.lblOvercast = New System.Windows.Forms.Label
        Me.cmdMostlyCloudy = New System.Windows.Forms.Button
        Me.txtMostlyCloudy = New System.Windows.Forms.TextBox
        Me.lblMostlyCloudy = New System.Windows.Forms.Label
        Me.cmdPartlyCloudy = New System.Windows.Forms.Button
        Me.txtPartlyCloudy = New System.Windows.Forms.TextBox
        Me.lblPartlyCloudy = New System.Windows.Forms.Label
        Me.cmdAFewClouds = New System.Windows.Forms.Button
        Me.txtAFewClouds = New System.Windows.Forms.TextBox
        Me.lblAFewClouds = New System.Windows.Forms.Label
        Me.cmdFairClear = New System.Windows.Forms.Button
        Me.txtFairClear = New System.Windows.Forms.TextBox
        Me.lblFairClear = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.cmdSnow = New System.Windows.Forms.Button
        Me.txtSnow = New System.Windows.Forms.TextBox
        Me.lblSnow = New System.Windows.Forms.Label
        Me.cmdFreezingRain = New System.Windows.Forms.Button
        Me.txtFreezingRain = New System.Windows.Forms.TextBox
        Me.lblFreezingRain = New System.Windows.Forms.Label
        Me.cmdIcePelletsHail = New System.Windows.Forms.Button
        Me.txtIcePelletsHail = New System.Windows.Forms.TextBox
        Me.lblIcePelletsHail = New System.Windows.Forms.Label
        Me.cmdSmoke = New System.Windows.Forms.Button
        Me.txtSmoke = New System.Windows.Forms.TextBox
        Me.lblSmoke = New System.Windows.Forms.Label
        Me.cmdFogMist = New System.Windows.Forms.Button
        Me.txtFogMist = New System.Windows.Forms.TextBox
        Me.lblFogMist = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.cmdHaze = New System.Windows.Forms.Button
        Me.txtHaze = New System.Windows.Forms.TextBox
        Me.lblHaze = New System.Windows.Forms.Label
        Me.cmdDust = New System.Windows.Forms.Button
        Me.txtDust = New System.Windows.Forms.TextBox
        Me.lblDust = New System.Windows.Forms.Label
        Me.cmdThunderstorm = New System.Windows.Forms.Button
        Me.txtThunderstorm = New System.Windows.Forms.TextBox
        Me.lblThunderstorm = New System.Windows.Forms.Label
        Me.cmdRain = New System.Windows.Forms.Button
        Me.txtRain = New System.Windows.Forms.TextBox
        Me.lblRain = New System.Windows.Forms.Label
        Me.cmdLightRain = New System.Windows.Forms.Button
        Me.txtLightRain = New System.Windows.Forms.TextBox
        Me.lblLightRain = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.cmdFunnelCloud = New System.Windows.Forms.Button
        Me.txtFunnelCloud = New System.Windows.Forms.TextBox
        Me.lblFunnelCloud = New System.Windows.Forms.Label
        Me.cmdWindy = New System.Windows.Forms.Button
        Me.txtWindy = New System.Windows.Forms.TextBox
        Me.lblWindy = New System.Windows.Forms.Label
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdApply = New System.Windows.Forms.Button
        Me.grpWeatherInfo.SuspendLayout()
        Me.grpWallpapers.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpWeatherInfo
        '
        Me.grpWeatherInfo.Controls.Add(Me.lstWeatherStation)
        Me.grpWeatherInfo.Controls.Add(Me.lstState)
        Me.grpWeatherInfo.Location = New System.Drawing.Point(12, 12)
        Me.grpWeatherInfo.Name = "grpWeatherInfo"
        Me.grpWeatherInfo.Size = New System.Drawing.Size(200, 216)
        Me.grpWeatherInfo.TabIndex = 0
        Me.grpWeatherInfo.TabStop = False
        Me.grpWeatherInfo.Text = "Weather Information Source"
        '
        'lstWeatherStation
        '
        Me.lstWeatherStation.FormattingEnabled = True
        Me.lstWeatherStation.Location = New System.Drawing.Point(6, 46)
        Me.lstWeatherStation.Name = "lstWeatherStation"
        Me.lstWeatherStation.Size = New System.Drawing.Size(188, 160)
        Me.lstWeatherStation.Sorted = True
        Me.lstWeatherStation.TabIndex = 1
        '
        'lstState
        '
        Me.lstState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstState.FormattingEnabled = True
        Me.lstState.Items.AddRange(New Object() {"Alabama", "Alaska", "Arizona", "Arkansas", "California", "Colorado", "Connecticut", "Delaware", "Florida", "Georgia", "Hawaii", "Idaho", "Illinois", "Indiana", "Iowa", "Kansas", "Kentucky", "Louisiana", "Maine", "Maryland", "Massachusetts", "Michigan", "Minnesota", "Mississippi", "Missouri", "Montana", "Nebraska", "Nevada", "New Hampshire", "New Jersey", "New Mexico", "New York", "North Carolina", "North Dakota", "Ohio", "Oklahoma", "Oregon", "Pennsylvania", "Rhode Island", "South Carolina", "South Dakota", "Tennessee", "Texas", "Utah", "Vermont", "Virginia", "Washington", "West Virginia", "Wisconsin", "Wyoming"})
        Me.lstState.Location = New System.Drawing.Point(6, 19)
        Me.lstState.Name = "lstState"
        Me.lstState.Size = New System.Drawing.Size(188, 21)
        Me.lstState.TabIndex = 0
        '
        'grpWallpapers
        '
        Me.grpWallpapers.Controls.Add(Me.cmdDefaultWallpapers)
        Me.grpWallpapers.Controls.Add(Me.TabControl1)
        Me.grpWallpapers.Location = New System.Drawing.Point(218, 12)
        Me.grpWallpapers.Name = "grpWallpapers"
        Me.grpWallpapers.Size = New System.Drawing.Size(410, 256)
        Me.grpWallpapers.TabIndex = 1
        Me.grpWallpapers.TabStop = False
        Me.grpWallpapers.Text = "Wallpapers"
        '
        'cmdDefaultWallpapers
        '
        Me.cmdDefaultWallpapers.Location = New System.Drawing.Point(296, 12)
        Me.cmdDefaultWallpapers.Name = "cmdDefaultWallpapers"
        Me.cmdDefaultWallpapers.Size = New System.Drawing.Size(108, 23)
        Me.cmdDefaultWallpapers.TabIndex = 1
        Me.cmdDefaultWallpapers.Text = "Default Wallpapers"
        Me.cmdDefaultWallpapers.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(6, 19)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(398, 231)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.cmdOvercast)
        Me.TabPage1.Controls.Add(Me.txtOvercast)
        Me.TabPage1.Controls.Add(Me.lblOvercast)
        Me.TabPage1.Controls.Add(Me.cmdMostlyCloudy)
        Me.TabPage1.Controls.Add(Me.txtMostlyCloudy)
        Me.TabPage1.Controls.Add(Me.lblMostlyCloudy)
        Me.TabPage1.Controls.Add(Me.cmdPartlyCloudy)
        Me.TabPage1.Controls.Add(Me.txtPartlyCloudy)
        Me.TabPage1.Controls.Add(Me.lblPartlyCloudy)
        Me.TabPage1.Controls.Add(Me.cmdAFewClouds)
        Me.TabPage1.Controls.Add(Me.txtAFewClouds)
        Me.TabPage1.Controls.Add(Me.lblAFewClouds)
        Me.TabPage1.Controls.Add(Me.cmdFairClear)
        Me.TabPage1.Controls.Add(Me.txtFairClear)
        Me.TabPage1.Controls.Add(Me.lblFairClear)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(390, 205)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Page 1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'cmdOvercast
        '
        Me.cmdOvercast.Location = New System.Drawing.Point(352, 178)
        Me.cmdOvercast.Name = "cmdOvercast"
        Me.cmdOvercast.Size = New System.Drawing.Size(34, 20)
        Me.cmdOvercast.TabIndex = 29
        Me.cmdOvercast.Text = "..."
        Me.cmdOvercast.UseVisualStyleBackColor = True
        '
        'txtOvercast
        '
        Me.txtOvercast.Location = New System.Drawing.Point(8, 178)
        Me.txtOvercast.Name = "txtOvercast"
        Me.txtOvercast.Size = New System.Drawing.Size(338, 20)
        Me.txtOvercast.TabIndex = 28
        '
        'lblOvercast
        '
        Me.lblOvercast.AutoSize = True
        Me.lblOvercast.Location = New System.Drawing.Point(5, 162)
        Me.lblOvercast.Name = "lblOvercast"
        Me.lblOvercast.Size = New System.Drawing.Size(53, 13)
        Me.lblOvercast.TabIndex = 27
        Me.lblOvercast.Text = "Overcast:"
        '
        'cmdMostlyCloudy
        '
        Me.cmdMostlyCloudy.Location = New System.Drawing.Point(352, 139)
        Me.cmdMostlyCloudy.Name = "cmdMostlyCloudy"
        Me.cmdMostlyCloudy.Size = New System.Drawing.Size(34, 20)
        Me.cmdMostlyCloudy.TabIndex = 26
        Me.cmdMostlyCloudy.Text = "..."
        Me.cmdMostlyCloudy.UseVisualStyleBackColor = True
        '
        'txtMostlyCloudy
        '
        Me.txtMostlyCloudy.Location = New System.Drawing.Point(8, 139)
        Me.txtMostlyCloudy.Name = "txtMostlyCloudy"
        Me.txtMostlyCloudy.Size = New System.Drawing.Size(338, 20)
        Me.txtMostlyCloudy.TabIndex = 25
        '
        'lblMostlyCloudy
        '
        Me.lblMostlyCloudy.AutoSize = True
        Me.lblMostlyCloudy.Location = New System.Drawing.Point(5, 123)
        Me.lblMostlyCloudy.Name = "lblMostlyCloudy"
        Me.lblMostlyCloudy.Size = New System.Drawing.Size(75, 13)
        Me.lblMostlyCloudy.TabIndex = 24
        Me.lblMostlyCloudy.Text = "Mostly Cloudy:"
        '
        'cmdPartlyCloudy
        '
        Me.cmdPartlyCloudy.Location = New System.Drawing.Point(352, 100)
        Me.cmdPartlyCloudy.Name = "cmdPartlyCloudy"
        Me.cmdPartlyCloudy.Size = New System.Drawing.Size(34, 20)
        Me.cmdPartlyCloudy.TabIndex = 23
        Me.cmdPartlyCloudy.Text = "..."
        Me.cmdPartlyCloudy.UseVisualStyleBackColor = True
        '
        'txtPartlyCloudy
        '
        Me.txtPartlyCloudy.Location = New System.Drawing.Point(8, 100)
        Me.txtPartlyCloudy.Name = "txtPartlyCloudy"
        Me.txtPartlyCloudy.Size = New System.Drawing.Size(338, 20)
        Me.txtPartlyCloudy.TabIndex = 22
        '
        'lblPartlyCloudy
        '
        Me.lblPartlyCloudy.AutoSize = True
        Me.lblPartlyCloudy.Location = New System.Drawing.Point(5, 84)
        Me.lblPartlyCloudy.Name = "lblPartlyCloudy"
        Me.lblPartlyCloudy.Size = New System.Drawing.Size(71, 13)
        Me.lblPartlyCloudy.TabIndex = 21
        Me.lblPartlyCloudy.Text = "Partly Cloudy:"
        '
        'cmdAFewClouds
        '
        Me.cmdAFewClouds.Location = New System.Drawing.Point(352, 61)
        Me.cmdAFewClouds.Name = "cmdAFewClouds"
        Me.cmdAFewClouds.Size = New System.Drawing.Size(34, 20)
        Me.cmdAFewClouds.TabIndex = 20
        Me.cmdAFewClouds.Text = "..."
        Me.cmdAFewClouds.UseVisualStyleBackColor = True
        '
        'txtAFewClouds
        '
        Me.txtAFewClouds.Location = New System.Drawing.Point(8, 61)
        Me.txtAFewClouds.Name = "txtAFewClouds"
        Me.txtAFewClouds.Size = New System.Drawing.Size(338, 20)
        Me.txtAFewClouds.TabIndex = 19
        '
        'lblAFewClouds
        '
        Me.lblAFewClouds.AutoSize = True
        Me.lblAFewClouds.Location = New System.Drawing.Point(5, 45)
        Me.lblAFewClouds.Name = "lblAFewClouds"
        Me.lblAFewClouds.Size = New System.Drawing.Size(75, 13)
        Me.lblAFewClouds.TabIndex = 18
        Me.lblAFewClouds.Text = "A Few Clouds:"
        '
        'cmdFairClear
        '
        Me.cmdFairClear.Location = New System.Drawing.Point(352, 22)
        Me.cmdFairClear.Name = "cmdFairClear"
        Me.cmdFairClear.Size = New System.Drawing.Size(34, 20)
        Me.cmdFairClear.TabIndex = 17
        Me.cmdFairClear.Text = "..."
        Me.cmdFairClear.UseVisualStyleBackColor = True
        '
        'txtFairClear
        '
        Me.txtFairClear.Location = New System.Drawing.Point(8, 22)
        Me.txtFairClear.Name = "txtFairClear"
        Me.txtFairClear.Size = New System.Drawing.Size(338, 20)
        Me.txtFairClear.TabIndex = 16
        '
        'lblFairClear
        '
        Me.lblFairClear.AutoSize = True
        Me.lblFairClear.Location = New System.Drawing.Point(5, 6)
        Me.lblFairClear.Name = "lblFairClear"
        Me.lblFairClear.Size = New System.Drawing.Size(56, 13)
        Me.lblFairClear.TabIndex = 15
        Me.lblFairClear.Text = "Fair/Clear:"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.cmdSnow)
        Me.TabPage2.Controls.Add(Me.txtSnow)
        Me.TabPage2.Controls.Add(Me.lblSnow)
        Me.TabPage2.Controls.Add(Me.cmdFreezingRain)
        Me.TabPage2.Controls.Add(Me.txtFreezingRain)
        Me.TabPage2.Controls.Add(Me.lblFreezingRain)
        Me.TabPage2.Controls.Add(Me.cmdIcePelletsHail)
        Me.TabPage2.Controls.Add(Me.txtIcePelletsHail)
        Me.TabPage2.Controls.Add(Me.lblIcePelletsHail)
        Me.TabPage2.Controls.Add(Me.cmdSmoke)
        Me.TabPage2.Controls.Add(Me.txtSmoke)
        Me.TabPage2.Controls.Add(Me.lblSmoke)
        Me.TabPage2.Controls.Add(Me.cmdFogMist)
        Me.TabPage2.Controls.Add(Me.txtFogMist)
        Me.TabPage2.Controls.Add(Me.lblFogMist)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(390, 205)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Page 2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'cmdSnow
        '
        Me.cmdSnow.Location = New System.Drawing.Point(352, 178)
        Me.cmdSnow.Name = "cmdSnow"
        Me.cmdSnow.Size = New System.Drawing.Size(34, 20)
        Me.cmdSnow.TabIndex = 29
        Me.cmdSnow.Text = "..."
        Me.cmdSnow.UseVisualStyleBackColor = True
        '
        'txtSnow
        '
        Me.txtSnow.Location = New System.Drawing.Point(8, 178)
        Me.txtSnow.Name = "txtSnow"
        Me.txtSnow.Size = New System.Drawing.Size(338, 20)
        Me.txtSnow.TabIndex = 28
        '
        'lblSnow
        '
        Me.lblSnow.AutoSize = True
        Me.lblSnow.Location = New System.Drawing.Point(5, 162)
        Me.lblSnow.Name = "lblSnow"
        Me.lblSnow.Size = New System.Drawing.Size(37, 13)
        Me.lblSnow.TabIndex = 27
        Me.lblSnow.Text = "Snow:"
        '
        'cmdFreezingRain
        '
        Me.cmdFreezingRain.Location = New System.Drawing.Point(352, 139)
        Me.cmdFreezingRain.Name = "cmdFreezingRain"
        Me.cmdFreezingRain.Size = New System.Drawing.Size(34, 20)
        Me.cmdFreezingRain.TabIndex = 26
        Me.cmdFreezingRain.Text = "..."
        Me.cmdFreezingRain.UseVisualStyleBackColor = True
        '
        'txtFreezingRain
        '
        Me.txtFreezingRain.Location = New System.Drawing.Point(8, 139)
        Me.txtFreezingRain.Name = "txtFreezingRain"
        Me.txtFreezingRain.Size = New System.Drawing.Size(338, 20)
        Me.txtFreezingRain.TabIndex = 25
        '
        'lblFreezingRain
        '
        Me.lblFreezingRain.AutoSize = True
        Me.lblFreezingRain.Location = New System.Drawing.Point(5, 123)
        Me.lblFreezingRain.Name = "lblFreezingRain"
        Me.lblFreezingRain.Size = New System.Drawing.Size(75, 13)
        Me.lblFreezingRain.TabIndex = 24
        Me.lblFreezingRain.Text = "Freezing Rain:"
        '
        'cmdIcePelletsHail
        '
        Me.cmdIcePelletsHail.Location = New System.Drawing.Point(352, 100)
        Me.cmdIcePelletsHail.Name = "cmdIcePelletsHail"
        Me.cmdIcePelletsHail.Size = New System.Drawing.Size(34, 20)
        Me.cmdIcePelletsHail.TabIndex = 23
        Me.cmdIcePelletsHail.Text = "..."
        Me.cmdIcePelletsHail.UseVisualStyleBackColor = True
        '
        'txtIcePelletsHail
        '
        Me.txtIcePelletsHail.Location = New System.Drawing.Point(8, 100)
        Me.txtIcePelletsHail.Name = "txtIcePelletsHail"
        Me.txtIcePelletsHail.Size = New System.Drawing.Size(338, 20)
        Me.txtIcePelletsHail.TabIndex = 22
        '
        'lblIcePelletsHail
        '
        Me.lblIcePelletsHail.AutoSize = True
        Me.lblIcePelletsHail.Location = New System.Drawing.Point(5, 84)
        Me.lblIcePelletsHail.Name = "lblIcePelletsHail"
        Me.lblIcePelletsHail.Size = New System.Drawing.Size(82, 13)
        Me.lblIcePelletsHail.TabIndex = 21
        Me.lblIcePelletsHail.Text = "Ice Pellets/Hail:"
        '
        'cmdSmoke
        '
        Me.cmdSmoke.Location = New System.Drawing.Point(352, 61)
        Me.cmdSmoke.Name = "cmdSmoke"
        Me.cmdSmoke.Size = New System.Drawing.Size(34, 20)
        Me.cmdSmoke.TabIndex = 20
        Me.cmdSmoke.Text = "..."
        Me.cmdSmoke.UseVisualStyleBackColor = True
        '
        'txtSmoke
        '
        Me.txtSmoke.Location = New System.Drawing.Point(8, 61)
        Me.txtSmoke.Name = "txtSmoke"
        Me.txtSmoke.Size = New System.Drawing.Size(338, 20)
        Me.txtSmoke.TabIndex = 19
        '
        'lblSmoke
        '
        Me.lblSmoke.AutoSize = True
        Me.lblSmoke.Location = New System.Drawing.Point(5, 45)
        Me.lblSmoke.Name = "lblSmoke"
        Me.lblSmoke.Size = New System.Drawing.Size(43, 13)
        Me.lblSmoke.TabIndex = 18
        Me.lblSmoke.Text = "Smoke:"
        '
        'cmdFogMist
        '
        Me.cmdFogMist.Location = New System.Drawing.Point(352, 22)
        Me.cmdFogMist.Name = "cmdFogMist"
        Me.cmdFogMist.Size = New System.Drawing.Size(34, 20)
        Me.cmdFogMist.TabIndex = 17
        Me.cmdFogMist.Text = "..."
        Me.cmdFogMist.UseVisualStyleBackColor = True
        '
        'txtFogMist
        '
        Me.txtFogMist.Location = New System.Drawing.Point(8, 22)
        Me.txtFogMist.Name = "txtFogMist"
        Me.txtFogMist.Size = New System.Drawing.Size(338, 20)
        Me.txtFogMist.TabIndex = 16
        '
        'lblFogMist
        '
        Me.lblFogMist.AutoSize = True
        Me.lblFogMist.Location = New System.Drawing.Point(5, 6)
        Me.lblFogMist.Name = "lblFogMist"
        Me.lblFogMist.Size = New System.Drawing.Size(52, 13)
        Me.lblFogMist.TabIndex = 15
        Me.lblFogMist.Text = "Fog/Mist:"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.cmdHaze)
        Me.TabPage3.Controls.Add(Me.txtHaze)
        Me.TabPage3.Controls.Add(Me.lblHaze)
        Me.TabPage3.Controls.Add(Me.cmdDust)
        Me.TabPage3.Controls.Add(Me.txtDust)
        Me.TabPage3.Controls.Add(Me.lblDust)
        Me.TabPage3.Controls.Add(Me.cmdThunderstorm)
        Me.TabPage3.Controls.Add(Me.txtThunderstorm)
        Me.TabPage3.Controls.Add(Me.lblThunderstorm)
        Me.TabPage3.Controls.Add(Me.cmdRain)
        Me.TabPage3.Controls.Add(Me.txtRain)
        Me.TabPage3.Controls.Add(Me.lblRain)
        Me.TabPage3.Controls.Add(Me.cmdLightRain)
        Me.TabPage3.Controls.Add(Me.txtLightRain)
        Me.TabPage3.Controls.Add(Me.lblLightRain)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(390, 205)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Page 3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'cmdHaze
        '
        Me.cmdHaze.Location = New System.Drawing.Point(352, 178)
        Me.cmdHaze.Name = "cmdHaze"
        Me.cmdHaze.Size = New System.Drawing.Size(34, 20)
        Me.cmdHaze.TabIndex = 44
        Me.cmdHaze.Text = "..."
        Me.cmdHaze.UseVisualStyleBackColor = True
        '
        'txtHaze
        '
        Me.txtHaze.Location = New System.Drawing.Point(8, 178)
        Me.txtHaze.Name = "txtHaze"
        Me.txtHaze.Size = New System.Drawing.Size(338, 20)
        Me.txtHaze.TabIndex = 43
        '
        'lblHaze
        '
        Me.lblHaze.AutoSize = True
        Me.lblHaze.Location = New System.Drawing.Point(5, 162)
        Me.lblHaze.Name = "lblHaze"
        Me.lblHaze.Size = New System.Drawing.Size(35, 13)
        Me.lblHaze.TabIndex = 42
        Me.lblHaze.Text = "Haze:"
        '
        'cmdDust
        '
        Me.cmdDust.Location = New System.Drawing.Point(352, 139)
        Me.cmdDust.Name = "cmdDust"
        Me.cmdDust.Size = New System.Drawing.Size(34, 20)
        Me.cmdDust.TabIndex = 41
        Me.cmdDust.Text = "..."
        Me.cmdDust.UseVisualStyleBackColor = True
        '
        'txtDust
        '
        Me.txtDust.Location = New System.Drawing.Point(8, 139)
        Me.txtDust.Name = "txtDust"
        Me.txtDust.Size = New System.Drawing.Size(338, 20)
        Me.txtDust.TabIndex = 40
        '
        'lblDust
        '
        Me.lblDust.AutoSize = True
        Me.lblDust.Location = New System.Drawing.Point(5, 123)
        Me.lblDust.Name = "lblDust"
        Me.lblDust.Size = New System.Drawing.Size(32, 13)
        Me.lblDust.TabIndex = 39
        Me.lblDust.Text = "Dust:"
        '
        'cmdThunderstorm
        '
        Me.cmdThunderstorm.Location = New System.Drawing.Point(352, 100)
        Me.cmdThunderstorm.Name = "cmdThunderstorm"
        Me.cmdThunderstorm.Size = New System.Drawing.Size(34, 20)
        Me.cmdThunderstorm.TabIndex = 38
        Me.cmdThunderstorm.Text = "..."
        Me.cmdThunderstorm.UseVisualStyleBackColor = True
        '
        'txtThunderstorm
        '
        Me.txtThunderstorm.Location = New System.Drawing.Point(8, 100)
        Me.txtThunderstorm.Name = "txtThunderstorm"
        Me.txtThunderstorm.Size = New System.Drawing.Size(338, 20)
        Me.txtThunderstorm.TabIndex = 37
        '
        'lblThunderstorm
        '
        Me.lblThunderstorm.AutoSize = True
        Me.lblThunderstorm.Location = New System.Drawing.Point(5, 84)
        Me.lblThunderstorm.Name = "lblThunderstorm"
        Me.lblThunderstorm.Size = New System.Drawing.Size(75, 13)
        Me.lblThunderstorm.TabIndex = 36
        Me.lblThunderstorm.Text = "Thunderstorm:"
        '
        'cmdRain
        '
        Me.cmdRain.Location = New System.Drawing.Point(352, 61)
        Me.cmdRain.Name = "cmdRain"
        Me.cmdRain.Size = New System.Drawing.Size(34, 20)
        Me.cmdRain.TabIndex = 35
        Me.cmdRain.Text = "..."
        Me.cmdRain.UseVisualStyleBackColor = True
        '
        'txtRain
        '
        Me.txtRain.Location = New System.Drawing.Point(8, 61)
        Me.txtRain.Name = "txtRain"
        Me.txtRain.Size = New System.Drawing.Size(338, 20)
        Me.txtRain.TabIndex = 34
        '
        'lblRain
        '
        Me.lblRain.AutoSize = True
        Me.lblRain.Location = New System.Drawing.Point(5, 45)
        Me.lblRain.Name = "lblRain"
        Me.lblRain.Size = New System.Drawing.Size(32, 13)
        Me.lblRain.TabIndex = 33
        Me.lblRain.Text = "Rain:"
        '
        'cmdLightRain
        '
        Me.cmdLightRain.Location = New System.Drawing.Point(352, 22)
        Me.cmdLightRain.Name = "cmdLightRain"
        Me.cmdLightRain.Size = New System.Drawing.Size(34, 20)
        Me.cmdLightRain.TabIndex = 32
        Me.cmdLightRain.Text = "..."
        Me.cmdLightRain.UseVisualStyleBackColor = True
        '
        'txtLightRain
        '
        Me.txtLightRain.Location = New System.Drawing.Point(8, 22)
        Me.txtLightRain.Name = "txtLightRain"
        Me.txtLightRain.Size = New System.Drawing.Size(338, 20)
        Me.txtLightRain.TabIndex = 31
        '
        'lblLightRain
        '
        Me.lblLightRain.AutoSize = True
        Me.lblLightRain.Location = New System.Drawing.Point(5, 6)
        Me.lblLightRain.Name = "lblLightRain"
        Me.lblLightRain.Size = New System.Drawing.Size(58, 13)
        Me.lblLightRain.TabIndex = 30
        Me.lblLightRain.Text = "Light Rain:"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.cmdFunnelCloud)
        Me.TabPage4.Controls.Add(Me.txtFunnelCloud)
        Me.TabPage4.Controls.Add(Me.lblFunnelCloud)
        Me.TabPage4.Controls.Add(Me.cmdWindy)
        Me.TabPage4.Controls.Add(Me.txtWindy)
        Me.TabPage4.Controls.Add(Me.lblWindy)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(390, 205)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Page 4"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'cmdFunnelCloud
        '
        Me.cmdFunnelCloud.Location = New System.Drawing.Point(352, 61)
        Me.cmdFunnelCloud.Name = "cmdFunnelCloud"
        Me.cmdFunnelCloud.Size = New System.Drawing.Size(34, 20)
        Me.cmdFunnelCloud.TabIndex = 35
        Me.cmdFunnelCloud.Text = "..."
        Me.cmdFunnelCloud.UseVisualStyleBackColor = True
        '
        'txtFunnelCloud
        '
        Me.txtFunnelCloud.Location = New System.Drawing.Point(8, 61)
        Me.txtFunnelCloud.Name = "txtFunnelCloud"
        Me.txtFunnelCloud.Size = New System.Drawing.Size(338, 20)
        Me.txtFunnelCloud.TabIndex = 34
        '
        'lblFunnelCloud
        '
        Me.lblFunnelCloud.AutoSize = True
        Me.lblFunnelCloud.Location = New System.Drawing.Point(5, 45)
        Me.lblFunnelCloud.Name = "lblFunnelCloud"
        Me.lblFunnelCloud.Size = New System.Drawing.Size(72, 13)
        Me.lblFunnelCloud.TabIndex = 33
        Me.lblFunnelCloud.Text = "Funnel Cloud:"
        '
        'cmdWindy
        '
        Me.cmdWindy.Location = New System.Drawing.Point(352, 22)
        Me.cmdWindy.Name = "cmdWindy"
        Me.cmdWindy.Size = New System.Drawing.Size(34, 20)
        Me.cmdWindy.TabIndex = 32
        Me.cmdWindy.Text = "..."
        Me.cmdWindy.UseVisualStyleBackColor = True
        '
        'txtWindy
        '
        Me.txtWindy.Location = New System.Drawing.Point(8, 22)
        Me.txtWindy.Name = "txtWindy"
        Me.txtWindy.Size = New System.Drawing.Size(338, 20)
        Me.txtWindy.TabIndex = 31
        '
        'lblWindy
        '
        Me.lblWindy.AutoSize = True
        Me.lblWindy.Location = New System.Drawing.Point(5, 6)
        Me.lblWindy.Name = "lblWindy"
        Me.lblWindy.Size = New System.Drawing.Size(40, 13)
        Me.lblWindy.TabIndex = 30
        Me.lblWindy.Text = "Windy:"
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.Filter = "Image Files (*.jpg, *.jpeg, *.gif, *.bmp, *.png)|*.jpg;*.jpeg;*.gif;*.bmp;*.png|JPE" & _
            "G Files ( *.jpg;*.jpeg )|*.jpg;*.jpeg|GIF Files ( *.gif )|*.gif|BMP Files ( *.bm" & _
            "p )|*.bmp|PNG Files ( *.png )|*.png"
        Me.OpenFileDialog.Title = "Select a Wallpaper"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(18, 239)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdApply
        '
        Me.cmdApply.Location = New System.Drawing.Point(131, 239)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 3
        Me.cmdApply.Text = "&Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'frmSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 280)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.grpWallpapers)
        Me.Controls.Add(Me.grpWeatherInfo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "AccuWallpaper Settings"
        Me.grpWeatherInfo.ResumeLayout(False)
        Me.grpWallpapers.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpWeatherInfo As System.Windows.Forms.GroupBox
    Friend WithEvents lstState As System.Windows.Forms.ComboBox
    Friend WithEvents lstWeatherStation As System.Windows.Forms.ListBox
    Friend WithEvents grpWallpapers As System.Windows.Forms.GroupBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents cmdSnow As System.Windows.Forms.Button
    Friend WithEvents txtSnow As System.Windows.Forms.TextBox
    Friend WithEvents lblSnow As System.Windows.Forms.Label
    Friend WithEvents cmdFreezingRain As System.Windows.Forms.Button
    Friend WithEvents txtFreezingRain As System.Windows.Forms.TextBox
    Friend WithEvents lblFreezingRain As System.Windows.Forms.Label
    Friend WithEvents cmdIcePelletsHail As System.Windows.Forms.Button
    Friend WithEvents txtIcePelletsHail As System.Windows.Forms.TextBox
    Friend WithEvents lblIcePelletsHail As System.Windows.Forms.Label
    Friend WithEvents cmdSmoke As System.Windows.Forms.Button
    Friend WithEvents txtSmoke As System.Windows.Forms.TextBox
    Friend WithEvents lblSmoke As System.Windows.Forms.Label
    Friend WithEvents cmdFogMist As System.Windows.Forms.Button
    Friend WithEvents txtFogMist As System.Windows.Forms.TextBox
    Friend WithEvents lblFogMist As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents cmdHaze As System.Windows.Forms.Button
    Friend WithEvents txtHaze As System.Windows.Forms.TextBox
    Friend WithEvents lblHaze As System.Windows.Forms.Label
    Friend WithEvents cmdDust As System.Windows.Forms.Button
    Friend WithEvents txtDust As System.Windows.Forms.TextBox
    Friend WithEvents lblDust As System.Windows.Forms.Label
    Friend WithEvents cmdThunderstorm As System.Windows.Forms.Button
    Friend WithEvents txtThunderstorm As System.Windows.Forms.TextBox
    Friend WithEvents lblThunderstorm As System.Windows.Forms.Label
    Friend WithEvents cmdRain As System.Windows.Forms.Button
    Friend WithEvents txtRain As System.Windows.Forms.TextBox
    Friend WithEvents lblRain As System.Windows.Forms.Label
    Friend WithEvents cmdLightRain As System.Windows.Forms.Button
    Friend WithEvents txtLightRain As System.Windows.Forms.TextBox
    Friend WithEvents lblLightRain As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents cmdFunnelCloud As System.Windows.Forms.Button
    Friend WithEvents txtFunnelCloud As System.Windows.Forms.TextBox
    Friend WithEvents lblFunnelCloud As System.Windows.Forms.Label
    Friend WithEvents cmdWindy As System.Windows.Forms.Button
    Friend WithEvents txtWindy As System.Windows.Forms.TextBox
    Friend WithEvents lblWindy As System.Windows.Forms.Label
    Friend WithEvents cmdOvercast As System.Windows.Forms.Button
    Friend WithEvents txtOvercast As System.Windows.Forms.TextBox
    Friend WithEvents lblOvercast As System.Windows.Forms.Label
    Friend WithEvents cmdMostlyCloudy As System.Windows.Forms.Button
    Friend WithEvents txtMostlyCloudy As System.Windows.Forms.TextBox
    Friend WithEvents lblMostlyCloudy As System.Windows.Forms.Label
    Friend WithEvents cmdPartlyCloudy As System.Windows.Forms.Button
    Friend WithEvents txtPartlyCloudy As System.Windows.Forms.TextBox
    Friend WithEvents lblPartlyCloudy As System.Windows.Forms.Label
    Friend WithEvents cmdAFewClouds As System.Windows.Forms.Button
    Friend WithEvents txtAFewClouds As System.Windows.Forms.TextBox
    Friend WithEvents lblAFewClouds As System.Windows.Forms.Label
    Friend WithEvents cmdFairClear As System.Windows.Forms.Button
    Friend WithEvents txtFairClear As System.Windows.Forms.TextBox
    Friend WithEvents lblFairClear As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdApply As System.Windows.Forms.Button
    Friend WithEvents cmdDefaultWallpapers As System.Windows.Forms.Button
End Class
