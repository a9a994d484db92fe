' Settings window that reads each persisted value through the GetGlobalSetting event and writes
' changes back through SetGlobalSetting, while SendCmd and SendValueChangeCmd push live changes to
' whoever handles them. Apart from the licence registry writes, the form never touches storage
' itself; every read, write and device query goes out as an event, so the owner must attach
' handlers before Load runs. Load fills the 3D, hot folder, performance and OCR controls; closing
' saves the texture count and the TWAIN selection. The licence refresh stores the connected serial
' in m_strLastConnectedSerialNumber before both licence requests, which depend on it.
Partial Public Class Global_Settings
    Inherits System.Windows.Forms.Form

    Public Delegate Sub SetBkColorEventHandler(ByVal NewColor As Color)
    Public Delegate Sub SetGlobalSettingEventHandler(ByVal strName As String, ByVal strValue As String)
    ''' <summary>
    ''' Values come back through the ByRef argument; callers start it as "", so it stays "" when no
    ''' handler is attached or the handler leaves it unset.
    ''' </summary>
    Public Delegate Sub GetGlobalSettingEventHandler(ByVal strName As String, ByRef strValue As String)
    Public Delegate Sub SendCmdEventHandler(ByVal NewCmd As String)
    Public Delegate Sub SendValueChangeCmdEventHandler(ByVal NewCmd As String, ByVal NewValue As String)
    Public Delegate Sub SetInternalTouchEventHandler(ByVal enable As Boolean)
    Public Delegate Sub UpdateTwainSourcesListEventHandler()
    ''' <summary>
    ''' Both results are ByRef outputs that callers start as False and "", so a missing handler
    ''' reads as no device present.
    ''' </summary>
    Public Delegate Sub IsSceyePresentEventHandler(ByRef bSceyeAvailable As Boolean, ByRef strSerialnumber As String)

    Private Sub Global_Settings_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'persistant settings
        RaiseEvent SetGlobalSetting("Base|MaxTextureCount", CStr(Me.TextureCountTrackBar1.Value))
        RaiseEvent SendValueChangeCmd("Base|MaxTextureCount", CStr(Me.TextureCountTrackBar1.Value))

        'update twain source
        Dim strNewTwainSource As String

        ' When no source is selected the stored TWAIN source is left unchanged.
        If ListBoxTwainSource.SelectedIndices.Count > 0 Then
            strNewTwainSource = CStr(ListBoxTwainSource.Items(ListBoxTwainSource.SelectedIndices(0)))

            Console.WriteLine("SetTwainSource: " + strNewTwainSource)
            RaiseEvent SetGlobalSetting("TWAIN|Source", strNewTwainSource)
        End If
    End Sub

    Private Sub Global_Settings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '3D Settings
        Load3DSettings()

        'OCR Language Settings
        LoadOCRList()

        ' Clearing this on each load means a licence request needs Button3_Click to fetch the
        ' serial first; until then the request functions return "" without calling the service.
        m_strLastConnectedSerialNumber = ""
    End Sub

    Public Delegate Sub GetLastConnectedSerialNumberStringEventHandler(ByRef strLastConnectedSerialNumberString As String)

    ''' <summary>
    ''' Re-reads only the 3D tab values, and it also re-sends the hot folder and frame-rate
    ''' commands, as Load does.
    ''' </summary>
    Public Sub LoadSettings()
        '3D Settings
        Load3DSettings()
    End Sub

