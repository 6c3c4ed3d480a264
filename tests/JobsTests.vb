''' <summary>
''' The jobs of the program, each through Form1 and the default instances that My.MyApplication
''' starts it with. Modal windows are answered from a timer, as a user would, so none stays open.
''' </summary>
Public Class JobsTests

    ''' <summary>
    ''' Each reading sits on its own "|"-separated line, which WriteReadings turns into a file line.
    ''' The values show the rounding the tests expect: WindSpeed 3.14159 appears as "3.14 m/s" and
    ''' Pressure 1013.27 as "1013.3 hPa".
    ''' </summary>
    Private Const AllReadings As String = "Temperature=12.5|SkyTemperature=-18|CloudCover=20|WindSpeed=3.14159|WindGust=7.2|Humidity=55|DewPoint=4.1|RainRate=0|SkyBrightness=1200|Pressure=1013.27"
    ''' <summary>
    ''' The labels are in the same sensor order as AllReadings and as the expected arrays, so the
    ''' tests compare readings by position.
    ''' </summary>
    Private Shared ReadOnly ReadingLabels() As String = {"labelAmbient", "labelSky", "labelConditions", "labelWindSpeed", "LabelGust", "labelHumidity", "labelDew", "labelRain", "labelBrightness", "LabelPressure"}
    Private readings As String
    Private answerer As Timer

    <SetUp>
    Public Sub SetUp()
        ' Under the invariant culture, numbers format with a decimal point, so they match expected
        ' strings like "12.5° C". The readings file is parsed the same way.
        Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.InvariantCulture
        ' GetTempFileName creates an empty file, so connecting succeeds and every sensor throws
        ' until WriteReadings fills the file.
        readings = Path.GetTempFileName()
        Environment.SetEnvironmentVariable("ASCOM_READINGS", readings)
        ' Clearing the saved driver and data file gives each test the same start. The first test
        ' relies on an empty dfile to expect the data file box disabled.
        App.Settings.bwf = ""
        App.Settings.dfile = ""
    End Sub

    <TearDown>
    Public Sub TearDown()
        ' Setting each default instance to Nothing makes the next access build a fresh form, so no
        ' form state passes from one test to the next.
        If answerer IsNot Nothing Then answerer.Dispose()
        App.Forms.Form1 = Nothing
        App.Forms.Form2 = Nothing
        App.Forms.Form3 = Nothing
        File.Delete(readings)
    End Sub

    ''' <summary>
    ''' Controls(name) searches only Form1's direct children by name.
    ''' </summary>
    Private Function Shown(ByVal name As String) As String
        Return App.Forms.Form1.Controls(name).Text
    End Function

    Private Sub Click(ByVal name As String)
        CType(App.Forms.Form1.Controls(name), Button).PerformClick()
    End Sub

    ''' <summary>
    ''' The timer ticks through the message loop of whichever modal window is open, so the reply
    ''' runs while that window waits. Stopping the timer first makes it answer once. When no modal
    ''' form is found, it keeps ticking every 100 ms.
    ''' </summary>
    Private Sub Answer(ByVal reply As Action(Of Form))
        answerer = New Timer With {.Interval = 100}
        AddHandler answerer.Tick, Sub()
                                      Dim dialog As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal)
                                      If dialog IsNot Nothing Then
                                          answerer.Stop()
                                          reply(dialog)
                                      End If
                                  End Sub
        answerer.Start()
    End Sub

    ''' <summary>Clicks Choose and enters progID in the chooser; returns its title and the ProgID it offered.</summary>
    Private Function Choose(ByVal progID As String) As String
        ' The closure fills this in; it stays Nothing if no dialog was answered.
        Dim offered As String = Nothing
        Answer(Sub(dialog)
                   ' Single throws unless the dialog has exactly one text box.
                   Dim box As TextBox = dialog.Controls.OfType(Of TextBox)().Single()
                   ' The title is the chooser's DeviceType and the box holds the ProgID passed in
                   ' as its default. With bwf "Old.Driver", this gives "ObservingConditions:
                   ' Old.Driver".
                   offered = dialog.Text & ": " & box.Text
                   box.Text = progID
                   dialog.AcceptButton.PerformClick()
               End Sub)
        ' Answer is armed before the click because the click does not return until the dialog
        ' closes.
        Click("buttonChoose")
        Return offered
    End Function

    ''' <summary>Runs action and closes the message box it shows; returns whether one was shown.</summary>
    Private Function ShowsMessage(ByVal action As Action) As Boolean
        Dim message As Form = Nothing
        Answer(Sub(dialog)
                   message = dialog
                   dialog.Close()
               End Sub)
        ' The action blocks while its message is open; the timer records the message and closes
        ' it.
        action()
        Return message IsNot Nothing
    End Function

    Private Sub WriteReadings(ByVal readingLines As String)
        ' Each reading is parsed by splitting its line on "=". Lines that do not split into
        ' exactly two parts are skipped.
        File.WriteAllText(readings, readingLines.Replace("|", vbLf))
    End Sub

    ''' <summary>
    ''' Readings are written before connecting because connecting throws when the readings file is
    ''' missing, and the tests expect values right after Connect.
    ''' </summary>
    Private Sub StartPolling(ByVal readingLines As String)
        WriteReadings(readingLines)
        App.Forms.Form1.Show()
        Choose("Sim.Weather")
        Click("buttonConnect")
    End Sub

    <Test>
    Public Sub StartOpensTheMainWindowAndEnablesTheDataFileBoxOnlyWithASavedName()
        ' Deleting the folder first shows that opening Form1 is what creates it.
        Dim folder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "Gallavex", "SkyAlertConditions")
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        App.Forms.Form1.Show()
        Assert.That(App.Forms.Form1.Text, [Is].EqualTo("SkyAlert Observing Conditions"))
        Assert.That(App.Forms.Form1.AboutToolStripMenuItem.Image, [Is].Not.Null)
        Assert.That(ReadingLabels.Select(AddressOf Shown), [Is].All.EqualTo("N/A"))
        Assert.That(App.Forms.Form1.Controls("buttonChoose").Enabled, [Is].True)
        Assert.That(App.Forms.Form1.Controls("buttonConnect").Enabled, [Is].False)
        Assert.That(Directory.Exists(folder), [Is].True)
        Assert.That(App.Forms.Form2.ckbxDataFile.Enabled, [Is].False)

        ' Fresh Form1 and Form2 instances make the next load read dfile again, now set to a name.
        App.Forms.Form1 = Nothing
        App.Forms.Form2 = Nothing
        App.Settings.dfile = Path.Combine(folder, "data.txt")
        App.Forms.Form1.Show()
        Assert.That(App.Forms.Form2.ckbxDataFile.Enabled, [Is].True)
    End Sub

    <Test>
    Public Sub ChooseOffersTheSavedDriverAndKeepsTheNewChoice()
        App.Settings.bwf = "Old.Driver"
        App.Forms.Form1.Show()
        Assert.That(Choose("Sim.Weather"), [Is].EqualTo("ObservingConditions: Old.Driver"))
        ' Saving and reloading shows the choice was stored in the settings, not only held in
        ' memory.
        App.Settings.Save()
        App.Settings.Reload()
        Assert.That(App.Settings.bwf, [Is].EqualTo("Sim.Weather"))
        Assert.That(App.Forms.Form1.Controls("buttonConnect").Enabled, [Is].True)
        Assert.That(App.Forms.Form1.Controls("buttonChoose").Enabled, [Is].False)
    End Sub

    <Test>
    Public Sub StartShowsEveryReadingWithItsUnitAtOnce()
        StartPolling(AllReadings)
        Assert.That(Shown("labelDriverId"), [Is].EqualTo("Sim.Weather"))
        Assert.That(App.Forms.Form1.Controls("lblLux").Visible And App.Forms.Form1.Controls("lblPeak").Visible, [Is].True)
        Assert.That(ReadingLabels.Select(AddressOf Shown), [Is].EqualTo({"12.5° C", "-18° C", "20%", "3.14 m/s", "7.2 m/s", "55%", "4.1° C", "0 mm/hr", "1200 lux", "1013.3 hPa"}))
        Assert.That(Shown("buttonConnect"), [Is].EqualTo("Pause"))
        Assert.That(App.Forms.Form1.Controls("buttonChoose").Enabled, [Is].False)
    End Sub

    <Test>
    Public Sub StartLeavesWhatTheDriverLacksAtNA()
        ' WindGust, SkyBrightness and Pressure have no line, so reading them throws and their
        ' labels keep "N/A". WindSpeed 3 appears as "3 m/s" with no added decimals.
        StartPolling("Temperature=12.5|SkyTemperature=-18|CloudCover=20|WindSpeed=3|Humidity=55|DewPoint=4.1|RainRate=0")
        Assert.That(ReadingLabels.Select(AddressOf Shown), [Is].EqualTo({"12.5° C", "-18° C", "20%", "3 m/s", "N/A", "55%", "4.1° C", "0 mm/hr", "N/A", "N/A"}))
    End Sub

    <Test>
    Public Sub StartShowsWhyTheDriverDidNotConnectAndCanBeClickedAgain()
        ' Without the readings file, setting Connected throws an IOException. The test expects a
        ' message, "Start" again and Choose re-enabled, then a working second click once the file
        ' exists.
        File.Delete(readings)
        App.Forms.Form1.Show()
        Choose("Sim.Weather")
        Assert.That(ShowsMessage(Sub() Click("buttonConnect")), [Is].True)
        Assert.That(Shown("buttonConnect"), [Is].EqualTo("Start"))
        Assert.That(App.Forms.Form1.Controls("buttonChoose").Enabled, [Is].True)
        WriteReadings(AllReadings)
        Click("buttonConnect")
        Assert.That(Shown("labelAmbient"), [Is].EqualTo("12.5° C"))
    End Sub

    <Test>
    Public Sub PauseStopsPollingAndStartResumesIt()
        StartPolling(AllReadings)
        ' A second click on the same button pauses; a third resumes, toggling TimerPoll and the
        ' caption.
        Click("buttonConnect")
        Assert.That(App.Forms.Form1.TimerPoll.Enabled, [Is].False)
        Assert.That(Shown("buttonConnect"), [Is].EqualTo("Start"))
        Assert.That(App.Forms.Form1.Controls("buttonChoose").Enabled, [Is].True)
        Click("buttonConnect")
        Assert.That(App.Forms.Form1.TimerPoll.Enabled, [Is].True)
        Assert.That(Shown("buttonConnect"), [Is].EqualTo("Pause"))
    End Sub

    ''' <summary>
    ''' DoEvents lets TimerPoll ticks run while the test waits. After five seconds the loop gives up
    ''' and the assertion reports the last caption seen.
    ''' </summary>
    Private Sub WaitForCountdown(ByVal seconds As Integer)
        Dim countdown As String = "Next update in " & seconds & " seconds"
        Dim deadline As Date = Now.AddSeconds(5)
        Do Until App.Forms.Form1.Label4.Text = countdown OrElse Now > deadline
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Assert.That(App.Forms.Form1.Label4.Text, [Is].EqualTo(countdown))
    End Sub

    <Test>
    Public Sub PollsAgainWhenTheCountdownReachesTheInterval()
        ' Form1 takes the interval from Form2, so it is set before starting. With 2 seconds, the
        ' changed 13.5 value should still be hidden at a count of 1 and shown once the count
        ' reaches 2.
        App.Forms.Form2.nmUpDnPoll.Value = 2
        StartPolling(AllReadings)
        WriteReadings(AllReadings.Replace("12.5", "13.5"))
        WaitForCountdown(1)
        Assert.That(Shown("labelAmbient"), [Is].EqualTo("12.5° C"))
        WaitForCountdown(2)
        Assert.That(Shown("labelAmbient"), [Is].EqualTo("13.5° C"))
    End Sub

    <Test>
    Public Sub EveryPollOverwritesTheDataFileWhileItsBoxIsChecked()
        Dim dataFile As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        App.Settings.dfile = dataFile
        StartPolling(AllReadings)
        ' The box is unchecked at connect, so no data file may exist yet.
        Assert.That(File.Exists(dataFile), [Is].False)

        App.Forms.Form2.ckbxDataFile.Checked = True
        ' Start is called directly twice, the second time after the temperature changes. Only 13.5
        ' values in the file show that each poll overwrites rather than appends.
        App.Forms.Form1.Start()
        WriteReadings(AllReadings.Replace("12.5", "13.5"))
        App.Forms.Form1.Start()
        Dim lines() As String = File.ReadAllLines(dataFile)
        File.Delete(dataFile)
        ' The first line is expected to be a timestamp, checked only for being parseable.
        Assert.That(Date.TryParse(lines(0), New Date()), [Is].True)
        Assert.That(lines.Skip(1), [Is].EqualTo({"Ambient Temp: 13.5° C", "Sky Temp: -18° C", "Cloud Cover: 20%", "Wind Speed: 3.14 m/s", "Wind Gust: 7.2 m/s", "Humidity: 55%", "Dew Point: 4.1° C", "Rain: 0 mm/hr", "Brightness: 1200 lux", "Baro: 1013.3 hPa"}))
    End Sub

    <Test>
    Public Sub SettingsWindowSavesTheChosenDataFileAndKeepsItsValuesWhenClosed()
        Dim chosen As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        App.Forms.Form1.Show()
        App.Forms.Form1.CustomizeToolStripMenuItem.PerformClick()
        Dim settings As SkyAlert_Observing_Conditions_Tester.Form2 = App.Forms.Form2
        Assert.That(settings.Visible And Not settings.ckbxDataFile.Enabled, [Is].True)
        Answer(Sub(dialog)
                   ' The chosen path is typed into the save dialog's editable combo box, and the
                   ' dialog is accepted.
                   dialog.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = chosen
                   dialog.AcceptButton.PerformClick()
               End Sub)
        settings.buttonDataFile.PerformClick()
        Assert.That(App.Settings.dfile, [Is].EqualTo(chosen))
        Assert.That(App.Forms.Form1.dataFile, [Is].EqualTo(chosen))
        Assert.That(settings.ckbxDataFile.Enabled, [Is].True)

        settings.nmUpDnPoll.Value = 5
        ' Closing by the user only hides the window, so the same default instance keeps its
        ' interval of 5.
        settings.Close()
        Assert.That(settings.Visible Or settings.IsDisposed, [Is].False)
        Assert.That(App.Forms.Form2.nmUpDnPoll.Value, [Is].EqualTo(5))
    End Sub

    <Test>
    Public Sub HelpContentsShowsWhyTheHelpPageDidNotOpen()
        App.Forms.Form1.Show()
        ' Opening the help contents is expected to fail in this setting and report it in a message
        ' box.
        Assert.That(ShowsMessage(AddressOf App.Forms.Form1.ContentsToolStripMenuItem.PerformClick), [Is].True)
    End Sub

    <Test>
    Public Sub AboutShowsNameAndVersionAndOKClosesIt()
        App.Forms.Form1.Show()
        App.Forms.Form1.AboutToolStripMenuItem.PerformClick()
        Dim about As SkyAlert_Observing_Conditions_Tester.Form3 = App.Forms.Form3
        Assert.That(about.Visible, [Is].True)
        ' The name and version come from the assembly's information when the about form loads.
        Assert.That(about.lblName.Text & " " & about.lblVersion.Text, [Is].EqualTo("SkyAlert Observing Conditions Version 1.0.0.0"))
        about.buttonOK.PerformClick()
        Assert.That(about.Visible, [Is].False)
    End Sub
End Class
