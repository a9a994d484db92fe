Imports System.Windows.Forms

''' <summary>
''' Opens the save wizard form for a set of documents, answers its events, and exports the chosen
''' documents through the shared Sphere object. ShowSaveDialog must run first. It fills the
''' identifier-to-name map, stores the main form, 3D panel and Sphere object in module fields,
''' disables the panel's input, and wires the form's events to the private handlers here. When the
''' form raises StartExport, each document's target path is built from its mapped name or from a
''' placeholder rule expanded by GenerateFilename. The path is then made unique within the run,
''' given the format's extension, and passed to ExportDocument.
''' </summary>
Module modSaveWizard
    ''' <summary>
    ''' Set by ShowSaveDialog and used by the settings handlers, StartExport and the $(COUNTER)$
    ''' rule. Each of these expects ShowSaveDialog to have run first.
    ''' </summary>
    Public g_SceyeSphere As SceyeSphereNet.clsSceyeSphere

    Private g_MainForm As Form
    Private g_3DPanel As sceyeSphere_3D_Panel
    ''' <summary>
    ''' Maps a document identifier to its export name for the current dialog. It is rebuilt on every
    ''' ShowSaveDialog call and read by GetDocNameByIdentifier.
    ''' </summary>
    Private m_HashMapExportFilenames As Hashtable

    '#######################################################################################
    Public Sub ShowSaveDialog(ByRef a3DPanel As sceyeSphere_3D_Panel, _
                              ByRef aSceyeSphere As SceyeSphereNet.clsSceyeSphere, _
                              ByRef aListOfDocumentIDs As List(Of String))

        ' The map is created on first use and cleared on later calls, so names from an earlier
        ' dialog never carry over.
        If m_HashMapExportFilenames Is Nothing Then
            m_HashMapExportFilenames = New Hashtable
        Else
            m_HashMapExportFilenames.Clear()
        End If


        Dim strDocID As String
        Dim strHelper() As String


        ' Only entries of the form 'id:name' with exactly one colon and a non-empty id are mapped.
        ' For example, '12:Invoice' maps '12' to 'Invoice', and '12:' maps '12' to itself. Entries
        ' without a colon, with extra colons, or with an empty id are skipped. For a duplicate id,
        ' the first entry wins.
        For Each strDocID In aListOfDocumentIDs
            If strDocID.Contains(":") Then
                strHelper = strDocID.Split(":"c)
                If strHelper.Length = 2 Then
                    If strHelper(0).Length > 0 Then
                        If strHelper(1).Length > 0 Then
                            If Not m_HashMapExportFilenames.ContainsKey(strHelper(0)) Then
                                m_HashMapExportFilenames.Add(strHelper(0), strHelper(1))
                            End If
                        Else
                            If Not m_HashMapExportFilenames.ContainsKey(strHelper(0)) Then
                                m_HashMapExportFilenames.Add(strHelper(0), strHelper(0))
                            End If
                        End If
                    End If
                End If
            End If
        Next


        g_MainForm = a3DPanel.ParentForm
        g_3DPanel = a3DPanel
        g_SceyeSphere = aSceyeSphere
        Dim frmSave As frmSaveWizard

        ' Keyboard and mouse stay disabled on the 3D panel while the wizard is open. StartExport
        ' or BringToFrontBeforeClose turns them back on.
        a3DPanel.SetKeyBoardMouse(False)
        frmSave = New frmSaveWizard
        ' All six events are wired before Init and Show, so any of them raised from then on reach
        ' this module.
        AddHandler frmSave.StartExport, AddressOf StartExport
        AddHandler frmSave.GetExportName, AddressOf GetExportName
        AddHandler frmSave.BringToFrontBeforeClose, AddressOf BringToFrontBeforeClose
        AddHandler frmSave.ReadGlobalSetting, AddressOf ReadGlobalSetting
        AddHandler frmSave.SaveGlobalSetting, AddressOf SaveGlobalSetting
        AddHandler frmSave.GetLngText, AddressOf GetLngText

        frmSave.Init(aListOfDocumentIDs, My.Computer.FileSystem.SpecialDirectories.Desktop)
        ' The form is shown modelessly with the main form as owner. This method returns at once,
        ' and the export itself happens later through the StartExport event.
        frmSave.Show(g_MainForm)
    End Sub

    '#######################################################################################
    Private Function GetDocNameByIdentifier(ByVal strDocIdentifier As String) As String
        'get export documents names from method parameters
        Dim strExportName As String
        strExportName = ""

        ' An identifier that is not in the map, such as an entry skipped while parsing, is used as
        ' its own export name.
        If m_HashMapExportFilenames.ContainsKey(strDocIdentifier) Then
            strExportName = CStr(m_HashMapExportFilenames.Item(strDocIdentifier))
        Else
            strExportName = strDocIdentifier
        End If

        Return strExportName
    End Function


    '#######################################################################################
    Private Sub GetExportName(ByVal strDocID As String, ByRef strExportName As String)
        ' The form receives the name through the ByRef argument rather than a return value.
        strExportName = GetDocNameByIdentifier(strDocID)
    End Sub

    '#######################################################################################
    Private Sub ReadGlobalSetting(ByVal strSettingPath As String, ByRef strSettingValue As String)
        ' Settings are read from the Sphere object stored by ShowSaveDialog, keyed by the path
        ' string the form supplies.
        strSettingValue = g_SceyeSphere.GetGlobalStringSetting(strSettingPath)
    End Sub

    '#######################################################################################
    Private Sub SaveGlobalSetting(ByVal strSettingPath As String, ByVal strSettingValue As String)
        g_SceyeSphere.SetGlobalStringSetting(strSettingPath, strSettingValue)
    End Sub

    '#######################################################################################
    Private Sub StartExport(ByVal aListOfExportDocumentIdentifiers As List(Of String), ByVal aExportItemData As frmSaveWizard.itemData)
        ' Input is re-enabled before the loop, so the panel is usable again even if an export call
        ' below throws.
        g_3DPanel.SetKeyBoardMouse(True)

        Dim nIndex As Integer
        Dim strExportDocumentIdentifier As String
        Dim strExportDocumentName As String
        Dim nExportFormat As Integer
        Dim strSourceFullFilename As String
        ' Names already given in this export; a repeated one gets the document's number appended,
        ' so no export overwrites another.
        Dim lstUsedFilenames As New List(Of String)

        For nIndex = 0 To aListOfExportDocumentIdentifiers.Count - 1
            strExportDocumentIdentifier = aListOfExportDocumentIdentifiers(nIndex)
            strExportDocumentName = GetDocNameByIdentifier(strExportDocumentIdentifier)

            ' A blank mapped name cannot serve as a filename, so the run switches to a
            ' $(DATETIME)$ rule. Because aExportItemData is changed in place, every later document
            ' in this loop also uses that rule, including documents that have proper names.
            If strExportDocumentName.Trim.Length = 0 And aExportItemData.bUseRuleForFilename = False Then
                aExportItemData.bUseRuleForFilename = True
                aExportItemData.strRuleForFilename = "$(DATETIME)$"
            End If

            strSourceFullFilename = ""
            Dim strFilename As String = ""
            ' The rule is expanded for every document, even when the mapped name is used instead.
            ' A rule containing $(COUNTER)$ therefore advances the stored counter once per
            ' document regardless.
            strFilename = GenerateFilename(aExportItemData.strRuleForFilename)

            If aExportItemData.bUseRuleForFilename Then
                strSourceFullFilename = aExportItemData.strTargetDir & "\" & strFilename
            Else
                strSourceFullFilename = aExportItemData.strTargetDir & "\" & strExportDocumentName
            End If
            ' Names are compared as exact strings before the extension is added. For example, if
            ' documents 1 and 3 both map to 'Scan' in folder D, the third becomes 'D\Scan (3)'.
            ' The suffixed name is recorded too, so a later plain name equal to it is suffixed as
            ' well.
            If lstUsedFilenames.Contains(strSourceFullFilename) Then strSourceFullFilename = strSourceFullFilename & " (" & CStr(nIndex + 1) & ")"
            lstUsedFilenames.Add(strSourceFullFilename)

            ' The format code passed to ExportDocument is 0 for Tif, 1 for Jpg, 4 for Pdf and 3
            ' for PdfPlus. Pdf and PdfPlus both get '.pdf'. Any other format value keeps code 0
            ' and gets no extension.
            nExportFormat = 0
            Select Case aExportItemData.exportFormat
                Case frmSaveWizard.eExportFormat.Tif
                    strSourceFullFilename = strSourceFullFilename & ".tif"
                    nExportFormat = 0
                Case frmSaveWizard.eExportFormat.Jpg
                    strSourceFullFilename = strSourceFullFilename & ".jpg"
                    nExportFormat = 1
                Case frmSaveWizard.eExportFormat.Pdf
                    strSourceFullFilename = strSourceFullFilename & ".pdf"
                    nExportFormat = 4
                Case frmSaveWizard.eExportFormat.PdfPlus
                    strSourceFullFilename = strSourceFullFilename & ".pdf"
                    nExportFormat = 3
            End Select

            ' The identifier, not the display name, selects the document to export; the chosen
            ' name and extension are already in the path.
            g_SceyeSphere.ExportDocument(aListOfExportDocumentIdentifiers.Item(nIndex), strSourceFullFilename, nExportFormat)
        Next
    End Sub

    '#######################################################################################
    Private Function GetUserName() As String
        Dim strRV As String
        If TypeOf My.User.CurrentPrincipal Is System.Security.Principal.WindowsPrincipal Then
            Dim parts() As String = Split(My.User.Name, "\")
            strRV = parts(1)
        Else
            strRV = My.User.Name
        End If
        Return strRV
    End Function

    '#######################################################################################
    Private Function GetComputername() As String
        Return SystemInformation.ComputerName
    End Function

    '#######################################################################################
    Private Function GenerateFilename(ByVal strRule As String) As String
        Dim strRV As String
        strRV = strRule

        ' Every occurrence is replaced by the same fourteen digits: a four-digit year, then month,
        ' day, 24-hour hour, minute and second, each zero-padded to two digits. Two documents
        ' expanded within the same second therefore get the same name, which StartExport then
        ' suffixes.
        If strRV.Contains("$(DATETIME)$") Then
            'Format: YEARMONTHDAYHOURMINUTESECOND
            Dim strDateTime As String
            strDateTime = ""

            Dim dtNow As DateTime = DateTime.Now
            strDateTime = String.Format("{0:0000}{1:00}{2:00}{3:00}{4:00}{5:00}", dtNow.Year, dtNow.Month, dtNow.Day, dtNow.Hour, dtNow.Minute, dtNow.Second)
            strRV = strRV.Replace("$(DATETIME)$", strDateTime)
        End If

        ' A fresh GUID is generated per call in its default hyphenated 36-character form, and all
        ' occurrences in this rule share it.
        If strRV.Contains("$(GUID)$") Then
            Dim strGUIDString As String = Guid.NewGuid().ToString()
            strRV = strRV.Replace("$(GUID)$", strGUIDString)
        End If

        If strRV.Contains("$(COMPNAME)$") Then
            Dim strComputerName As String
            strComputerName = GetComputername()
            strRV = strRV.Replace("$(COMPNAME)$", strComputerName)
        End If

        If strRV.Contains("$(USERNAME)$") Then
            Dim strUsername As String
            strUsername = GetUserName()
            ' The backslash replacement applies to the whole expanded name, not just the user
            ' name. This turns any path separator left by a non-Windows principal name, or typed
            ' in the rule, into an underscore.
            strRV = strRV.Replace("$(USERNAME)$", strUsername).Replace("\", "_")
        End If

        ' The counter persists across runs in the global setting. An empty setting gives 1, a
        ' numeric value n gives n+1, and a non-numeric value restarts at 1. The new value is saved
        ' before substitution and padded to at least five digits, so a stored '41' becomes
        ' '00042'.
        If strRV.Contains("$(COUNTER)$") Then
            Dim strCounter As String
            strCounter = ""

            Dim nCounter As Integer
            nCounter = 0

            strCounter = g_SceyeSphere.GetGlobalStringSetting("SaveWizard|Counter")

            If strCounter = "" Then
                g_SceyeSphere.SetGlobalStringSetting("SaveWizard|Counter", "1")
                nCounter = 1
            Else
                If (IsNumeric(strCounter)) Then
                    nCounter = CInt(strCounter)
                End If

                nCounter = nCounter + 1
            End If

            g_SceyeSphere.SetGlobalStringSetting("SaveWizard|Counter", CStr(nCounter))
            Dim strAutoIncrement As String = String.Format("{0:00000}", nCounter)
            strRV = strRV.Replace("$(COUNTER)$", strAutoIncrement)
        End If


        Return strRV
    End Function

    '#######################################################################################
    Private Sub BringToFrontBeforeClose()
        ' Called by the form before it closes. It returns focus to the main form and re-enables
        ' the panel input that ShowSaveDialog disabled.
        g_MainForm.Activate()
        g_MainForm.Focus()
        g_3DPanel.SetKeyBoardMouse(True)
        Beep()

    End Sub

    '####################################################################################
    Private Sub GetLngText(ByVal strLngToken As String, ByRef strLngText As String)

        ' Supplies the wizard's fixed English texts by token. For an unknown token, a critical
        ' message box names it and strLngText is left as the caller passed it.
        Select Case strLngToken
            Case "SaveWizard_Title_Text"
                strLngText = "Save-Wizard"
            Case "SaveWizard_GoButton_Text"
                strLngText = "SAVE"
            Case "SaveWizard_SaveProfileButton_Text"
                strLngText = "<< save as profile <<"
            Case "SaveWizard_RemoveProfileButton_Text"
                strLngText = "remove profile"
            Case "SaveWizard_NewFolderButton_Text"
                strLngText = "new folder"
            Case "SaveWizard_ProfilesLabel_Text"
                strLngText = "Profiles"
            Case "SaveWizard_SelectFolderLabel_Text"
                strLngText = "select a folder"
            Case "SaveWizard_SelectedFolderLabel_Text"
                strLngText = "selected folder:"
            Case "SaveWizard_FileNameLabel_Text"
                strLngText = "filename:"
            Case "SaveWizard_SelectedFileFormatLabel_Text"
                strLngText = "save format:"
            Case "SaveWizard_FileFormatTif_Text"
                strLngText = ".Tif"
            Case "SaveWizard_FileFormatJpg_Text"
                strLngText = ".Jpg"
            Case "SaveWizard_FileFormatPdf_Text"
                strLngText = ".Pdf"
            Case "SaveWizard_FileFormatPdfPlus_Text"
                strLngText = ".Pdf (PdfPlus)"
            Case "SaveWizard_InputBox_ProfileName_Title_Text"
                strLngText = "Profile name"
            Case "SaveWizard_InputBox_EnterProfileName_Text"
                strLngText = "enter profile name:"

            Case "SaveWizard_InputBox_ProfileDefault_Text"
                strLngText = "Profile Name"

            Case "SaveWizard_InputBox_NewFolder_Title_Text"
                strLngText = "new folder"
            Case "SaveWizard_InputBox_NewFolder_EnterName_Text"
                strLngText = "enter new folder name:"
            Case "SaveWizard_InputBox_NewFolderDefault_Text"
                strLngText = "(newfolder)"

            ' Items 1 to 5 show the placeholders that GenerateFilename replaces, so a new
            ' placeholder needs both an entry here and a branch there.
            Case "SaveWizard_Rules_Item0_Text"
                strLngText = "use original filename(s)"
            Case "SaveWizard_Rules_Item1_Text"
                strLngText = "date&time --> $(DATETIME)$"
            Case "SaveWizard_Rules_Item2_Text"
                strLngText = "unique filename --> $(GUID)$"
            Case "SaveWizard_Rules_Item3_Text"
                strLngText = "computer name --> $(COMPNAME)$"
            Case "SaveWizard_Rules_Item4_Text"
                strLngText = "user name --> $(USERNAME)$"
            Case "SaveWizard_Rules_Item5_Text"
                strLngText = "auto-increment counter --> $(COUNTER)$"

            Case Else
                MsgBox("lng element not found: " & strLngToken, MsgBoxStyle.Critical, "Error")
        End Select


    End Sub

End Module