#Region "OCR Settings"


    Private Sub LoadOCRList()

        ' Clearing first lets the list be rebuilt without duplicate entries.
        Me.CB_OCR_list.Items.Clear()

        ' Each entry is "token - name", for example "DE - German"; the value-changed handler
        ' relies on the token being the first two characters.
        Me.CB_OCR_list.Items.Add(OCR_Token_to_Text("BG", True))
        Me.CB_OCR_list.Items.Add(OCR_Token_to_Text("HR", True))
        Me.CB_OCR_list.Items.Add(OCR_Token_to_Text("CZ", True))
        Me.CB_OCR_list.Items.Add(OCR_Token_to_Text("DK", True))
        Me.CB_OCR_list.Items.Add(OCR_Token_to_Text("NL", True))
        Me.CB_OCR_list.Items.Add(OCR_Token_to_Text("EN", True))
        Me.CB_OCR_list.Items.Add(OCR_Token_to_Text("EE", True))
        Me.CB_OCR_list.Items.Add(OCR_Token_to_Text("FI", True))
        Me.CB_OCR_list.Items.Add(OCR_Token_to_Text("FR", True))
        Me.CB_OCR_list.Items.Add(OCR_Token_to_Text("DE", True))
        Me.CB_OCR_list.Items.Add(OCR_Token_to_Text("HU", True))
        Me.CB_OCR_list.Items.Add(OCR_Token_to_Text("IT", True))
        Me.CB_OCR_list.Items.Add(OCR_Token_to_Text("LV", True))
        Me.CB_OCR_list.Items.Add(OCR_Token_to_Text("LT", True))
        Me.CB_OCR_list.Items.Add(OCR_Token_to_Text("PL", True))
        Me.CB_OCR_list.Items.Add(OCR_Token_to_Text("PT", True))
        Me.CB_OCR_list.Items.Add(OCR_Token_to_Text("RO", True))
        Me.CB_OCR_list.Items.Add(OCR_Token_to_Text("RU", True))
        Me.CB_OCR_list.Items.Add(OCR_Token_to_Text("RS", True))
        Me.CB_OCR_list.Items.Add(OCR_Token_to_Text("SI", True))
        Me.CB_OCR_list.Items.Add(OCR_Token_to_Text("ES", True))
        Me.CB_OCR_list.Items.Add(OCR_Token_to_Text("SE", True))
        Me.CB_OCR_list.Items.Add(OCR_Token_to_Text("TR", True))
        Me.CB_OCR_list.Items.Add(OCR_Token_to_Text("UA", True))
        Me.CB_OCR_list.Items.Add(OCR_Token_to_Text("NO", True))

        Dim strLanguage As String = ""
        RaiseEvent GetGlobalSetting("Workspace|ExportPDF|Language", strLanguage)
        ' An empty setting shows a placeholder text instead of selecting an entry.
        If strLanguage = "" Then
            Me.CB_OCR_list.Text = "no language selected"

        Else
            ' The stored token is lower case, for example "de", so it is upper-cased to match the
            ' Select Case keys and gives "DE - German".
            Me.CB_OCR_list.Text = OCR_Token_to_Text(strLanguage.ToUpper, True)
        End If


    End Sub

    ''' <summary>
    ''' Maps a two-letter token to a language name by exact, case-sensitive match; an unknown token
    ''' gives "", and with attach it gives "XX - ", with the token followed by an empty name.
    ''' </summary>
    Private Function OCR_Token_to_Text(ByVal strToken As String, Optional ByVal attach As Boolean = False) As String
        Dim strResult As String = ""

        Select Case strToken
            Case "BG"
                strResult = "Bulgarian"
            Case "HR"
                strResult = "Croatian"
            Case "CZ"
                strResult = "Czech"
            Case "DK"
                strResult = "Danish"
            Case "NL"
                strResult = "Dutch"
            Case "EN"
                strResult = "English"
            Case "EE"
                strResult = "Estonian"
            Case "FI"
                strResult = "Finish"
            Case "FR"
                strResult = "French"
            Case "DE"
                strResult = "German"
            Case "HU"
                strResult = "Hungarian"
            Case "IT"
                strResult = "Italian"
            Case "LV"
                strResult = "Latvian"
            Case "LT"
                strResult = "Lithuanian"
            Case "PL"
                strResult = "Polish"
            Case "PT"
                strResult = "Portuguese"
            Case "RO"
                strResult = "Romanian"
            Case "RU"
                strResult = "Russian"
            Case "RS"
                strResult = "Serbian"
            Case "SI"
                strResult = "Slovenian"
            Case "ES"
                strResult = "Spanish"
            Case "SE"
                strResult = "Swedish"
            Case "TR"
                strResult = "Turkish"
            Case "UA"
                strResult = "Ukrainian"
            Case "NO"
                strResult = "Norwegian"
        End Select

        ' With attach True, "FR" becomes "FR - French", which is the form the combo box entries
        ' use.
        If attach Then
            strResult = strToken + " - " + strResult
        End If

        Return strResult

    End Function

    Private Sub CB_OCR_list_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_OCR_list.SelectedIndexChanged

    End Sub


    Private Sub CB_OCR_list_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_OCR_list.SelectedValueChanged
        Dim new_lang_token As String
        ' Takes the token from the "XX - Name" entry text, for example "DE - German" gives "DE",
        ' saved as "de"; text shorter than two characters would make Substring throw.
        new_lang_token = CB_OCR_list.Text.Substring(0, 2)

        RaiseEvent SetGlobalSetting("Workspace|ExportPDF|Language", new_lang_token.ToLower)
    End Sub
