Imports System.ComponentModel
Imports ASCOM.Utilities
Imports ASCOM.DriverAccess

''' <summary>
''' Main window. The timer ticks every second and the driver is read only when the tick count
''' reaches the poll interval set on Form2.
''' </summary>
Public Class Form1

   Public obs As ObservingConditions      'Define form wide Observing Conditions variable
   Public tCounter As Integer      'Define a wide variable that can be used to count seconds between polling
   Public btnToggle As Integer    'Variable used to control starting and stopping of polling
   Public pathName As String  'Variable used to point to user settings file location
   Public dataFile As String  'Variable used to point to data collection file

   Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
       Try
           'Verify that the user settings folder exists 
           If My.Computer.FileSystem.DirectoryExists _
           (My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Gallavex\SkyAlertConditions") = False Then
               My.Computer.FileSystem.CreateDirectory _
                   (My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Gallavex\SkyAlertConditions")  'Create directory if not found
           End If
           pathName = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Gallavex\SkyAlertConditions" 'Set the user settings folder path
           dataFile = My.Settings.dfile  'Fetch the name of the data collection file if found in Settings
           ' The checkbox is enabled only when a file name has been saved, so writing cannot be
           ' switched on without a target file.
           If dataFile <> "" Then Form2.ckbxDataFile.Enabled = True 'Enable the checkbox to begin the writing of the datafile
       Catch ex As Exception
           MessageBox.Show(ex.ToString, "SkyAlert Observing Conditions", MessageBoxButtons.OK, MessageBoxIcon.Error)
       End Try
       ' This is outside the Try, so Start stays disabled even if creating the folder fails.
       buttonConnect.Enabled = False 'Disable the form button until after driver selection has been completed

   End Sub

   Private Sub buttonChoose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonChoose.Click
       Try      'Get the ASCOM driver choice from the user and create and set the variables.
           Dim chooser As New Chooser()  'Create a choose utility from the ASCOM utilities dll
           chooser.DeviceType = "ObservingConditions"  'Send the value of ObservingConditions to the user for choosing
           My.Settings.bwf = chooser.Choose(My.Settings.bwf)  'Collect the returned choice form the user and save as a user variable
           ' After a choice, Choose stays disabled until polling is paused.
           buttonConnect.Enabled = True  'Enable the start button to begin activity
           buttonChoose.Enabled = False  'Disable the choose driver button
       Catch ex As Exception
       End Try

   End Sub

   Private Sub buttonConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonConnect.Click
       ' btnToggle only ever holds 0 or 1. The first click makes it 1 and starts polling; the
       ' next click makes it 2, which is reset to 0 and pauses.
       btnToggle += 1
       If btnToggle > 1 Then
           btnToggle = 0
           buttonConnect.Text = "Start"
           ' Pausing only stops the timer. The driver stays connected until the next Start, which
           ' disconnects it and replaces obs with a new instance.
           TimerPoll.Enabled = False
           buttonChoose.Enabled = True
       Else
           buttonConnect.Text = "Pause"
           buttonChoose.Enabled = False
           Begin()
       End If
   End Sub
   Public Sub Begin()
       Try
           If obs IsNot Nothing Then  'Release the driver of the previous Start before a new one is created
               obs.Connected = False
               obs.Dispose()
           End If
           obs = New ObservingConditions(My.Settings.bwf)  'Create the Observing Conditions driver variable. It will be known globally and only once.
           obs.Connected = True  'Begin polling the driver. Connection to the some drivers is what starts the updating
           labelDriverId.Text = obs.Name   'Observing Conditions variables show the ASCOM driver name
           lblPeak.Visible = True  'Added simply to make the peak wind gust label visiable for this application.
           lblLux.Visible = True ' Makes the estimated value in Lux statement visible
           ' Start is called before the timer is enabled, so the first readings appear at once
           ' instead of after a full interval. tCounter is not reset here, so after a pause the
           ' countdown carries on from the previous count.
           Start() 'Call the procedure used to both display and collect values based on data polling results.
           TimerPoll.Interval = 1000 'Set the system timer to generate an event every second
           TimerPoll.Enabled = True  'Enable the timer after frequency has been set
       Catch ex As Exception
           MessageBox.Show(ex.Message, "SkyAlert Observing Conditions", MessageBoxButtons.OK, MessageBoxIcon.Error)
           btnToggle = 0  'The driver could not be started, so the button offers Start again
           buttonConnect.Text = "Start"
           buttonChoose.Enabled = True
       End Try
   End Sub

   Private Sub TimerPoll_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerPoll.Tick
       'Using a counter instead of a exception will display an accurate user poll update time
       tCounter += 1 'Increment the global seconds variable.
       ' Using >= rather than = means that lowering the interval on Form2 below the current count
       ' still triggers a poll on the next tick.
       If tCounter >= Form2.nmUpDnPoll.Value Then 'Compare the value in the global variable to the value set by the user
           Start()   'Poll the Driver for updates
           tCounter = 0 'Reset the global counter to zero and begin again
       End If
       ' Example: with an interval of 10 and tCounter at 3, this shows "Next update in 7
       ' seconds". Right after a poll, tCounter is 0 and it shows 10.
       Label4.Text = "Next update in " & Math.Abs(tCounter - Form2.nmUpDnPoll.Value) & " seconds"  'Display a countdown to the next update
   End Sub

   ''' <summary>
   ''' Reads every driver value into the labels. A failure in a read that is not wrapped jumps to
   ''' the outer Catch, which skips the remaining reads and the file write and shows a message on
   ''' every poll.
   ''' </summary>
   Public Sub Start()
       Try
           'Populate the main form with the values that have been collected from the ASCOM driver 
           labelAmbient.Text = obs.Temperature.ToString & Chr(176) & " C"  'Get the Temperature
           labelSky.Text = obs.SkyTemperature.ToString & Chr(176) & " C" 'Get the sky temperature
           labelConditions.Text = obs.CloudCover.ToString & "%"  'Get the sky condition 
           ' Example: 3.14159 m/s is shown as 3.14.
           labelWindSpeed.Text = Math.Round(obs.WindSpeed, 2).ToString & " m/s"  'Get the wind speed
           ' This read has its own Try so that a driver without the value leaves the label at
           ' "N/A" and the remaining reads still run.
           Try
               LabelGust.Text = obs.WindGust.ToString & " m/s"  'Not all drivers provide this value
           Catch ex As Exception

           End Try
           labelHumidity.Text = obs.Humidity.ToString & "%"  'Get the humidity
           labelDew.Text = obs.DewPoint.ToString & Chr(176) & " C"  'Get the dew point
           labelRain.Text = obs.RainRate.ToString & " mm/hr"  'Get the rain rate
           'The next value returns the sky brightness not in the units provided by the driver or ASCOM but the units used by the SkyAlert device (lux). That is why this value is 
           'encapsulated in a Catch header. The driver ASCOM selection window provides the correct units for this Sky brightness reading. 
           Try
               labelBrightness.Text = obs.SkyBrightness.ToString & " lux" 'Get the sky brightness
           Catch ex As Exception

           End Try
           ' This read has its own Try for the same reason: the label stays "N/A" if the driver
           ' lacks pressure.
           Try
               ' Example: 1013.27 hPa is shown as 1013.3.
               LabelPressure.Text = Math.Round(obs.Pressure, 1).ToString & " hPa" 'Get the barometric pressure
           Catch ex As Exception

           End Try
           ' This must run after all labels are set, because the file is built from the label
           ' text.
           Try
               WriteDataFile() 'Triggered if the checkbox is set. Can be enabled or disabled at will, start and stop polling results to a data file wich can be graphed
           Catch ex As Exception
               MessageBox.Show(ex.ToString)
           End Try
       Catch ex As Exception
           MessageBox.Show(ex.ToString)
       End Try

   End Sub

   Public Sub WriteDataFile()
       'Define and declare local variables
       Dim toWrite As String
       Try  'Set up a form of exception trap
           If Form2.ckbxDataFile.Checked = True Then 'Only if the check box is checked write out a data file
               'Create a string of data labels and values from the form for wrighting into the 
               'data file
               Dim textPre(41) As String
               ' The file holds a timestamp line followed by one "caption value" line per
               ' reading, for example "Ambient Temp: 12.5° C".
               textPre(0) = Now.ToString
               textPre(1) = vbCrLf
               textPre(2) = lblAmbient.Text
               textPre(3) = " "
               textPre(4) = labelAmbient.Text
               textPre(5) = vbCrLf
               textPre(6) = lblSky.Text
               textPre(7) = " "
               textPre(8) = labelSky.Text
               textPre(9) = vbCrLf
               textPre(10) = lblCondition.Text
               textPre(11) = " "
               textPre(12) = labelConditions.Text
               textPre(13) = vbCrLf
               textPre(14) = lblWind.Text
               textPre(15) = " "
               textPre(16) = labelWindSpeed.Text
               textPre(17) = vbCrLf
               textPre(18) = lblGust.Text
               textPre(19) = " "
               textPre(20) = LabelGust.Text
               textPre(21) = vbCrLf
               textPre(22) = lblHumidity.Text
               textPre(23) = " "
               textPre(24) = labelHumidity.Text
               textPre(25) = vbCrLf
               textPre(26) = lblDew.Text
               textPre(27) = " "
               textPre(28) = labelDew.Text
               textPre(29) = vbCrLf
               textPre(30) = lblCurrentRain.Text
               textPre(31) = " "
               textPre(32) = labelRain.Text
               textPre(33) = vbCrLf
               textPre(34) = lblBrightness.Text
               textPre(35) = " "
               textPre(36) = labelBrightness.Text
               textPre(37) = vbCrLf
               textPre(38) = lblPressure.Text
               textPre(39) = " "
               textPre(40) = LabelPressure.Text
               textPre(41) = vbCrLf
               toWrite = String.Concat(textPre)

               If pathName <> "" Then  'If file name path is given then write to that file
                   ' Append is False, so each poll overwrites the file and it only ever holds the
                   ' latest readings.
                   My.Computer.FileSystem.WriteAllText(dataFile, toWrite, False) 'Write the data file
               End If
           End If
       Catch ex As Exception
           Throw  'Hand the failure to the caller, which shows it
       End Try

   End Sub

   Private Sub CustomizeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomizeToolStripMenuItem.Click
       Form2.Visible = True  'Display the Program settings form
   End Sub

   Private Sub ContentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContentsToolStripMenuItem.Click
       Try
           System.Diagnostics.Process.Start("http://gallavex.example/SkyAlert_Observing_Guide_Help/Introduction.html") 'View the program help files on the web site
       Catch ex As Win32Exception

           ' Only this error code shows a message. Any other Win32Exception is ignored.
           If ex.ErrorCode = -2147467259 Then
               MessageBox.Show(ex.Message)
           End If
       Catch ex As Exception
           MessageBox.Show(ex.Message)
       End Try

   End Sub

   Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
       Form3.Visible = True  'Display the about form for this application
   End Sub
End Class
