Imports System.Reflection

' The screens (jobs 19, 29-40) as a person uses them: side panel, dialogs, toolbar and 3D view.
Public Class ScreenTests

    ' A private field or WithEvents control ("_" + name) of the project's forms and panels.
    Private Shared Function F(ByVal o As Object, ByVal name As String) As Object
        ' A WithEvents control is held in a field named with a leading underscore, so that name is
        ' tried first. Plain fields are found by the fallback, and if both lookups fail the second
        ' MissingFieldException propagates.
        Try
            Return Host.Field(o, "_" & name)
        Catch ex As MissingFieldException
            Return Host.Field(o, name)
        End Try
    End Function

    Private Shared ReadOnly Ctl As Func(Of Object, String, Control) = Function(o, n) CType(F(o, n), Control)
    Private Shared ReadOnly Panel As Func(Of Host, Object) = Function(h) F(h.Sphere, "mSceyeSpherePanel")
    Private Shared ReadOnly Engine As Func(Of Host, Object) = Function(h) F(F(h.Sphere, "m3DPanel"), "mSceyeSphere")
    ''' <summary>
    ''' Reaches the camera object through four private fields: the 3D panel, its preview control,
    ''' that control's late-binding wrapper, and the camera.
    ''' </summary>
    Private Shared ReadOnly Camera As Func(Of Host, Object) = Function(h) F(F(F(F(h.Sphere, "m3DPanel"), "mSceyePreview"), "m_LateBindingSceye"), "m_Sceye")
    ''' <summary>
    ''' Uses Button_ScanModes becoming enabled as the sign that the camera connected, waiting up to
    ''' WaitFor's default 10 s.
    ''' </summary>
    Private Shared ReadOnly Connected As Func(Of Host, Boolean) = Function(h) Host.WaitFor(Function() Ctl(Panel(h), "Button_ScanModes").Enabled)
    ' All pages the engine holds; the side menu in view; the borders (2 marks the chosen state) of buttons.
    Private Shared ReadOnly Pages As Func(Of Host, Integer) = Function(h) CType(F(Engine(h), "mDocs"), IEnumerable).Cast(Of Object).Sum(Function(d) CType(F(d, "Pages"), IList).Count)
    ''' <summary>
    ''' The shown side-menu page is the one at Left = 0. First throws if none is there, as while a
    ''' page is still sliding.
    ''' </summary>
    Private Shared ReadOnly Menu As Func(Of Object, String) = Function(p) {"TLP_Main", "TLP_Sceye", "TLP_SceyeSettings", "TLP_ContrastBrightness"}.First(Function(n) Ctl(p, n).Left = 0)
    ''' <summary>
    ''' Lists border sizes in the order of names. Example: "2,0,0" means only the first button is
    ''' chosen.
    ''' </summary>
    Private Shared ReadOnly Borders As Func(Of Object, String(), String) = Function(p, names) String.Join(",", names.Select(Function(n) CType(F(p, n), Button).FlatAppearance.BorderSize))
    ' The camera reports a new connection state; the text of a message box (or a window's title).
    Private Shared ReadOnly CameraReports As Action(Of Host, Long) = Sub(h, s) CType(F(Camera(h), "ConnectionStatusChangedEvent"), [Delegate]).DynamicInvoke(3L, s)
    Private Shared ReadOnly TextOf As Func(Of Form, String) = Function(w) If(w.GetType().Name = "MessageBoxForm", CStr(Host.Field(w, "msgbox_text")), w.Text)

    ' Clicks a button as a person does, first opening the tab page it is on.
    Private Shared Sub Click(ByVal o As Object, ByVal name As String)
        ' PerformClick acts only on a button that can be selected, which requires it to be
        ' visible. So every enclosing TabPage, at any depth, is selected first.
        Dim b = CType(F(o, name), Button), c As Control = b
        While c IsNot Nothing
            If TypeOf c Is TabPage Then CType(c.Parent, TabControl).SelectedTab = CType(c, TabPage)
            c = c.Parent
        End While
        b.PerformClick()
        ' The pump lets messages posted by the click run before the caller checks their effects.
        Host.Pump(50)
    End Sub

    ' Each modal window (dialog, message box) is handed to act each time it opens, from a timer, as a
    ' person answering it; act opens further modal windows through BeginInvoke.
    Private Shared Function Answer(ByVal act As Action(Of Form)) As Timer
        ' seen holds the windows already handled while visible, so each showing of a window gets
        ' act exactly once.
        Dim t As New Timer With {.Interval = 100}, seen As New HashSet(Of Form)
        AddHandler t.Tick, Sub()
                               ' ToArray takes a snapshot because act may close forms and change
                               ' OpenForms during the loop.
                               For Each w In Application.OpenForms.Cast(Of Form).ToArray()
                                   If w.Visible AndAlso w.Modal AndAlso seen.Add(w) Then
                                       ' Forgetting a window once it hides lets the same window be
                                       ' answered again when it is shown again.
                                       AddHandler w.VisibleChanged, Sub() If Not w.Visible Then seen.Remove(w)
                                       act(w)
                                   End If
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

    ' Records the text of each message box (or window) that opens and closes it.
    Private Shared Function Noting(ByVal said As List(Of String)) As Timer
        Return Answer(Sub(w)
                          said.Add(TextOf(w))
                          w.Close()
                      End Sub)
    End Function

    ' A page image for the file dialog and the camera.
    Private Shared Function Picture(ByVal name As String, ByVal c As Color) As String
        ' Assigning to the function name sets its return value. The same name always maps to the
        ' same temp file, which is overwritten each time.
        Picture = IO.Path.Combine(IO.Path.GetTempPath(), "screentests-" & name & ".png")
        ' Fills a 21x30 bitmap with the colour and saves it. Both resources are disposed at End
        ' Using.
        Using b As New Bitmap(21, 30), g As Graphics = Graphics.FromImage(b) : g.Clear(c) : b.Save(Picture) : End Using
    End Function

    ' A session whose camera has connected; an A3 camera if asked (the stand-in reads SCEYE_CAMERA_A3).
    Private Shared Function Session(Optional ByVal a3 As Boolean = False) As Host
        ' Host.Start sets SCEYE_CAMERA_A3 only while the host is created, then restores it.
        Session = Host.Start(a3)
        ' Asserting the connection here makes a camera that never connects fail at once, not in
        ' some later step.
        Assert.True(Connected(Session))
    End Function

    ' A camera slow to deliver its frames: the program's messages keep running while each frame is
    ' handed over, as a real device's would.
    Private Class SlowFrames
        Public Sub New(ByVal h As Host)
            Dim ev As EventInfo = Camera(h).GetType().GetEvent("NotifyImageReadyOnMemory")
            ' Builds a delegate of the event's own handler type, bound to Deliver. Deliver's
            ' parameters therefore have to match that type, or CreateDelegate throws.
            ev.AddEventHandler(Camera(h), [Delegate].CreateDelegate(ev.EventHandlerType, Me, "Deliver"))
        End Sub
        Public Sub Deliver(ByRef img As Integer, ByVal w As Integer, ByVal hh As Integer, ByVal bits As Integer, ByRef handled As Boolean)
            ' Pumping inside the handler keeps timers running while the frame is still being
            ' delivered, so scan timers fire while the camera is busy.
            Host.Pump(1500)
        End Sub
    End Class

    ' Records each web request the program makes (the request itself goes on unchanged).
    Private Class Tap
        Implements Net.IWebRequestCreate
        ''' <summary>
        ''' Shared, so requests accumulate for as long as the process runs.
        ''' </summary>
        Public Shared Asked As New List(Of String)
        Public Function Create(ByVal u As Uri) As Net.WebRequest Implements Net.IWebRequestCreate.Create
            Asked.Add(u.ToString())
            ' CreateDefault skips the registered prefixes, so the request goes to the normal
            ' creator instead of back into Tap.
            Return Net.WebRequest.CreateDefault(u)
        End Function
    End Class

    <Fact>
    Public Sub SideMenuSlidesAndCameraEntriesFollowTheConnection()
        ' No licence is sent, so no camera session exists and Button_ScanModes leaves the menu at
        ' TLP_Main.
        Using h As New Host(False)
            Dim p = Panel(h), went As New List(Of String)
            Click(p, "Button_ScanModes")
            Assert.Equal("TLP_Main", Menu(p))
            h.Send("basic.licence.demo.key")
            Assert.True(Connected(h))
            For Each b In {"Button_ScanModes", "ButtonExitSceye", "Button_SceyeSettings", "ButtonBrightnessContrast", "ButtonExitContrast"}
                Click(p, b)
                went.Add(Menu(p))
            Next
            ' The clicks slide the menu to Sceye, back to Main, to settings, to brightness and
            ' contrast, and back to settings.
            Assert.Equal({"TLP_Sceye", "TLP_Main", "TLP_SceyeSettings", "TLP_ContrastBrightness", "TLP_SceyeSettings"}, went)
            Assert.False(Ctl(p, "PanelE6").Visible)
            CameraReports(h, 0)
            ' Losing the connection returns the menu to Main and disables both camera buttons.
            Assert.Equal({"TLP_Main", "False", "False"}, {Menu(p), CStr(Ctl(p, "Button_ScanModes").Enabled), CStr(Ctl(p, "Button_SceyeSettings").Enabled)})
            Assert.Contains("sceye.disconnected", h.Notes)
            CameraReports(h, 3)
            Assert.True(Ctl(p, "Button_SceyeSettings").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ScanButtonsScanRefuseAutoscanAndBookModeOnA4AndSwitchMultiscan()
        Dim said As New List(Of String)
        ' Noting closes every message box that appears, so refusals cannot block the clicks.
        Using h As Host = Session(), t = Noting(said)
            Dim p = Panel(h), cam = Camera(h)
            Click(p, "Button_ScanModes")
            Click(p, "ButtonManualScan")
            Assert.Equal(1, Pages(h))
            Click(p, "ButtonMultiscan")
            ' Multiscan toggles the camera's detection between 4 and 0.
            Assert.Equal(4, F(cam, "mAutoDetection"))
            Click(p, "ButtonMultiscan")
            Assert.Equal(0, F(cam, "mAutoDetection"))
            Click(p, "ButtonAutoscan")
            Click(p, "ButtonBookmode")
            ' The result of WaitFor is not asserted; the next line checks both texts.
            Host.WaitFor(Function() said.Count = 2)
            Assert.Equal({"no autoscan licence", "Only available with A3 camera"}, said)
            ' Autoscan stays unchosen, and feature 13 (the book-mode flag in the next test) stays
            ' 0.
            Assert.Equal({0, 0L}, {CType(F(p, "ButtonAutoscan"), Button).FlatAppearance.BorderSize, CType(F(cam, "mFeatures"), Long())(13)})
            Assert.False(CType(F(p, "mBookmodeDlg"), Form).Visible)
        End Using
    End Sub

    <Fact>
    Public Sub BookModeDialogScansUntilTheCameraIsBusyAndClosingLeavesBookMode()
        Using h As Host = Session(True)
            Dim p = Panel(h), dlg = CType(F(p, "mBookmodeDlg"), Form), features = CType(F(Camera(h), "mFeatures"), Long())
            Click(p, "Button_ScanModes")
            Click(p, "ButtonBookmode")
            ' Opening the dialog sets feature 13 to 1; closing it clears it.
            Assert.True(dlg.Visible And features(13) = 1)
            Dim slider = CType(F(dlg, "Sceye_VerticalSliderBookTime"), jaltaVel.sceye_VerticalSlider)
            slider.SetValueFromSliderPos(CInt(F(slider, "mMaxButtonLocation"))) ' dragged to the bottom: 1 s
            ' The slider's maximum position maps to 1 second.
            Assert.Equal("1", Ctl(dlg, "BookmodeTimerTextBox").Text)
            Click(dlg, "ToggleButtonBookScan")
            Assert.True(Host.WaitFor(Function() Pages(h) >= 2, 5000))
            ' n allows exactly one more page, from the manual scan. While its slow delivery runs,
            ' book scanning must stop instead of adding pages.
            Dim slow As New SlowFrames(h), n As Integer = Pages(h) + 1
            h.Send("sceye.scan.now")
            Assert.False(CType(F(dlg, "ToggleButtonBookScan"), ToggleButton.ToggleButton).GetToggleState())
            ' A further 1.5 s confirms that no scans follow once the toggle is off.
            Host.Pump(1500)
            Assert.Equal(n, Pages(h))
            dlg.Close()
            Assert.False(dlg.Visible Or features(13) = 1)
            ' The command answers "done" and opens the dialog again.
            Assert.Equal("done", h.Send("sceye.mode.bookmode"))
            Assert.True(dlg.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub TimedScanScansEverySecondUntilTheCameraIsBusy()
        Using h As Host = Session()
            Dim p = Panel(h), toggle = CType(F(p, "ToggleButtonTimedScan"), ToggleButton.ToggleButton), timer = CType(F(p, "mScanTimerTime"), Timer)
            toggle.PerformClick()
            ' While timed scanning runs, its timer is on and the interval slider is locked.
            Assert.True(timer.Enabled And Not Ctl(p, "Sceye_VerticalTimerTime").Enabled)
            Assert.True(Host.WaitFor(Function() Pages(h) >= 2, 5000))
            Dim slow As New SlowFrames(h), n As Integer = Pages(h) + 1
            h.Send("sceye.scan.now")
            ' Or makes either the toggle or the timer still being on fail the assert.
            Assert.False(toggle.GetToggleState() Or timer.Enabled)
            Host.Pump(1500)
            Assert.Equal(n, Pages(h))
        End Using
    End Sub

    <Fact>
    Public Sub ScanSettingsMenuReadsTheCameraStateBackAndChangesIt()
        Using h As Host = Session(True)
            Dim p = Panel(h), cam = Camera(h)
            ' The state is set by command before the menu opens, so the menu has to read it back
            ' from the camera.
            For Each c In {"laser.on", "colormode.greyscale", "resolution.200dpi", "autocrop.intellicrop"}
                h.Send("sceye." & c)
            Next
            Dim names = {"ButtonLaser", "ButtonLight", "ButtonColour", "ButtonGrey", "ButtonBW", "ButtonNoCrop", "ButtonAutoCrop", "ButtonIntelliCrop", "ButtonA3Quer"}
            Click(p, "Button_SceyeSettings")
            ' In names order, "2,0,0,2,0,0,0,2,2" marks Laser, Grey, IntelliCrop and A3Quer as
            ' chosen. PanelE6 shows for this A3 camera.
            Assert.Equal({"2,0,0,2,0,0,0,2,2", "200", "True"}, {Borders(p, names), CStr(F(p, "DPI_CurMode")), CStr(Ctl(p, "PanelE6").Visible)})
            For Each b In {"ButtonDPI", "ButtonBW", "ButtonLaser", "ButtonLight", "ButtonTextfilter", "ButtonAutoCrop", "ButtonA3Right"}
                Click(p, b)
            Next
            ' After the clicks the camera holds 300 dpi, colour mode 3, laser 0, light 1,
            ' parameter 74, detection 1 and feature 300 set to 1.
            Assert.Equal({300, 3, 0, 1, 74, 1, 1L}, {F(cam, "mDPI"), F(cam, "mColorMode"), F(cam, "mLaser"), F(cam, "mLight"), F(cam, "mAddParam"), F(cam, "mAutoDetection"), CType(F(cam, "mFeatures"), Long())(300)})
            Click(p, "ButtonExitSceyeSettings")
            Click(p, "Button_SceyeSettings")
            ' Reopening the menu shows Light, BW and AutoCrop chosen at 300 dpi, read from the
            ' camera.
            Assert.Equal({"0,2,0,0,2,0,2,0,0", "300"}, {Borders(p, names), CStr(F(p, "DPI_CurMode"))})
        End Using
    End Sub

    <Fact>
    Public Sub BrightnessMenuFollowsTheCameraInAutoModeAndSetsItByHand()
        Dim grey As String = Picture("grey", Color.FromArgb(128, 128, 128))
        Using h As Host = Session()
            Dim p = Panel(h), cam = Camera(h), timer = CType(F(p, "mBrightnessUpdateTimer"), Timer)
            Dim bright = CType(F(p, "Sceye_BrightnessSlider"), jaltaVel.sceye_VerticalSlider), contrast = CType(F(p, "Sceye_ContrastSlider"), jaltaVel.sceye_VerticalSlider)
            Click(p, "Button_SceyeSettings")
            Click(p, "ButtonBrightnessContrast")
            ' Auto brightness starts on: its update timer runs and the manual plus button is
            ' disabled.
            Assert.Equal({27, 20}, {bright.GetValue(), contrast.GetValue()})
            Assert.True(timer.Enabled And Not Ctl(p, "ButtonBrightnessPlus").Enabled)
            Environment.SetEnvironmentVariable("SCEYE_CAMERA_IMAGE", grey)
            Try
                ' With the grey image set, the auto timer moves brightness from 27 to 13 within 3
                ' s.
                Assert.True(Host.WaitFor(Function() bright.GetValue() = 13, 3000))
                ' Auto brightness is switched off while the grey image is still set, so the value
                ' stays at 13.
                Click(p, "ToggleButtonAutoBrightness")
            Finally
                Environment.SetEnvironmentVariable("SCEYE_CAMERA_IMAGE", Nothing)
            End Try
            Assert.False(timer.Enabled)
            Click(p, "ButtonBrightnessPlus")
            Click(p, "ButtonContrastMinus")
            ' Each click changes a value by one: brightness 13 to 14, contrast 20 to 19.
            Assert.Equal({14, 19}, {F(cam, "mBrightness"), F(cam, "mContrast")})
            Click(p, "ToggleButtonAutoContrast")
            ' Auto contrast resets contrast to 20 and stores 1 in the engine setting. Engine
            ' returns Object, so the call is late-bound.
            Assert.Equal({20, 1}, {F(cam, "mContrast"), Engine(h).GetIntSetting("Sceye|AutoContrast")})
            Assert.False(Ctl(p, "ButtonContrastPlus").Enabled)
            Click(p, "ButtonExitContrast")
            Click(p, "ButtonBrightnessContrast")
            ' Reopening keeps the manual brightness 14 and the auto contrast 20.
            Assert.Equal({14, 20}, {bright.GetValue(), contrast.GetValue()})
            Assert.True(CType(F(p, "ToggleButtonAutoContrast"), ToggleButton.ToggleButton).GetToggleState())
            h.Send("basic.deinit")
        End Using
    End Sub

    <Fact>
    Public Sub ImportTwainSourceAndAcquireFromTheSidePanel()
        Dim file As String = Picture("import", Color.White)
        Using h As New Host(), t = Answer(Sub(w)
                                              Select Case w.GetType().Name
                                                  Case "DialogForm" ' the file dialog: the file's name typed, then Open
                                                      ' DialogForm's private owner field is the
                                                      ' file-dialog object, which holds the name box and
                                                      ' the open button.
                                                      Dim fd = Host.Field(w, "owner")
                                                      CType(Host.Field(fd, "fileNameComboBox"), ComboBox).Text = file
                                                      ' The click goes through BeginInvoke so it runs from
                                                      ' the message loop after the timer tick has
                                                      ' returned.
                                                      w.BeginInvoke(New Action(AddressOf CType(Host.Field(fd, "openSaveButton"), Button).PerformClick))
                                                  Case "Global_Settings"
                                                      ' Index 1 picks the second source, which the test
                                                      ' then expects to be stored as "B".
                                                      CType(F(w, "ListBoxTwainSource"), ListBox).SelectedIndex = 1
                                                      w.Close()
                                                  Case "frmFreeLicenceAvailable"
                                                      ' Waits up to 12 s inside the tick for the countdown
                                                      ' to enable Skip.
                                                      Host.WaitFor(Function() Ctl(w, "Button_Skip").Enabled, 12000)
                                                      Click(w, "Button_Skip")
                                              End Select
                                          End Sub)
            Dim p = Panel(h)
            Click(p, "ButtonImport")
            ' import.begin is already noted when the click returns.
            Assert.Contains("import.begin", h.Notes)
            Assert.True(Host.WaitFor(Function() h.Notes.Contains("import.end")))
            Assert.True(h.Window.Enabled And Pages(h) = 1)
            Click(p, "Button1")
            Assert.Equal("B", Engine(h).GetGlobalStringSetting("TWAIN|Source"))
            Click(p, "ButtonTwainAcquire")
            Assert.True(Host.WaitFor(Function() Pages(h) = 2))
            ' After the acquire, the hot-folder progress bar appears within 2 s.
            Assert.True(Host.WaitFor(Function() Ctl(p, "ProgressBarHotFolder").Visible, 2000))
            Assert.True(h.Window.Enabled) ' the nag leaves the window usable
        End Using
    End Sub

    <Fact>
    Public Sub FreeLicenceNagComesBeforeHotFolderAndPrintAndRegisterOpensTheLicenceTab()
        Dim seen As New List(Of String)
        Using h As New Host(), t = Answer(Sub(w)
                                              If TypeOf w Is jaltaVel.frmFreeLicenceAvailable Then
                                                  seen.Add(Ctl(w, "Button_Skip").Text & Ctl(w, "Button_Skip").Enabled)
                                                  ' Register opens the settings window on its licence
                                                  ' tab, which the Else branch records and closes.
                                                  Click(w, "Button_Register")
                                              Else
                                                  seen.Add(CType(F(w, "TabControl1"), TabControl).SelectedTab.Text)
                                                  w.Close()
                                              End If
                                          End Sub)
            Dim toggle = CType(F(Panel(h), "ToggleButton1"), ToggleButton.ToggleButton)
            toggle.PerformClick()
            ' The nag stops the hot folder from turning on: both the toggle and the engine flag
            ' stay off.
            Assert.False(toggle.GetToggleState() Or F(Engine(h), "mHotOn"))
            h.Send("doc.print")
            Assert.Equal(0, h.Returned)
            ' No print folder is made, so registering prevented the print.
            Assert.False(IO.Directory.Exists(IO.Path.Combine(IO.Path.GetTempPath(), "sceye_sphere", "print")))
            ' The third word of the first entry, such as "Skip (wait 3 seconds)False", is the
            ' countdown. The second nag waits one second more, capped at 10: 3 gives 4, 10 gives
            ' 10.
            Dim n As Integer = CInt(seen(0).Split(" "c)(2))
            Assert.Equal({"Skip (wait " & n & " seconds)False", "License Details", "Skip (wait " & Math.Min(n + 1, 10) & " seconds)False", "License Details"}, seen)
        End Using
    End Sub

    <Fact>
    Public Sub SettingsDialogKeepsItsChoicesAndRefusesLicencesAndFreeRegistration()
        Dim said As New List(Of String), dlg As Form = Nothing, colour As Color
        Dim service As Object = Activator.CreateInstance(GetType(jaltaVel.SphereControl).Assembly.GetType("jaltaVel.SceyeDBService.Service"))
        ' Requests to the service's URL pass through Tap and are recorded.
        Net.WebRequest.RegisterPrefix(service.Url, New Tap())
        Using h As Host = Session(), t = Answer(Sub(w)
                                        Select Case w.GetType().Name
                                            Case "Global_Settings"
                                                dlg = w
                                                said.Add(CType(F(w, "TabControl1"), TabControl).SelectedTab.Text)
                                                Click(w, "ButtonColour3")
                                                colour = Ctl(w, "ButtonColour3").BackColor
                                                ' Language index 9 is saved as "de" (see the
                                                ' settings check below).
                                                CType(F(w, "CB_OCR_list"), ComboBox).SelectedIndex = 9
                                                CType(F(w, "TextureCountTrackBar1"), TrackBar).Value = 120
                                                For Each r In {"RadioPerformanceLow", "RadioRenderOpenGl", "RB_SCAN_SOUND_OFF"}
                                                    CType(F(w, r), RadioButton).Checked = True
                                                Next
                                                Click(w, "Button3") ' Update licence
                                                ' Free registration runs after the update-licence
                                                ' click and its message box have been handled.
                                                w.BeginInvoke(Sub()
                                                                  Click(w, "Button6") ' free registration
                                                                  w.Close()
                                                              End Sub)
                                            Case "FreeRegister"
                                                Ctl(w, "txtEmail").Text = "someone@example.org"
                                                Ctl(w, "txtKey").Text = "00000000"
                                                ' OK is clicked from the message loop, after the
                                                ' text is set.
                                                w.BeginInvoke(Sub()
                                                                  Click(w, "btnOK")
                                                                  w.Close()
                                                              End Sub)
                                            Case Else
                                                said.Add(TextOf(w))
                                                w.Close()
                                        End Select
                                    End Sub)
            Dim eng = Engine(h)
            Click(Panel(h), "ButtonHotfolder")
            ' Opening the hot folder settings shows the Hotfolder tab, and exactly one refusal
            ' message follows.
            Assert.Equal({"Hotfolder", "The licence key does not match the e-mail address."}, said)
            ' The choices are saved as global settings, while the e-mail and key stay empty
            ' because registration was refused.
            Assert.Equal({"de", "120", "0", "opengl", "0", "", ""}, {"Workspace|ExportPDF|Language", "Base|MaxTextureCount", "Base|FpsMode", "Base|RenderType", "Sceye|ScanSound", "Licence|Basic|EmailAddress", "Licence|Basic|LicenceKey"}.Select(Function(k) CStr(eng.GetGlobalStringSetting(k))))
            Assert.Equal(0L, CType(F(Camera(h), "mFeatures"), Long())(11))
            ' The connection label and both licence checkboxes show that nothing was granted.
            Assert.Equal({"31415926", "False", "False"}, {Ctl(dlg, "Label_ConnectionState").Text, CStr(CType(F(dlg, "CB_prof_autoscan"), CheckBox).Checked), CStr(CType(F(dlg, "CB_free1"), CheckBox).Checked)})
            Assert.DoesNotContain("valid", Ctl(dlg, "RichTextBox5").Text)
            Assert.Equal(2, Tap.Asked.Count)
            ' No autoscan key is created in the current user's registry.
            Assert.Null(Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Telratro\sceye5\sceye-autoscan"))
            Dim key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Telratro\sceye-sphere\Settings\ThemeColor")
            ' The chosen theme colour is stored as R, G and B byte values and applied to PanelZoom
            ' at once.
            Assert.Equal({colour.R, colour.G, colour.B}, {"R", "G", "B"}.Select(Function(c) CByte(key.GetValue(c))))
            Assert.Equal(colour, Ctl(h.Sphere, "PanelZoom").BackColor)
        End Using
        Using h As New Host(False)
            ' A new host, even without a session, loads the colour back from the registry.
            Assert.Equal(colour, Ctl(h.Sphere, "PanelZoom").BackColor)
        End Using
    End Sub

    <Fact>
    Public Sub ToolbarShowsNameAndPageScrollsAndShowsExportProgressWithItsMoreLink()
        Dim desk As String = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) ' made by run.sh
        Using h As Host = Session()
            Dim sc = h.Sphere
            h.Send("sceye.scan.now")
            h.Send("sceye.scan.now")
            ' The current document's file name is read from the engine and expected in the toolbar
            ' label.
            Dim name As String = Engine(h).GetStringInfo("CurrentDocFilename")
            Assert.True(Host.WaitFor(Function() CType(F(sc, "ToolStripLabel3"), ToolStripItem).Text = "(Page 2/2)"))
            Assert.Equal("Filename: (" & name & ")", CType(F(sc, "ToolStripLabel1"), ToolStripItem).Text)
            ' At first the page scroller is shown and the zoom slider hidden.
            Assert.True(Ctl(sc, "Sceye_VerticalScroller1").Visible And Not Ctl(sc, "Sceye_VerticalSlider1").Visible)
            For Each n In {"Sceye_VerticalScroller1", "Sceye_VerticalSlider1"} ' dragged to a quarter from the top, then to three quarters
                Dim slider As Object = F(sc, n)
                For Each q In {1, 3}
                    slider.SetValueFromSliderPos(CInt(F(slider, "mMaxButtonLocation")) * q \ 4)
                    ' A quarter down (q=1) must give 70 to 80, and three quarters (q=3) 20 to 30;
                    ' the value falls as the slider moves down. The engine field must equal the
                    ' slider value.
                    Assert.InRange(CInt(slider.GetValue()), 95 - 25 * q, 105 - 25 * q)
                    Assert.Equal(CInt(slider.GetValue()), F(Engine(h), If(n.Contains("Scroll"), "mScroll", "mZoom")))
                Next
            Next
            h.Send("doc.export")
            ' Go with the default settings writes the document as a .tif on the desktop.
            Click(Application.OpenForms.OfType(Of jaltaVel.frmSaveWizard)().Last(), "Button_Go")
            Dim bar = CType(F(sc, "ToolStripProgressBarGeneralProgress"), ToolStripProgressBar), more = CType(F(sc, "ToolStripLabelExportDlg"), ToolStripItem)
            Assert.True(Host.WaitFor(Function() bar.Visible And more.Visible And bar.Maximum = 2))
            more.PerformClick()
            ' The "more" link shows the export progress window.
            Assert.True(Ctl(F(sc, "m3DPanel"), "mExportProgress").Visible)
            Assert.True(Host.WaitFor(Function() IO.File.Exists(IO.Path.Combine(desk, name & ".tif"))))
        End Using
    End Sub

    <Fact>
    Public Sub KeysInThe3DViewReachTheEngineExceptWhileTheRenameBoxIsOpen()
        Dim during As Boolean = True
        Using h As Host = Session()
            ' A key message as the application's loop passes it to the 3D view's registered filter.
            Dim mgr = CType(F(F(h.Sphere, "m3DPanel"), "mInputMgr"), IMessageFilter), filters = CType(GetType(Application).GetField("message_filters", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing), IList)
            ' Returns True when the filter consumes the message; 0x100 is WM_KEYDOWN.
            Dim key = Function(msg As Integer, k As Keys) filters.Contains(mgr) AndAlso mgr.PreFilterMessage(Message.Create(h.Sphere.Handle, msg, New IntPtr(k), IntPtr.Zero))
            Assert.True(key(&H100, Keys.F12) And key(&H100, Keys.F12) And key(&H100, Keys.Left))
            ' Two F12 presses give two pages, and Left makes page 0 current.
            Assert.Equal({2, 0}, {Pages(h), Engine(h).GetIntInfo("CurrentPageIndex")})
            Dim said = Host.Capture(Sub()
                                 For Each k In {Keys.Enter, Keys.Back, Keys.Escape, Keys.Space, Keys.F5}
                                     key(&H100, k)
                                 Next
                                 key(&H104, Keys.Menu)
                                 key(&H104, Keys.Right)
                                 key(&H105, Keys.Menu)
                                 ' WM_SYSKEYDOWN, WM_SYSKEYUP and WM_MOUSEWHEEL follow. A delta of
                                 ' 120 in the high word is 120 << 16 = 7864320.
                                 key(&H20A, CType(120 << 16, Keys))
                                 ' A plain A is not consumed.
                                 Assert.False(key(&H100, Keys.A))
                             End Sub)
            For Each c In {"AddCommand(Enter)", "AddCommand(Backspace)", "AddCommand(Abort)", "AddCommand(TriggerFullZoom)", "AddCommand(FreeTextures)", "AddCommand(HandleAltDown)", "AddCommand(MoveRight)", "AddCommand(HandleAltUp)", "MouseWheel(7864320)"}
                Assert.Contains("engine: " & c, said)
            Next
            Using t = Answer(Sub(w)
                                 ' While the rename box is open, F12 must not be consumed or add a
                                 ' page.
                                 during = key(&H100, Keys.F12)
                                 w.Close()
                             End Sub)
                h.Send("doc.rename")
            End Using
            Assert.False(during Or Pages(h) <> 2)
            Assert.True(key(&H100, Keys.F12))
        End Using
    End Sub

    <Fact>
    Public Sub CameraPreviewShowsInThe3DViewAndSlidesOnlyWhenACameraIsPresent()
        Using h As New Host()
            Dim p3 = F(h.Sphere, "m3DPanel"), pv = Ctl(p3, "mSceyePreview"), pb = Ctl(pv, "PictureBox1")
            ' A left click at (50, 300) is raised by calling the protected OnMouseClick through
            ' reflection.
            Dim click = Sub() GetType(Control).GetMethod("OnMouseClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(pb, {New MouseEventArgs(MouseButtons.Left, 1, 50, 300, 0)})
            Assert.True(Host.WaitFor(Function() pv.Height > 0))
            Assert.Same(Ctl(p3, "Panel1"), pv.Parent)
            Assert.Equal(New Rectangle(10, 10, 300, 400), pv.Bounds)
            Assert.Contains("engine: SetPreviewSizeMode(0)", Host.Capture(click))
            ' Shrinking moves the preview from top 10 to -378, leaving 22 of its 400 pixels
            ' showing.
            Assert.Equal(-378, pv.Top)
            Assert.Contains("engine: SetPreviewSizeMode(1)", Host.Capture(click))
            Assert.Equal(10, pv.Top)
            Assert.Contains("engine: ImportSinglePageFromExternalSharedMemory(2480, 3508, 1)", Host.Capture(Sub() h.Send("sceye.scan.now")))
        End Using
        Dim said As New List(Of String), reg = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("TypeLib\{144BDA6D-5660-4E50-98F1-787CB755A57D}\1.0\0\win32", True), dll = reg.GetValue("")
        ' The registered library path is pointed at a missing file for the second host; the
        ' Finally restores it.
        reg.SetValue("", dll & ".missing")
        Try
            Using h As New Host(), t = Noting(said)
                Host.Pump(1000)
                Assert.Empty(Ctl(F(h.Sphere, "m3DPanel"), "Panel1").Controls.OfType(Of jaltaVel.sceyePreview)())
                Assert.False(Ctl(Panel(h), "Button_ScanModes").Enabled)
                h.Send("sceye.scan.now")
                ' Without the library there is no preview, scanning stays disabled, and a scan
                ' only shows this message.
                Assert.Equal({"Sceye software not installed!"}, said)
                Assert.Equal(0, Pages(h))
            End Using
        Finally
            reg.SetValue("", dll)
        End Try
    End Sub

    <Fact>
    Public Sub SettingsCommandsOpenTheSettingsAndExportWindows()
        Dim seen As New List(Of String)
        Using h As New Host(), t = Answer(Sub(w)
                                              seen.Add(CType(F(w, "TabControl1"), TabControl).SelectedTab.Text)
                                              w.Close()
                                          End Sub)
            For Each c In {"twain", "licence", "general", "exportprogress"}
                h.Send("basic.settings." & c & ".show")
                Assert.Equal(0, h.Returned)
            Next
            ' Answer handles only modal windows, so the nonmodal export-progress window is not
            ' recorded. Only the first three entries are compared.
            Assert.Equal({"Twain", "License Details", "License Details"}, seen.Take(3))
            h.Send("basic.exportprogress.show")
            Assert.True(Ctl(F(h.Sphere, "m3DPanel"), "mExportProgress").Visible)
            h.Send("basic.settings.twain")
            ' Without ".show" the command answers -3; ".hide" answers -1.
            Assert.Equal(-3, h.Returned)
            h.Send("basic.settings.twain.hide")
            Assert.Equal(-1, h.Returned)
        End Using
    End Sub

End Class