#End Region

#Region "TWAIN settings"

    ''' <summary>
    ''' Rebuilds the list from the given source entries, showing each source name, then selects the
    ''' stored TWAIN source if it is still among them.
    ''' </summary>
    Public Sub UpdateTwainDataSourceList(ByRef sList As List(Of SceyeSphereToolbox_Twain.clsSceyeSphereToolbox_Twain.SourceEntry))

        ListBoxTwainSource.Items.Clear()

        For Each source As SceyeSphereToolbox_Twain.clsSceyeSphereToolbox_Twain.SourceEntry In sList
            ListBoxTwainSource.Items.Add(source.strSourceName)
        Next

        Dim strTwainSource As String = ""
        RaiseEvent GetGlobalSetting("TWAIN|Source", strTwainSource)

        'show

        Dim sourceExists As Boolean = False
        Dim index As Integer = 0

        ' A blank stored name skips the search, so nothing is selected after the list is cleared.
        If strTwainSource.Trim.Length <> 0 Then


            For Each obj In ListBoxTwainSource.Items
                ' Compares each list entry with the stored name; index counts the entries passed,
                ' so it equals the matching entry's position when the loop exits.
                If obj = strTwainSource Then
                    sourceExists = True
                    Exit For
                End If
                index += 1
            Next
        End If

        ' If the stored source is not found, the list keeps no selection and closing the form will
        ' not overwrite the stored source.
        If sourceExists Then ListBoxTwainSource.SelectedIndex = index

    End Sub

    ''' <summary>
    ''' Same search as in UpdateTwainDataSourceList, without reloading the list or reading the
    ''' stored setting; an unknown or blank name leaves the current selection.
    ''' </summary>
    Public Sub SetTwainDataSource(ByVal sourceName As String)
        Dim sourceExists As Boolean = False
        Dim index As Integer = 0

        If sourceName.Trim.Length <> 0 Then

            For Each obj In ListBoxTwainSource.Items
                If obj = sourceName Then
                    sourceExists = True
                    Exit For
                End If
                index += 1
            Next
        End If

        If sourceExists Then ListBoxTwainSource.SelectedIndex = index

    End Sub


    ''' <summary>
    ''' get current selected twain datasource index
    ''' </summary>
    ''' <returns>-1 if no list entry is selected or no list entry is available</returns>
    ''' <remarks></remarks>
    Public Function GetSelectedTwainDataSourceIndex() As Integer
        If ListBoxTwainSource.SelectedIndices.Count > 0 Then
            Return ListBoxTwainSource.SelectedIndices(0)
        End If

        Return -1
    End Function

#End Region

#Region "3D Tab"


    ''' <summary>
    ''' Applies the stored 3D, hot folder, frame-rate and render settings to the controls and
    ''' re-sends the hot folder and frame-rate values to the live receiver.
    ''' </summary>
    Private Sub Load3DSettings()
        Try 'Textures
            Dim strTextureCount As String = ""
            RaiseEvent GetGlobalSetting("Base|MaxTextureCount", strTextureCount)
            ' An empty or non-numeric setting makes CDbl throw, and a value outside the trackbar
            ' range makes the assignment throw; both land in the empty Catch and keep the current
            ' trackbar value, as do negative values.
            If CDbl(strTextureCount) >= 0 Then Me.TextureCountTrackBar1.Value = CInt(strTextureCount)
        Catch ex As Exception
        End Try

        'hotfolder path
        Dim strHotFolderPath As String = ""
        RaiseEvent GetGlobalSetting("HotFolder|Path", strHotFolderPath)
        ' Forwarded before the text box is filled, so the live receiver gets the stored path even
        ' when it is empty.
        RaiseEvent SendValueChangeCmd("SetHotFoldePath", strHotFolderPath)

        HotFolderPathEdit.Text = strHotFolderPath


        Dim strFpsMode As String = ""
        RaiseEvent GetGlobalSetting("Base|FpsMode", strFpsMode)
        RaiseEvent SendValueChangeCmd("FpsMS", strFpsMode)
        ' Checking a radio button here can also raise its CheckedChanged handler, which writes the
        ' mode back to the settings.
        SetFpsMode(strFpsMode)

        Dim strRenderType As String = ""
        RaiseEvent GetGlobalSetting("Base|RenderType", strRenderType)
        SetRenderType(strRenderType)
    End Sub

    Private Sub RadioRenderOpenGl_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioRenderOpenGl.CheckedChanged
        RaiseEvent SetGlobalSetting("Base|RenderType", "opengl")
    End Sub

    Private Sub RadioRenderDirect3D_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioRenderDirect3D.CheckedChanged
        RaiseEvent SetGlobalSetting("Base|RenderType", "direct3d")
    End Sub
    ''' <summary>
    ''' Anything other than "opengl", including an empty or unknown value, selects Direct3D.
    ''' </summary>
    Private Sub SetRenderType(ByVal renderType As String)

        Select Case renderType
            Case "opengl"
                RadioRenderOpenGl.Checked = True
            Case "direct3d"
                RadioRenderDirect3D.Checked = True
            Case Else
                RadioRenderDirect3D.Checked = True
        End Select
    End Sub
