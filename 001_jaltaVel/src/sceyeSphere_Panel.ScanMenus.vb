' Turns button clicks, slider moves and timer ticks on this panel into string commands raised
' through SendCmd and SendValueChangeCmd, and reads device state back by raising AcquireValue with
' a ByRef string that a handler fills in. The on/off state of autoscan, multiscan and the plain
' auto-brightness button is held in each button's flat border size, 2 for pressed and 0 for
' released, so every command that switches a mode must be paired with the matching border change.
' Most handlers check mbClosing first so nothing is raised while the panel shuts down. Menus are
' switched by hiding one layout panel and showing another, and the book-mode dialog's events are
' relayed outward through this panel.
Partial Public Class sceyeSphere_Panel
    Inherits System.Windows.Forms.UserControl


#Region "set background colors recursively"
    ''' <summary>
    ''' Recolours two levels of children under each listed layout panel, then three licence icon
    ''' panels on the settings dialog, keeping the picture box transparent so the new colour shows
    ''' through it. ChangeColor is raised last and only when not closing, so listeners can follow
    ''' the same colour.
    ''' </summary>
    Public Sub SetBackground(ByVal BgColor As Color)
        SetBgColorToControl(BgColor, TLP_Sceye)
        SetBgColorToControl(BgColor, TLP_SceyeSettings)
        SetBgColorToControl(BgColor, TLP_Config)
        SetBgColorToControl(BgColor, TLP_ContrastBrightness)
        SetBgColorToControl(BgColor, TLP_Main)
        SetBgColorToControl(BgColor, TLP_Export)
        SetBgColorToControl(BgColor, TLP_Edit)
        SetBgColorToControl(BgColor, TLP_Timedscan)
        GlobalSettingsDlg.Panel_Icon_Licence_Free.BackColor = BgColor
        GlobalSettingsDlg.Panel_Icon_Licence_Basic.BackColor = BgColor
        GlobalSettingsDlg.Panel_Icon_Licence_Professional.BackColor = BgColor
        GlobalSettingsDlg.PictureBox4.BackColor = Color.Transparent

        If Not mbClosing Then
            RaiseEvent ChangeColor(BgColor)
        End If
    End Sub
    ''' <summary>
    ''' Only direct children and their own children are recoloured; deeper descendants and the
    ''' parent itself keep their colours. ByRef has no effect because parentControl is never
    ''' reassigned.
    ''' </summary>
    Private Sub SetBgColorToControl(ByVal bgColor As Color, ByRef parentControl As Control)
        For Each ChildControl As Control In parentControl.Controls
            ChildControl.BackColor = bgColor
            For Each InnerControl As Control In ChildControl.Controls
                InnerControl.BackColor = bgColor
            Next
        Next
    End Sub

#End Region

#Region "global settings"
    ''' <summary>
    ''' When the dialog is Nothing the call does nothing, so this may run before the dialog is
    ''' created.
    ''' </summary>
    Public Sub LoadGlobalSettings()
        If Not GlobalSettingsDlg Is Nothing Then
            GlobalSettingsDlg.LoadSettings()
        End If
    End Sub

#End Region

#Region "HotFolder progress timer"
    ''' <summary>
    ''' Resets and shows the bar, then lets the tick handler fill it; calling it again while it is
    ''' running restarts the bar from zero.
    ''' </summary>
    Public Sub TriggerHotFolderProgress()
        ProgressBarHotFolder.Value = 0
        ProgressBarHotFolder.Visible = True
        TimerHotFolderProgress.Enabled = True
    End Sub

    ''' <summary>
    ''' While the bar is visible, each tick advances it one step until it reads 100. Then the bar
    ''' stays full while DelayCounter counts 30 further ticks, after which it is hidden and reset
    ''' and the timer stops. A hidden bar leaves the tick with nothing to do.
    ''' </summary>
    Private Sub TimerHotFolderProgress_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerHotFolderProgress.Tick

        If ProgressBarHotFolder.Visible Then

            If ProgressBarHotFolder.Value = 100 Then
                DelayCounter += 1
                ProgressBarHotFolder.Refresh()
                ' The full bar stays on screen for 30 ticks times the timer interval; resetting
                ' the counter here lets the next trigger count from zero.
                If DelayCounter = 30 Then
                    ProgressBarHotFolder.Visible = False
                    ProgressBarHotFolder.Value = 0
                    DelayCounter = 0
                    TimerHotFolderProgress.Enabled = False
                End If
            Else
                ProgressBarHotFolder.PerformStep()
                ProgressBarHotFolder.Refresh()
            End If
        End If

    End Sub
