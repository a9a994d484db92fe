Partial Class sceyeSphere_Panel
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Holds the panel's controls, fields and events, builds and loads the panel, and slides its
    ''' menus in and out. The constructor and Load handler prepare timers, slider ranges, DPI icons
    ''' and a theme colour read back from the registry. Events from the Global_Settings dialog are
    ''' passed to the host through the panel's own events, so the host answers both. AppIsClosing
    ''' sets mbClosing before it tears down the timers and the dialog, which makes later guarded
    ''' calls do nothing. ShowMenu records the visible menu in mActiveTlp, which
    ''' DeactivateSceyeInMenu later hides.
    ''' </summary>
    Friend WithEvents ToggleButton1 As ToggleButton.ToggleButton
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button_ScanModes As System.Windows.Forms.Button
    Friend WithEvents Button_SceyeSettings As System.Windows.Forms.Button
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TimerHotFolderProgress As System.Windows.Forms.Timer

    Private WithEvents GlobalSettingsDlg As Global_Settings
    Private WithEvents mBrightnessUpdateTimer As System.Windows.Forms.Timer
    Private WithEvents mScanTimerTime As System.Windows.Forms.Timer

    Private scLng As Language = New Language()
    Private DelayCounter As Integer = 0
    ''' <summary>
    ''' These texts are shown by the buttons whose features only bring up a message.
    ''' </summary>
    Private strReleaseMsg As String = "Available with Release 1.0"
    Private strReleaseTitle As String = "Coming soon"
    Private strA3Msg As String = "Only available with A3 camera"
    Private strA3Title As String = "Info"
    Private WithEvents mBookmodeDlg As sceye_BookmodeDlg = New sceye_BookmodeDlg()
    ''' <summary>
    ''' Once True, click handlers and the dialog's value and command forwards stop raising events to
    ''' the host.
    ''' </summary>
    Private mbClosing As Boolean = False
    Private mLog As clsSceyeLogging = New clsSceyeLogging("sceye_sphere_Panel")

    Public Event ChangeColor As ChangeColorEventHandler
    Public Event SendCmd As SendCmdEventHandler
    Public Event SendValueChangeCmd As SendValueChangeCmdEventHandler
    Public Event AcquireValue As AcquireValueEventHandler
    Public Event SetGlobalSetting As SetGlobalSettingEventHandler
    Public Event GetGlobalSetting As GetGlobalSettingEventHandler
    Public Event SetInternalTouch As SetInternalTouchEventHandler
    Public Event IsSceyePresent As IsSceyePresentEventHandler
    Public Event GetLastConnectedSerialNumberString As GetLastConnectedSerialNumberStringEventHandler
    Public Event VerifyUlics As VerifyUlicsEventHandler
    Public Event UpdateTwainSourcesList As UpdateTwainSourcesListEventHandler
    Public Event BookModeDisabled As BookModeDisabledEventHandler
    Public Event ShowImportDialog As ShowImportDialogEventHandler
    Public Event TwainAcquire As TwainAcquireEventHandler
    Public Event SphereNotification As SphereNotificationEventHandler

    Public Sub New()
        ' Logging runs before InitializeComponent, so mLog must be set up by its field
        ' initializer.
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name)
        InitializeComponent()
        GlobalSettingsDlg = New Global_Settings()
        SendMessage(ProgressBarHotFolder.Handle, 1040, 2, 0)
        SendMessage(ProgressBarImport.Handle, 1040, 2, 0)
        SendMessage(ProgressBarTimerTime.Handle, 1040, 2, 0)
        LoadToolTips()
        ' 100 is the first step of the ButtonDPI cycle. The DPI images stay Nothing until
        ' LoadIcons runs from the Load handler.
        DPI_CurMode = 100
        mI100DPI = Nothing
        mI200DPI = Nothing
        mI300DPI = Nothing
        mI400DPI = Nothing
        mStrSecondsText = "sec"
        mStrMinutesText = "min"
        mTimedScanSeconds = 1
        mCurrentTimedTime = 0
        ' Only the brightness timer is started, by InitTimer. The scan timer is created here but
        ' not started in this code.
        mBrightnessUpdateTimer = New System.Windows.Forms.Timer()
        mBrightnessUpdateTimer.Interval = 300
        mScanTimerTime = New System.Windows.Forms.Timer()
        mScanTimerTime.Interval = 200
    End Sub

    Public Sub InitTimer()
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " 1")
        mBrightnessUpdateTimer.Start()
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " 1")
    End Sub

    Private Sub sceyeSphere_Panel_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Dim colTheme As Color = Color.FromArgb(175, 15, 5)
        Dim ptOrigin As Point
        Dim strA As String = ReadFromRegistry("Settings", "ThemeColor", "A", "")
        Dim strB, strG As String
        Dim strR As String = ReadFromRegistry("Settings", "ThemeColor", "R", "")
        strG = ReadFromRegistry("Settings", "ThemeColor", "G", "")
        strB = ReadFromRegistry("Settings", "ThemeColor", "B", "")
        ' Only R is checked for being empty. If R is stored, A, G and B must also hold numbers, or
        ' the conversions throw.
        If strR <> "" Then
            colTheme = Color.FromArgb(CInt(Int(strA)), CInt(Int(strR)), CInt(Int(strG)), CInt(Int(strB)))
        End If
        SetBackground(colTheme)
        ptOrigin.X = 0
        ptOrigin.Y = 0
        TLP_Main.Location = ptOrigin
        TLP_Config.Location = ptOrigin
        TLP_Config.Visible = False
        ' The brightness slider covers 0 to 28 and the contrast slider 0 to 100, so values read
        ' for them should fall in these ranges.
        Sceye_ContrastSlider.SetRange(0, 100)
        Sceye_BrightnessSlider.SetRange(0, 28)
        Sceye_VerticalTimerTime.SetRange(0, 145)
        Sceye_VerticalTimerTime.SetSliderPosFromValue(0)
        LoadIcons()
    End Sub

    Public Sub AppIsClosing()
        ' The flag is set first so that guarded handlers stop before the objects below are
        ' disposed and cleared.
        mbClosing = True
        mScanTimerTime.Stop()
        mScanTimerTime.Dispose()
        mScanTimerTime = Nothing
        mBrightnessUpdateTimer.Stop()
        mBrightnessUpdateTimer.Dispose()
        mBrightnessUpdateTimer = Nothing
        GlobalSettingsDlg.Close()
        GlobalSettingsDlg.Dispose()
        ' After this, GetSelectedTwainDataSourceIndex returns -1 and SetTwainDataSource does
        ' nothing.
        GlobalSettingsDlg = Nothing
        mBookmodeDlg.AppIsClosing()
    End Sub

    Private Sub GlobalSettingsDlg_GetLastConnectedSerialNumberString(ByRef strLastConnectedSerialNumberString As String) Handles GlobalSettingsDlg.GetLastConnectedSerialNumberString
        ' The host's answer comes back to the dialog through the ByRef argument.
        RaiseEvent GetLastConnectedSerialNumberString(strLastConnectedSerialNumberString)
    End Sub

    Private Sub GlobalSettingsDlg_IsSceyePresent(ByRef bSceyeAvailable As Boolean, ByRef strSerialnumber As String) Handles GlobalSettingsDlg.IsSceyePresent
        RaiseEvent IsSceyePresent(bSceyeAvailable, strSerialnumber)
    End Sub

    Private Sub HandleSetInternalTouch(enable As Boolean) Handles GlobalSettingsDlg.SetInternalTouch
        RaiseEvent SetInternalTouch(enable)
    End Sub

    Public Sub UpdateTwainDataSourceList(ByRef sList As List(Of SceyeSphereToolbox_Twain.clsSceyeSphereToolbox_Twain.SourceEntry))
        GlobalSettingsDlg.UpdateTwainDataSourceList(sList)
    End Sub

    Public Function GetSelectedTwainDataSourceIndex() As Integer
        If GlobalSettingsDlg IsNot Nothing Then
            Return GlobalSettingsDlg.GetSelectedTwainDataSourceIndex()
        End If
        Return -1
    End Function

    Private Sub HandleSettingsSendCmd(NewCmd As String) Handles GlobalSettingsDlg.SendCmd
        RaiseEvent SendCmd(NewCmd)
    End Sub

    ''' <summary>
    ''' This forward and the AcquireValue one are skipped while closing. The other forwards always
    ''' pass through.
    ''' </summary>
    Private Sub HandleSettingsSendValueChangeCmd(strCmd As String, strValue As String) Handles GlobalSettingsDlg.SendValueChangeCmd
        If Not mbClosing Then
            RaiseEvent SendValueChangeCmd(strCmd, strValue)
        End If
    End Sub

    Private Sub HandleAcquireValueSetting(strValueName As String, ByRef strValue As String) Handles GlobalSettingsDlg.AcquireValue
        If Not mbClosing Then
            RaiseEvent AcquireValue(strValueName, strValue)
        End If
    End Sub

    Private Sub HandleGlobalSettingSetSetting(strName As String, strValue As String) Handles GlobalSettingsDlg.SetGlobalSetting
        RaiseEvent SetGlobalSetting(strName, strValue)
    End Sub

    Public Sub SetTwainDataSource(sourceName As String)
        If GlobalSettingsDlg IsNot Nothing Then
            GlobalSettingsDlg.SetTwainDataSource(sourceName)
        End If
    End Sub

    Private Sub HandleGlobalSettingGetSetting(strName As String, ByRef strValue As String) Handles GlobalSettingsDlg.GetGlobalSetting
        RaiseEvent GetGlobalSetting(strName, strValue)
    End Sub

    Private Sub LoadIcons()
        ' The streams stay open because an image made by Image.FromStream needs its stream for as
        ' long as the image is used.
        Dim ms100 As New System.IO.MemoryStream(My.Resources.Resource1._100dpi)
        Dim ms200 As New System.IO.MemoryStream(My.Resources.Resource1._200dpi)
        Dim ms300 As New System.IO.MemoryStream(My.Resources.Resource1._300dpi)
        Dim ms400 As New System.IO.MemoryStream(My.Resources.Resource1._400dpi)
        mI100DPI = Image.FromStream(ms100)
        mI200DPI = Image.FromStream(ms200)
        mI300DPI = Image.FromStream(ms300)
        mI400DPI = Image.FromStream(ms400)
    End Sub

    Public Sub DeactivateSceyeInMenu()
        ' If no menu has been shown yet, mActiveTlp is Nothing and HideMenu returns at once.
        HideMenu(mActiveTlp)
        ShowMenu(TLP_Main)
        Button_SceyeSettings.Enabled = False
        Button_ScanModes.Enabled = False
    End Sub

    Public Sub ActivateSceyeInMenu(isA3 As Boolean)
        Button_SceyeSettings.Enabled = True
        Button_ScanModes.Enabled = True
        If isA3 Then
            ' PanelE6 is shown only for an A3 camera.
            PanelE6.Visible = True
        Else
            PanelE6.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The menu slides left two pixels per step, with the panel repainted each time, until it is
    ''' fully off screen.
    ''' </summary>
    Private Sub HideMenu(ByRef TLPMenu As TableLayoutPanel)
        If TLPMenu Is Nothing Then
            Return
        End If
        Dim fWidth As Single
        Dim ptPos As Point
        ptPos.X = -10
        ptPos.Y = 0
        Using g As Graphics = Me.CreateGraphics()
            ' The slide distance scales with horizontal DPI plus a 20-pixel margin. At 96 DPI it
            ' is 100 + 20 = 120, so X goes 0, -2, … -120 over 61 steps. At 144 DPI it is 170.
            fWidth = 100 * (g.DpiX / 96)
        End Using
        fWidth += 20
        For i As Integer = 0 To CInt(fWidth) Step 2
            ptPos.X = 0 - i
            TLPMenu.Location = ptPos
            Me.Refresh()
        Next
    End Sub

    Private Sub ShowMenu(ByRef TLPMenu As TableLayoutPanel)
        Dim fWidth As Single
        Dim ptPos As Point
        ptPos.X = -10
        ptPos.Y = 0
        ' The menu is recorded here, before it moves, as the one DeactivateSceyeInMenu hides.
        mActiveTlp = TLPMenu
        Using g As Graphics = Me.CreateGraphics()
            fWidth = 100 * (g.DpiX / 96)
        End Using
        fWidth += 20
        For i As Integer = 0 To CInt(fWidth) Step 2
            ' The menu starts off screen, one slide width to the left, and ends at X = 0. At 96
            ' DPI X goes -120, -118, … 0.
            ptPos.X = CInt(fWidth * -1 + i)
            TLPMenu.Location = ptPos
            Me.Refresh()
        Next
    End Sub
End Class