#End Region

    ''' <summary>
    ''' Maps a tab name to its page; an unknown name leaves the current tab selected. "Twain" raises
    ''' the source refresh before switching.
    ''' </summary>
    Public Sub ShowTab(ByVal tabName As String)

        Select Case tabName
            Case "HotFolder"
                TabControl1.SelectedTab = TabPage4
            Case "Twain"
                RaiseEvent UpdateTwainSourcesList()
                TabControl1.SelectedTab = TabPage8
            Case "Licence"
                TabControl1.SelectedTab = TabPage3
        End Select

    End Sub
    Private Sub ButtonColourPicker_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonColourPicker.Click
        Using MyColorPicker As New ColorDialog
            ' A cancelled dialog sends no colour.
            If MyColorPicker.ShowDialog() <> DialogResult.OK Then Exit Sub

            RaiseEvent SetBkColor(MyColorPicker.Color)
        End Using
    End Sub

    ''' <summary>
    ''' Each preset button sends its own BackColor as the new background colour, so changing a
    ''' preset only requires changing that button's colour.
    ''' </summary>
    Private Sub ButtonColour1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonColour1.Click
        RaiseEvent SetBkColor(ButtonColour1.BackColor)
    End Sub
    Private Sub ButtonColour2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonColour2.Click
        RaiseEvent SetBkColor(ButtonColour2.BackColor)
    End Sub
    Private Sub ButtonColour3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonColour3.Click
        RaiseEvent SetBkColor(ButtonColour3.BackColor)
    End Sub
    Private Sub ButtonColour4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonColour4.Click
        RaiseEvent SetBkColor(ButtonColour4.BackColor)
    End Sub
    Private Sub ButtonColour5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonColour5.Click
        RaiseEvent SetBkColor(ButtonColour5.BackColor)
    End Sub
    Private Sub ButtonColour6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonColour6.Click
        RaiseEvent SetBkColor(ButtonColour6.BackColor)
    End Sub
    Private Sub ButtonColour7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonColour7.Click
        RaiseEvent SetBkColor(ButtonColour7.BackColor)
    End Sub
    Private Sub ButtonColour8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonColour8.Click
        RaiseEvent SetBkColor(ButtonColour8.BackColor)
    End Sub
    Private Sub ButtonColour9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonColour9.Click
        RaiseEvent SetBkColor(ButtonColour9.BackColor)
    End Sub
    Private Sub ButtonColour10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonColour10.Click
        RaiseEvent SetBkColor(ButtonColour10.BackColor)
    End Sub
    Private Sub ButtonColour11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonColour11.Click
        RaiseEvent SetBkColor(ButtonColour11.BackColor)
    End Sub
    Private Sub ButtonColour12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonColour12.Click
        RaiseEvent SetBkColor(ButtonColour12.BackColor)
    End Sub


    Private Sub HotFolderSelectBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HotFolderSelectBtn.Click
        Using f As New System.Windows.Forms.FolderBrowserDialog

            ' The dialog result is not checked; a cancelled dialog returns an empty SelectedPath,
            ' which the length test below rejects.
            f.ShowDialog()
            If f.SelectedPath.Trim.Length <> 0 Then
                Me.HotFolderPathEdit.Text = f.SelectedPath

                ' The path is stored and forwarded only when a folder was actually chosen.
                RaiseEvent SetGlobalSetting("HotFolder|Path", f.SelectedPath)
                RaiseEvent SendValueChangeCmd("SetHotFoldePath", f.SelectedPath)
            End If
        End Using

    End Sub

    Private Sub RB_SCAN_SOUND_ON_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_SCAN_SOUND_ON.CheckedChanged
        RaiseEvent SendCmd("Sceye.ScanSound.On")
        RaiseEvent SetGlobalSetting("Sceye|ScanSound", "1")
    End Sub

    Private Sub RB_SCAN_SOUND_OFF_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_SCAN_SOUND_OFF.CheckedChanged
        RaiseEvent SendCmd("Sceye.ScanSound.Off")
        RaiseEvent SetGlobalSetting("Sceye|ScanSound", "0")
    End Sub

    ''' <summary>
    ''' Internal touch is turned off while this window is shown and turned back on when it is
    ''' hidden.
    ''' </summary>
    Private Sub Global_Settings_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            RaiseEvent SetInternalTouch(False)
        Else
            RaiseEvent SetInternalTouch(True)
        End If
    End Sub