#End Region

#Region "Menu Setting Main"

    Private Sub ButtonTimescan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTimescan.Click
        MsgBox(strReleaseMsg, MsgBoxStyle.OkOnly, strReleaseTitle)
    End Sub

    Private Sub ButtonManualScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonManualScan.Click
        If Not mbClosing Then
            RaiseEvent SendCmd("Sceye.Scan.Manual")
        End If
    End Sub

    ''' <summary>
    ''' VerifyUlics fills both flags by reference; with no handler they stay False and the licence
    ''' message is shown. Border size 2 means autoscan is on, so a click turns it off. Otherwise
    ''' autoscan is turned on.
    ''' </summary>
    Private Sub ButtonAutoscan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAutoscan.Click
        If Not mbClosing Then
            Dim bAutoScanOK As Boolean
            Dim bMultiScanOK As Boolean
            RaiseEvent VerifyUlics(bAutoScanOK, bMultiScanOK)
            If Not bAutoScanOK Then
                MsgBox("no autoscan licence", CType(MsgBoxStyle.OkOnly, MsgBoxStyle), mMessageBoxTitle)
                Exit Sub
            End If

            If ButtonAutoscan.FlatAppearance.BorderSize = 2 Then
                RaiseEvent SendCmd("Sceye.Autoscan.Off")
                SetAutoscanState(2) 'buttonstate false
            Else
                ' Multiscan is switched off and released before autoscan starts, so the two modes
                ' are never on together.
                RaiseEvent SendCmd("Sceye.Multiscan.Off")
                ButtonMultiscan.FlatAppearance.BorderSize = 0
                RaiseEvent SendCmd("Sceye.Autoscan.On")
                SetAutoscanState(1) 'buttonstate true
            End If
        End If
    End Sub
    ''' <summary>
    ''' Mirrors the autoscan button: its own border holds the state, and turning multiscan on first
    ''' switches autoscan off and releases its button.
    ''' </summary>
    Private Sub ButtonMultiscan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMultiscan.Click
        If Not mbClosing Then
            If ButtonMultiscan.FlatAppearance.BorderSize = 2 Then
                ButtonMultiscan.FlatAppearance.BorderSize = 0
                RaiseEvent SendCmd("Sceye.Multiscan.Off")
            Else
                ButtonMultiscan.FlatAppearance.BorderSize = 2
                RaiseEvent SendCmd("Sceye.Autoscan.Off")
                SetAutoscanState(2) 'buttonstate false
                RaiseEvent SendCmd("Sceye.Multiscan.On")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns from the edit menu to the main menu. The dialog is closed even while the panel is
    ''' closing; only the Bookmode.Off command is skipped then.
    ''' </summary>
    Private Sub ButtonExitEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExitEdit.Click
        HideMenu(TLP_Edit)
        ShowMenu(TLP_Main)
        If Not mbClosing Then
            RaiseEvent SendCmd("Sceye.Bookmode.Off")
        End If
        mBookmodeDlg.Close()
    End Sub
#End Region

#Region "bookmode"
    ''' <summary>
    ''' Declared As Object but returns only Booleans. Activation stops silently unless the
    ''' connection state reply is exactly "3", and with a message unless the A3 reply is exactly
    ''' "True". If no handler fills strValue it stays empty and the first check fails.
    ''' </summary>
    Public Function ActivateBookMode() As Object
        Dim strValue As String = ""
        Dim bSuccess As Boolean = False

        RaiseEvent AcquireValue("Sceye.Connection.State", strValue)

        If strValue <> "3" Then
            Return False
        End If
        ' strValue is reused; the handler is expected to overwrite the connection reply.
        RaiseEvent AcquireValue("Sceye.A3.State", strValue)
        If strValue <> "True" Then
            MsgBox(strA3Msg, MsgBoxStyle.OkOnly, strA3Title)
            Return False
        End If

        ' Resets only the autoscan and multiscan buttons on screen; no Off commands are sent for
        ' those modes here.
        SetAutoscanState(2) 'buttonstate false
        ButtonMultiscan.FlatAppearance.BorderSize = 0

        ' The dialog is shown before the mbClosing check, so during closing it still appears while
        ' the method returns False.
        mBookmodeDlg.Show()
        If Not mbClosing Then
            RaiseEvent SendCmd("Sceye.Bookmode.On")
            bSuccess = True
        End If
        Return bSuccess
    End Function

    ''' <summary>
    ''' Hides rather than closes the dialog, so the same instance can be shown again by
    ''' ActivateBookMode.
    ''' </summary>
    Public Sub DeactivateBookMode()
        RaiseEvent SendCmd("Sceye.Bookmode.Off")
        mBookmodeDlg.Hide()
    End Sub

    ''' <summary>
    ''' The Boolean result is ignored; a failed activation has already shown its message or stopped
    ''' silently.
    ''' </summary>
    Private Sub ButtonBookmode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBookmode.Click
        ActivateBookMode()
    End Sub

    ''' <summary>
    ''' Runs when the dialog asks to close; BookModeDisabled is raised after the Off command so
    ''' outer listeners see book mode already ended.
    ''' </summary>
    Private Sub HandleBookDlgClose() Handles mBookmodeDlg.RequestClose
        DeactivateBookMode()
        RaiseEvent BookModeDisabled()
    End Sub

    ''' <summary>
    ''' Passes the ByRef string through, so the value an outer listener writes reaches the dialog.
    ''' </summary>
    Private Sub HandleAcquireValue(ByVal strValueName As String, ByRef strValue As String) Handles mBookmodeDlg.AcquireValue
        RaiseEvent AcquireValue(strValueName, strValue)
    End Sub

    Private Sub HandleBookDlgSendCmd(ByVal strCmd As String) Handles mBookmodeDlg.SendCmd
        RaiseEvent SendCmd(strCmd)
    End Sub

#End Region

#Region "Menu Setting Main supplementary"
    ''' <summary>
    ''' State 1 shows the button pressed (border 2), state 2 released (border 0); any other value
    ''' changes nothing. ButtonAutoscan_Click reads this border back as the current mode.
    ''' </summary>
    Private Sub SetAutoscanState(ByVal state As Integer)
        Select Case state
            Case 1
                ButtonAutoscan.FlatAppearance.BorderSize = 2    'setpushedstate
            Case 2
                ButtonAutoscan.FlatAppearance.BorderSize = 0    'revert to default
        End Select
    End Sub
#End Region

#Region "menu timedscan"
    ''' <summary>
    ''' Exact mapping: positions 0–59 give 1–60 s in 1 s steps, 60–71 give 65–120 s in 5 s steps,
    ''' 72–89 give 130–300 s in 10 s steps, and 90 and above give 360 s and up in 60 s steps. For
    ''' example, 80 gives 120 + 9 × 10 = 210. A negative position falls through every branch and
    ''' returns the default of 1.
    ''' </summary>
    Private Function ConvertTrackBarValueToSeconds(ByVal iValue As Integer) As Integer
        'returns time in seconds multiplied by 1 beteween 0 and 59 seconds
        'by 5 beteween 60 seconds and 120 seconnds
        'times 10 beteween 120 seconds and 300 seconnds
        'times 60 beteween 300 seconds  and 1200 seconnds
        ConvertTrackBarValueToSeconds = 1
        If iValue >= 0 And iValue <= 59 Then
            ConvertTrackBarValueToSeconds = 1 + iValue
        ElseIf iValue > 59 And iValue <= 71 Then
            ConvertTrackBarValueToSeconds = 60 + (iValue - 59) * 5
        ElseIf iValue > 71 And iValue <= 89 Then
            ConvertTrackBarValueToSeconds = 120 + (iValue - 71) * 10
        ElseIf iValue > 89 Then
            ConvertTrackBarValueToSeconds = 300 + (iValue - 89) * 60
        End If
    End Function

    ''' <summary>
    ''' Splits the seconds with integer division and remainder, for example 210 into 3 minutes and
    ''' 30 seconds. Seconds are always appended, so 120 gives "2 … 0 …". Trim removes the leading
    ''' space when there are no minutes, so 45 gives just the seconds part. A negative input returns
    ''' an empty string.
    ''' </summary>
    Private Function GetTimeText(ByVal iSeconds As Integer) As String
        Dim strTmp As String = ""
        Dim minutes As Integer
        Dim seconds As Integer
        If iSeconds >= 0 Then
            minutes = iSeconds \ 60
            seconds = iSeconds - 60 * minutes
            If minutes > 0 Then
                ' Both branches append the same text, so one minute and several minutes read
                ' alike.
                If minutes = 1 Then
                    strTmp &= minutes & " " & mStrMinutesText
                Else
                    strTmp &= minutes & " " & mStrMinutesText
                End If
            End If
            If seconds >= 0 Then
                strTmp &= " " & seconds & " " & mStrSecondsText
            End If
        End If
        Return strTmp.Trim()
    End Function

    ''' <summary>
    ''' mTimedScanSeconds stores the value the toggle and tick handlers use as the scan period; the
    ''' text box only displays it.
    ''' </summary>
    Private Sub TimedScanVerticalSlider_ValueChanged(ByVal value As Integer, ByVal handleY As Integer) Handles Sceye_VerticalTimerTime.ValueChanged
        mTimedScanSeconds = ConvertTrackBarValueToSeconds(value)
        TimedTimerTextBox.Text = GetTimeText(mTimedScanSeconds)
    End Sub

    ''' <summary>
    ''' Switching on starts the timer and locks the slider so the period cannot change mid-run. The
    ''' maximum equals mTimedScanSeconds × 1000 milliseconds, up to floating rounding, because /
    ''' yields a Double. For example, 30 s at a 100 ms interval gives 30 × 10 × 100 = 30000.
    ''' Switching off stops the timer, hides the bar and unlocks the slider.
    ''' </summary>
    Private Sub ToggleButtonTimedScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToggleButtonTimedScan.Click
        If ToggleButtonTimedScan.GetToggleState() = True Then
            mScanTimerTime.Enabled = True
            ProgressBarTimerTime.Maximum = mTimedScanSeconds * (1000 / mScanTimerTime.Interval) * mScanTimerTime.Interval
            ProgressBarTimerTime.Value = 0
            ProgressBarTimerTime.Visible = True
            mCurrentTimedTime = 0
            Sceye_VerticalTimerTime.Enabled = False
        Else
            mScanTimerTime.Enabled = False
            ProgressBarTimerTime.Visible = False
            ProgressBarTimerTime.Value = 0
            mCurrentTimedTime = 0
            Sceye_VerticalTimerTime.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Each tick adds the interval in milliseconds to mCurrentTimedTime and mirrors it on the bar.
    ''' When the count reaches the period, both are reset and the scan state is queried: a reply of
    ''' exactly "True" stops the timed loop and releases the toggle; any other reply triggers the
    ''' next scan.
    ''' </summary>
    Private Sub ScanTimerTick() Handles mScanTimerTime.Tick
        If Not mbClosing Then
            mCurrentTimedTime += mScanTimerTime.Interval
            ProgressBarTimerTime.Value = mCurrentTimedTime

            If mCurrentTimedTime >= mTimedScanSeconds * (1000 / mScanTimerTime.Interval) * mScanTimerTime.Interval Then
                mCurrentTimedTime = 0
                ProgressBarTimerTime.Value = 0
                Console.WriteLine("TimerScan")
                Dim strScanState As String = ""
                RaiseEvent AcquireValue("Sceye.Scan.State", strScanState)
                ' A scan already running ends timed scanning instead of queueing another scan.
                If strScanState = "True" Then
                    mScanTimerTime.Stop()
                    ToggleButtonTimedScan.SetState(False)
                Else
                    RaiseEvent SendCmd("Sceye.TriggerScan")
                End If

            End If
        End If
    End Sub
    Private Sub ButtonExitTimedscan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExitTimedscan.Click
        HideMenu(TLP_Timedscan)
        ShowMenu(TLP_Sceye)
    End Sub

#End Region

#Region "content"

    Private Sub Button_Viewer_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so like the other content buttons it runs only when attached with
    ''' AddHandler.
    ''' </summary>
    Private Sub ButtonSplit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not mbClosing Then
            RaiseEvent SendCmd("Doc.Split")
        End If
    End Sub

    Private Sub ButtonMerge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not mbClosing Then
            RaiseEvent SendCmd("Doc.Merge")
        End If
    End Sub

    Private Sub ButtonDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not mbClosing Then
            RaiseEvent SendCmd("Page.Delete")
        End If
    End Sub

    Private Sub ButtonRotateRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not mbClosing Then
            RaiseEvent SendCmd("Page.Rotate.Right")
        End If
    End Sub

    Private Sub ButtonRotateLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not mbClosing Then
            RaiseEvent SendCmd("Page.Rotate.Left")
        End If
    End Sub

    Private Sub ButtonNewDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not mbClosing Then
            RaiseEvent SendCmd("Doc.New")
        End If
    End Sub
    
    ''' <summary>
    ''' Touch input is turned off around the modal InputBox and the keyboard manager is paused while
    ''' the box is open. Cancel or an all-blank entry returns text that trims to nothing, so no
    ''' rename is sent. The name is sent untrimmed. mbClosing is checked again after the box because
    ''' closing can begin while it is open. Touch is re-enabled and focus restored in every case.
    ''' </summary>
    Public Sub Rename()
        RaiseEvent SetInternalTouch(False)

        Dim strFname As String
        If Not mbClosing Then
            RaiseEvent SendCmd("KeyboardManager.Off")
            strFname = InputBox("Enter New Filename", mMessageBoxTitle)
            If strFname.Trim().Length <> 0 Then
                RaiseEvent SendValueChangeCmd("SetCurrentDocFilename", strFname)
            End If
            If Not mbClosing Then
                RaiseEvent SendCmd("KeyboardManager.On")
            End If
        End If

        RaiseEvent SetInternalTouch(True)
        Me.Focus()
    End Sub
#End Region

#Region "settings"
    Private Sub Button_Config_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        HideMenu(TLP_Main)
        ShowMenu(TLP_Config)
    End Sub
    Private Sub ButtonExitConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExitConfig.Click
        HideMenu(TLP_Config)
        ShowMenu(TLP_Main)
    End Sub
    ''' <summary>
    ''' Sets both free-licence boxes from FreeLicenceOK(False) and refreshes camera capabilities
    ''' before showing the dialog modally, so it opens with current values. ShowSettings does the
    ''' same and also selects a tab first.
    ''' </summary>
    Private Sub ButtonConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonConfig.Click

        If FreeLicenceOK(False) Then
            GlobalSettingsDlg.CB_free1.Checked = True
            GlobalSettingsDlg.CB_free2.Checked = True
        Else
            GlobalSettingsDlg.CB_free1.Checked = False
            GlobalSettingsDlg.CB_free2.Checked = False
        End If
        GlobalSettingsDlg.UpdateCamCapabilities()
        GlobalSettingsDlg.ShowDialog()
    End Sub
    Public Sub ShowSettings(ByVal tabname As String)
        If FreeLicenceOK(False) Then
            GlobalSettingsDlg.CB_free1.Checked = True
            GlobalSettingsDlg.CB_free2.Checked = True
        Else
            GlobalSettingsDlg.CB_free1.Checked = False
            GlobalSettingsDlg.CB_free2.Checked = False
        End If
        GlobalSettingsDlg.UpdateCamCapabilities()
        GlobalSettingsDlg.ShowTab(tabname)
        GlobalSettingsDlg.ShowDialog()
    End Sub
    Private Sub Button_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        HideMenu(TLP_Main)
        ShowMenu(TLP_Edit)
    End Sub

    Private Sub Button_ManualScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ManualScan.Click
        'exec scan
        Dim strConnectionState As String = ""

        RaiseEvent AcquireValue("Sceye.Connection.State", strConnectionState)
        If strConnectionState = "3" Then
        End If
        RaiseEvent SendCmd("Sceye.TriggerScan")
    End Sub
