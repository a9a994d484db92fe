' Forms the part of the panel that holds scan settings, export, import, licence and registry code.
' Button handlers raise SendCmd with dotted command strings and then redraw their button group.
' The button group is drawn by setting FlatAppearance.BorderSize to 2 on the selected button and
' to 0 on the others. Toggle handlers read that border back as their on/off state, so the border
' is the only record of whether a setting is on. Values from the host arrive through AcquireValue
' and GetGlobalSetting events whose handlers fill a ByRef string. Most handlers stop early once
' mbClosing is set.
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Imports System.ComponentModel

Partial Public Class sceyeSphere_Panel
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Sets the contrast and brightness sliders and the auto buttons from four AcquireValue queries
    ''' made in a fixed order.
    ''' </summary>
    Private Sub LoadContrastBrightness()

        If mbClosing = True Then Exit Sub


        ' Each AcquireValue handler is expected to write its answer into strValue. The same variable
        ' is reused for every query, so a handler that leaves it untouched passes on the previous
        ' answer.
        Dim strValue As String = ""

        RaiseEvent AcquireValue("Sceye.Contrast.State", strValue)

        ' CInt throws InvalidCastException if the answer is not numeric, so a handler must supply
        ' a number here.
        Sceye_ContrastSlider.SetSliderPosFromValue(CInt(strValue))

        RaiseEvent AcquireValue("Sceye.Brightness.State", strValue)

        Sceye_BrightnessSlider.SetSliderPosFromValue(CInt(strValue))

        RaiseEvent AcquireValue("Sceye.AutoBrightness.State", strValue)

        ' The auto-brightness answer "False" selects state 2; "True" and any other text select
        ' state 1.
        Select Case strValue
            Case "True"
                SetAutoBrightnessState(1)
            Case "False"
                SetAutoBrightnessState(2)
            Case Else
                SetAutoBrightnessState(1)
        End Select

        RaiseEvent AcquireValue("Sceye.AutoContrast.State", strValue)

        ' The auto-contrast answer uses digits rather than words: "0" selects state 2, and "1" or
        ' any other text selects state 1.
        Select Case strValue
            Case "0"
                SetAutoContrastState(2)
            Case "1"
                SetAutoContrastState(1)
            Case Else
                SetAutoContrastState(1)
        End Select

    End Sub

    ''' <summary>
    ''' Moves back one menu level, from the contrast/brightness table to the scan settings table.
    ''' </summary>
    Private Sub ButtonExitContrast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExitContrast.Click
        HideMenu(TLP_ContrastBrightness)
        ShowMenu(TLP_SceyeSettings)
    End Sub

    Private Sub ButtonExitSceyeSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExitSceyeSettings.Click
        HideMenu(TLP_SceyeSettings)
        ShowMenu(TLP_Main)
    End Sub

    ''' <summary>
    ''' The three crop handlers send their command first and then mark their button, using states 1
    ''' (none), 2 (auto) and 3 (intelligent) of SetAutocropState.
    ''' </summary>
    Private Sub ButtonNoCrop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNoCrop.Click
        If mbClosing = True Then Exit Sub
        RaiseEvent SendCmd("Sceye.Autocrop.No")
        SetAutocropState(1)
    End Sub

    Private Sub ButtonAutoCrop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAutoCrop.Click
        If mbClosing = True Then Exit Sub
        RaiseEvent SendCmd("Sceye.Autocrop.On")
        SetAutocropState(2)
    End Sub

    Private Sub ButtonIntelliCrop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonIntelliCrop.Click
        If mbClosing = True Then Exit Sub
        RaiseEvent SendCmd("Sceye.Autocrop.Intelligent")
        SetAutocropState(3)
    End Sub

    ''' <summary>
    ''' The colour-mode methods are public so code outside the panel can switch modes; the button
    ''' handlers below only call them.
    ''' </summary>
    Public Sub ColorModeBw()
        If mbClosing = True Then Exit Sub
        RaiseEvent SendCmd("Sceye.ScanColor.BlackWhite")
        SetColourState(3)
    End Sub

    Public Sub ColorModeColor()
        If mbClosing = True Then Exit Sub
        RaiseEvent SendCmd("Sceye.ScanColor.Color")
        SetColourState(1)
    End Sub

    Public Sub ColorModeGrey()
        If mbClosing = True Then Exit Sub
        RaiseEvent SendCmd("Sceye.ScanColor.Greyscale")
        SetColourState(2)
    End Sub

    Private Sub ButtonBW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBW.Click
        ColorModeBw()
    End Sub

    Private Sub ButtonGrey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrey.Click
        ColorModeGrey()
    End Sub

    Private Sub ButtonColour_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonColour.Click
        ColorModeColor()
    End Sub

    ''' <summary>
    ''' Highlights one of the three colour buttons: 1 = colour, 2 = grey, 3 = black and white. Any
    ''' other value leaves all borders as they are.
    ''' </summary>
    Private Sub SetColourState(ByVal state As Int32)
        Select Case state
            Case 1
                ButtonColour.FlatAppearance.BorderSize = 2
                ButtonGrey.FlatAppearance.BorderSize = 0
                ButtonBW.FlatAppearance.BorderSize = 0
            Case 2
                ButtonColour.FlatAppearance.BorderSize = 0
                ButtonGrey.FlatAppearance.BorderSize = 2
                ButtonBW.FlatAppearance.BorderSize = 0
            Case 3
                ButtonColour.FlatAppearance.BorderSize = 0
                ButtonGrey.FlatAppearance.BorderSize = 0
                ButtonBW.FlatAppearance.BorderSize = 2
        End Select
    End Sub


    ''' <summary>
    ''' Same pattern as SetColourState, for the crop buttons: 1 = no crop, 2 = auto, 3 =
    ''' intelligent.
    ''' </summary>
    Private Sub SetAutocropState(ByVal state As Int32)
        Select Case state
            Case 1
                ButtonNoCrop.FlatAppearance.BorderSize = 2
                ButtonAutoCrop.FlatAppearance.BorderSize = 0
                ButtonIntelliCrop.FlatAppearance.BorderSize = 0
            Case 2
                ButtonNoCrop.FlatAppearance.BorderSize = 0
                ButtonAutoCrop.FlatAppearance.BorderSize = 2
                ButtonIntelliCrop.FlatAppearance.BorderSize = 0
            Case 3
                ButtonNoCrop.FlatAppearance.BorderSize = 0
                ButtonAutoCrop.FlatAppearance.BorderSize = 0
                ButtonIntelliCrop.FlatAppearance.BorderSize = 2
        End Select
    End Sub

    ''' <summary>
    ''' Laser, light and text filter use a single button each; a border of 2 means on and 0 means
    ''' off.
    ''' </summary>
    Private Sub SetLaserState(ByVal isOn As Boolean)
        If isOn Then
            ButtonLaser.FlatAppearance.BorderSize = 2
        Else
            ButtonLaser.FlatAppearance.BorderSize = 0
        End If
    End Sub

    Private Sub SetLightState(ByVal isOn As Boolean)
        If isOn Then
            ButtonLight.FlatAppearance.BorderSize = 2
        Else
            ButtonLight.FlatAppearance.BorderSize = 0
        End If
    End Sub

    Private Sub SetTextFilterState(ByVal isOn As Boolean)
        If isOn Then
            ButtonTextfilter.FlatAppearance.BorderSize = 2
        Else
            ButtonTextfilter.FlatAppearance.BorderSize = 0
        End If
    End Sub


    ''' <summary>
    ''' The current border width is the toggle state, e.g. a border of 2 sends
    ''' "Sceye.Filter.Text.Off" and clears the border.
    ''' </summary>
    Private Sub ButtonTextfilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTextfilter.Click
        If mbClosing = True Then Exit Sub
        If ButtonTextfilter.FlatAppearance.BorderSize > 0 Then
            SetTextFilterState(False)
            RaiseEvent SendCmd("Sceye.Filter.Text.Off")
        Else
            RaiseEvent SendCmd("Sceye.Filter.Text.On")
            SetTextFilterState(True)

        End If
    End Sub

    ''' <summary>
    ''' Toggles the laser by reading its own border, in the same way as the text filter handler.
    ''' </summary>
    Private Sub ButtonLaser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLaser.Click
        If mbClosing = True Then Exit Sub
        If ButtonLaser.FlatAppearance.BorderSize > 0 Then
            RaiseEvent SendCmd("Sceye.Laser.Off")
            SetLaserState(False)
        Else
            RaiseEvent SendCmd("Sceye.Laser.On")
            SetLaserState(True)
        End If
    End Sub

    Private Sub ButtonLight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLight.Click
        If mbClosing = True Then Exit Sub
        If ButtonLight.FlatAppearance.BorderSize > 0 Then
            RaiseEvent SendCmd("Sceye.Light.Off")
            SetLightState(False)
        Else
            RaiseEvent SendCmd("Sceye.Light.On")
            SetLightState(True)
        End If
    End Sub

    ''' <summary>
    ''' Landscape rotation needs the host to report "Sceye.A3.State" as exactly "True". Any other
    ''' answer shows the A3 message and sends nothing.
    ''' </summary>
    Private Sub ButtonA3Quer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonA3Quer.Click
        If mbClosing = True Then Exit Sub
        Dim strValue As String = ""

        RaiseEvent AcquireValue("Sceye.A3.State", strValue)

        If strValue <> "True" Then
            MsgBox(strA3Msg, , strA3Title)
            Exit Sub
        End If

        ' State 1 of SetRotateState highlights the landscape button.
        RaiseEvent SendCmd("Sceye.Rotate.Landscape")
        SetRotateState(1)
    End Sub

    ''' <summary>
    ''' Left rotation has no A3 check, unlike the landscape and right handlers.
    ''' </summary>
    Private Sub ButtonA3Left_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonA3Left.Click
        If mbClosing = True Then Exit Sub
        RaiseEvent SendCmd("Sceye.Rotate.Left")
        SetRotateState(2)
    End Sub

    ''' <summary>
    ''' Right rotation applies the same A3 check as landscape before it sends its command.
    ''' </summary>
    Private Sub ButtonA3Right_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonA3Right.Click
        Dim strValue As String = ""

        RaiseEvent AcquireValue("Sceye.A3.State", strValue)

        If strValue <> "True" Then
            MsgBox(strA3Msg, , strA3Title)
            Exit Sub
        End If

        If mbClosing = True Then Exit Sub
        RaiseEvent SendCmd("Sceye.Rotate.Right")
        SetRotateState(3)
    End Sub

    ''' <summary>
    ''' Highlights one rotation button: 1 = landscape, 2 = left, 3 = right.
    ''' </summary>
    Private Sub SetRotateState(ByVal state As Integer)
        Select Case state
            Case 1
                ButtonA3Quer.FlatAppearance.BorderSize = 2
                ButtonA3Left.FlatAppearance.BorderSize = 0
                ButtonA3Right.FlatAppearance.BorderSize = 0
            Case 2
                ButtonA3Quer.FlatAppearance.BorderSize = 0
                ButtonA3Left.FlatAppearance.BorderSize = 2
                ButtonA3Right.FlatAppearance.BorderSize = 0
            Case 3
                ButtonA3Quer.FlatAppearance.BorderSize = 0
                ButtonA3Left.FlatAppearance.BorderSize = 0
                ButtonA3Right.FlatAppearance.BorderSize = 2
        End Select
    End Sub

    ''' <summary>
    ''' Each click moves to the next resolution in the cycle 100 → 200 → 300 → 400 → 100. It swaps
    ''' the button image, stores the new mode and then sends the command. If DPI_CurMode holds any
    ''' other value, the click does nothing.
    ''' </summary>
    Private Sub ButtonDPI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDPI.Click
        If mbClosing = True Then Exit Sub
        Select Case DPI_CurMode
            Case 100
                ButtonDPI.BackgroundImage = mI200DPI
                DPI_CurMode = 200
                RaiseEvent SendCmd("Sceye.ScanDPI.200")
            Case 200
                ButtonDPI.BackgroundImage = mI300DPI
                DPI_CurMode = 300
                RaiseEvent SendCmd("Sceye.ScanDPI.300")
            Case 300
                ButtonDPI.BackgroundImage = mI400DPI
                DPI_CurMode = 400
                RaiseEvent SendCmd("Sceye.ScanDPI.400")
            Case 400
                ButtonDPI.BackgroundImage = mI100DPI
                DPI_CurMode = 100
                RaiseEvent SendCmd("Sceye.ScanDPI.100")
        End Select
    End Sub

    ''' <summary>
    ''' Sets the DPI image and DPI_CurMode without sending a command, so it only mirrors a known
    ''' state. Values other than 100/200/300/400 are ignored.
    ''' </summary>
    Private Sub SetDPIState(ByVal state As Int32)
        Select Case state
            Case 100
                ButtonDPI.BackgroundImage = mI100DPI
                DPI_CurMode = 100
            Case 200
                ButtonDPI.BackgroundImage = mI200DPI
                DPI_CurMode = 200
            Case 300
                ButtonDPI.BackgroundImage = mI300DPI
                DPI_CurMode = 300
            Case 400
                ButtonDPI.BackgroundImage = mI400DPI
                DPI_CurMode = 400
        End Select
    End Sub

    Private Sub ButtonExitExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExitExport.Click
        HideMenu(TLP_Export)
        ShowMenu(TLP_Main)
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only if it is wired up elsewhere.
    ''' </summary>
    Private Sub Button_Export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        HideMenu(TLP_Main)
        ShowMenu(TLP_Export)
    End Sub

    ''' <summary>
    ''' Asks the host for the current document file name and offers it in a TIFF save dialog. If the
    ''' user confirms a non-blank name, it hands that name to the host as "ExportDoc".
    ''' </summary>
    Public Sub Export()
        If mbClosing = True Then Exit Sub
        Dim CurrentDocPath As String = ""
        RaiseEvent AcquireValue("CurrentDocFilename", CurrentDocPath)

        Dim dlg = New SaveFileDialog
        dlg.Filter = "Tiff File|*.tiff"
        dlg.Title = "Export Document to Tiff"

        ' With no current document name, a default is built from the current date and time as
        ' text.
        If CurrentDocPath.Trim.Length = 0 Then
            'new export:
            CurrentDocPath = Date.Now & ".tiff"

            ' The date text can contain characters such as '/' or ':', which are not allowed in
            ' file names. Each such character is replaced with '-' so the dialog accepts the name.
            For Each invalidChar As Char In System.IO.Path.GetInvalidFileNameChars
                CurrentDocPath = CurrentDocPath.Replace(invalidChar, "-")
            Next
        End If


        dlg.FileName = CurrentDocPath

        ' A cancelled dialog or a name of only spaces sends nothing.
        If dlg.ShowDialog() = DialogResult.OK AndAlso dlg.FileName.Trim.Length > 0 Then

            RaiseEvent SendValueChangeCmd("ExportDoc", dlg.FileName)
        End If
    End Sub
    
    ''' <summary>
    ''' Same steps as Export, with no Handles clause.
    ''' </summary>
    Private Sub ButtonTif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If mbClosing = True Then Exit Sub
        Dim CurrentDocPath As String = ""
        RaiseEvent AcquireValue("CurrentDocFilename", CurrentDocPath)

        Dim dlg = New SaveFileDialog
        dlg.Filter = "Tiff File|*.tiff"
        dlg.Title = "Export Document to Tiff"

        If CurrentDocPath.Trim.Length = 0 Then
            'new export:
            CurrentDocPath = Date.Now & ".tiff"

            For Each invalidChar As Char In System.IO.Path.GetInvalidFileNameChars
                CurrentDocPath = CurrentDocPath.Replace(invalidChar, "-")
            Next
        End If


        dlg.FileName = CurrentDocPath

        If dlg.ShowDialog() = DialogResult.OK AndAlso dlg.FileName.Trim.Length > 0 Then

            RaiseEvent SendValueChangeCmd("ExportDoc", dlg.FileName)
        End If
    End Sub


    ''' <summary>
    ''' Assigns a localized tooltip to each button through scLng.GetStr. The buttons are grouped by
    ''' menu: scan modes, scan settings, export and configuration.
    ''' </summary>
    Private Sub LoadToolTips()

        ToolTip_Main.SetToolTip(Me.ButtonManualScan, scLng.GetStr("Modes_manual_scan"))
        ToolTip_Main.SetToolTip(Me.ButtonAutoscan, scLng.GetStr("Modes_autoscan"))
        ToolTip_Main.SetToolTip(Me.ButtonMultiscan, scLng.GetStr("Modes_multiscan"))
        ToolTip_Main.SetToolTip(Me.ButtonTimescan, scLng.GetStr("Modes_timescan"))
        ToolTip_Main.SetToolTip(Me.ButtonTwainAcquire, scLng.GetStr("Modes_twain"))
        ToolTip_Main.SetToolTip(Me.ButtonImport, scLng.GetStr("Modes_import"))
        ToolTip_Main.SetToolTip(Me.ButtonHotfolder, scLng.GetStr("Modes_hotfolder"))
        ToolTip_Main.SetToolTip(Me.ButtonExitSceye, scLng.GetStr("Modes_exit"))

        ToolTip_Main.SetToolTip(Me.ButtonColour, scLng.GetStr("Scan_settings_colour"))
        ToolTip_Main.SetToolTip(Me.ButtonGrey, scLng.GetStr("Scan_settings_grey"))
        ToolTip_Main.SetToolTip(Me.ButtonBW, scLng.GetStr("Scan_settings_black"))
        ToolTip_Main.SetToolTip(Me.ButtonDPI, scLng.GetStr("Scan_settings_dpi"))
        ToolTip_Main.SetToolTip(Me.ButtonNoCrop, scLng.GetStr("Scan_settings_nocrop"))
        ToolTip_Main.SetToolTip(Me.ButtonAutoCrop, scLng.GetStr("Scan_settings_autocrop"))
        ToolTip_Main.SetToolTip(Me.ButtonIntelliCrop, scLng.GetStr("Scan_settings_intellicrop"))
        ToolTip_Main.SetToolTip(Me.ButtonTextfilter, scLng.GetStr("Scan_settings_textfilter"))
        ToolTip_Main.SetToolTip(Me.ButtonBrightnessContrast, scLng.GetStr("Scan_settings_brightnesscontrast"))
        ToolTip_Main.SetToolTip(Me.ButtonLight, scLng.GetStr("Scan_settings_light"))
        ToolTip_Main.SetToolTip(Me.ButtonLaser, scLng.GetStr("Scan_settings_laser"))
        ToolTip_Main.SetToolTip(Me.ButtonA3Quer, scLng.GetStr("Scan_settings_landscape"))
        ToolTip_Main.SetToolTip(Me.ButtonA3Left, scLng.GetStr("Scan_settings_left"))
        ToolTip_Main.SetToolTip(Me.ButtonA3Right, scLng.GetStr("Scan_settings_right"))
        ToolTip_Main.SetToolTip(Me.ButtonExitSceyeSettings, scLng.GetStr("Scan_settings_exit"))

        ToolTip_Main.SetToolTip(Me.ButtonExportList, scLng.GetStr("Export_list"))
        ToolTip_Main.SetToolTip(Me.ButtonExitExport, scLng.GetStr("Export_exit"))

        ToolTip_Main.SetToolTip(Me.ButtonConfig, scLng.GetStr("Configuration_settings"))
        ToolTip_Main.SetToolTip(Me.ButtonTutorial, scLng.GetStr("Configuration_tutorial"))
        ToolTip_Main.SetToolTip(Me.ButtonHelp, scLng.GetStr("Configuration_help"))

    End Sub


    ''' <summary>
    ''' Shows the same release message that the placeholder handlers below display.
    ''' </summary>
    Public Sub ShowReleaseMessage()
        MsgBox(strReleaseMsg, , strReleaseTitle)
    End Sub
    ''' <summary>
    ''' These handlers have no Handles clause and only show the release message.
    ''' </summary>
    Private Sub ButtonCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox(strReleaseMsg, , strReleaseTitle)
    End Sub

    Private Sub ButtonCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox(strReleaseMsg, , strReleaseTitle)
    End Sub

    Private Sub ButtonPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox(strReleaseMsg, , strReleaseTitle)
    End Sub

    Private Sub ButtonSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox(strReleaseMsg, , strReleaseTitle)
    End Sub

    Private Sub ButtonDeselect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox(strReleaseMsg, , strReleaseTitle)
    End Sub

    Private Sub ButtonJpg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox(strReleaseMsg, , strReleaseTitle)
    End Sub

    Private Sub ButtonPDF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox(strReleaseMsg, , strReleaseTitle)
    End Sub

    Private Sub ButtonPDFplus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox(strReleaseMsg, , strReleaseTitle)
    End Sub

    Private Sub ButtonPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox(strReleaseMsg, , strReleaseTitle)
    End Sub

    Private Sub ButtonEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox(strReleaseMsg, , strReleaseTitle)
    End Sub

    Private Sub ButtonProfiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox(strReleaseMsg, , strReleaseTitle)
    End Sub

    Private Sub ButtonExportList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExportList.Click
        MsgBox(strReleaseMsg, , strReleaseTitle)
    End Sub

    ''' <summary>
    ''' Returns True when the stored e-mail and key pass CheckFreeLicence. Otherwise, if
    ''' bShowSettingsDialog is True, it shows the free-licence dialog and returns True only when the
    ''' user does not choose to register. With bShowSettingsDialog False and no valid licence, it
    ''' returns False without any UI.
    ''' </summary>
    Private Function FreeLicenceOK(ByVal bShowSettingsDialog As Boolean) As Boolean
        Dim bHasFreeLicence As Boolean = False
        Dim strEmail, strKey As String
        strEmail = "" : strKey = ""
        ' Both values start empty, so an unanswered query leaves them blank for CheckFreeLicence.
        RaiseEvent GetGlobalSetting("Licence|Basic|EmailAddress", strEmail)
        RaiseEvent GetGlobalSetting("Licence|Basic|LicenceKey", strKey)

        If CheckFreeLicence(strEmail, strKey) Then
            bHasFreeLicence = True
        Else

            If bShowSettingsDialog Then
                Dim FreeLicenceAskDialog As frmFreeLicenceAvailable
                Dim bRegister As Boolean

                Dim strUsageCountTime As String = ""

                ' Reads a stored counter, passes it to the dialog, and writes the next value back
                ' before the dialog is shown.
                RaiseEvent GetGlobalSetting("SceyeSphereApplication|FreeLicence|Countdown", strUsageCountTime)

                Dim iTime As Int32 = 0
                ' Example: a stored "4" becomes 5 and is saved. A stored "10" becomes 11 and is
                ' capped at 10. A missing or blank value saves "3" and uses 3. Text that is not
                ' numeric makes CLng throw.
                If strUsageCountTime.Trim.Length > 0 Then
                    iTime = CLng(strUsageCountTime)
                    iTime = iTime + 1
                    If iTime > 10 Then
                        iTime = 10
                    End If
                    RaiseEvent SetGlobalSetting("SceyeSphereApplication|FreeLicence|Countdown", CStr(iTime))
                Else
                    RaiseEvent SetGlobalSetting("SceyeSphereApplication|FreeLicence|Countdown", "3")
                    iTime = 3
                End If

                ' The counter value goes to the dialog's constructor.
                FreeLicenceAskDialog = New frmFreeLicenceAvailable(iTime)

                FreeLicenceAskDialog.ShowDialog(Me)

                ' m_bRegister is read after the modal dialog returns but before Close and Dispose,
                ' so the user's choice is kept.
                bRegister = FreeLicenceAskDialog.m_bRegister
                FreeLicenceAskDialog.Close()
                FreeLicenceAskDialog.Dispose()
                ' Choosing to register opens the licence settings and leaves the result False.
                ' Declining still counts as allowed.
                If bRegister Then
                    ShowSettings("Licence")
                Else
                    bHasFreeLicence = True
                End If
            End If
        End If
        Return bHasFreeLicence
    End Function

    Private Sub ButtonTwainAcquire_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTwainAcquire.Click

        ' With a debugger attached, the TWAIN path is blocked before any licence check.
        If Diagnostics.Debugger.IsAttached Then
            MsgBox("Twain not avaible when app is attached to debugger")
            Exit Sub
        End If
        ' TwainAcquire is raised only when the licence check returns True.
        If FreeLicenceOK(True) Then RaiseEvent TwainAcquire()
    End Sub


    ''' <summary>
    ''' Lets the user pick an image file and passes its path to the host as "AddDocumentFromFile",
    ''' after the import dialog and the "import.begin" notification. Internal touch is switched off
    ''' while the file dialog is open and switched back on afterwards, whether or not a file was
    ''' chosen.
    ''' </summary>
    Public Sub Import()
        Dim Importdialog As New OpenFileDialog

        Importdialog.AddExtension = True

        ' Four filter entries; the first, *.tiff, is selected by default.
        Importdialog.Filter = "tiff files (*.tiff)|*.tiff|tif files (*.tif)|*.tif|png files (*.png)|*.png|jpeg files (*.jpg)|*.jpg"
        Dim strPath As String
        RaiseEvent SetInternalTouch(False)

        If Importdialog.ShowDialog(Me) = DialogResult.OK Then
            strPath = Importdialog.FileName
            RaiseEvent ShowImportDialog()
            RaiseEvent SphereNotification("import.begin")
            RaiseEvent SendValueChangeCmd("AddDocumentFromFile", strPath)
        End If

        RaiseEvent SetInternalTouch(True)

    End Sub

    Private Sub ButtonImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImport.Click
        Import()
    End Sub

    ''' <summary>
    ''' Opens the settings at the "HotFolder" page instead of a separate dialog.
    ''' </summary>
    Private Sub ButtonHotfolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHotfolder.Click
        ShowSettings("HotFolder")
    End Sub

    Private Sub ButtonTutorial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTutorial.Click
        MsgBox(strReleaseMsg, , strReleaseTitle)
    End Sub

    Private Sub ButtonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHelp.Click
        MsgBox(strReleaseMsg, , strReleaseTitle)
    End Sub

    ''' <summary>
    ''' Writes one string value under HKEY_CURRENT_USER, in the application's Software branch
    ''' followed by Folder\Section. InitRegistry runs first so the key exists before it is opened
    ''' for writing.
    ''' </summary>
    Private Sub Save2Registry(ByVal Folder As String, ByVal Section As String, ByVal Key As String, ByVal Value As String)
        InitRegistry(Folder, Section)
        Dim regKey As Microsoft.Win32.RegistryKey
        regKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Telratro\sceye-sphere\" & Folder & "\" & Section, True)
        regKey.SetValue(Key, Value)
        regKey.Close()
    End Sub


    ''' <summary>
    ''' Reads one value from the same Folder\Section key, creating the key first if needed. The
    ''' registry Object is converted to String by late binding.
    ''' </summary>
    Private Function ReadFromRegistry(ByVal Folder As String, ByVal Section As String, ByVal Key As String, ByVal DefaultValue As String) As String
        Dim theValue As String = ""
        InitRegistry(Folder, Section)
        Dim regKey As Microsoft.Win32.RegistryKey
        regKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Telratro\sceye-sphere\" & Folder & "\" & Section, True)
        ' A missing value comes back as DefaultValue.
        theValue = regKey.GetValue(Key, DefaultValue)
        regKey.Close()
        Return theValue

    End Function

    ''' <summary>
    ''' Makes sure the Folder\Section key exists. OpenSubKey returns Nothing for a missing key, so
    ''' Close throws and the Catch builds the path one level at a time.
    ''' </summary>
    Private Sub InitRegistry(ByVal Folder As String, ByVal Section As String)
        Dim regKey As Microsoft.Win32.RegistryKey
        Try
            regKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Telratro\sceye-sphere\" & Folder & "\" & Section, True)
            regKey.Close()
        Catch ex As Exception

            ' CreateSubKey opens a level that already exists and creates one that does not, so
            ' this chain works whether part of the path exists or none of it does.
            regKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software", True)
            regKey = regKey.CreateSubKey("Telratro")
            regKey = regKey.CreateSubKey("sceye-sphere")
            regKey = regKey.CreateSubKey(Folder)
            regKey = regKey.CreateSubKey(Section)
            regKey.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Applies the new background colour and stores its alpha, red, green and blue bytes as
    ''' separate string values, each from 0 to 255, under Settings\ThemeColor.
    ''' </summary>
    Private Sub GlobalSettingsDlg_SetBkColor(ByVal NewColor As System.Drawing.Color) Handles GlobalSettingsDlg.SetBkColor
        SetBackground(NewColor)
        Save2Registry("Settings", "ThemeColor", "A", NewColor.A)
        Save2Registry("Settings", "ThemeColor", "R", NewColor.R)
        Save2Registry("Settings", "ThemeColor", "G", NewColor.G)
        Save2Registry("Settings", "ThemeColor", "B", NewColor.B)
    End Sub

    ''' <summary>
    ''' Loads the current settings after the main table is hidden and before the settings table is
    ''' shown, so the buttons show the current values when the table appears.
    ''' </summary>
    Private Sub Button_SceyeSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_SceyeSettings.Click
        HideMenu(TLP_Main)
        LoadSettings()
        ShowMenu(TLP_SceyeSettings)
    End Sub

    ''' <summary>
    ''' Swaps the main menu table for the scan modes table.
    ''' </summary>
    Private Sub Button_ScanModes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ScanModes.Click
        HideMenu(TLP_Main)
        ShowMenu(TLP_Sceye)
    End Sub


End Class
