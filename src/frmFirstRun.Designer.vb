<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFirstRun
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFirstRun))
        Me.grpThankYou = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lstState = New System.Windows.Forms.ComboBox
        Me.lstWeatherStation = New System.Windows.Forms.ListBox
        Me.cmdOK = New System.Windows.Forms.Button
        Me.lblState = New System.Windows.Forms.Label
        Me.grpThankYou.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpThankYou
        '
        Me.grpThankYou.AutoSize = True
        Me.grpThankYou.Controls.Add(Me.Label1)
        Me.grpThankYou.Location = New System.Drawing.Point(12, 12)
        Me.grpThankYou.Name = "grpThankYou"
        Me.grpThankYou.Size = New System.Drawing.Size(255, 158)
        Me.grpThankYou.TabIndex = 0
        Me.grpThankYou.TabStop = False
        Me.grpThankYou.Text = "Introduction"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(243, 126)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'lstState
        '
        Me.lstState.FormattingEnabled = True
        Me.lstState.Items.AddRange(New Object() {"Alabama", "Alaska", "Arizona", "Arkansas", "California", "Colorado", "Connecticut", "Delaware", "Florida", "Georgia", "Hawaii", "Idaho", "Illinois", "Indiana", "Iowa", "Kansas", "Kentucky", "Louisiana", "Maine", "Maryland", "Massachusetts", "Michigan", "Minnesota", "Mississippi", "Missouri", "Montana", "Nebraska", "Nevada", "New Hampshire", "New Jersey", "New Mexico", "New York", "North Carolina", "North Dakota", "Ohio", "Oklahoma", "Oregon", "Pennsylvania", "Rhode Island", "South Carolina", "South Dakota", "Tennessee", "Texas", "Utah", "Vermont", "Virginia", "Washington", "West Virginia", "Wisconsin", "Wyoming"})
        Me.lstState.Location = New System.Drawing.Point(53, 182)
        Me.lstState.Name = "lstState"
        Me.lstState.Size = New System.Drawing.Size(214, 21)
        Me.lstState.TabIndex = 1
        '
        'lstWeatherStation
        '
        Me.lstWeatherStation.FormattingEnabled = True
        Me.lstWeatherStation.Location = New System.Drawing.Point(12, 214)
        Me.lstWeatherStation.Name = "lstWeatherStation"
        Me.lstWeatherStation.Size = New System.Drawing.Size(255, 186)
        Me.lstWeatherStation.Sorted = True
        Me.lstWeatherStation.TabIndex = 2
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(12, 409)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(255, 23)
        Me.cmdOK.TabIndex = 3
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'lblState
        '
        Me.lblState.AutoSize = True
        Me.lblState.Location = New System.Drawing.Point(12, 185)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(35, 13)
        Me.lblState.TabIndex = 4
        Me.lblState.Text = "State:"
        '
        'frmFirstRun
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(279, 442)
        Me.Controls.Add(Me.lblState)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.lstWeatherStation)
        Me.Controls.Add(Me.lstState)
        Me.Controls.Add(Me.grpThankYou)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmFirstRun"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "AccuWallpaper - First Run"
        Me.grpThankYou.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpThankYou As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lstState As System.Windows.Forms.ComboBox
    Friend WithEvents lstWeatherStation As System.Windows.Forms.ListBox
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents lblState As System.Windows.Forms.Label
End Class
