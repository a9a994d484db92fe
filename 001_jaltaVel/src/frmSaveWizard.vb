''' <summary>
''' SaveWizard dialog for bulk export
''' </summary>
''' <remarks></remarks>
Public Class frmSaveWizard


    ''' <summary>
    ''' Export Format
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum eExportFormat
        ''' <summary>
        ''' Profiles store these values as the texts JPG, TIF, PDF and PDFPLUS, not as numbers. Jpg
        ''' (0) is the value of an itemData field that was never set.
        ''' </summary>
        Jpg = 0
        Tif = 1
        Pdf = 2
        PdfPlus = 3
    End Enum

    ''' <summary>
    ''' Type for profiles
    ''' </summary>
    ''' <remarks></remarks>
    Public Structure itemData
        ''' <summary>
        ''' In the itemData passed to StartExport, strProfilename is never assigned.
        ''' </summary>
        Public strProfilename As String
        Public strTargetDir As String
        Public exportFormat As eExportFormat
        Public bUseRuleForFilename As Boolean
        Public strRuleForFilename As String
    End Structure


    ''' <summary>
    ''' Selected format for export
    ''' </summary>
    ''' <remarks></remarks>
    Private m_SelectedExportFormat As eExportFormat

#Region "Labels"
    Private m_strLng_InputBox_ProfileName_Title_Text As String
    Private m_strLng_InputBox_EnterProfileName_Text As String
    Private m_strLng_InputBox_ProfileDefault_Text As String
    Private m_strLng_InputBox_NewFolder_Title_Text As String
    Private m_strLng_InputBox_NewFolder_EnterName_Text As String
    Private m_strLng_InputBox_NewFolderDefault_Text As String
    ''' <summary>
    ''' Filled by InitLanguage. The order must match the cases in CB_SelectedValueChanged.
    ''' </summary>
    Private m_strLng_ComboboxRules_0 As String
    Private m_strLng_ComboboxRules_1 As String
    Private m_strLng_ComboboxRules_2 As String
    Private m_strLng_ComboboxRules_3 As String
    Private m_strLng_ComboboxRules_4 As String
    Private m_strLng_ComboboxRules_5 As String
#End Region


#Region "Events"

    ''' <summary>
    ''' Raised when export shall be started.<br/>
    ''' Should start a loop for exporting files from the list.<br/>
    ''' </summary>
    ''' <param name="aListOfExportDocumentIdentifiers">List of document IDs (full file paths)</param>
    ''' <param name="aExportItemData">Export settings (target dir and filenames are created in this loop)</param>
    ''' <remarks></remarks>
    Public Event StartExport(ByVal aListOfExportDocumentIdentifiers As List(Of String), ByVal aExportItemData As itemData)

    ''' <summary>
    ''' Raised when Exportname for document shall be read.
    ''' </summary>
    ''' <param name="strDocID">Document ID (full filepath)</param>
    ''' <param name="strExportName">Export name (filename) of document</param>
    ''' <remarks></remarks>
    Public Event GetExportName(ByVal strDocID As String, ByRef strExportName As String)

    ''' <summary>
    ''' Read a global setting for saving purpose.
    ''' </summary>
    ''' <param name="strSettingPath">Settings path (e.g. SaveWizard|Settings|key)</param>
    ''' <param name="strSettingValue">Value of setting</param>
    ''' <remarks></remarks>
    Public Event ReadGlobalSetting(strSettingPath As String, ByRef strSettingValue As String)

    ''' <summary>
    ''' Save a global setting for saving purpose.
    ''' </summary>
    ''' <param name="strSettingPath">Settings path (e.g. SaveWizard|Settings|key)</param>
    ''' <param name="strSettingValue">Value of setting</param>
    ''' <remarks></remarks>
    Public Event SaveGlobalSetting(strSettingPath As String, ByVal strSettingValue As String)


    ''' <summary>
    ''' Must bring the main window to front.
    ''' </summary>
    ''' <remarks></remarks>
    Public Event BringToFrontBeforeClose()

    ''' <summary>
    ''' Read a language text.
    ''' </summary>
    ''' <param name="strLngKey">Key of language text</param>
    ''' <param name="strLngText">Language text</param>
    ''' <remarks></remarks>
    Public Event GetLngText(ByVal strLngKey As String, ByRef strLngText As String)

#End Region

#Region "Profiletooltip"

    'Ifdef 90
    Private WithEvents m_tooltip As ToolTip

    ''' <summary>
    ''' Font for tooltips.
    ''' </summary>
    ''' <remarks></remarks>
    Private m_tooltipfont As New Font("Courier New", 8)

    ''' <summary>
    ''' Text of tooltip has been hovered
    ''' </summary>
    ''' <remarks></remarks>
    Private m_tooltiptext As String
    ''' <summary>
    ''' Tooltip has been hovered
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub LV_Profiles_ItemMouseHover(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ListViewItemMouseHoverEventArgs) Handles LV_Profiles.ItemMouseHover
        'Remember text for the tooltip
        m_tooltiptext = e.Item.ToolTipText

    End Sub
    ''' <summary>
    ''' Tooltip draw
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub m_tooltip_Draw(sender As Object, e As DrawToolTipEventArgs) Handles m_tooltip.Draw
        ' Nothing is drawn while no item text has been remembered.
        If m_tooltiptext.Length > 0 Then
            e.DrawBackground()
            e.DrawBorder()
            e.Graphics.DrawString(m_tooltiptext, m_tooltipfont, Brushes.Black, New Point(2, 2))
        End If
    End Sub

    ''' <summary>
    ''' Tooltip popup
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub m_tooltip_Popup(sender As Object, e As PopupEventArgs) Handles m_tooltip.Popup
        ' Measured with the same monospaced font that Draw uses, so the padded columns fit.
        e.ToolTipSize = TextRenderer.MeasureText(m_tooltiptext, m_tooltipfont)
    End Sub
    'Endif
#End Region

#Region "WebBrowser"

    'IfDef 90

    ''' <summary>
    ''' Show URL in form
    ''' </summary>
    ''' <param name="strURL">URL to open</param>
    ''' <param name="iTime">Time for keeping page loaded. If elapsed you should dispose()
    ''' </param>
    ''' <remarks></remarks>
    Public Sub ShowWebbrowser(ByVal strURL As String, ByVal iTime As Integer)
        ' The browser panel is docked to fill the form and brought to the front, so it covers the
        ' whole client area while the profiles panel is hidden.
        Panel_WebBrowser.Visible = True
        Panel_WebBrowser.Dock = DockStyle.Fill
        Panel_Profiles.Dock = DockStyle.Fill
        Panel_Profiles.SendToBack()

        Panel_Profiles.Visible = False
        WebBrowser1.Navigate(strURL)
        Panel_WebBrowser.BringToFront()
        ' Interval is in milliseconds and must be at least 1.
        m_tmrWebBrowserHide.Interval = iTime
        m_tmrWebBrowserHide.Enabled = True
    End Sub

    ''' <summary>
    ''' tmrWebBrowserHide
    ''' </summary>
    ''' <remarks></remarks>
    Private WithEvents m_tmrWebBrowserHide As Timer
    ''' <summary>
    ''' Tick
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub m_tmrWebBrowserHide_Tick(sender As Object, e As EventArgs) Handles m_tmrWebBrowserHide.Tick
        'Hide Webbrowser
        m_tmrWebBrowserHide.Enabled = False
        Panel_WebBrowser.Visible = False
        Panel_WebBrowser.Dock = DockStyle.None
        Panel_Profiles.Dock = DockStyle.Fill
        Panel_Profiles.Visible = True

        Panel_WebBrowser.SendToBack()
        WebBrowser1.Stop()
        WebBrowser1.Navigate("")
        ' WebBrowser1 is disposed here, so ShowWebbrowser must not be called again on this
        ' instance.
        WebBrowser1.Dispose()
        Panel_Profiles.BringToFront()

    End Sub
    'Endif