#End Region

#Region " Load state "
    ''' <summary>
    ''' One strValue is shared across all queries; if a handler leaves it unchanged, the previous
    ''' key's reply is read for the next key. For laser and light, any reply other than "0",
    ''' including empty, counts as on. Filter is on only for exactly "True". Colour and rotation
    ''' replies outside "1" to "3" leave those controls as they are.
    ''' </summary>
    Private Sub LoadSettings()
        If mbClosing = True Then
            Exit Sub
        End If


        Dim strValue As String = ""



        RaiseEvent AcquireValue("Sceye.Laser.State", strValue)
        If strValue = "0" Then
            SetLaserState(False)
        Else
            SetLaserState(True)
        End If

        RaiseEvent AcquireValue("Sceye.Light.State", strValue)
        If strValue = "0" Then
            SetLightState(False)
        Else
            SetLightState(True)
        End If


        ' Replies map "0"→1, "1"→2 and "3"→3; "2" or anything else leaves autocrop untouched.
        RaiseEvent AcquireValue("Sceye.Autocrop.State", strValue)
        Select Case strValue
            Case "0"
                SetAutocropState(1) 'noncrop
            Case "1"
                SetAutocropState(2) 'content
            Case "3"
                SetAutocropState(3) 'autosize
        End Select

        RaiseEvent AcquireValue("Sceye.ColorMode.State", strValue)
        Select Case strValue
            Case "1"
                SetColourState(1)
            Case "2"
                SetColourState(2)
            Case "3"
                SetColourState(3)
        End Select

        RaiseEvent AcquireValue("Sceye.SaveDPI.State", strValue)
        ' Empty or blank replies are skipped; non-empty text that is not an integer makes CType
        ' throw.
        If strValue.Trim().Length <> 0 Then
            SetDPIState(CType(strValue, Integer))
        End If

        RaiseEvent AcquireValue("Sceye.Filter.State", strValue)
        If strValue = "True" Then
            SetTextFilterState(True)
        Else
            SetTextFilterState(False)
        End If

        RaiseEvent AcquireValue("Sceye.Rotation.State", strValue)
        Select Case strValue
            Case "1"
                SetRotateState(1)
            Case "2"
                SetRotateState(2)
            Case "3"
                SetRotateState(3)
        End Select
        
    End Sub
