<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.lblPeak = New System.Windows.Forms.Label()
        Me.LabelGust = New System.Windows.Forms.Label()
        Me.lblGust = New System.Windows.Forms.Label()
        Me.LabelPressure = New System.Windows.Forms.Label()
        Me.lblPressure = New System.Windows.Forms.Label()
        Me.labelBrightness = New System.Windows.Forms.Label()
        Me.labelRain = New System.Windows.Forms.Label()
        Me.labelConditions = New System.Windows.Forms.Label()
        Me.labelDew = New System.Windows.Forms.Label()
        Me.labelHumidity = New System.Windows.Forms.Label()
        Me.labelWindSpeed = New System.Windows.Forms.Label()
        Me.labelAmbient = New System.Windows.Forms.Label()
        Me.labelSky = New System.Windows.Forms.Label()
        Me.lblBrightness = New System.Windows.Forms.Label()
        Me.lblCurrentRain = New System.Windows.Forms.Label()
        Me.lblDew = New System.Windows.Forms.Label()
        Me.lblHumidity = New System.Windows.Forms.Label()
        Me.lblWind = New System.Windows.Forms.Label()
        Me.lblCondition = New System.Windows.Forms.Label()
        Me.lblAmbient = New System.Windows.Forms.Label()
        Me.lblSky = New System.Windows.Forms.Label()
        Me.labelDriverId = New System.Windows.Forms.Label()
        Me.buttonConnect = New System.Windows.Forms.Button()
        Me.buttonChoose = New System.Windows.Forms.Button()
        Me.TimerPoll = New System.Windows.Forms.Timer(Me.components)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomizeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblLux = New System.Windows.Forms.Label()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblPeak
        '
        Me.lblPeak.AutoSize = True
        Me.lblPeak.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPeak.Location = New System.Drawing.Point(209, 117)
        Me.lblPeak.Name = "lblPeak"
        Me.lblPeak.Size = New System.Drawing.Size(158, 12)
        Me.lblPeak.TabIndex = 73
        Me.lblPeak.Text = "(peak gust over last 2 minutes in m/s)"
        Me.lblPeak.Visible = False
        '
        'LabelGust
        '
        Me.LabelGust.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelGust.Location = New System.Drawing.Point(118, 115)
        Me.LabelGust.Name = "LabelGust"
        Me.LabelGust.Size = New System.Drawing.Size(75, 16)
        Me.LabelGust.TabIndex = 72
        Me.LabelGust.Text = "N/A"
        '
        'lblGust
        '
        Me.lblGust.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGust.Location = New System.Drawing.Point(36, 115)
        Me.lblGust.Name = "lblGust"
        Me.lblGust.Size = New System.Drawing.Size(83, 16)
        Me.lblGust.TabIndex = 71
        Me.lblGust.Text = "Wind Gust:"
        '
        'LabelPressure
        '
        Me.LabelPressure.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelPressure.Location = New System.Drawing.Point(118, 190)
        Me.LabelPressure.Name = "LabelPressure"
        Me.LabelPressure.Size = New System.Drawing.Size(75, 16)
        Me.LabelPressure.TabIndex = 70
        Me.LabelPressure.Text = "N/A"
        '
        'lblPressure
        '
        Me.lblPressure.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPressure.Location = New System.Drawing.Point(36, 190)
        Me.lblPressure.Name = "lblPressure"
        Me.lblPressure.Size = New System.Drawing.Size(83, 16)
        Me.lblPressure.TabIndex = 69
        Me.lblPressure.Text = "Baro:"
        '
        'labelBrightness
        '
        Me.labelBrightness.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelBrightness.Location = New System.Drawing.Point(118, 175)
        Me.labelBrightness.Name = "labelBrightness"
        Me.labelBrightness.Size = New System.Drawing.Size(75, 16)
        Me.labelBrightness.TabIndex = 68
        Me.labelBrightness.Text = "N/A"
        '
        'labelRain
        '
        Me.labelRain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelRain.Location = New System.Drawing.Point(118, 160)
        Me.labelRain.Name = "labelRain"
        Me.labelRain.Size = New System.Drawing.Size(75, 16)
        Me.labelRain.TabIndex = 67
        Me.labelRain.Text = "N/A"
        '
        'labelConditions
        '
        Me.labelConditions.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelConditions.Location = New System.Drawing.Point(118, 85)
        Me.labelConditions.Name = "labelConditions"
        Me.labelConditions.Size = New System.Drawing.Size(75, 16)
        Me.labelConditions.TabIndex = 66
        Me.labelConditions.Text = "N/A"
        '
        'labelDew
        '
        Me.labelDew.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelDew.Location = New System.Drawing.Point(118, 145)
        Me.labelDew.Name = "labelDew"
        Me.labelDew.Size = New System.Drawing.Size(75, 16)
        Me.labelDew.TabIndex = 65
        Me.labelDew.Text = "N/A"
        '
        'labelHumidity
        '
        Me.labelHumidity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelHumidity.Location = New System.Drawing.Point(118, 130)
        Me.labelHumidity.Name = "labelHumidity"
        Me.labelHumidity.Size = New System.Drawing.Size(75, 16)
        Me.labelHumidity.TabIndex = 64
        Me.labelHumidity.Text = "N/A"
        '
        'labelWindSpeed
        '
        Me.labelWindSpeed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelWindSpeed.Location = New System.Drawing.Point(118, 100)
        Me.labelWindSpeed.Name = "labelWindSpeed"
        Me.labelWindSpeed.Size = New System.Drawing.Size(75, 16)
        Me.labelWindSpeed.TabIndex = 63
        Me.labelWindSpeed.Text = "N/A"
        '
        'labelAmbient
        '
        Me.labelAmbient.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelAmbient.Location = New System.Drawing.Point(118, 55)
        Me.labelAmbient.Name = "labelAmbient"
        Me.labelAmbient.Size = New System.Drawing.Size(75, 16)
        Me.labelAmbient.TabIndex = 62
        Me.labelAmbient.Text = "N/A"
        '
        'labelSky
        '
        Me.labelSky.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelSky.Location = New System.Drawing.Point(118, 70)
        Me.labelSky.Name = "labelSky"
        Me.labelSky.Size = New System.Drawing.Size(75, 16)
        Me.labelSky.TabIndex = 61
        Me.labelSky.Text = "N/A"
        '
        'lblBrightness
        '
        Me.lblBrightness.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBrightness.Location = New System.Drawing.Point(36, 175)
        Me.lblBrightness.Name = "lblBrightness"
        Me.lblBrightness.Size = New System.Drawing.Size(83, 16)
        Me.lblBrightness.TabIndex = 59
        Me.lblBrightness.Text = "Brightness:"
        '
        'lblCurrentRain
        '
        Me.lblCurrentRain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCurrentRain.Location = New System.Drawing.Point(36, 160)
        Me.lblCurrentRain.Name = "lblCurrentRain"
        Me.lblCurrentRain.Size = New System.Drawing.Size(83, 16)
        Me.lblCurrentRain.TabIndex = 58
        Me.lblCurrentRain.Text = "Rain:"
        '
        'lblDew
        '
        Me.lblDew.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDew.Location = New System.Drawing.Point(36, 145)
        Me.lblDew.Name = "lblDew"
        Me.lblDew.Size = New System.Drawing.Size(83, 16)
        Me.lblDew.TabIndex = 57
        Me.lblDew.Text = "Dew Point:"
        '
        'lblHumidity
        '
        Me.lblHumidity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHumidity.Location = New System.Drawing.Point(36, 130)
        Me.lblHumidity.Name = "lblHumidity"
        Me.lblHumidity.Size = New System.Drawing.Size(83, 16)
        Me.lblHumidity.TabIndex = 56
        Me.lblHumidity.Text = "Humidity:"
        '
        'lblWind
        '
        Me.lblWind.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWind.Location = New System.Drawing.Point(36, 100)
        Me.lblWind.Name = "lblWind"
        Me.lblWind.Size = New System.Drawing.Size(83, 16)
        Me.lblWind.TabIndex = 55
        Me.lblWind.Text = "Wind Speed:"
        '
        'lblCondition
        '
        Me.lblCondition.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCondition.Location = New System.Drawing.Point(36, 85)
        Me.lblCondition.Name = "lblCondition"
        Me.lblCondition.Size = New System.Drawing.Size(83, 16)
        Me.lblCondition.TabIndex = 54
        Me.lblCondition.Text = "Cloud Cover:"
        '
        'lblAmbient
        '
        Me.lblAmbient.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAmbient.Location = New System.Drawing.Point(36, 55)
        Me.lblAmbient.Name = "lblAmbient"
        Me.lblAmbient.Size = New System.Drawing.Size(83, 16)
        Me.lblAmbient.TabIndex = 53
        Me.lblAmbient.Text = "Ambient Temp:"
        '
        'lblSky
        '
        Me.lblSky.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSky.Location = New System.Drawing.Point(36, 70)
        Me.lblSky.Name = "lblSky"
        Me.lblSky.Size = New System.Drawing.Size(83, 16)
        Me.lblSky.TabIndex = 52
        Me.lblSky.Text = "Sky Temp:"
        '
        'labelDriverId
        '
        Me.labelDriverId.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelDriverId.Location = New System.Drawing.Point(36, 225)
        Me.labelDriverId.Name = "labelDriverId"
        Me.labelDriverId.Size = New System.Drawing.Size(157, 21)
        Me.labelDriverId.TabIndex = 51
        Me.labelDriverId.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'buttonConnect
        '
        Me.buttonConnect.Location = New System.Drawing.Point(388, 84)
        Me.buttonConnect.Name = "buttonConnect"
        Me.buttonConnect.Size = New System.Drawing.Size(72, 23)
        Me.buttonConnect.TabIndex = 50
        Me.buttonConnect.Text = "Start"
        Me.buttonConnect.UseVisualStyleBackColor = True
        '
        'buttonChoose
        '
        Me.buttonChoose.Location = New System.Drawing.Point(388, 51)
        Me.buttonChoose.Name = "buttonChoose"
        Me.buttonChoose.Size = New System.Drawing.Size(72, 23)
        Me.buttonChoose.TabIndex = 49
        Me.buttonChoose.Text = "Choose"
        Me.buttonChoose.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(208, 229)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(0, 13)
        Me.Label4.TabIndex = 74
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(489, 24)
        Me.MenuStrip1.TabIndex = 75
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CustomizeToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.ToolsToolStripMenuItem.Text = "&Options"
        '
        'CustomizeToolStripMenuItem
        '
        Me.CustomizeToolStripMenuItem.Image = My.Resources.Resources._005__2_
        Me.CustomizeToolStripMenuItem.Name = "CustomizeToolStripMenuItem"
        Me.CustomizeToolStripMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.CustomizeToolStripMenuItem.Text = "&Settings"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContentsToolStripMenuItem, Me.toolStripSeparator5, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'ContentsToolStripMenuItem
        '
        Me.ContentsToolStripMenuItem.Image = My.Resources.Resources._003
        Me.ContentsToolStripMenuItem.Name = "ContentsToolStripMenuItem"
        Me.ContentsToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.ContentsToolStripMenuItem.Text = "&Contents"
        '
        'toolStripSeparator5
        '
        Me.toolStripSeparator5.Name = "toolStripSeparator5"
        Me.toolStripSeparator5.Size = New System.Drawing.Size(119, 6)
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Image = My.Resources.Resources._019
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.AboutToolStripMenuItem.Text = "&About..."
        '
        'lblLux
        '
        Me.lblLux.AutoSize = True
        Me.lblLux.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLux.Location = New System.Drawing.Point(209, 177)
        Me.lblLux.Name = "lblLux"
        Me.lblLux.Size = New System.Drawing.Size(103, 12)
        Me.lblLux.TabIndex = 76
        Me.lblLux.Text = "(estimated value in Lux)"
        Me.lblLux.Visible = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(489, 267)
        Me.Controls.Add(Me.lblLux)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblPeak)
        Me.Controls.Add(Me.LabelGust)
        Me.Controls.Add(Me.lblGust)
        Me.Controls.Add(Me.LabelPressure)
        Me.Controls.Add(Me.lblPressure)
        Me.Controls.Add(Me.labelBrightness)
        Me.Controls.Add(Me.labelRain)
        Me.Controls.Add(Me.labelConditions)
        Me.Controls.Add(Me.labelDew)
        Me.Controls.Add(Me.labelHumidity)
        Me.Controls.Add(Me.labelWindSpeed)
        Me.Controls.Add(Me.labelAmbient)
        Me.Controls.Add(Me.labelSky)
        Me.Controls.Add(Me.lblBrightness)
        Me.Controls.Add(Me.lblCurrentRain)
        Me.Controls.Add(Me.lblDew)
        Me.Controls.Add(Me.lblHumidity)
        Me.Controls.Add(Me.lblWind)
        Me.Controls.Add(Me.lblCondition)
        Me.Controls.Add(Me.lblAmbient)
        Me.Controls.Add(Me.lblSky)
        Me.Controls.Add(Me.labelDriverId)
        Me.Controls.Add(Me.buttonConnect)
        Me.Controls.Add(Me.buttonChoose)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SkyAlert Observing Conditions"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents lblPeak As System.Windows.Forms.Label
    Private WithEvents LabelGust As System.Windows.Forms.Label
    Private WithEvents lblGust As System.Windows.Forms.Label
    Private WithEvents LabelPressure As System.Windows.Forms.Label
    Private WithEvents lblPressure As System.Windows.Forms.Label
    Private WithEvents labelBrightness As System.Windows.Forms.Label
    Private WithEvents labelRain As System.Windows.Forms.Label
    Private WithEvents labelConditions As System.Windows.Forms.Label
    Private WithEvents labelDew As System.Windows.Forms.Label
    Private WithEvents labelHumidity As System.Windows.Forms.Label
    Private WithEvents labelWindSpeed As System.Windows.Forms.Label
    Private WithEvents labelAmbient As System.Windows.Forms.Label
    Private WithEvents labelSky As System.Windows.Forms.Label
    Private WithEvents lblBrightness As System.Windows.Forms.Label
    Private WithEvents lblCurrentRain As System.Windows.Forms.Label
    Private WithEvents lblDew As System.Windows.Forms.Label
    Private WithEvents lblHumidity As System.Windows.Forms.Label
    Private WithEvents lblWind As System.Windows.Forms.Label
    Private WithEvents lblCondition As System.Windows.Forms.Label
    Private WithEvents lblAmbient As System.Windows.Forms.Label
    Private WithEvents lblSky As System.Windows.Forms.Label
    Private WithEvents labelDriverId As System.Windows.Forms.Label
    Private WithEvents buttonConnect As System.Windows.Forms.Button
    Private WithEvents buttonChoose As System.Windows.Forms.Button
    Friend WithEvents TimerPoll As System.Windows.Forms.Timer
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomizeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents lblLux As System.Windows.Forms.Label

End Class