#End Region


    ''' <summary>
    ''' Sets the language
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub InitLanguage()
        ' strTmp is not reset between keys. A key the handler leaves untouched keeps the previous
        ' key's text, and with no handler every text becomes "".
        Dim strTmp As String = ""

        RaiseEvent GetLngText("SaveWizard_Title_Text", strTmp)
        Me.Text = strTmp

        RaiseEvent GetLngText("SaveWizard_SaveProfileButton_Text", strTmp)
        Button_SaveProfile.Text = strTmp

        RaiseEvent GetLngText("SaveWizard_RemoveProfileButton_Text", strTmp)
        Button_RemoveProfile.Text = strTmp

        RaiseEvent GetLngText("SaveWizard_ProfilesLabel_Text", strTmp)
        Label_ProfileList.Text = strTmp

        RaiseEvent GetLngText("SaveWizard_InputBox_ProfileName_Title_Text", strTmp)
        m_strLng_InputBox_ProfileName_Title_Text = strTmp

        RaiseEvent GetLngText("SaveWizard_InputBox_EnterProfileName_Text", strTmp)
        m_strLng_InputBox_EnterProfileName_Text = strTmp

        RaiseEvent GetLngText("SaveWizard_InputBox_ProfileDefault_Text", strTmp)
        m_strLng_InputBox_ProfileDefault_Text = strTmp

        RaiseEvent GetLngText("SaveWizard_InputBox_NewFolder_Title_Text", strTmp)
        m_strLng_InputBox_NewFolder_Title_Text = strTmp

        RaiseEvent GetLngText("SaveWizard_InputBox_NewFolder_EnterName_Text", strTmp)
        m_strLng_InputBox_NewFolder_EnterName_Text = strTmp

        RaiseEvent GetLngText("SaveWizard_InputBox_NewFolderDefault_Text", strTmp)
        m_strLng_InputBox_NewFolderDefault_Text = strTmp


        RaiseEvent GetLngText("SaveWizard_Rules_Item0_Text", strTmp)
        m_strLng_ComboboxRules_0 = strTmp

        RaiseEvent GetLngText("SaveWizard_Rules_Item1_Text", strTmp)
        m_strLng_ComboboxRules_1 = strTmp

        RaiseEvent GetLngText("SaveWizard_Rules_Item2_Text", strTmp)
        m_strLng_ComboboxRules_2 = strTmp

        RaiseEvent GetLngText("SaveWizard_Rules_Item3_Text", strTmp)
        m_strLng_ComboboxRules_3 = strTmp

        RaiseEvent GetLngText("SaveWizard_Rules_Item4_Text", strTmp)
        m_strLng_ComboboxRules_4 = strTmp

        RaiseEvent GetLngText("SaveWizard_Rules_Item5_Text", strTmp)
        m_strLng_ComboboxRules_5 = strTmp

    End Sub
    ''' <summary>
    ''' Sets the rule text for the selected filename rule
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CB_SelectedValueChanged(sender As Object, e As EventArgs)
        ' Indices must match the order of the items added in InitComboBoxFilenameFormat. The
        ' placeholder text is passed as-is to StartExport and is not expanded in this form.
        Select Case ComboBox_FilenameRuleSelection.SelectedIndex
            Case 0 : TextBox_RuleFilename.Text = ""
            Case 1 : TextBox_RuleFilename.Text = "$(DATETIME)$"
            Case 2 : TextBox_RuleFilename.Text = "$(GUID)$"
            Case 3 : TextBox_RuleFilename.Text = "$(COMPNAME)$"
            Case 4 : TextBox_RuleFilename.Text = "$(USERNAME)$"
            Case 5 : TextBox_RuleFilename.Text = "$(COUNTER)$"
            Case Else : TextBox_RuleFilename.Text = ""
        End Select


    End Sub
    ''' <summary>
    ''' InitComboBoxFilenameFormat
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub InitComboBoxFilenameFormat()

        With ComboBox_FilenameRuleSelection
            ' Detached while the items are rebuilt and index 0 is selected, so initialisation does
            ' not overwrite TextBox_RuleFilename. Removing first also keeps the handler from being
            ' attached twice.
            RemoveHandler .SelectedValueChanged, AddressOf CB_SelectedValueChanged
            .Items.Clear()

            .Items.Add(m_strLng_ComboboxRules_0)
            .Items.Add(m_strLng_ComboboxRules_1)
            .Items.Add(m_strLng_ComboboxRules_2)
            .Items.Add(m_strLng_ComboboxRules_3)
            .Items.Add(m_strLng_ComboboxRules_4)
            .Items.Add(m_strLng_ComboboxRules_5)
            .SelectedIndex = 0

            AddHandler .SelectedValueChanged, AddressOf CB_SelectedValueChanged
        End With
    End Sub

    ''' <summary>
    ''' Inits the dialog
    ''' </summary>
    ''' <param name="aListOfExportDocIDs"></param>
    ''' <param name="strStartFolder"></param>
    ''' <remarks></remarks>
    Public Sub Init(ByVal aListOfExportDocIDs As List(Of String), ByVal strStartFolder As String)

        'Set Docs...
        SetListOfExportDocumentIdentifiers(aListOfExportDocIDs)

        'Set default export format
        SetExportFormat(eExportFormat.Tif)
        RButton_Tif.Checked = True
        ' The designer already checks RButton_Tif, so the lines above raise no CheckedChanged.
        ' This call fills the format and the preview names for the documents set above.
        UpdateExportFormat()

        'Navigate to startfolder
        Navigate(strStartFolder)

        ' In New no handler can be attached yet, so that call only clears the designer's sample
        ' items. This call loads the stored profiles.
        RefreshProfiles()

        InitLanguage()
        ' Must run after InitLanguage, because the combo box items are the texts InitLanguage
        ' reads.
        InitComboBoxFilenameFormat()

        Dim strShowProfile = ""
        ReadGlobalSettings("ShowProfiles", strShowProfile)
        ' Any value other than exactly "show", including an unset one, starts with the profile
        ' column collapsed.
        If strShowProfile = "show" Then
            'Nothing to do, maximized
        Else
            ' Minimize and maximize change the form width relative to its current size. Init
            ' assumes the form is still at its designer size, so it should run once per instance.
            MinimizeProfiles()
        End If


        strShowProfile = ""
        ReadGlobalSettings("ShowFilelist", strShowProfile)
        If strShowProfile = "show" Then
            'Nothing to do, maximized
        Else
            MinimizeFilelist()
        End If

    End Sub

    ''' <summary>
    ''' Refresh profiles from global settings
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub RefreshProfiles()

        LV_Profiles.Items.Clear()
        LV_Profiles.ShowItemToolTips = True

        ' At most 100 profiles are listed. Loading stops at the first slot where name and target
        ' dir are both blank, so slots after a gap are never shown.
        For iProfileIndex = 0 To 99
            Dim strProfileName = ""
            Dim strTargetDir = ""
            Dim aExportFormat As eExportFormat
            Dim bUseRuleForFilename As Boolean = False
            Dim strRuleForFilename As String = ""
            ' An unrecognised stored format leaves aExportFormat at the value it had before this
            ' call.
            ReadGlobalSettingsProfileData(iProfileIndex, strProfileName, strTargetDir, aExportFormat, bUseRuleForFilename, strRuleForFilename)

            ' A slot with only a name or only a target dir still counts as a profile.
            If (strProfileName.Trim.Length = 0) And (strTargetDir.Trim.Length = 0) Then
                Exit For
            End If

            'Lade ein Profil
            Dim item As ListViewItem
            item = LV_Profiles.Items.Add(strProfileName, 0)

            'Set default
            Dim IData As New itemData
            IData.strProfilename = strProfileName
            IData.strTargetDir = strTargetDir
            IData.exportFormat = aExportFormat
            IData.strRuleForFilename = strRuleForFilename
            IData.bUseRuleForFilename = bUseRuleForFilename
            ' itemData is a structure, so Tag holds a boxed copy. Changing IData afterwards does
            ' not affect the item.
            item.Tag = IData

            'Set tooltip info
            Dim strTooltip As String = ""
            strTooltip = IData.strProfilename & vbNewLine
            Dim strHeaderFormat = "Format:"
            Dim strHeaderPath = "Path:"
            Dim strHeaderUseRule = "Use a rule for export filename:"
            Dim strHeaderRule = "Rule:"

            ' Tooltips use the monospaced Courier New font, so padding every header to the same
            ' width lines the values up. The longest header has 31 characters, so iHeaderWidth is 34.
            Dim iHeaderWidth As Integer = Math.Max(strHeaderRule.Length(), Math.Max(strHeaderFormat.Length(), Math.Max(strHeaderPath.Length(), strHeaderUseRule.Length()))) + 3
            strHeaderFormat = strHeaderFormat.PadRight(iHeaderWidth)
            strHeaderPath = strHeaderPath.PadRight(iHeaderWidth)
            strHeaderUseRule = strHeaderUseRule.PadRight(iHeaderWidth)
            strHeaderRule = strHeaderRule.PadRight(iHeaderWidth)

            ' No case matches an out-of-range value, so the item keeps image 0, which is the blank
            ' icon.
            Select Case IData.exportFormat
                Case eExportFormat.Jpg : strHeaderFormat = strHeaderFormat.PadRight(iHeaderWidth) & "JPG" : item.ImageIndex = 1
                Case eExportFormat.Tif : strHeaderFormat = strHeaderFormat.PadRight(iHeaderWidth) & "Tif" : item.ImageIndex = 2
                Case eExportFormat.Pdf : strHeaderFormat = strHeaderFormat.PadRight(iHeaderWidth) & "Pdf" : item.ImageIndex = 3
                Case eExportFormat.PdfPlus : strHeaderFormat = strHeaderFormat.PadRight(iHeaderWidth) & "PdfPlus" : item.ImageIndex = 4
            End Select
            strTooltip = strTooltip & strHeaderFormat & vbNewLine
            strTooltip = strTooltip & strHeaderPath & IData.strTargetDir & vbNewLine

            If IData.bUseRuleForFilename = True Then
                strHeaderUseRule = strHeaderUseRule & "true"
                strTooltip = strTooltip & strHeaderUseRule & vbNewLine
            Else
                strHeaderUseRule = strHeaderUseRule & "false"
                strTooltip = strTooltip & strHeaderUseRule & vbNewLine
            End If

            strHeaderRule = strHeaderRule & IData.strRuleForFilename
            ' The Rule line only appears when the profile uses a rule.
            If IData.bUseRuleForFilename = True Then strTooltip = strTooltip & strHeaderRule
            item.ToolTipText = strTooltip
            'end tooltip sub code
        Next

        ' Refreshing clears the selection, so there is nothing left to remove.
        Button_RemoveProfile.Enabled = False
    End Sub

    ''' <summary>
    ''' New Dialog
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.


        m_strSelectedFolder = ""
        ' Created here because ShowWebbrowser sets its Interval. The 5000 is replaced by each
        ' ShowWebbrowser call.
        m_tmrWebBrowserHide = New System.Windows.Forms.Timer
        m_tmrWebBrowserHide.Interval = 5000
        m_tmrWebBrowserHide.Enabled = False

        'set initial value
        Call SetPath(My.Computer.FileSystem.SpecialDirectories.Desktop)

        RefreshProfiles()

        'Ifdef 90
        m_tooltip = New ToolTip()
        ' Owner drawing makes m_tooltip_Draw and m_tooltip_Popup control the content and size. The
        ' title set below is not drawn by m_tooltip_Draw.
        m_tooltip.OwnerDraw = True
        ' Registering the ListView is what makes the tooltip appear at all. The text actually
        ' drawn comes from m_tooltiptext, not "abc".
        m_tooltip.SetToolTip(LV_Profiles, "abc")
        m_tooltip.ToolTipTitle = "Profile settings"
        'EndIf
        TextBox_Folderpath.ReadOnly = True
        RButton_OriginalFilename.Checked = True
        ' Starts as "" so m_tooltip_Draw can read Length before any item has been hovered.
        m_tooltiptext = ""
    End Sub
    ''' <summary>
    ''' Selected folder
    ''' </summary>
    ''' <remarks></remarks>
    Private m_strSelectedFolder As String

    ''' <summary>
    ''' Jump to folder
    ''' </summary>
    ''' <param name="strFolderPath">Foldername</param>
    ''' <remarks></remarks>
    Public Sub Navigate(ByVal strFolderPath As String)
        TextBox_Folderpath.Text = strFolderPath
        SetPath(strFolderPath)
    End Sub

    ''' <summary>
    ''' Show full folder path
    ''' </summary>
    ''' <param name="strPath">Folder path</param>
    ''' <remarks></remarks>
    Public Sub SetPath(ByVal strPath As String)

        m_strSelectedFolder = strPath
        TextBox_Folderpath.Text = m_strSelectedFolder
    End Sub

    ''' <summary>
    ''' Show path of the documents selected for export
    ''' </summary>
    ''' <param name="aListOfDocIDs">List of Document IDs</param>
    ''' <remarks></remarks>
    Public Sub SetListOfExportDocumentIdentifiers(ByVal aListOfDocIDs As List(Of String))

        LV_Docs.Items.Clear()
        Dim arr() As String


        Dim strDocID As String
        For Each strDocID In aListOfDocIDs
            ' Each ID is split at ":". The first part is what gets exported and the second part is
            ' what gets displayed. Example: "DOC0000001:Scan A" is shown as "Scan A" with Tag
            ' "DOC0000001". An ID with nothing after the colon, or without a colon, shows the first
            ' part.
            arr = Split(strDocID, ":")
            ' IDs whose first part is shorter than 10 characters are left out of the list.
            If (Len(arr(0)) >= 10) Then

                If arr.Length > 1 AndAlso (Len(arr(1)) > 0) Then
                    With LV_Docs.Items.Add(arr(1))
                        .Tag = arr(0)
                        ' Placeholder text, replaced by UpdateExportFormat with the preview name.
                        .SubItems.Add("targetname")
                    End With
                Else
                    With LV_Docs.Items.Add(arr(0))
                        .Tag = arr(0)
                        .SubItems.Add("targetname")
                    End With
                End If

            End If
        Next

        With LV_Docs
            If .Items.Count > 0 Then
                Label_FileList.Text = .Items.Count & " files selected"
                Label_FileList.ForeColor = Color.Black
                Button_Go.Enabled = True
            Else
                Label_FileList.Text = "No files selected"
                Label_FileList.ForeColor = Color.Red
                ' With no documents listed the export cannot be started.
                Button_Go.Enabled = False
            End If
        End With

    End Sub

    ''' <summary>
    ''' Export Now
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button_Go_Click(sender As Object, e As EventArgs) Handles Button_Go.Click
        'Export
        Dim aExportItemData As itemData

        aExportItemData = New itemData
        aExportItemData.exportFormat = m_SelectedExportFormat
        aExportItemData.strTargetDir = TextBox_Folderpath.Text
        aExportItemData.strRuleForFilename = TextBox_RuleFilename.Text
        If RButton_RuleFilename.Checked Then
            aExportItemData.bUseRuleForFilename = True
        Else
            aExportItemData.bUseRuleForFilename = False
        End If

        'Loop through documents
        Dim aListOfExportDocumentIdentifiers As New List(Of String)

        'Go through ListView

        For Each lvitem As ListViewItem In LV_Docs.Items
            ' The Tag, meaning the first part of the ID, is passed on, not the displayed text.
            aListOfExportDocumentIdentifiers.Add(CStr(lvitem.Tag))
        Next

        ' The event is raised synchronously, so the handlers run before the form closes. Closing
        ' then raises BringToFrontBeforeClose.
        RaiseEvent StartExport(aListOfExportDocumentIdentifiers, aExportItemData)
        Me.Close()
    End Sub

    ''' <summary>
    ''' save profile: Event: Save profile
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button_SaveProfile_Click(sender As Object, e As EventArgs) Handles Button_SaveProfile.Click
        'Save current Profile
        Dim strProfilename As String = InputBox(m_strLng_InputBox_EnterProfileName_Text, m_strLng_InputBox_ProfileName_Title_Text, m_strLng_InputBox_ProfileDefault_Text)
        ' InputBox returns "" when cancelled; nothing is saved then.
        If strProfilename = "" Then Exit Sub
        Call SaveGlobalSettingsProfileData(strProfilename,
                                           TextBox_Folderpath.Text, _
                                           m_SelectedExportFormat, _
                                           RButton_RuleFilename.Checked, _
                                           TextBox_RuleFilename.Text)
        RefreshProfiles()
    End Sub

    ''' <summary>
    ''' back to the Programm if the standalone Exporter can be closed
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmSaveWizard_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        'I want that the Main window returns when this window has been closed
        RaiseEvent BringToFrontBeforeClose()
    End Sub

    ''' <summary>
    ''' Use profile as new template.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub LV_Profiles_MouseClick(sender As Object, e As MouseEventArgs) Handles LV_Profiles.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If LV_Profiles.SelectedItems.Count = 1 Then
                Dim item As ListViewItem
                item = LV_Profiles.SelectedItems(0)
                ' Items without an itemData Tag are ignored.
                If Not item.Tag Is Nothing Then

                    Dim IData As itemData = CType(item.Tag, itemData)
                    'Jump to target folder
                    Call Navigate(IData.strTargetDir)
                    ' Changing the radio buttons raises CheckedChanged, which updates
                    ' m_SelectedExportFormat and the preview.
                    Call SetExportFormat(IData.exportFormat)
                    If IData.bUseRuleForFilename Then
                        RButton_OriginalFilename.Checked = False
                        ' The rule option is checked before the text is set, so the TextChanged
                        ' refresh already builds the preview from the rule.
                        RButton_RuleFilename.Checked = True
                        TextBox_RuleFilename.Text = IData.strRuleForFilename
                    Else
                        RButton_OriginalFilename.Checked = True
                        RButton_RuleFilename.Checked = False
                        TextBox_RuleFilename.Text = ""
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enables the remove button when exactly one profile is selected.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub LV_Profiles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LV_Profiles.SelectedIndexChanged
        ' MultiSelect is off, so the count is 0 or 1.
        If LV_Profiles.SelectedIndices.Count = 1 Then
            If Not Button_RemoveProfile.Enabled Then
                Button_RemoveProfile.Enabled = True
            End If
        ElseIf Button_RemoveProfile.Enabled Then
            Button_RemoveProfile.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Remove the selected profile and move the following profiles up.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button_RemoveProfile_Click(sender As Object, e As EventArgs) Handles Button_RemoveProfile.Click
        Dim oldCursor As Cursor = Me.Cursor
        Me.Cursor = Cursors.WaitCursor
        If LV_Profiles.SelectedIndices.Count = 1 Then
            Dim bRemoved As Boolean
            ' ListView index equals slot index because RefreshProfiles adds slots in order and
            ' stops at the first gap.
            Dim iSelectedIndex As Integer = LV_Profiles.SelectedIndices(0)
            Dim aListOfProfiles As New List(Of itemData)
            bRemoved = False

            ' Rebuilds the slot list without the selected slot, so later profiles move up by one.
            ' Example with 3 profiles in slots 0 to 2 and slot 1 removed: the list becomes old 0,
            ' old 2, old 3 (empty), then empty entries. Slots 0 to 3 are then written back, which
            ' blanks the old last slot.
            For iProfileIndex = 0 To 99
                If iProfileIndex <> iSelectedIndex Then
                    ' Reads one slot past the last listed profile, which RefreshProfiles found
                    ' empty. Slots further out are filled with empty entries instead of being read
                    ' from settings.
                    If iProfileIndex < LV_Profiles.Items.Count + 1 Then
                        Dim IData As New itemData
                        ReadGlobalSettingsProfileData(iProfileIndex, IData.strProfilename, IData.strTargetDir, IData.exportFormat, IData.bUseRuleForFilename, IData.strRuleForFilename)
                        aListOfProfiles.Add(IData)
                    Else
                        Dim emptyData As New itemData
                        emptyData.strProfilename = ""
                        emptyData.strTargetDir = ""
                        emptyData.exportFormat = eExportFormat.Jpg
                        emptyData.bUseRuleForFilename = False
                        emptyData.strRuleForFilename = ""
                        aListOfProfiles.Add(emptyData)
                    End If
                Else
                    bRemoved = True
                End If
            Next

            If bRemoved Then
                Dim lastData As New itemData
                lastData.strProfilename = ""
                lastData.strTargetDir = ""
                lastData.exportFormat = eExportFormat.Jpg
                ' 99 entries come from the loop and this one is added, so the list always has 100
                ' entries and every index used below is in range.
                aListOfProfiles.Add(lastData)
            End If

            For iProfileIndex = 0 To 99
                ' Only slots 0 to Count are rewritten. They are the only ones the shift changes,
                ' and this limits the number of settings writes.
                If iProfileIndex <= LV_Profiles.Items.Count Then
                    Dim IData As itemData = aListOfProfiles(iProfileIndex)
                    SaveGlobalSettingsProfileDataByIndex(iProfileIndex, IData.strProfilename, IData.strTargetDir, IData.exportFormat, IData.bUseRuleForFilename, IData.strRuleForFilename)
                End If
            Next
        End If

        RefreshProfiles()
        Me.Cursor = oldCursor
    End Sub


#Region "Global Settings"

    ''' <summary>
    ''' Read Settings from globals
    ''' </summary>
    ''' <param name="key">Key</param>
    ''' <param name="value">Value</param>
    ''' <remarks></remarks>
    Private Sub ReadGlobalSettings(ByVal key As String, ByRef value As String)
        ' Example: key "ShowProfiles" gives "SaveWizard|Settings|ShowProfiles".
        Dim strPath As String = "SaveWizard|" & "Settings|" & key
        RaiseEvent ReadGlobalSetting(strPath, value)
    End Sub
    ''' <summary>
    ''' Save Settings in globals
    ''' </summary>
    ''' <param name="key">Key</param>
    ''' <param name="value">Value</param>
    ''' <remarks></remarks>
    Private Sub SaveGlobalSettings(ByVal key As String, ByVal value As String)

        Dim strPath As String = "SaveWizard|" & "Settings|" & key

        RaiseEvent SaveGlobalSetting(strPath, value)
    End Sub

    ''' <summary>
    ''' Read Profile data from global settings
    ''' </summary>
    ''' <param name="iIndex">Index of profile</param>
    ''' <param name="strProfilename">ProfileName</param>
    ''' <param name="strTargetDirectory">Target directory</param>
    ''' <param name="aExportFormat">ExportFormat</param>
    ''' <remarks></remarks>
    Private Sub ReadGlobalSettingsProfileData(ByVal iIndex As Integer, ByRef strProfilename As String, ByRef strTargetDirectory As String, ByRef aExportFormat As eExportFormat, ByRef bUseRuleForFilename As Boolean, ByRef strRuleForFilename As String)

        ' Slot keys are two-digit, e.g. index 7 gives
        ' "SaveWizard|Profiles|Profile_07|ProfileName".
        Dim strPath As String = "SaveWizard|" & "Profiles|" & String.Format("Profile_{0:00}", iIndex)
        Dim strKeyPath As String
        Dim strValue As String

        strKeyPath = strPath & "|" & "ProfileName"
        strValue = ""
        RaiseEvent ReadGlobalSetting(strKeyPath, strValue)
        strProfilename = strValue

        strKeyPath = strPath & "|" & "TargetDir"
        strValue = ""
        RaiseEvent ReadGlobalSetting(strKeyPath, strValue)
        strTargetDirectory = strValue

        strKeyPath = strPath & "|" & "ExportFormat"
        strValue = ""
        RaiseEvent ReadGlobalSetting(strKeyPath, strValue)
        ' An empty or unknown stored value leaves aExportFormat as it was before the call, because
        ' it is passed ByRef.
        Select Case strValue
            Case "JPG" : aExportFormat = eExportFormat.Jpg
            Case "TIF" : aExportFormat = eExportFormat.Tif
            Case "PDF" : aExportFormat = eExportFormat.Pdf
            Case "PDFPLUS" : aExportFormat = eExportFormat.PdfPlus
        End Select


        strKeyPath = strPath & "|" & "UseRuleForFilename"
        strValue = ""
        RaiseEvent ReadGlobalSetting(strKeyPath, strValue)
        ' Only the exact text "1" turns the rule on. Anything else, including a missing key,
        ' counts as off.
        Select Case strValue
            Case "0"
                bUseRuleForFilename = False
            Case "1"
                bUseRuleForFilename = True
            Case Else
                bUseRuleForFilename = False
        End Select


        ' RuleForFilename is only read when the flag is on, so a profile without a rule always
        ' comes back with "".
        If bUseRuleForFilename = True Then
            strKeyPath = strPath & "|" & "RuleForFilename"
            strValue = ""
            RaiseEvent ReadGlobalSetting(strKeyPath, strValue)
            strRuleForFilename = strValue
        Else
            strRuleForFilename = ""
        End If

    End Sub

    ''' <summary>
    ''' Save current profildata
    ''' </summary>    
    ''' <param name="strProfileName">Profile name</param>
    ''' <param name="strTargetdirectory">Default target directory</param>
    ''' <param name="aExportFormat">Default Exportformat</param>
    ''' <remarks></remarks>
    Private Sub SaveGlobalSettingsProfileData(ByVal strProfileName As String, ByVal strTargetdirectory As String, ByVal aExportFormat As eExportFormat, ByVal bUseRuleForFilename As Boolean, strRuleForFilename As String)

        ' Writes into the first slot where both name and target dir are blank. If all 100 slots
        ' are used, nothing is written and no message is shown.
        For iProfileIndex = 0 To 99
            Dim strProfileNameCurrent = ""
            Dim strTargetDirCurrent = ""
            Dim aExportFormatCurrent As eExportFormat
            Dim bUseRuleForFilenameCurrent As Boolean = False
            Dim strRuleForFilenameCurrent As String = ""
            ReadGlobalSettingsProfileData(iProfileIndex, strProfileNameCurrent, strTargetDirCurrent, aExportFormatCurrent, bUseRuleForFilenameCurrent, strRuleForFilenameCurrent)

            If (strProfileNameCurrent.Trim.Length = 0) And (strTargetDirCurrent.Trim.Length = 0) Then
                'First free slot
                SaveGlobalSettingsProfileDataByIndex(iProfileIndex, strProfileName, strTargetdirectory, aExportFormat, bUseRuleForFilename, strRuleForFilename)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Save given profil data
    ''' </summary>
    ''' <param name="iProfileIndex">Profileindex</param>
    ''' <param name="strProfileName">Profile name</param>
    ''' <param name="strTargetdirectory">Default target directory</param>
    ''' <param name="aExportFormat">Default Exportformat</param>
    ''' <remarks></remarks>
    Private Sub SaveGlobalSettingsProfileDataByIndex(ByVal iProfileIndex As Integer, ByVal strProfileName As String, ByVal strTargetdirectory As String, ByVal aExportFormat As eExportFormat, ByVal bUseRuleForFilename As Boolean, strRuleForFilename As String)

        Dim strPath As String = "SaveWizard|" & "Profiles|" & String.Format("Profile_{0:00}", iProfileIndex)
        Dim strKeyPath As String
        Dim strKeyPathUseRuleForFilename As String
        Dim strKeyPathRuleForFilename As String

        strKeyPath = strPath & "|" & "ProfileName"
        RaiseEvent SaveGlobalSetting(strKeyPath, strProfileName)

        strKeyPath = strPath & "|" & "TargetDir"
        RaiseEvent SaveGlobalSetting(strKeyPath, strTargetdirectory)

        strKeyPath = strPath & "|" & "ExportFormat"
        ' These texts must match the cases in ReadGlobalSettingsProfileData. An enum value without
        ' a case writes no ExportFormat key.
        Select Case aExportFormat
            Case eExportFormat.Jpg : RaiseEvent SaveGlobalSetting(strKeyPath, "JPG")
            Case eExportFormat.Tif : RaiseEvent SaveGlobalSetting(strKeyPath, "TIF")
            Case eExportFormat.Pdf : RaiseEvent SaveGlobalSetting(strKeyPath, "PDF")
            Case eExportFormat.PdfPlus : RaiseEvent SaveGlobalSetting(strKeyPath, "PDFPLUS")
        End Select


        strKeyPathUseRuleForFilename = strPath & "|" & "UseRuleForFilename"
        strKeyPathRuleForFilename = strPath & "|" & "RuleForFilename"
        ' An unused rule is written as "" so a reused or shifted slot does not keep the previous
        ' profile's rule text.
        If bUseRuleForFilename = False Then
            RaiseEvent SaveGlobalSetting(strKeyPathUseRuleForFilename, "0")
            RaiseEvent SaveGlobalSetting(strKeyPathRuleForFilename, "")
        ElseIf bUseRuleForFilename = True Then
            RaiseEvent SaveGlobalSetting(strKeyPathUseRuleForFilename, "1")
            RaiseEvent SaveGlobalSetting(strKeyPathRuleForFilename, strRuleForFilename)
        End If


    End Sub


