Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports Microsoft.Win32

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test starts Form1 as the program does (the shipped Settings row is a demo that shows the
''' verse and the date) and works it through its tray menu, its settings window and the calls that
''' its buttons and timers make. The Settings row is put back and every window closed after each
''' test.
''' </summary>
Public Class ClockTests
    Implements IDisposable

    Private Const VersePattern As String = "^\S.*\r\n\r\n\w+ \d+:\d+$"
    ''' <summary>
    ''' The file holds the Settings row that every test reads at start and that Settings OK writes
    ''' to, so each test must see it exactly as shipped.
    ''' </summary>
    Private ReadOnly database As String = Application.StartupPath & "/database/verse.aws"
    ''' <summary>
    ''' xUnit builds a new ClockTests for every test, so this snapshot is taken just before each
    ''' test and written back by Dispose after it.
    ''' </summary>
    Private ReadOnly shippedSettings As Byte() = File.ReadAllBytes(database)

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList copies the open forms first, because disposing a form takes it out of
        ' Application.OpenForms while the loop is still walking it.
        For Each openForm In Application.OpenForms.Cast(Of Form)().ToList()
            openForm.Dispose()
        Next
        File.WriteAllBytes(database, shippedSettings)
    End Sub

    Private Shared Function StartClock() As Form1
        Dim clock As New Form1
        clock.Show()
        ' DoEvents handles the messages queued by Show, so the window, and in the demo the splash,
        ' is up before a test looks at it.
        Application.DoEvents()
        Return clock
    End Function

    Private Shared Function OpenSettings(ByVal clock As Form1) As Form5
        clock.MenuItem6.PerformClick()
        ' Single throws unless exactly one settings window is open, so this also checks that the
        ' menu item opened one.
        Return Application.OpenForms.OfType(Of Form5)().Single()
    End Function

    ''' <summary>
    ''' Form1 loads its own copies of the images, so pictures are compared by the ARGB value of
    ''' their top-left pixel; the image must be a Bitmap or CType throws.
    ''' </summary>
    Private Shared Function Colour(ByVal picture As Image) As Integer
        Return CType(picture, Bitmap).GetPixel(0, 0).ToArgb()
    End Function

    Private Shared Function IconColour(ByVal name As String) As Integer
        ' Image.FromFile keeps the file locked until the image is disposed, so Using frees it
        ' before the next test opens it.
        Using picture = Image.FromFile(Application.StartupPath & "/icons/" & name)
            Return Colour(picture)
        End Using
    End Function

    <Fact>
    Public Sub Start_LaysTheClockOutFromTheSettingsRow()
        Dim clock = StartClock()

        Assert.Equal(IconColour("resurrection.gif"), Colour(clock.PictureBox4.Image))
        Assert.Equal(1.0, clock.Opacity)
        ' Top right (Width - 171), moved 175 to the left when the verse panel opens.
        Assert.Equal(New Point(Screen.PrimaryScreen.Bounds.Width - 346, 10), clock.Location)
        Assert.False(clock.TopMost)
        ' 350 by 217 is the full size with the verse panel and the date strip both open; the
        ' toggle tests show 175 wide and 169 high when they are closed.
        Assert.Equal(New Size(350, 217), clock.Size)
        Assert.Equal(IconColour("off.png"), Colour(clock.PictureBox16.Image))
    End Sub

    <Fact>
    Public Sub Demo_ClockStaysDisabledUntilTheSplashButton()
        Dim clock = StartClock()
        Dim splash = Application.OpenForms.OfType(Of Form2)().Single()
        ' In the demo the splash keeps the clock disabled.
        Assert.False(clock.Enabled)

        splash.Button1.PerformClick()

        Assert.True(clock.Enabled)
        ' Closing a form that was shown without ShowDialog disposes it.
        Assert.True(splash.IsDisposed)
    End Sub

    <Fact>
    Public Sub Clock_ShowsTheHourOnA12HourDialWithAmOrPm()
        Dim clock = StartClock()
        Dim numbers = CType(GetType(Form1).GetField("NUMARR", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(clock), Image())
        Dim culture = Thread.CurrentThread.CurrentCulture
        ' The culture is switched only around the call and restored in Finally, so later tests
        ' keep the thread's own culture.
        Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture
        Try
            clock.TimerFired(Nothing, Nothing)
        Finally
            Thread.CurrentThread.CurrentCulture = culture
        End Try
        ' For example, at 15:xx this gives hour 3, so the expected digits are numbers(0) and
        ' numbers(3), with numbers(12) for PM; hours 0 and 12 both show 12.
        Dim hour = If(Now.Hour Mod 12 = 0, 12, Now.Hour Mod 12)

        Assert.Same(numbers(If(Now.Hour >= 12, 12, 11)), clock.PictureBox11.Image)
        Assert.Same(numbers(hour \ 10), clock.PictureBox1.Image)
        Assert.Same(numbers(hour Mod 10), clock.PictureBox3.Image)

        ' The ticks wait for the form's thread: none changes a digit while that thread sleeps.
        clock.PictureBox10.Image = Nothing
        Thread.Sleep(1500)
        Assert.Null(clock.PictureBox10.Image)
        Application.DoEvents()
        ' DoEvents lets the waiting tick run, and that tick puts a digit back.
        Assert.NotNull(clock.PictureBox10.Image)
    End Sub

    <Fact>
    Public Sub BibleVerse_PanelClosesAndOpensWithAVerse()
        Dim clock = StartClock()
        Assert.Matches(VersePattern, clock.Label8.Text)

        ' MenuItem4 toggles the verse panel, taking the width from 350 to 175 and back.
        clock.MenuItem4.PerformClick()
        Assert.Equal(175, clock.Width)
        clock.MenuItem4.PerformClick()
        Assert.Equal(350, clock.Width)
    End Sub

    <Fact>
    Public Sub AnotherVerse_PutsANewVerseAndItsReferenceInTheLabel()
        Dim clock = StartClock()
        clock.Label8.Text = ""

        clock.MenuItem3.PerformClick()

        Assert.Matches(VersePattern, clock.Label8.Text)
    End Sub

    <Fact>
    Public Sub Date_StripClosesAndOpensWithTheWeekdayAndDate()
        Dim clock = StartClock()

        ' MenuItem8 toggles the date strip, taking the height from 217 to 169 and back.
        clock.MenuItem8.PerformClick()
        Assert.Equal(169, clock.Height)
        clock.MenuItem8.PerformClick()
        Assert.Equal(217, clock.Height)
        Assert.Equal(Now.ToString("dddd  M/d/yyyy", CultureInfo.InvariantCulture), clock.TextBox1.Text)
        Assert.Equal("Thursday", clock.getDay(4))
    End Sub

    <Fact>
    Public Sub Settings_OkSavesAllTenValuesForTheNextStart()
        Dim settings = OpenSettings(StartClock())
        Assert.True(settings.CheckBox2.Checked)
        Assert.Equal("Top right", settings.ComboBox3.Text)
        Assert.Equal("Default Sound", settings.TextBox10.Text)

        ' Setting the controls from code raises no Click, Scroll or SelectionChangeCommitted, so
        ' nothing applies at once; only OK hands the values over.
        settings.CheckBox2.Checked = False
        settings.ComboBox3.SelectedIndex = 0
        settings.TrackBar4.Value = 7
        settings.CheckBox5.Checked = True
        settings.CheckBox6.Checked = False
        settings.ComboBox7.SelectedIndex = 4
        settings.CheckBox8.Checked = True
        ' 19.5 hours after midnight is 7:30 PM, which AlarmValue writes as "7:30:00 PM".
        settings.DateTimePicker8.Value = Today.AddHours(19.5)
        settings.ComboBox9.SelectedIndex = 2
        settings.TextBox10.Text = "/tmp/wake.mp3"
        settings.OKButton.PerformClick()
        ' A second clock reads the row that OK saved. The combo indexes come back one higher (0 to
        ' 1, 4 to 5), except ComboBox9, whose index is stored as it is.
        Dim clock = StartClock()

        Assert.Equal({False, False, 1, 7, True, False, 5, "7:30:00 PM", 2, "/tmp/wake.mp3"},
                     {clock.option1, clock.option2, clock.option3, clock.option4, clock.option5, clock.option6, clock.option7, clock.option8, clock.option9, clock.option10})
        Assert.True(settings.IsDisposed)
    End Sub

    <Fact>
    Public Sub Settings_StartWithWindowsWritesAndRemovesTheRunValue()
        Dim clock = StartClock()
        ' The key is opened read-only; GetValue still reads the value as it stands when each
        ' assert runs.
        Dim run = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run")

        Dim settings = OpenSettings(clock)
        settings.CheckBox1.Checked = True
        settings.OKButton.PerformClick()
        Assert.Equal(Application.StartupPath & "/AWS_Clock.exe", run.GetValue("TorraVex Clock"))

        settings = OpenSettings(clock)
        settings.CheckBox1.Checked = False
        settings.OKButton.PerformClick()
        Assert.Null(run.GetValue("TorraVex Clock"))
    End Sub

    <Fact>
    Public Sub Settings_LiveBackgroundChangeAppliesAtOnceAndOnlyFromTheUser()
        Dim clock = StartClock()
        Dim settings = OpenSettings(clock)
        Assert.Equal(IconColour("resurrection.gif"), Colour(clock.PictureBox4.Image))

        settings.ComboBox7.SelectedIndex = 1
        ' Assigning SelectedIndex raises no SelectionChangeCommitted, so the background must not
        ' change yet.
        Assert.Equal(IconColour("resurrection.gif"), Colour(clock.PictureBox4.Image))
        ' Calling the protected OnSelectionChangeCommitted through reflection acts as a user's
        ' choice. Index 1 is option 2, the angel picture.
        GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(settings.ComboBox7, {EventArgs.Empty})
        Assert.Equal(IconColour("angel.png"), Colour(clock.PictureBox4.Image))
    End Sub

    <Fact>
    Public Sub Settings_AlarmTimeTurnsTheAlarmIconOnAndEmptyOff()
        Dim clock = StartClock()

        Dim settings = OpenSettings(clock)
        ' The ticked box takes whatever time the picker holds, so the alarm string is not empty;
        ' unticking sends "".
        settings.CheckBox8.Checked = True
        settings.OKButton.PerformClick()
        Assert.Equal(IconColour("on.png"), Colour(clock.PictureBox16.Image))

        settings = OpenSettings(clock)
        settings.CheckBox8.Checked = False
        settings.OKButton.PerformClick()
        Assert.Equal(IconColour("off.png"), Colour(clock.PictureBox16.Image))
    End Sub

    <Fact>
    Public Sub Alarm_SoundGoesToThePlayerOfItsExtensionInAnyCase()
        Dim clock = StartClock()

        clock.PlayAudioAlarm()
        ' With the default option10, "Default Sound", the bundled alarm.mid is played.
        Assert.Equal(Application.StartupPath & "/chime/alarm.mid", clock.AxWindowsMediaPlayer2.URL)

        ' The upper-case ".MP3" still goes to Windows Media Player, and ".ram" goes to RealAudio,
        ' so extensions are matched regardless of case.
        clock.option10 = "/tmp/WAKE.MP3"
        clock.PlayAudioAlarm()
        Assert.Equal("/tmp/WAKE.MP3", clock.AxWindowsMediaPlayer2.URL)

        clock.option10 = "/tmp/bell.ram"
        clock.PlayAudioAlarm()
        Assert.Equal("/tmp/bell.ram", clock.AxRealAudio2.Source)
    End Sub

    <Fact>
    Public Sub Alarm_WindowOpensAndClosesFromItsButton()
        Dim clock = StartClock()
        Dim alarmShown As Boolean
        ' The tick runs while playVisAlarm has not yet returned, so the timer checks the window
        ' from inside that call and closes it. Stop comes first so the tick fires only once.
        Dim closer As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler closer.Tick, Sub()
                                    closer.Stop()
                                    Dim alarm = Application.OpenForms.OfType(Of Form6)().Single()
                                    alarmShown = alarm.Visible
                                    alarm.Button1.PerformClick()
                                End Sub
        closer.Start()

        clock.playVisAlarm()

        Assert.True(alarmShown)
        Assert.Empty(Application.OpenForms.OfType(Of Form6)().Where(Function(alarm) alarm.Visible))
        ' The alarm's ticks, which open this window, run on the clock's thread.
        Assert.Same(clock, CType(GetType(Form1).GetField("AlarmTimer", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(clock), System.Timers.Timer).SynchronizingObject)
    End Sub

    <Fact>
    Public Sub HideAndShow_FromTheTrayMenu()
        Dim clock = StartClock()

        clock.MenuItem1.PerformClick()
        Assert.False(clock.Visible)
        ' Once the clock is hidden, the same menu item reads "Show" and brings it back.
        Assert.Equal("Show", clock.MenuItem1.Text)
        clock.MenuItem1.PerformClick()
        Assert.True(clock.Visible)
    End Sub

    <Fact>
    Public Sub Drag_HandsTheWindowToTheSystemMove()
        Dim clock = StartClock()

        ' The test has no assert: it passes if handling a left-button press on the picture throws
        ' nothing.
        GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(clock.PictureBox4, {New MouseEventArgs(MouseButtons.Left, 1, 20, 20, 0)})
    End Sub

    <Fact>
    Public Sub Exit_FromTheTrayMenuEndsTheClockEvenDuringTheDemoSplash()
        Dim clock = StartClock()
        Assert.False(clock.Enabled)

        ' The tray menu is not part of the disabled form, so Exit still reaches the clock while
        ' the splash is up.
        clock.MenuItem2.PerformClick()

        Assert.True(clock.IsDisposed)
    End Sub
End Class
