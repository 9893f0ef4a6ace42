' Runs a borderless desktop clock that draws the time from digit images, chimes just before each
' hour, rings an alarm, shows a random Bible verse and the date in panels that widen or lengthen
' the window, and sits in the tray. Load reads every setting from the first row of the Settings
' table before anything else, then lays out the controls from those settings and starts the
' timers. Three one-second timers, marshalled onto the form's thread, drive the clock face, the
' hourly chime and the alarm. The chime and alarm timers stretch their own interval to sleep for
' long spells and drop back to one second when they wake. The settings form (Form5) receives the
' current values when opened, raises SettingEvent to apply one setting at once, and raises
' OkButtonClicked to store them all in the database and the registry. In demo mode a splash form
' (Form2) keeps the clock disabled until it raises demoOnly, after which a 30-minute timer closes
' the program.
Imports System.Data.OleDb
Imports System.Timers
Imports Microsoft.Win32
Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private WithEvents splashFrm As Form2
    Private WithEvents settingFrm As Form5
    ''' <summary>
    ''' Used by PictureBox4_MouseDown: a left-button press reported as landing on the caption lets
    ''' Windows drag this borderless form.
    ''' </summary>
    Const HTCAPTION = 2
    Const WM_NCLBUTTONDOWN = &HA1
    Dim app_path As String = Application.StartupPath
    Private Declare Function ReleaseCapture Lib "user32" () As Int32
    Private Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Int32, ByVal wMsg As Int32, ByVal wParam As Int32, ByRef lParam As Int32) As Int32
    'Property for saved settings
    Public option1 As Boolean
    ''' <summary>
    ''' option1 (above) turns registry autostart on or off; option2 shows the verse panel at start.
    ''' </summary>
    Public option2 As Boolean
    ''' <summary>
    ''' Screen corner 1 to 4, mapped to a point by getLocationPoint.
    ''' </summary>
    Public option3 As Integer
    ''' <summary>
    ''' Opacity in tenths, so 7 gives Opacity 0.7.
    ''' </summary>
    Public option4 As Integer
    ''' <summary>
    ''' Sets TopMost.
    ''' </summary>
    Public option5 As Boolean
    ''' <summary>
    ''' Shows the date panel at start.
    ''' </summary>
    Public option6 As Boolean
    ''' <summary>
    ''' Background choice 1 to 6 for getBgImage.
    ''' </summary>
    Public option7 As Integer
    ''' <summary>
    ''' Alarm time as text; empty means no alarm. AlarmTimerFired takes the minute from between the
    ''' first and last colon, so it needs at least two colons, as in "10:40:00".
    ''' </summary>
    Public option8 As String
    ''' <summary>
    ''' Alarm mode: 0 plays sound, 1 shows Form6, any other value does both.
    ''' </summary>
    Public option9 As Integer
    ''' <summary>
    ''' Path of the alarm sound, or the literal "Default Sound", which PlayAudioAlarm swaps for
    ''' chime/alarm.mid.
    ''' </summary>
    Public option10 As String
    ''' <summary>
    ''' Read from column 11; when True, Load shows the splash form and keeps the clock disabled.
    ''' </summary>
    Public demo As Boolean
    'Alarm Form
    Dim AlarmFrm As Form6
    'Time Event Handler Variable
    Public clockTimer As New System.Timers.Timer(1000)
    ''' <summary>
    ''' Normally ticks each second, but sleeps 50 minutes after each chime; see HourlyTimerFired.
    ''' </summary>
    Dim hourlyT As New System.Timers.Timer(1000)
    ''' <summary>
    ''' Its interval is reset by StartAlarm to whole hours before the alarm, then back to one second
    ''' by AlarmTimerFired.
    ''' </summary>
    Dim AlarmTimer As New System.Timers.Timer(1000)
    ''' <summary>
    ''' Started only by splashFrm_demoOnly; its single tick ends the demo.
    ''' </summary>
    Dim demoTimer As New System.Timers.Timer(1800000) '30 minutes
    'Chiming Checks
    Dim isLoopFlag = False
    ''' <summary>
    ''' The first verse is loaded the first time the verse panel opens, not at startup.
    ''' </summary>
    Dim needNewVerse As Boolean = True
    'Icons and Images
    Dim ico_yellow_clock As System.Drawing.Icon = New System.Drawing.Icon(app_path & "/icons/yellow_clock.ico")
    Dim Img_x = System.Drawing.Image.FromFile(app_path & "/icons/x.png")
    Dim Img_min = System.Drawing.Image.FromFile(app_path & "/icons/min.png")
    Dim Img_RIGHTARROW = System.Drawing.Image.FromFile(app_path & "/icons/RIGHTARROW.png")
    Dim Img_LEFTARROW = System.Drawing.Image.FromFile(app_path & "/icons/leftarrow.png")
    Dim Img_Sett = System.Drawing.Image.FromFile(app_path & "/icons/sett.png")
    Dim Img_Show_date = System.Drawing.Image.FromFile(app_path & "/icons/showdate.png")
    Dim Img_Hide_date = System.Drawing.Image.FromFile(app_path & "/icons/hidedate.png")
    Dim Img_Anthr_vrs = System.Drawing.Image.FromFile(app_path & "/icons/ver.png")
    Dim Img_alarm_on = System.Drawing.Image.FromFile(app_path & "/icons/on.png")
    Dim Img_alarm_off = System.Drawing.Image.FromFile(app_path & "/icons/off.png")
    Dim strpassword As String = "YOUR_PASSWORD"
    Dim conStr As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & app_path & "/database/verse.aws;Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
    ''' <summary>
    ''' Both initFromDB and setNewVerse share this connection; a data adapter's Fill opens and
    ''' closes it itself, while the settings UPDATE opens and closes it explicitly.
    ''' </summary>
    Dim conn As New OleDbConnection(conStr)
    Dim Img_Xmas_bg = System.Drawing.Image.FromFile(app_path & "/icons/christmas.gif")
    Dim Img_Nativ_bg = System.Drawing.Image.FromFile(app_path & "/icons/nativ.gif")
    Dim Img_Shprd_bg = System.Drawing.Image.FromFile(app_path & "/icons/shepered.png")
    Dim Img_Angl_bg = System.Drawing.Image.FromFile(app_path & "/icons/angel.png")
    Dim Img_Knock_bg = System.Drawing.Image.FromFile(app_path & "/icons/knocking.gif")
    Dim Img_res_bg = System.Drawing.Image.FromFile(app_path & "/icons/resurrection.gif")
    Dim Img_Date_bg = System.Drawing.Image.FromFile(app_path & "/icons/dateext.gif")
    'Clock Related
    Dim NUM0 = System.Drawing.Image.FromFile(app_path & "/icons/NUM/0.png")
    Dim NUM1 = System.Drawing.Image.FromFile(app_path & "/icons/NUM/1.png")
    Dim NUM2 = System.Drawing.Image.FromFile(app_path & "/icons/NUM/2.png")
    Dim NUM3 = System.Drawing.Image.FromFile(app_path & "/icons/NUM/3.png")
    Dim NUM4 = System.Drawing.Image.FromFile(app_path & "/icons/NUM/4.png")
    Dim NUM5 = System.Drawing.Image.FromFile(app_path & "/icons/NUM/5.png")
    Dim NUM6 = System.Drawing.Image.FromFile(app_path & "/icons/NUM/6.png")
    Dim NUM7 = System.Drawing.Image.FromFile(app_path & "/icons/NUM/7.png")
    Dim NUM8 = System.Drawing.Image.FromFile(app_path & "/icons/NUM/8.png")
    Dim NUM9 = System.Drawing.Image.FromFile(app_path & "/icons/NUM/9.png")
    Dim NUM10 = System.Drawing.Image.FromFile(app_path & "/icons/NUM/SEP.png")
    Dim NUM11 = System.Drawing.Image.FromFile(app_path & "/icons/NUM/am.png")
    Dim NUM12 = System.Drawing.Image.FromFile(app_path & "/icons/NUM/pm.png")
    ''' <summary>
    ''' Indexed by value: 0 to 9 are digits, 10 is the separator, 11 is AM and 12 is PM. TimerFired
    ''' relies on this order.
    ''' </summary>
    Dim NUMARR(12) As System.Drawing.Image

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Load settings from database
        initFromDB()
        'First we must change all relevant elements parent to be picturebox4
        'So that the transparent color will be more effective that it is

        PictureBox1.Parent = PictureBox4
        PictureBox1.BackColor = Color.Transparent
        PictureBox2.Parent = PictureBox4
        PictureBox2.BackColor = Color.Transparent
        PictureBox3.Parent = PictureBox4
        PictureBox3.BackColor = Color.Transparent
        PictureBox5.Parent = PictureBox4
        PictureBox5.BackColor = Color.Transparent
        PictureBox6.Parent = PictureBox4
        PictureBox6.BackColor = Color.Transparent
        PictureBox7.Parent = PictureBox4
        PictureBox7.BackColor = Color.Transparent
        PictureBox8.Parent = PictureBox4
        PictureBox8.BackColor = Color.Transparent
        PictureBox9.Parent = PictureBox4
        PictureBox9.BackColor = Color.Transparent
        PictureBox10.Parent = PictureBox4
        PictureBox10.BackColor = Color.Transparent
        PictureBox11.Parent = PictureBox4
        PictureBox11.BackColor = Color.Transparent
        PictureBox12.Parent = PictureBox4
        PictureBox12.BackColor = Color.Transparent
        PictureBox13.Parent = PictureBox4
        PictureBox13.BackColor = Color.Transparent
        pb11.Parent = PictureBox4
        pb11.BackColor = Color.Transparent
        pb13.Parent = PictureBox4
        pb13.BackColor = Color.Transparent
        PictureBox15.Parent = PictureBox4
        PictureBox15.BackColor = Color.Transparent
        PictureBox16.Parent = PictureBox4
        PictureBox16.BackColor = Color.Transparent
        Label8.Parent = PictureBox4
        Label8.BackColor = Color.Transparent
        'Now start to adjust the form and the controls
        'Begin by setting up the components
        PictureBox14.Image = Img_Date_bg
        NotifyIcon1.Icon = ico_yellow_clock
        pb11.Image = Img_min
        pb13.Image = Img_RIGHTARROW
        PictureBox12.Image = Img_Sett
        PictureBox2.Image = Img_x
        PictureBox13.Image = Img_Show_date
        PictureBox15.Image = Img_Anthr_vrs
        ' getBgImage and getLocationPoint use option7 and option3, so initFromDB above must
        ' already have run.
        PictureBox4.Image = getBgImage(option7)
        Me.Location = getLocationPoint(option3)
        Me.TopMost = option5
        If option2 Then ToggleVerseSection()
        If option6 Then toggledatesection()
        ' An option4 of 0 gives Opacity 0, which makes the window invisible.
        Me.Opacity = option4 / 10
        ' A stored alarm is scheduled again at each start, and the alarm icon shows whether one is
        ' set.
        If Not option8 = "" Then
            StartAlarm(option8)
            PictureBox16.Image = Img_alarm_on
        Else
            PictureBox16.Image = Img_alarm_off
        End If
        If demo = True Then
            displayDemoSplashScreen()
            ' The clock stays disabled until the splash form raises demoOnly. It is disabled once Load
            ' is over: Mono applies an Enabled set during Load to the main window itself, and never
            ' enables that window again.
            Me.BeginInvoke(New MethodInvoker(Sub() Me.Enabled = False))
        Else
            ' Outside demo mode the clock is usable at once.
            Me.Enabled = True
            Me.Activate()
        End If
        'Disable all playing capability of multimedia (weird sometime it works by default)
        Try
            AxRealAudio2.Visible = False
            AxRealAudio2.AutoStart = True
            AxWindowsMediaPlayer2.Visible = False
            AxWindowsMediaPlayer2.settings.autoStart = False
            AxWindowsMediaPlayer2.settings.setMode("loop", False)
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try

        'Create Time and Chiming Event Handler and start them
        ' The handlers change controls, so their ticks run on this form's thread.
        clockTimer.SynchronizingObject = Me
        hourlyT.SynchronizingObject = Me
        AlarmTimer.SynchronizingObject = Me
        ' The ticks are marshalled to this form's thread, so none can run before Load returns;
        ' NUMARR, filled at the end of Load, is therefore ready for the first TimerFired.
        AddHandler clockTimer.Elapsed, New ElapsedEventHandler(AddressOf TimerFired)
        AddHandler hourlyT.Elapsed, New ElapsedEventHandler(AddressOf HourlyTimerFired)
        AddHandler AlarmTimer.Elapsed, New ElapsedEventHandler(AddressOf AlarmTimerFired)
        clockTimer.Enabled = True
        hourlyT.Enabled = True
        AxWindowsMediaPlayer1.Visible = False
        AxWindowsMediaPlayer1.settings.autoStart = False
        AxWindowsMediaPlayer1.settings.setMode("loop", False)
        'Now initialize all numbers to 0 and also save them in an array for later use
        PictureBox1.Image = NUM0
        PictureBox3.Image = NUM0
        PictureBox5.Image = NUM10
        PictureBox6.Image = NUM0
        PictureBox7.Image = NUM0
        PictureBox8.Image = NUM10
        PictureBox9.Image = NUM0
        PictureBox10.Image = NUM0
        NUMARR(0) = NUM0
        NUMARR(1) = NUM1
        NUMARR(2) = NUM2
        NUMARR(3) = NUM3
        NUMARR(4) = NUM4
        NUMARR(5) = NUM5
        NUMARR(6) = NUM6
        NUMARR(7) = NUM7
        NUMARR(8) = NUM8
        NUMARR(9) = NUM9
        NUMARR(10) = NUM10
        NUMARR(11) = NUM11
        NUMARR(12) = NUM12
    End Sub
    Public Sub initFromDB()
        Dim sqlstring = "SELECT * FROM Settings"
        Dim DADC As New System.Data.OleDb.OleDbDataAdapter(sqlstring, conn)
        Dim myds As New System.Data.DataSet
        DADC.Fill(myds)
        option1 = myds.Tables(0).Rows(0)("1")
        option2 = myds.Tables(0).Rows(0)("2")
        option3 = myds.Tables(0).Rows(0)("3")
        option4 = myds.Tables(0).Rows(0)("4")
        option5 = myds.Tables(0).Rows(0)("5")
        option6 = myds.Tables(0).Rows(0)("6")
        option7 = myds.Tables(0).Rows(0)("7")
        option8 = myds.Tables(0).Rows(0)("8")
        option9 = myds.Tables(0).Rows(0)("9")
        option10 = myds.Tables(0).Rows(0)("10")
        demo = myds.Tables(0).Rows(0)("11")
    End Sub
    Public Sub TimerFired(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs)
        'Handles the clock's number
        PictureBox10.Image = NUMARR(Now.Second Mod 10)
        ' Int floors the division, so 45 seconds gives tens digit 4 and ones digit 5.
        PictureBox9.Image = NUMARR(Int(Now.Second / 10))
        PictureBox7.Image = NUMARR(Now.Minute Mod 10)
        PictureBox6.Image = NUMARR(Int(Now.Minute / 10))
        ' Converts the 24-hour value to 12-hour form. For example, 13 shows as PM 01, 12 as PM 12,
        ' and 0 as AM 12.
        Dim hour
        ' AM/PM is taken from Now.Hour: 12 and later is PM.
        If Now.Hour >= 12 Then
            PictureBox11.Image = NUMARR(12)
            If Now.Hour > 12 Then
                hour = (Now.Hour - 12)
            Else
                hour = (Now.Hour)
            End If
        Else
            PictureBox11.Image = NUMARR(11)
            If Not Now.Hour = 0 Then
                hour = (Now.Hour)
            Else
                hour = 12
            End If
        End If
        ' Hours 1 to 9 keep a leading zero image from NUMARR(0).
        PictureBox1.Image = NUMARR(Int(hour / 10))
        PictureBox3.Image = NUMARR(hour Mod 10)
    End Sub
    Public Sub HourlyTimerFired(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs)
        'Handles the on hour chiming and the long pause after it
        'First check if the ellapsed event was rised after the pause
        'If so reset its interval to 1 sec
        'then check if the time is one minute before a new hour

        If isLoopFlag = True Then
            hourlyT.Interval = 1000
            isLoopFlag = False
        End If

        ' Matching second 58 of minute 59 starts the chime about two seconds before the hour. The
        ' 50-minute sleep keeps that same second from matching again.
        If Now.Second = 58 Then
            If Now.Minute = 59 Then
                'if so start a 50 minute pause
                hourlyT.Interval = 3000000
                hourlyT.Start()
                isLoopFlag = True
                'set the right song and play it
                'the first time a normal chime
                Dim sValue As Integer
                ' Picks the file for the coming hour on a 12-hour dial. For example, at 13:59:58
                ' Now.Hour is 13, giving 2.wma for 2 o'clock; hour 11 or 23 gives 12.wma.
                Select Case Now.Hour
                    Case 0, 12
                        sValue = 1
                    Case 1, 13
                        sValue = 2
                    Case 2, 14
                        sValue = 3
                    Case 3, 15
                        sValue = 4
                    Case 4, 16
                        sValue = 5
                    Case 5, 17
                        sValue = 6
                    Case 6, 18
                        sValue = 7
                    Case 7, 19
                        sValue = 8
                    Case 8, 20
                        sValue = 9
                    Case 9, 21
                        sValue = 10
                    Case 10, 22
                        sValue = 11
                    Case 11, 23
                        sValue = 12
                End Select
                AxWindowsMediaPlayer1.URL = Application.StartupPath & "/chime/" & sValue & ".wma"
                AxWindowsMediaPlayer1.Ctlcontrols.play()
            End If
        End If
    End Sub
    Public Sub AlarmTimerFired(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs)
        'get string value of alarm time
        Dim substringval = option8.Substring(option8.IndexOf(":") + 1, option8.LastIndexOf(":") - (option8.IndexOf(":") + 1))
        ' After the whole-hour wait set by StartAlarm, polling returns to one second.
        AlarmTimer.Interval = 1000
        ' The hour is not checked. The whole-hour wait leaves less than 60 minutes to the alarm,
        ' so the first second 0 with a matching minute is the alarm time.
        If (Now.Second = 0 AndAlso substringval = Now.Minute) Then
            'Alarm !!!!
            If (option9 = 0) Then
                PlayAudioAlarm()
            ElseIf (option9 = 1) Then
                playVisAlarm()
            Else
                PlayAudioAlarm()
                playVisAlarm()
            End If
            ' playVisAlarm shows Form6 modally, so this line and the rescheduling below wait until
            ' that form is closed.
            Activate()
            ' At the alarm minute, StartAlarm finds a difference of 0 and turns it into 1440
            ' minutes, so the next wake-up is 24 hours later.
            StartAlarm(option8)
        End If
    End Sub
    Public Sub PlayAudioAlarm()
        If option10 = "Default Sound" Then
            ' The replacement is stored in option10, so later alarms and a later OkButtonClicked
            ' see the real path.
            option10 = Application.StartupPath & "/chime/alarm.mid"
        End If
        ' The file extension, in any case, picks the player, and other extensions play nothing.
        Dim soundFile = LCase(option10)
        If (soundFile.EndsWith("wma") Or soundFile.EndsWith("mp3") Or soundFile.EndsWith("wav") Or soundFile.EndsWith("mid")) Then
            AxWindowsMediaPlayer2.URL = option10
            AxWindowsMediaPlayer2.Ctlcontrols.play()
        ElseIf (soundFile.EndsWith("rm") Or soundFile.EndsWith("ram")) Then
            AxRealAudio2.AutoStart = True
            AxRealAudio2.Source = option10
        End If
    End Sub
    Public Sub playVisAlarm()
        'create an alarm form and show it
        If ((AlarmFrm Is Nothing)) OrElse AlarmFrm.IsDisposed Then
            AlarmFrm = New Form6
            AlarmFrm.TopMost = True
            AlarmFrm.StartPosition = FormStartPosition.CenterScreen
            ' ShowDialog blocks until the alarm form closes, so BringToFront runs only afterwards.
            AlarmFrm.ShowDialog()
            AlarmFrm.BringToFront()
        Else
            AlarmFrm.Focus()

        End If
    End Sub
    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        Me.Close()
        ' Disposing the tray icon removes it from the notification area at once.
        NotifyIcon1.Dispose()
    End Sub
    Private Sub PictureBox4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox4.MouseDown
        ' Releasing the mouse capture and posting a caption hit lets the system run its own
        ' window-drag loop from a press on the background image.
        ReleaseCapture()
        SendMessage((Me.Handle.ToInt32), WM_NCLBUTTONDOWN, HTCAPTION, 0)
    End Sub
    Private Sub pb11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb11.Click
        Me.Hide()
        ' Keeps the tray menu's Show/Hide text in step with the window state that MenuItem1_Click
        ' reads.
        MenuItem1.Text = "Show"
    End Sub
    Private Sub PictureBox12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click
        OpenSettingFrm()
    End Sub
    Private Sub pb13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb13.Click
        ToggleVerseSection()
    End Sub
    Private Sub PictureBox13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        toggledatesection()
    End Sub
    Private Sub NotifyIcon1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseUp
        If e.Button = MouseButtons.Left Then
            ' Turning TopMost on and then off raises the window above others without leaving it
            ' pinned.
            Me.TopMost = True
            Me.Show()
            Me.TopMost = False
        End If
    End Sub
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' The menu text itself holds the shown or hidden state.
        If MenuItem1.Text = "Hide" Then
            Me.Hide()
            MenuItem1.Text = "Show"
        ElseIf MenuItem1.Text = "Show" Then
            Me.Show()
            MenuItem1.Text = "Hide"
        End If
    End Sub
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The demo closes the clock while it is disabled (the splash, the expiry message). Mono
    ''' ignores Close on a disabled form, so it is enabled first.
    ''' </summary>
    Public Shadows Sub Close()
        Me.Enabled = True
        MyBase.Close()
    End Sub
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        ToggleVerseSection()
    End Sub
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        setNewVerse()
    End Sub
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        OpenSettingFrm()
    End Sub
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        toggledatesection()
    End Sub
    Public Function ToggleVerseSection()
        ' The menu text is the state flag, so HideVrsSection and ShowVrsSection must keep setting
        ' it.
        If MenuItem4.Text = "Hide Bible Verse" Then
            HideVrsSection()
        ElseIf MenuItem4.Text = "Show Bible Verse" Then
            ShowVrsSection()
        End If
    End Function
    Public Sub HideVrsSection()
        MenuItem4.Text = "Show Bible Verse"
        pb13.Image = Img_RIGHTARROW
        ' 175 pixels is the clock-only width; ShowVrsSection widens the window to 350.
        Me.Width = 175
    End Sub
    Public Sub ShowVrsSection()
        Dim intCorrect = 0
        MenuItem4.Text = "Hide Bible Verse"
        pb13.Image = Img_LEFTARROW
        If needNewVerse = True Then
            setNewVerse()
            needNewVerse = False
        End If
        Me.Width = 350
        'Correct the position if it goes out of screen
        intCorrect = Me.Location.X + 336 - (Screen.PrimaryScreen.Bounds.Width - 10)
        If intCorrect > 0 Then
            Me.Location = New System.Drawing.Point((Me.Location.X - intCorrect), Me.Location.Y)
        End If
    End Sub
    Public Function setNewVerse() As String
        Dim R As Random = New Random()
        ' Next excludes its upper bound, so the id is 1 to 489. A missing id leaves no row, and
        ' Rows(0) then throws.
        Dim Rnd = R.Next(1, 490)
        Dim Ret As String
        Dim strNewVerse = "SELECT * FROM out where id  = " & Rnd
        Dim DADC As New System.Data.OleDb.OleDbDataAdapter(strNewVerse, conn)
        Dim myds As New System.Data.DataSet
        DADC.Fill(myds)
        ' Shows the verse text, a blank line, then its reference.
        Label8.Text = myds.Tables(0).Rows(0)("narr") & vbCrLf & vbCrLf & myds.Tables(0).Rows(0)("ref")
        Return Ret
    End Function
    Private Sub toggledatesection()
        ' The panel state is read from which image object PictureBox13 holds. This works because
        ' HideDateSection and ShowDateSection assign these exact shared instances.
        If PictureBox13.Image Is Img_Show_date Then
            ShowDateSection()
        Else
            HideDateSection()
        End If
    End Sub
    Public Sub HideDateSection()
        PictureBox13.Image = Img_Show_date
        MenuItem8.Text = "Show Date"
        ' 169 pixels is the height without the date panel; ShowDateSection sets 217.
        Me.Height = 169
    End Sub
    Public Sub ShowDateSection()
        PictureBox13.Image = Img_Hide_date
        Me.Height = 217
        MenuItem8.Text = "Hide Date"
        ' The date is written once, when the panel opens, as the day name, two spaces, then
        ' month/day/year without padding.
        TextBox1.Text = getDay(Now.DayOfWeek) & "  " & Now.Month & "/" & Now.Day & "/" & Now.Year
    End Sub
    ''' <summary>
    ''' Maps the background setting 1 to 6 to a preloaded image; any other value returns Nothing and
    ''' leaves the background empty.
    ''' </summary>
    Private Function getBgImage(ByVal img As Integer)
        Dim TempImg As System.Drawing.Image
        Select Case img
            Case 1
                TempImg = Img_res_bg
            Case 2
                TempImg = Img_Angl_bg
            Case 3
                TempImg = Img_Nativ_bg
            Case 4
                TempImg = Img_Shprd_bg
            Case 5
                TempImg = Img_Xmas_bg
            Case 6
                TempImg = Img_Knock_bg
        End Select
        Return TempImg
    End Function
    ''' <summary>
    ''' Follows DayOfWeek numbering, where 0 is Sunday.
    ''' </summary>
    Public Function getDay(ByVal myDay As Integer) As String
        Select Case myDay
            Case 0
                Return "Sunday"
            Case 1
                Return "Monday"
            Case 2
                Return "Tuesday"
            Case 3
                Return "Wednesday"
            Case 4
                Return "Thursday"
            Case 5
                Return "Friday"
            Case 6
                Return "Saturday"
        End Select
    End Function
    ''' <summary>
    ''' Choices 1 to 4 are the top-left, bottom-left, top-right and bottom-right corners. The 171
    ''' and 210 offsets keep the clock-only window on screen. Any other value returns the default
    ''' Point (0, 0).
    ''' </summary>
    Private Function getLocationPoint(ByVal choice As Integer) As System.Drawing.Point
        Select Case choice
            Case 1
                Return New System.Drawing.Point(10, 10)
            Case 2
                Return New System.Drawing.Point(10, Screen.PrimaryScreen.Bounds.Height - 210)
            Case 3
                Return New System.Drawing.Point(Screen.PrimaryScreen.Bounds.Width - 171, 10)
            Case 4
                Return New System.Drawing.Point(Screen.PrimaryScreen.Bounds.Width - 171, Screen.PrimaryScreen.Bounds.Height - 210)
        End Select
    End Function
    Private Sub OpenSettingFrm()
        ' Only one settings window exists at a time; a second request focuses the open one.
        If ((settingFrm Is Nothing)) OrElse settingFrm.IsDisposed Then
            settingFrm = New Form5
            settingFrm.Show()
        Else
            settingFrm.Focus()
        End If
        'send the current setting
        settingFrm.option1_set = option1
        settingFrm.option2_set = option2
        settingFrm.option3_set = option3
        settingFrm.option4_set = option4
        settingFrm.option5_set = option5
        settingFrm.option6_set = option6
        settingFrm.option7_set = option7
        settingFrm.option8_set = option8
        settingFrm.option9_set = option9
        settingFrm.option10_set = option10
        settingFrm.demoOption = demo


    End Sub
    ''' <summary>
    ''' Applies one setting to the window without storing it in the option fields or the database;
    ''' OkButtonClicked does that. Choice 1 and choices above 7 change nothing here.
    ''' </summary>
    Private Sub settingFrm_SettingEvent(ByVal choice As Integer, ByVal Intvalue As Integer, ByVal BValue As Boolean) Handles settingFrm.SettingEvent
        Select Case choice
            Case 1

            Case 2
                If BValue = True Then ShowVrsSection()
                If BValue = False Then HideVrsSection()
            Case 3
                Me.Location = getLocationPoint(Intvalue)
            Case 4
                Me.Opacity = Intvalue / 10
            Case 5
                Me.TopMost = BValue
            Case 6
                If BValue = True Then
                    ShowDateSection()
                Else
                    HideDateSection()
                End If
            Case 7
                PictureBox4.Image = getBgImage(Intvalue)
        End Select
    End Sub
    Private Sub settingFrm_AlarmEvent(ByVal AlarmValStr As String) Handles settingFrm.AlarmEvent
    End Sub
    Private Sub setAutoStart()
        Dim regKey As RegistryKey
        ' Autostart is a value under the current user's Run key that points at the program's
        ' executable.
        regKey = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)
        regKey.SetValue("TorraVex Clock", Application.StartupPath & "/AWS_Clock.exe")
        regKey.Close()
    End Sub
    Private Sub cancelAutoStart()
        Dim regKey As RegistryKey
        regKey = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)
        ' GetValue returns Nothing when the value is absent, and Nothing equals "" here, so
        ' DeleteValue runs only when an entry exists.
        If Not regKey.GetValue("TorraVex Clock") = "" Then
            regKey.DeleteValue("TorraVex Clock")
        End If
        regKey.Close()
    End Sub
    Private Sub settingFrm_OkButtonClicked(ByVal first As Boolean, ByVal second As Boolean, ByVal third As Integer, ByVal forth As Integer, ByVal fifth As Boolean, ByVal sixth As Boolean, ByVal seventh As Integer, ByVal eighth As String, ByVal ninth As Integer, ByVal tenth As String) Handles settingFrm.OkButtonClicked
        'Save the data in our database
        option1 = first
        option2 = second
        option3 = third
        option4 = forth
        option5 = fifth
        option6 = sixth
        option7 = seventh
        option8 = eighth
        option9 = ninth
        option10 = tenth
        ' Numbers and booleans are joined into the text, so booleans appear as True or False. The
        ' two strings go in as ? parameters instead.
        Dim updatestring = "UPDATE Settings SET 1 = " & first & " , 2 =  " & second & " , 3 = " & third & " , 4 = " & forth & " , 5 = " & fifth & " , 6 = " & sixth & " , 7 = " & seventh & " , 8 = ? , 9 = " & ninth & " , 10 = ?"
        Dim oleCmd As New OleDbCommand(updatestring, conn)
        ' OLE DB binds ? parameters by position, so @p8 must be added before @p10. A Nothing
        ' string is stored as "".
        oleCmd.Parameters.AddWithValue("@p8", If(eighth, ""))
        oleCmd.Parameters.AddWithValue("@p10", If(tenth, ""))
        ' The connection is closed in Finally, so a failed UPDATE still leaves it closed for the
        ' adapters' later Fill calls.
        oleCmd.Connection.Open()
        Try
            oleCmd.ExecuteNonQuery()
        Finally
            oleCmd.Connection.Close()
        End Try
        ' The registry is changed only after the database write succeeds.
        If first = True Then
            setAutoStart()
        Else
            cancelAutoStart()
        End If
        'Display Alarm icon at left top corner
        If Not option8 = "" Then
            StartAlarm(option8)
            PictureBox16.Image = Img_alarm_on
        Else
            ' Clearing the alarm stops AlarmTimer, so AlarmTimerFired no longer runs.
            AlarmTimer.Enabled = False
            PictureBox16.Image = Img_alarm_off
        End If
    End Sub
    Private Sub StartAlarm(ByVal timeValStr As String)
        Dim intToAlarm As Integer = 0
        AlarmTimer.Enabled = False
        AlarmTimer.Interval = 1000
        ' Gives the minutes from now to the alarm time. For example, from 08:10 to "10:40:00" is
        ' 150; from 10:10 to "08:40:00" is -90.
        Dim DiffAlarm = DateDiff("n", FormatDateTime(Now, DateFormat.ShortTime), timeValStr)
        'now depends on the time difference start the alarm
        If DiffAlarm <= 0 Then
            ' A past or current time moves to the next day, so -90 becomes 1350.
            DiffAlarm = 1440 + DiffAlarm 'When more than one day
        ElseIf 0 = DiffAlarm Then
            DiffAlarm = 1
        End If
        ' Sleeps the whole hours first: 150 minutes gives 2, so the timer wakes at 10:10 and then
        ' polls each second. Under 60 minutes, it polls at once.
        intToAlarm = Int(DiffAlarm / 60)
        If intToAlarm > 0 Then
            AlarmTimer.Enabled = True
            ' Changing Interval on a running timer restarts its count from now.
            AlarmTimer.Interval = intToAlarm * 60 * 60 * 1000
        Else
            AlarmTimer.Enabled = True
            AlarmTimer.Interval = 1000
        End If
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Unlike playVisAlarm, this shows Form6 without blocking.
        If ((AlarmFrm Is Nothing)) OrElse AlarmFrm.IsDisposed Then
            AlarmFrm = New Form6
            AlarmFrm.Show()
        Else
            AlarmFrm.Focus()
        End If
    End Sub
    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        OpenSettingFrm()
    End Sub
    Private Sub PictureBox15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox15.Click
        setNewVerse()
    End Sub
    Private Sub displayDemoSplashScreen()
        splashFrm = New Form2
        splashFrm.TopMost = True
        splashFrm.Show()
        splashFrm.Activate()
    End Sub
    Private Sub splashFrm_demoOnly() Handles splashFrm.demoOnly
        ' Starts the 30-minute demo period once the splash form allows use of the clock.
        AddHandler demoTimer.Elapsed, New ElapsedEventHandler(AddressOf demoTimerFired)
        demoTimer.Enabled = True
        Me.Enabled = True
        Me.Activate()
    End Sub
    Private Sub demoTimerFired(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs)
        ' Stopping and disposing makes this a single-shot timer.
        demoTimer.Stop()
        demoTimer.Dispose()
        ' Disabled while the message shows; the Close override enables the form again before
        ' closing it.
        Me.Enabled = False
        If MsgBox("Thanks for trying TorraVex Clock." & vbLf & vbLf & "This demo version can run only for 30 minutes," & vbLf & " if you would like, you can visit our site and buy the key " & vbLf & " to unlock this demo version! " & vbLf & "Clock will now close!", MsgBoxStyle.Critical, "Demo Version Expired") = MsgBoxResult.Ok Then
            Me.Close()
            ' Form5 is a separate window, so it is closed here as well.
            If Not ((settingFrm Is Nothing)) AndAlso Not settingFrm.IsDisposed Then
                settingFrm.Close()
            End If
        End If

    End Sub
End Class