#Region "Licence Register tab"

    Private Sub StoreEmailAddress(ByVal strEmailAddress As String)
        RaiseEvent SetGlobalSetting("Licence|Basic|EmailAddress", strEmailAddress)
    End Sub

    Private Sub StoreLicenceKey(ByVal strLicenceKey As String)
        RaiseEvent SetGlobalSetting("Licence|Basic|LicenceKey", strLicenceKey)
    End Sub

    Private Sub Button6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim strEmailAddress As String = ""
        RaiseEvent GetGlobalSetting("Licence|Basic|EmailAddress", strEmailAddress)

        ' The registration dialog starts with the stored email address, and its events write the
        ' email and key back through the same settings store.
        Dim x As New FreeRegister(strEmailAddress)

        AddHandler x.evtStoreEmailAddressInGlobalSettings, AddressOf StoreEmailAddress
        AddHandler x.evtStoreLicenceKeyInGlobalSettings, AddressOf StoreLicenceKey
        AddHandler x.evtSuccess, AddressOf FreeRegisterSuccess

        ' Shown modally, so Dispose runs only after the dialog closes and its handlers have fired.
        x.ShowDialog()
        x.Dispose()

    End Sub

    ''' <summary>
    ''' Reacts to the registration dialog's success event by updating the three free-licence check
    ''' boxes.
    ''' </summary>
    Private Sub FreeRegisterSuccess()
        CB_free1.Checked = True
        CB_free2.Checked = True
        CB_free3.Checked = False
    End Sub