#End Region

#Region "setting Contrast"
    ''' <summary>
    ''' Steps the slider up by one, clamped to its maximum, and sends the value even when clamping
    ''' left it unchanged.
    ''' </summary>
    Private Sub ButtonContrastPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonContrastPlus.Click
        Dim iSliderPos As Integer
        iSliderPos = Sceye_ContrastSlider.GetValue()

        iSliderPos += 1
        If iSliderPos > Sceye_ContrastSlider.GetMaxValue Then
            iSliderPos = Sceye_ContrastSlider.GetMaxValue
        End If
        Sceye_ContrastSlider.SetSliderPosFromValue(iSliderPos)
        HandleSettingsSendValueChangeCmd("Sceye.Contrast", iSliderPos)
    End Sub

    ''' <summary>
    ''' Same as the plus button, downward, clamped to the slider's minimum.
    ''' </summary>
    Private Sub ButtonContrastMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonContrastMinus.Click
        Dim iSliderPos As Integer
        iSliderPos = Sceye_ContrastSlider.GetValue()

        iSliderPos -= 1
        If iSliderPos < Sceye_ContrastSlider.GetMinValue Then
            iSliderPos = Sceye_ContrastSlider.GetMinValue
        End If
        Sceye_ContrastSlider.SetSliderPosFromValue(iSliderPos)
        HandleSettingsSendValueChangeCmd("Sceye.Contrast", iSliderPos)
    End Sub
#End Region

#Region "Brightness"
    ''' <summary>
    ''' Same step-and-clamp pattern as the contrast buttons, applied to brightness.
    ''' </summary>
    Private Sub ButtonBrightnessPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBrightnessPlus.Click
        Dim iSliderPos As Integer
        iSliderPos = Sceye_BrightnessSlider.GetValue()

        iSliderPos += 1
        If iSliderPos > Sceye_BrightnessSlider.GetMaxValue Then
            iSliderPos = Sceye_BrightnessSlider.GetMaxValue
        End If
        Sceye_BrightnessSlider.SetSliderPosFromValue(iSliderPos)
        HandleSettingsSendValueChangeCmd("Sceye.Brightness", iSliderPos)
    End Sub

    Private Sub ButtonBrightnessMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBrightnessMinus.Click
        Dim iSliderPos As Integer
        iSliderPos = Sceye_BrightnessSlider.GetValue()

        iSliderPos -= 1
        If iSliderPos < Sceye_BrightnessSlider.GetMinValue Then
            iSliderPos = Sceye_BrightnessSlider.GetMinValue
        End If
        Sceye_BrightnessSlider.SetSliderPosFromValue(iSliderPos)
        HandleSettingsSendValueChangeCmd("Sceye.Brightness", iSliderPos)
    End Sub
    ''' <summary>
    ''' Polls brightness while auto-brightness runs, since SetAutoBrightnessState(1) starts this
    ''' timer. Nothing, blank, non-numeric or non-integer replies such as "12.5" leave iValue at 0,
    ''' and negatives are clamped to 0. While closing, no query is made, but the slider is still set
    ''' to 0. The log entries mark entry and exit.
    ''' </summary>
    Private Sub BrightnessUpdateTimer_Tick() Handles mBrightnessUpdateTimer.Tick
        mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod.Name & " 1")
        Dim strValue As String = ""
        Dim iValue As Integer = 0
        If Not mbClosing Then
            RaiseEvent AcquireValue("Sceye.Brightness.State", strValue)
            If Not strValue Is Nothing Then
                If strValue.Trim().Length > 0 Then
                    If IsNumeric(strValue) Then
                        If Integer.TryParse(strValue, iValue) Then
                            If iValue <= 0 Then
                                iValue = 0
                            End If
                        End If
                    End If
                End If
            End If
        End If
        Sceye_BrightnessSlider.SetSliderPosFromValue(iValue)
        mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod.Name & " 2")
    End Sub
    ''' <summary>
    ''' Reads the toggle state after the click has changed it, sends the matching command, then
    ''' SetAutoBrightnessState starts or stops polling and locks or unlocks the manual controls.
    ''' </summary>
    Private Sub ToggleButtonAutoBrightness_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToggleButtonAutoBrightness.Click
        Const OFF As Boolean = False
        Const [ON] As Boolean = True
        If Not mbClosing Then
            Dim bState As Boolean = ToggleButtonAutoBrightness.GetToggleState()
            Select Case bState
                Case OFF
                    RaiseEvent SendCmd("Sceye.AutoBrightness.Off")
                    SetAutoBrightnessState(2)
                Case [ON]
                    RaiseEvent SendCmd("Sceye.AutoBrightness.On")

                    SetAutoBrightnessState(1)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Uses the border as state, as the autoscan button does; a border size other than 0 or 2
    ''' matches neither case and the click does nothing.
    ''' </summary>
    Private Sub ButtonAutoBrightness_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAutoBrightness.Click
        Const OFF As Integer = 0
        Const [ON] As Integer = 2
        If Not mbClosing Then
            Dim iButtonState As Integer = ButtonAutoBrightness.FlatAppearance.BorderSize

            Select Case iButtonState
                Case OFF
                    ButtonAutoBrightness.FlatAppearance.BorderSize = [ON]
                    RaiseEvent SendCmd("Sceye.AutoBrightness.On")
                    SetAutoBrightnessState(1)
                Case [ON]
                    ButtonAutoBrightness.FlatAppearance.BorderSize = OFF
                    RaiseEvent SendCmd("Sceye.AutoBrightness.Off")
                    SetAutoBrightnessState(2)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' State 1 starts the polling timer and disables manual brightness controls so user changes
    ''' cannot compete with polled values; state 2 reverses both. Other values change nothing.
    ''' </summary>
    Private Sub SetAutoBrightnessState(ByVal state As Integer)
        Select Case state
            Case 1
                ToggleButtonAutoBrightness.SetState(True)    'setpushedstate
                mBrightnessUpdateTimer.Start()
                Sceye_BrightnessSlider.SetEnabled(False)
                ButtonBrightnessPlus.Enabled = False
                ButtonBrightnessMinus.Enabled = False
            Case 2
                ToggleButtonAutoBrightness.SetState(False)    'revert to default
                mBrightnessUpdateTimer.Stop()
                Sceye_BrightnessSlider.SetEnabled(True)
                ButtonBrightnessPlus.Enabled = True
                ButtonBrightnessMinus.Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' Forwards the new position as a string, whether it came from the user or from the plus, minus
    ''' or polling code.
    ''' </summary>
    Private Sub BrightnessSliderValueChanged(ByVal value As Integer, ByVal handleY As Integer) Handles Sceye_BrightnessSlider.ValueChanged
        HandleSettingsSendValueChangeCmd("Sceye.Brightness", CStr(value))
    End Sub