#End Region


    ''' <summary>
    ''' Sets target directory: Browse ... Button
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button_Step1_Click(sender As Object, e As EventArgs) Handles Button_Step1.Click
        'Select directory
        Dim dlg As New System.Windows.Forms.FolderBrowserDialog
        dlg.ShowNewFolderButton = True
        dlg.Description = "Choose your target folder"
        ' The folder dialog opens at the current target folder.
        dlg.SelectedPath = TextBox_Folderpath.Text
        If dlg.ShowDialog(Me) = DialogResult.OK Then
            ' Export and profile saving both read TextBox_Folderpath.Text, so updating the text
            ' box is enough.
            TextBox_Folderpath.Text = dlg.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Event: Setting for SaveOption: Use Original name
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub RButton_OriginalFilename_CheckedChanged(sender As Object, e As EventArgs) Handles RButton_OriginalFilename.CheckedChanged
        If RButton_OriginalFilename.Checked Then
        End If
    End Sub

    ''' <summary>
    ''' Event: Setting for SaveOption: Use Rule as name
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub RButton_RuleFilename_CheckedChanged(sender As Object, e As EventArgs) Handles RButton_RuleFilename.CheckedChanged
        ' The rule text and the rule picker are only editable while renaming by rule is chosen.
        TextBox_RuleFilename.Enabled = RButton_RuleFilename.Checked
        ComboBox_FilenameRuleSelection.Enabled = TextBox_RuleFilename.Enabled
    End Sub

    ''' <summary>
    ''' Set Exportformat
    ''' </summary>
    ''' <param name="aExportFormat">Exportformat</param>
    ''' <remarks></remarks>
    Public Sub SetExportFormat(ByVal aExportFormat As eExportFormat)
        ' An undefined value matches no case and leaves the buttons as they are.
        Select Case aExportFormat
            Case eExportFormat.Jpg
                RButton_Tif.Checked = False
                RButton_Pdf.Checked = False
                RButton_Pdfplus.Checked = False
                RButton_Jpg.Checked = True

            Case eExportFormat.Pdf
                RButton_Tif.Checked = False
                RButton_Pdf.Checked = True
                RButton_Pdfplus.Checked = False
                RButton_Jpg.Checked = False

            Case eExportFormat.PdfPlus
                RButton_Tif.Checked = False
                RButton_Pdf.Checked = False
                RButton_Pdfplus.Checked = True
                RButton_Jpg.Checked = False

            Case eExportFormat.Tif
                RButton_Tif.Checked = True
                RButton_Pdf.Checked = False
                RButton_Pdfplus.Checked = False
                RButton_Jpg.Checked = False

        End Select
    End Sub

    ''' <summary>
    ''' Event: Set format TIF
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub RButton_Tif_CheckedChanged(sender As Object, e As EventArgs) Handles RButton_Tif.CheckedChanged
        UpdateExportFormat()
    End Sub

    ''' <summary>
    ''' Event: Set format JPG
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub RButton_Jpg_CheckedChanged(sender As Object, e As EventArgs) Handles RButton_Jpg.CheckedChanged
        UpdateExportFormat()
    End Sub
    ''' <summary>
    ''' Event: Set format PDF
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub RButton_Pdf_CheckedChanged(sender As Object, e As EventArgs) Handles RButton_Pdf.CheckedChanged
        UpdateExportFormat()
    End Sub
    ''' <summary>
    ''' Event: Set format PDFPlus
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub RButton_Pdfplus_CheckedChanged(sender As Object, e As EventArgs) Handles RButton_Pdfplus.CheckedChanged
        UpdateExportFormat()
    End Sub

    Private Sub TextBox_RuleFilename_TextChanged(sender As Object, e As EventArgs) Handles TextBox_RuleFilename.TextChanged
        UpdateExportFormat()
    End Sub


    ''' <summary>
    ''' Updates export format when checked options were changed
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub UpdateExportFormat()

        Dim strExt = ""

        'update export settings
        If RButton_Tif.Checked Then
            m_SelectedExportFormat = eExportFormat.Tif
            strExt = "tif"
        End If
        If RButton_Jpg.Checked Then
            m_SelectedExportFormat = eExportFormat.Jpg
            strExt = "jpg"
        End If
        If RButton_Pdf.Checked Then
            m_SelectedExportFormat = eExportFormat.Pdf
            strExt = "pdf"
        End If
        If RButton_Pdfplus.Checked Then
            m_SelectedExportFormat = eExportFormat.PdfPlus
            ' PdfPlus uses the same "pdf" extension as Pdf.
            strExt = "pdf"
        End If

        ' change text
        For Each lvitem As ListViewItem In LV_Docs.Items
            ' The original name is used when that option is chosen or the rule is empty. With a
            ' rule, every document shows the same preview. Example: rule "$(GUID)$" with Pdf gives
            ' "$(GUID)$.pdf".
            If (RButton_OriginalFilename.Checked = True) Or (Len(TextBox_RuleFilename.Text) = 0) Then
                lvitem.SubItems(1).Text = lvitem.SubItems(0).Text & "." & strExt
            Else

                lvitem.SubItems(1).Text = TextBox_RuleFilename.Text & "." & strExt
            End If

        Next

    End Sub


#Region "Profile MinMax"


    ''' <summary>
    ''' Button Min Max Profiles
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button_MinMaxProfiles_Click(sender As Object, e As EventArgs) Handles Button_MinMaxProfiles.Click
        ' The current state is read from the button text, so these texts must match what
        ' MinimizeProfiles and MaximizeProfiles set.
        If Button_MinMaxProfiles.Text = ">>|" Then
            MinimizeProfiles()
            SaveGlobalSettings("ShowProfiles", "hide")
        Else
            MaximizeProfiles()
            SaveGlobalSettings("ShowProfiles", "show")
        End If
    End Sub

    ''' <summary>
    ''' Minimize profiles
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub MinimizeProfiles()
        ' The column shrinks by 130 px and the form by 100 px. The percentage middle column takes
        ' up the 30 px difference.
        TLP_Main.ColumnStyles(0).Width = 50
        LV_Profiles.Visible = False
        Button_RemoveProfile.Visible = False
        Label_ProfileList.Visible = False
        Button_SaveProfile.Visible = False
        Button_MinMaxProfiles.Text = "<<"
        Me.Width = Me.Width - 100
        ' The form moves right by the same 100 px, so its right edge stays in place.
        Me.Left = Me.Left + 100
    End Sub

    ''' <summary>
    ''' Maximize profiles
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub MaximizeProfiles()
        TLP_Main.ColumnStyles(0).Width = 180
        LV_Profiles.Visible = True
        Button_RemoveProfile.Visible = True
        Label_ProfileList.Visible = True
        Button_SaveProfile.Visible = True
        Button_MinMaxProfiles.Text = ">>|"
        Me.Width = Me.Width + 100
        ' The form only moves back left when Left is above 100, so Left stays positive.
        If (Me.Left > 100) Then
            Me.Left = Me.Left - 100
        End If
    End Sub


    Private Sub Button_MinMaxFilelist_Click(sender As Object, e As EventArgs) Handles Button_MinMaxFilelist.Click
        If Button_MinMaxFilelist.Text = "|<<" Then
            MinimizeFilelist()
            SaveGlobalSettings("ShowFilelist", "hide")
        Else
            MaximizeFilelist()
            SaveGlobalSettings("ShowFilelist", "show")
        End If
    End Sub

    Private Sub MinimizeFilelist()
        ' The column shrinks by 230 px and the form by 200 px. Left is not changed because this
        ' column is on the right edge.
        TLP_Main.ColumnStyles(2).Width = 50
        LV_Docs.Visible = False
        Label_DocList.Visible = False
        Button_MinMaxFilelist.Text = ">>"
        Me.Width = Me.Width - 200
    End Sub

    Private Sub MaximizeFilelist()
        TLP_Main.ColumnStyles(2).Width = 280
        LV_Docs.Visible = True
        Label_DocList.Visible = True
        Button_MinMaxFilelist.Text = "|<<"
        Me.Width = Me.Width + 200
    End Sub


#End Region


End Class