#End Region

#Region "3D Performance"

    Private Sub RadioPerformanceLow_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioPerformanceLow.CheckedChanged
        RaiseEvent SendValueChangeCmd("FpsMs", "0")
        RaiseEvent SetGlobalSetting("Base|FpsMode", "0")
    End Sub

    Private Sub RadioPerformanceMedium_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioPerformanceMedium.CheckedChanged
        RaiseEvent SendValueChangeCmd("FpsMs", "1")

        RaiseEvent SetGlobalSetting("Base|FpsMode", "1")
    End Sub

    Private Sub RadioPerformanceHigh_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioPerformanceHigh.CheckedChanged
        RaiseEvent SendValueChangeCmd("FpsMs", "2")
        RaiseEvent SetGlobalSetting("Base|FpsMode", "2")
    End Sub

    ''' <summary>
    ''' Accepts "0", "1" or "2"; an empty or unknown value selects the high performance mode.
    ''' </summary>
    Private Sub SetFpsMode(ByVal fpsMode As String)

        Select Case fpsMode
            Case "0"
                RadioPerformanceLow.Checked = True
            Case "1"
                RadioPerformanceMedium.Checked = True
            Case "2"
                RadioPerformanceHigh.Checked = True
            Case Else
                RadioPerformanceHigh.Checked = True
        End Select
    End Sub

#End Region

#Region "Hardware Info"

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Dim bSceyeAvailable As Boolean = False
        Dim strSerialnumber As String = ""           ' Returns only the 8 digit serial number without postfix


        ' The device presence and serial come from the event handler; without a handler nothing is
        ' opened.
        RaiseEvent IsSceyePresent(bSceyeAvailable, strSerialnumber)

        If bSceyeAvailable Then
            ' Opens the device information page in the default browser with the serial appended as
            ' a query value.
            System.Diagnostics.Process.Start("http://www.device-portal.example/extras/device-information?serial=" & strSerialnumber)
        End If
    End Sub

#End Region

#Region "License Tab"

    ''' <summary>
    ''' The numeric values only select a registry destination in WriteULicToRegistry.
    ''' </summary>
    Private Enum Program
        Explorer = 0
        Autoscan = 1
        Presenter = 2
        RACE = 3
        PDFplus = 4
    End Enum

    ''' <summary>
    ''' Autoscan and PDFplus share one registry key under HKEY_CURRENT_USER: Autoscan writes
    ''' "UserLic" and PDFplus writes "UserLic2". Presenter uses its own key, and Explorer, RACE and
    ''' any other value return without writing.
    ''' </summary>
    Private Sub WriteULicToRegistry(ByVal strULic As String, ByVal aProgram As Global_Settings.Program)

        Dim strRegistrySubKeyLocation As String = ""
        Select Case aProgram
            Case Program.PDFplus, Program.Autoscan
                strRegistrySubKeyLocation = "Software\Telratro\sceye5\sceye-autoscan"
            Case Program.Presenter
                strRegistrySubKeyLocation = "Software\Telratro\sceye5\sceye-presenter"
            Case Program.Explorer
                Exit Sub
            Case Program.RACE
                Exit Sub
            Case Else
                Exit Sub
        End Select

        Dim x As Microsoft.Win32.RegistryKey =
        Microsoft.Win32.Registry.CurrentUser.OpenSubKey(strRegistrySubKeyLocation, True)

        ' A missing key is created and then reopened writable, because the write needs an open
        ' writable handle.
        If x Is Nothing Then
            Microsoft.Win32.Registry.CurrentUser.CreateSubKey(strRegistrySubKeyLocation)
            x = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(strRegistrySubKeyLocation, True)
        End If

        If Not x Is Nothing Then
            'store uLic in registry
            If aProgram = Program.PDFplus Then
                x.SetValue("UserLic2", strULic, Microsoft.Win32.RegistryValueKind.String)
            Else
                x.SetValue("UserLic", strULic, Microsoft.Win32.RegistryValueKind.String)
            End If

            ' Closing releases the registry handle once the value is written.
            x.Close()
        End If
    End Sub


    ''' <summary>
    ''' Asks the web service for a licence using question code 1 and a random challenge from 1901 to
    ''' 1023 × 1901 = 1944723. It returns "" when no serial is stored or the call fails, and sets
    ''' bSuccess only when the call returns normally.
    ''' </summary>
    Private Function CheckLicenceAutoscan(ByRef bSuccess As Boolean) As String
        Dim new_ULic As String = ""

        Dim rgen As New Random
        Dim rSeed As Integer = rgen.Next(1, 1024)
        Dim rChallange As Integer = rgen.Next(1, 1024) * 1901
        Dim rQuestion As Integer = 1

        If m_strLastConnectedSerialNumber.Trim.Length <= 0 Then
            'return no uLic
            Return new_ULic
        End If

        'convert to full sceye serial number
        Dim strSerial As String = String.Format("{0:00000000}", m_strLastConnectedSerialNumber)

        ' An eight-character serial such as "12345678" becomes "SC_51R_1234_5678"; a value already
        ' starting with "SC" is used as is, and anything shorter than eight characters makes
        ' Substring throw.
        If Not strSerial.StartsWith("SC") Then strSerial = "SC_51R_" & strSerial.Substring(0, 4) & "_" & strSerial.Substring(4, 4)

        'get new ulic
        Dim strNewULic As String = ""


        Try
            Using uLicService As New jaltaVel.SceyeDBService.Service
                ' The timeout is in milliseconds, so a call that hangs gives up after five seconds
                ' and lands in the Catch.
                uLicService.Timeout = 5000
                new_ULic = uLicService.GetLicence(rChallange, rQuestion, strSerial, strNewULic)
                bSuccess = True
            End Using
        Catch ex As Exception
            new_ULic = ""
        End Try

        Return new_ULic
    End Function

    ''' <summary>
    ''' Same request as CheckLicenceAutoscan except for question code 5; the result is written to
    ''' the registry as the PDFplus licence.
    ''' </summary>
    Private Function CheckLicencePDFplus(ByRef bSuccess As Boolean) As String
        Dim new_ULic As String = ""

        Dim rgen As New Random
        Dim rSeed As Integer = rgen.Next(1, 1024)
        Dim rChallange As Integer = rgen.Next(1, 1024) * 1901
        Dim rQuestion As Integer = 5

        If m_strLastConnectedSerialNumber.Trim.Length <= 0 Then
            'return no uLic
            Return new_ULic
        End If

        'convert to full sceye serial number
        Dim strSerial As String = String.Format("{0:00000000}", m_strLastConnectedSerialNumber)

        If Not strSerial.StartsWith("SC") Then strSerial = "SC_51R_" & strSerial.Substring(0, 4) & "_" & strSerial.Substring(4, 4)

        'get new ulic
        Dim strNewULic As String = ""


        Try
            Using uLicService As New jaltaVel.SceyeDBService.Service
                uLicService.Timeout = 5000
                new_ULic = uLicService.GetLicence(rChallange, rQuestion, strSerial, strNewULic)
                bSuccess = True
            End Using
        Catch ex As Exception
            new_ULic = ""
        End Try

        Return new_ULic
    End Function

    Public Delegate Sub VerifyULicsEventHandler(ByRef bAutoscan As Boolean, ByRef bPDFPlus As Boolean)
    Public Delegate Sub AcquireValueEventHandler(ByVal strValueName As String, ByRef strValue As String)

    ''' <summary>
    ''' Fills the device and licence display from the last connected serial string, the VerifyULics
    ''' result and the AcquireValue text.
    ''' </summary>
    Public Sub UpdateCamCapabilities()

        Dim last_SerialNumberString As String = ""
        RaiseEvent GetLastConnectedSerialNumberString(last_SerialNumberString)

        '=SC_511_M8MS_36E7ED2D
        'print device information...
        If last_SerialNumberString.Length >= 16 Then
            'print resolution
            Dim megapixel As String
            ' Character 5 of the serial marks the resolution: for "SC_51X_ABCD_1234" it is "X", so
            ' 10 Megapixel is shown; any other character shows 5 Megapixel.
            megapixel = last_SerialNumberString.Substring(5, 1)
            If megapixel = "X" Then
                RichTextBox5.Text = "10 Megapixel"

            Else
                RichTextBox5.Text = "5 Megapixel"
            End If

            ' Joins the two four-character groups, so "SC_51X_ABCD_1234" gives "ABCD1234"; strings
            ' shorter than 16 characters skip this branch and show "not connected".
            Dim sN As String = last_SerialNumberString.Substring(7, 4) & last_SerialNumberString.Substring(12, 4)

            If sN.Trim.Length > 0 Then
                Label_ConnectionState.Text = sN
            Else
                RichTextBox5.Text = ""
                Label_ConnectionState.Text = "not connected"
            End If

        Else
            Label_ConnectionState.Text = "not connected"
            RichTextBox5.Text = ""

        End If

        Dim bAutoscan As Boolean = False
        Dim bPDFplus As Boolean = False

        ' Both flags start False, so without a handler neither licence is reported valid.
        RaiseEvent VerifyULics(bAutoscan, bPDFplus)

        If bAutoscan Then
            RichTextBox5.Text = RichTextBox5.Text & vbCrLf & "Autoscan licence valid"
        End If
        If bPDFplus Then
            RichTextBox5.Text = RichTextBox5.Text & vbCrLf & "PDFPlus licence valid"
        End If

        CB_prof_autoscan.Checked = bAutoscan
        CB_prof_PDFplus.Checked = bPDFplus

        Dim strSceyeSoftwareState As String = ""
        RaiseEvent AcquireValue("sceye.software.state", strSceyeSoftwareState)

        ' The state label is shown only when the returned text is not blank.
        If strSceyeSoftwareState.Trim.Length <> 0 Then
            sceye_state_label.Visible = True
            sceye_state_label.Text = strSceyeSoftwareState
        Else
            sceye_state_label.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Requests both licences only when a device is present: it loads the serial string first
    ''' because both requests read it, writes each non-empty result to the registry, then refreshes
    ''' the display.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim bSceyeAvailable As Boolean = False
        Dim strSerialnumber As String = ""           ' Returns only the 8 digit serial number without postfix


        RaiseEvent IsSceyePresent(bSceyeAvailable, strSerialnumber)

        If bSceyeAvailable Then
            Dim bSuccess As Boolean = False

            RaiseEvent GetLastConnectedSerialNumberString(m_strLastConnectedSerialNumber)

            Dim strUlicAutoscan As String = CheckLicenceAutoscan(bSuccess)
            Dim strUlicPDFPlus As String = CheckLicencePDFplus(bSuccess)

            ' bSuccess is shared by both requests, so it is True if either request returned
            ' normally; the length checks then decide which results are written.
            If bSuccess Then
                If strUlicAutoscan.Trim.Length > 0 Then
                    WriteULicToRegistry(strUlicAutoscan, Program.Autoscan)
                End If
                If strUlicPDFPlus.Trim.Length > 0 Then
                    WriteULicToRegistry(strUlicPDFPlus, Program.PDFplus)
                End If
            End If

            UpdateCamCapabilities()
        End If
    End Sub
#End Region

    Private Sub TabControl1_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles TabControl1.Selecting
        ' Detects the TWAIN page by hash code and refreshes the source list before that page is
        ' shown, with a wait cursor while the event runs.
        If e.TabPage.GetHashCode = TabPage8.GetHashCode Then
            Me.Cursor = Cursors.WaitCursor
            RaiseEvent UpdateTwainSourcesList()
            Me.Cursor = Cursors.Default
        End If
    End Sub

End Class