#End Region

#Region "contrast"
    ''' <summary>
    ''' Does nothing at all while closing. State 1 locks the manual contrast controls, moves the
    ''' slider to the fixed value 20 and sends 20; state 2 only unlocks the controls.
    ''' </summary>
    Private Sub SetAutoContrastState(ByVal state As Integer)
        If Not mbClosing Then
            Select Case state
                Case 1
                    ToggleButtonAutoContrast.SetState(True)    'setpushedstate
                    Sceye_ContrastSlider.SetEnabled(False)
                    ButtonContrastPlus.Enabled = False
                    ButtonContrastMinus.Enabled = False
                    Sceye_ContrastSlider.SetSliderPosFromValue(20)
                    RaiseEvent SendValueChangeCmd("Sceye.Contrast", 20)
                Case 2
                    ToggleButtonAutoContrast.SetState(False)    'revert to default
                    Sceye_ContrastSlider.SetEnabled(True)
                    ButtonContrastPlus.Enabled = True
                    ButtonContrastMinus.Enabled = True
            End Select
        End If
    End Sub


    ''' <summary>
    ''' Switching on sends contrast 20 and AutoContrast.On, and then SetAutoContrastState(1) raises
    ''' the 20 again. Switching off unlocks the controls before sending AutoContrast.Off.
    ''' </summary>
    Private Sub ToggleButtonAutoContrast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToggleButtonAutoContrast.Click
        Const OFF As Boolean = False
        Const [ON] As Boolean = True
        If Not mbClosing Then
            Dim bState As Boolean = ToggleButtonAutoContrast.GetToggleState()
            Select Case bState
                Case OFF
                    SetAutoContrastState(2)
                    RaiseEvent SendCmd("Sceye.AutoContrast.Off")
                Case [ON]
                    RaiseEvent SendValueChangeCmd("Sceye.Contrast", 20)
                    RaiseEvent SendCmd("Sceye.AutoContrast.On")
                    Sceye_ContrastSlider.SetSliderPosFromValue(20)
                    SetAutoContrastState(1)
            End Select
        End If
    End Sub

    Private Sub ButtonAutoContrast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAutoContrast.Click
    End Sub

    ''' <summary>
    ''' Forwards slider moves as strings, including those made by the plus and minus buttons and the
    ''' auto-contrast reset.
    ''' </summary>
    Private Sub ContrastSliderValueChanged(ByVal value As Integer, ByVal handleY As Integer) Handles Sceye_ContrastSlider.ValueChanged
        HandleSettingsSendValueChangeCmd("Sceye.Contrast", CStr(value))
    End Sub
#End Region

#Region "Brightness & contrast"

    ''' <summary>
    ''' LoadContrastBrightness runs before ShowMenu, so the menu appears with its values already
    ''' set.
    ''' </summary>
    Private Sub ButtonBrightnessContrast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBrightnessContrast.Click
        HideMenu(TLP_SceyeSettings)
        LoadContrastBrightness()
        ShowMenu(TLP_ContrastBrightness)
    End Sub
#End Region

End Class
