' Hosts a 3D document panel and a settings panel in a Windows Forms user control, and routes
' commands and events between them, the host application, an optional TWAIN scanner helper and a
' command splitter. The host sends dot-separated command strings to SendCmd. Licence and shutdown
' commands are handled here, print and mail first pass a free-licence check, and every other
' command goes to clsCommandSplit, whose events come back to handlers in this class. The two
' panels never call each other: each raises events, and handlers here turn them into calls on the
' other, with global settings read and written through the 3D panel. Load must run before SendCmd,
' because it creates both panels and the splitter; "basic.licence" then initialises the 3D view
' and "basic.deinit" tears it all down.
Imports sceyeSphere_Panel_Unity3D_Int

Public Class SphereControl

    Sub New()


        mFinishDlg = New appFinishDlg()

        ' The logger is created before InitializeComponent because handlers such as the Resize
        ' handler log through mLog, and setting up controls may already raise them.
        mLog = New clsSceyeLogging("SphereControl")
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name)
        mCmdSplit = Nothing
        mFirstCopyDone = False


        ' While m3DPanel is Nothing, the handlers that check it exit early; it is only created in
        ' the Load handler.
        m3DPanel = Nothing


        InitializeComponent()

        mTwainEnabled = True
        mDebug = False

            ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
            If System.Diagnostics.Debugger.IsAttached Then
                mTwainEnabled = False
                mDebug = True
            End If

            ' mHotFolderWish holds -1 until the user toggles the hot folder, then 1 (on) or 0
            ' (off); only the value 1 restarts the hot folder after an import.
            mHotFolderWish = -1

    End Sub

#Region "Controls"
    Public Event SphereNotify(ByVal notification As String)
    Private mFirstCopyDone As Boolean
    Private mHotFolderWish As Integer
    Private WithEvents mCmdSplit As clsCommandSplit

    ''' <summary>
    ''' Returns True when the stored email and key pass CheckFreeLicence. Otherwise, with
    ''' bShowLicenceDialog False it returns False. With bShowLicenceDialog True it shows a dialog
    ''' and returns True unless the user chooses to register, in which case the Licence settings tab
    ''' opens and the caller's action is refused.
    ''' </summary>
    Private Function FreeLicenceOK(ByVal bShowLicenceDialog As Boolean) As Boolean
        Dim bRet As Boolean = False
        Dim mykey As String
        Dim email As String = ""
        mykey = ""
        m3DPanel.GetGlobalSetting("Licence|Basic|EmailAddress", email)
        m3DPanel.GetGlobalSetting("Licence|Basic|LicenceKey", mykey)

        If CheckFreeLicence(email, mykey) Then
            bRet = True
        Else
            If bShowLicenceDialog Then
                Dim bOpenRegDialog As Boolean
                Dim sOut As String = ""
                ' The countdown shown in the dialog is kept as a global setting. It starts at 3
                ' and rises by one on each showing, capped at 10: a stored "9" becomes 10, and a
                ' stored "10" becomes 11 and is cut back to 10.
                HandleGetGlobalSetting("SceyeSphereApplication|FreeLicence|Countdown", sOut)
                Dim nCountDownValue As Integer = 0
                If sOut.Trim.Length > 0 Then
                    nCountDownValue = CLng(sOut)
                    nCountDownValue = nCountDownValue + 1
                    If nCountDownValue > 10 Then
                        nCountDownValue = 10
                    End If
                    HandleSetGlobalSetting("SceyeSphereApplication|FreeLicence|Countdown", CStr(nCountDownValue))
                Else
                    HandleSetGlobalSetting("SceyeSphereApplication|FreeLicence|Countdown", "3")
                    nCountDownValue = 3
                End If

                Dim frmFree As frmFreeLicenceAvailable = New frmFreeLicenceAvailable(nCountDownValue)

                frmFree.ShowDialog(Me)
                ' The register choice is read before Close and Dispose, while the form object is
                ' still usable.
                bOpenRegDialog = frmFree.m_bRegister
                frmFree.Close()
                frmFree.Dispose()

                If bOpenRegDialog = True Then
                    mSceyeSpherePanel.ShowSettings("Licence")
                Else
                    bRet = True
                End If
            End If
        End If
        Return bRet
    End Function

    Private Sub HandleSphereNotify(ByVal notification As String) Handles m3DPanel.SphereNotify
        ' Only "Print" and "Mail" go through the licence check here; "Export" runs straight away,
        ' and every unlisted notification is passed on to the host.
        Select Case notification

            Case "Export"
                HandleExport()
            Case "Print"
                If FreeLicenceOK(True) Then
                    HandleDocPrint()
                End If
            Case "Mail"
                If FreeLicenceOK(True) Then
                    HandleDocEmail()
                End If
            Case "HotFolder_Action"
                mSceyeSpherePanel.TriggerHotFolderProgress()
            Case Else
                ' Global settings are loaded into the settings panel only after the 3D panel
                ' reports that it finished initialising, since the settings are read through it.
                If notification = "init.done" Then
                    mSceyeSpherePanel.LoadGlobalSettings()
                End If
                RaiseEvent SphereNotify(notification)
        End Select

    End Sub

    Private Sub HandleSceyeConnectionstateChanged(state As Integer, isA3 As Boolean) Handles m3DPanel.SceyeConnectionStateChanged
        ' Only state 3 enables the Sceye entries in the menu; every other state disables them.
        Select Case state
            Case 3
                mSceyeSpherePanel.ActivateSceyeInMenu(isA3)
            Case Else
                mSceyeSpherePanel.DeactivateSceyeInMenu()
        End Select

    End Sub

    ''' <summary>
    ''' Splits Cmd on "." and returns a status code. Fewer than two parts gives -1.
    ''' "basic.licence.X.Y" initialises the 3D panel with the licence string "SceyeSphereSDK|X|Y"
    ''' and returns its init result. "basic.licence" with fewer than four parts gives -3.
    ''' "basic.deinit" shuts down and returns 0.
    ''' </summary>
    Public Function SendCmd(ByVal Cmd As String, ByRef AnswerID As Integer, ByRef AnswerString As String) As Integer
        Dim items() As String = Split(Cmd, ".")
        If items.Length() >= 2 Then
            If items(0) = "basic" Then
                Select Case items(1)
                    Case "licence"
                        If items.Length() >= 4 Then
                            Dim mc As String = "SceyeSphereSDK|" & items(2) & "|" & items(3)
                            Init3D(mc)

                            If mTwainEnabled = True Then
                                Dim bSceyeAvailabel As Boolean = False
                                Dim strSerialnumber As String = ""
                                m3DPanel.IsSceyePresent(bSceyeAvailabel, strSerialnumber)
                                If bSceyeAvailabel = True Then
                                    mSceyeSpherePanel.UpdateTwainDataSourceList(mTwain.GetSourcesList(False))
                                Else
                                    mSceyeSpherePanel.UpdateTwainDataSourceList(mTwain.GetSourcesList(True))
                                End If
                            End If

                            ' AnswerString becomes "invalid" for an init result of -4 and "valid"
                            ' for any result of 0 or more; for every other negative result the
                            ' caller's value is left unchanged.
                            If m3DPanel.GetInitRetVal() = -4 Then
                                AnswerString = "invalid"
                            End If

                            If m3DPanel.GetInitRetVal() >= 0 Then
                                AnswerString = "valid"
                            End If

                            Return m3DPanel.GetInitRetVal()
                        End If
                        Return -3 'wrong parameters
                    Case "deinit"
                        HandleClosing()
                        Return 0
                End Select

            End If
        Else
            Return -1 'not enough params
        End If

        ' "doc.mail" and "doc.print" return 0 without running when the licence dialog refuses
        ' them. Any other command, including unknown "basic.*" ones, falls through to the command
        ' splitter.
        If items.GetLength(0) = 2 Then
            If items(0) = "doc" Then
                If items(1) = "mail" Then
                    If FreeLicenceOK(True) = False Then
                        Return 0
                    End If
                End If
                If items(1) = "print" Then
                    If FreeLicenceOK(True) = False Then
                        Return 0
                    End If
                End If
            End If
        End If
        Return mCmdSplit.HandleCmd(items, AnswerID, AnswerString)
    End Function

    ''' <summary>
    ''' The splitter's sidebar events collapse a layout column by setting its width to 0. Enabling
    ''' sets column 0 to 100 and column 4 to 50.
    ''' </summary>
    Private Sub HandleLeftSidebar(ByVal enable As Boolean) Handles mCmdSplit.EnableLeftSidebar
        If enable = True Then
            Me.TableLayoutPanel1.ColumnStyles(0).Width = 100
        Else
            Me.TableLayoutPanel1.ColumnStyles(0).Width = 0
        End If
    End Sub

    Private Sub HandleRightSidebar(ByVal enable As Boolean) Handles mCmdSplit.EnableRightSidebar
        If enable = True Then
            Me.TableLayoutPanel1.ColumnStyles(4).Width = 50
        Else
            Me.TableLayoutPanel1.ColumnStyles(4).Width = 0
        End If
    End Sub

    Private Sub HandleSwitchToManualScan() Handles mCmdSplit.SwitchToManualscan
        mSceyeSpherePanel.DeactivateBookMode()
        m3DPanel.SendCommand("Sceye.Autoscan.Off")
    End Sub

    ''' <summary>
    ''' supported tells the splitter whether the switch happened. It is False when VerifyULics
    ''' reports no autoscan right, and book mode is then left as it was.
    ''' </summary>
    Private Sub HandleSwitchToAutoscan(ByRef supported As Boolean) Handles mCmdSplit.SwitchToAutoscan

        Dim bAutoScan As Boolean
        Dim bPdfPlus As Boolean
        Call m3DPanel.VerifyULics(bAutoScan, bPdfPlus)
        If bAutoScan = False Then
            supported = False
            Exit Sub
        End If


        supported = True
        mSceyeSpherePanel.DeactivateBookMode()
        m3DPanel.SendCommand("Sceye.Autoscan.On")
    End Sub

    Private Sub HandleSwitchToMultiScan() Handles mCmdSplit.SwitchToMultiScan
        mSceyeSpherePanel.DeactivateBookMode()
        m3DPanel.SendCommand("Sceye.Multiscan.On")
    End Sub


    Private Sub HandleSwitchToBookmode(ByRef supported As Boolean) Handles mCmdSplit.SwitchToBookmode
        ' Book mode is offered only when isA3 returns 1; for any other value nothing changes and
        ' supported is False.
        If m3DPanel.isA3() <> 1 Then
            supported = False
            Exit Sub
        End If


        supported = True
        mSceyeSpherePanel.ActivateBookMode()
    End Sub


    ''' <summary>
    ''' The control and its parent form stay disabled until the 3D panel raises ImportFinished,
    ''' which runs HandleHideImportProgress and enables them again.
    ''' </summary>
    Private Sub HandleShowImportProgress() Handles mSceyeSpherePanel.ShowImportDialog
        m3DPanel.ShowImportProgress()
        Me.Enabled = False
        Me.ParentForm.Enabled = False
    End Sub

    Private Sub HandleHideImportProgress() Handles m3DPanel.ImportFinished
        Me.Enabled = True
        Me.ParentForm.Enabled = True
        ' The hot folder is restarted only when the user last switched it on (mHotFolderWish = 1).
        If (mHotFolderWish = 1) Then
            m3DPanel.StartHotFolder()
        End If
        RaiseEvent SphereNotify("import.end")
    End Sub

    Private Sub HandleImport() Handles mCmdSplit.Import
        mSceyeSpherePanel.Import()
    End Sub

    Private Sub HandleNotify(ByVal notification As String) Handles mSceyeSpherePanel.SphereNotification
        RaiseEvent SphereNotify(notification)
    End Sub

    ''' <summary>
    ''' GetDocUidBegin is called before FillDocGuidList, and the general progress is reset before
    ''' ExportDocs starts. Any exception is only logged, so the caller gets no error.
    ''' </summary>
    Private Sub HandleExport() Handles mCmdSplit.Export
        If (m3DPanel Is Nothing) Then
            mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " m3DPanel Is Nothing Then")
            Exit Sub
        End If

        Try
            Dim docGuids As List(Of String) = New List(Of String)()
            m3DPanel.GetDocUidBegin()
            m3DPanel.FillDocGuidList(docGuids)
            m3DPanel.RestartExportGeneralProgress()
            m3DPanel.ExportDocs(docGuids)
        Catch ex As Exception
            mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message)
        End Try

    End Sub


    Private Sub HandleTwainAcquire(ByRef errorCode As Integer) Handles mCmdSplit.TwainAcquire
        TwainAcquire(True, errorCode)
    End Sub

    Private Sub HandleRename() Handles mCmdSplit.Rename

        mSceyeSpherePanel.Rename()

    End Sub

#Region "PrintMail"

    Private Sub PrintError(ByVal err As Integer)
        MsgBox("Print Error: " & CStr(err), , mMessageBoxTitle)

    End Sub
    ''' <summary>
    ''' For example, index 3 gives "&lt;baseDir&gt;\print_0003".
    ''' </summary>
    Private Function CreatePrintSubDir(ByVal baseDir As String, ByVal index As Integer) As String
        Return baseDir & "\" & "print_" & String.Format("{0:0000}", index)
    End Function

    ''' <summary>
    ''' For example, index 3 gives "print0003.pdf", which matches the folder "print_0003" made by
    ''' CreatePrintSubDir.
    ''' </summary>
    Private Function CreatePrintFilename(ByVal index As Integer) As String
        Return "print" & String.Format("{0:0000}", index) & ".pdf"
    End Function

    ''' <summary>
    ''' Exports the current document as a PDF into a fresh numbered folder under the temp directory,
    ''' then opens it with its associated program. Error codes: -10 means the base folder could not
    ''' be made, -20 means the subfolder could not be made, and -30 means the subfolder is missing
    ''' after it was created.
    ''' </summary>
    Private Sub HandleDocPrint() Handles mCmdSplit.Print
        Dim exportDirectory As String = System.IO.Path.GetTempPath() & "sceye_sphere\print"
        If Not System.IO.Directory.Exists(exportDirectory) Then
            Try
                System.IO.Directory.CreateDirectory(exportDirectory)
            Catch ex As Exception
                PrintError(-10)
                Exit Sub
            End Try

        End If

        Dim existingSubDirs As String()
        existingSubDirs = System.IO.Directory.GetDirectories(exportDirectory)
        Dim subDirIndex As Integer = 0
        If existingSubDirs IsNot Nothing Then
            If existingSubDirs.Length() <> 0 Then
                Dim item As String
                For Each item In existingSubDirs
                    If item.Contains("print_") Then
                        Dim n As Integer = -1
                        If Int32.TryParse(item, n) Then
                            subDirIndex = subDirIndex + 1
                        End If
                    End If
                Next item
            End If
        End If
        ' The loop below raises the index until no folder of that name exists, so the chosen
        ' subfolder is always new. For example, with print_0001 and print_0002 present and a
        ' starting index of 1, it stops at 3.
        subDirIndex = subDirIndex + 1
        Dim printSubDir As String = CreatePrintSubDir(exportDirectory, subDirIndex)
        While System.IO.Directory.Exists(printSubDir)
            subDirIndex = subDirIndex + 1
            printSubDir = CreatePrintSubDir(exportDirectory, subDirIndex)
        End While
        Try
            System.IO.Directory.CreateDirectory(printSubDir)
        Catch ex As Exception
            PrintError(-20)
            Exit Sub
        End Try

        If Not System.IO.Directory.Exists(printSubDir) Then
            PrintError(-30)
            Exit Sub
        End If

        Dim retFilename As String = ""
        Dim finalFilename As String = printSubDir & "\" & CreatePrintFilename(subDirIndex)
        ' The panel is given finalFilename but reports the file it writes in retFilename, and the
        ' wait and the open below use that returned name.
        If m3DPanel.ExportDocToPrint(finalFilename, retFilename) >= 0 Then

            ' This blocks until the export writes the file, or until every export has ended
            ' without it. DoEvents keeps messages flowing meanwhile, so other event handlers can
            ' run during the wait.
            While System.IO.File.Exists(retFilename) = False AndAlso m3DPanel.isExportFinished() = False
                Application.DoEvents()
            End While
            If System.IO.File.Exists(retFilename) Then
                ' Process.Start on a file path opens it with the program associated with its
                ' extension in the shell.
                System.Diagnostics.Process.Start(retFilename)
            End If
        Else

            MsgBox("ExportDocToPrint error", , mMessageBoxTitle)
        End If

    End Sub

    Private Sub MailError(ByVal err As Integer)
        MsgBox("Mail Error: " & CStr(err), , mMessageBoxTitle)

    End Sub
    ''' <summary>
    ''' For example, index 3 gives "&lt;baseDir&gt;\mail_0003"; the four-digit format pads with
    ''' zeros.
    ''' </summary>
    Private Function CreateMailSubDir(ByVal baseDir As String, ByVal index As Integer) As String
        Return baseDir & "\" & "mail_" & String.Format("{0:0000}", index)
    End Function

    ''' <summary>
    ''' For example, index 3 gives "mail0003.pdf".
    ''' </summary>
    Private Function CreateMailFilename(ByVal index As Integer) As String
        Return "mail" & String.Format("{0:0000}", index) & ".pdf"
    End Function

    ''' <summary>
    ''' Does the same steps as HandleDocPrint under the "mail" folder, with MailError codes -10, -20
    ''' and -30 meaning the same failures. It also uses ExportDocToPrint and opens the resulting
    ''' PDF.
    ''' </summary>
    Private Sub HandleDocEmail() Handles mCmdSplit.Mail
        Dim exportDirectory As String = System.IO.Path.GetTempPath() & "sceye_sphere\mail"
        If Not System.IO.Directory.Exists(exportDirectory) Then
            Try
                System.IO.Directory.CreateDirectory(exportDirectory)
            Catch ex As Exception
                MailError(-10)
                Exit Sub
            End Try

        End If

        Dim existingSubDirs As String()
        existingSubDirs = System.IO.Directory.GetDirectories(exportDirectory)
        Dim subDirIndex As Integer = 0
        If existingSubDirs IsNot Nothing Then
            If existingSubDirs.Length() <> 0 Then
                Dim item As String
                For Each item In existingSubDirs
                    If item.Contains("mail_") Then
                        Dim n As Integer = -1
                        If Int32.TryParse(item, n) Then
                            subDirIndex = subDirIndex + 1
                        End If
                    End If
                Next item
            End If
        End If
        subDirIndex = subDirIndex + 1
        Dim mailSubDir As String = CreateMailSubDir(exportDirectory, subDirIndex)
        While System.IO.Directory.Exists(mailSubDir)
            subDirIndex = subDirIndex + 1
            mailSubDir = CreateMailSubDir(exportDirectory, subDirIndex)
        End While
        Try
            System.IO.Directory.CreateDirectory(mailSubDir)
        Catch ex As Exception
            MailError(-20)
            Exit Sub
        End Try

        If Not System.IO.Directory.Exists(mailSubDir) Then
            MailError(-30)
            Exit Sub
        End If

        Dim retFilename As String = ""
        Dim finalFilename As String = mailSubDir & "\" & CreateMailFilename(subDirIndex)
        ' As for print, this waits until the export writes the file or every export has ended.
        If m3DPanel.ExportDocToPrint(finalFilename, retFilename) >= 0 Then
            While System.IO.File.Exists(retFilename) = False AndAlso m3DPanel.isExportFinished() = False
                Application.DoEvents()
            End While
            If System.IO.File.Exists(retFilename) Then
                System.Diagnostics.Process.Start(retFilename)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes both temp export folders with everything in them. Each failure, such as a folder
    ''' that does not exist or a file that is still open, is swallowed. Load calls this, so each
    ''' session starts with empty folders and folder numbering begins at 1 again.
    ''' </summary>
    Private Sub PrintMailCleanUp()
        Dim printExportDirectory As String = System.IO.Path.GetTempPath() & "sceye_sphere\print"
        Dim mailExportDirectory As String = System.IO.Path.GetTempPath() & "sceye_sphere\mail"
        Try
            System.IO.Directory.Delete(printExportDirectory, True)
        Catch ex As Exception

        End Try

        Try
            System.IO.Directory.Delete(mailExportDirectory, True)
        Catch ex As Exception

        End Try
    End Sub

#End Region
    ''' <summary>
    ''' Settings panel queries about the device are answered by passing them through to the 3D
    ''' panel.
    ''' </summary>
    Private Sub mSceyeSpherePanel_GetLastConnectedSerialNumberString(ByRef strLastConnectedSerialNumberString As String) Handles mSceyeSpherePanel.GetLastConnectedSerialNumberString
        m3DPanel.GetLastConnectedSerialNumberString(strLastConnectedSerialNumberString)
    End Sub

    Private Sub mSceyeSpherePanel_IsSceyePresent(ByRef bSceyeAvailable As Boolean, ByRef strSerialnumber As String) Handles mSceyeSpherePanel.IsSceyePresent
        m3DPanel.IsSceyePresent(bSceyeAvailable, strSerialnumber)
    End Sub

    ''' <summary>
    ''' mHotFolderWish records the last choice so that HandleHideImportProgress can restart the hot
    ''' folder after an import.
    ''' </summary>
    Private Sub HandleHotFolder(ByVal enable As Boolean) Handles mSceyeSpherePanel.ToggleHotFolder
        If enable Then
            m3DPanel.StartHotFolder()
            mHotFolderWish = 1
        Else
            m3DPanel.StopHotFolder()
            mHotFolderWish = 0
        End If
    End Sub

    ''' <summary>
    ''' Builds the panels at run time. The command splitter is created around the 3D panel, so
    ''' commands and splitter events only work once this has succeeded.
    ''' </summary>
    Private Sub SphereControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name)
        ClearInfo()

        mSceyeSpherePanel = New sceyeSphere_Panel()
        Me.PanelSceyeSpherePanel.Controls.Add(mSceyeSpherePanel)
        mSceyeSpherePanel.Dock = DockStyle.Fill

        Try
            m3DPanel = New sceyeSphere_3D_Panel()
            mCmdSplit = New clsCommandSplit(m3DPanel)
            ' The 3D panel goes into column 0, row 1 of TableLayoutPanel2.
            Me.TableLayoutPanel2.Controls.Add(m3DPanel, 0, 1)

            m3DPanel.Dock = DockStyle.Fill
            If mTwainEnabled = True Then
                mTwain = New SceyeSphereToolbox_Twain.clsSceyeSphereToolbox_Twain()

                ' A TWAIN Init failure only shows its message; mTwain stays assigned and the rest
                ' of Load carries on.
                Try
                    mTwain.Init()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

            End If
        Catch ex As Exception
            mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " Error During Load of sceyeSphere_Panel")
            MsgBox("Error: " & ex.Message & " inner exexption: ", , mMessageBoxTitle)
        End Try
        ' Cleanup runs even when loading the panels failed, since it sits outside the Try.
        PrintMailCleanUp()
    End Sub

    Private Sub HandleShowSettings(ByVal tabname As String) Handles mCmdSplit.ShowSettings
        ' "ExportDialog" opens the export dialog on the 3D panel instead of a settings tab;
        ' "Twain" refreshes the source list first; every other name is passed straight to
        ' ShowSettings.
        If tabname = "ExportDialog" Then
            If m3DPanel IsNot Nothing Then
                m3DPanel.ShowExportDialog()
            End If
        Else
            If tabname = "Twain" Then
                If mTwainEnabled = True Then
                    Dim bSceyeAvailable As Boolean = False
                    Dim strSerialnumber As String = ""
                    m3DPanel.IsSceyePresent(bSceyeAvailable, strSerialnumber)
                    If bSceyeAvailable = True Then
                        mSceyeSpherePanel.UpdateTwainDataSourceList(mTwain.GetSourcesList(False))
                    Else
                        mSceyeSpherePanel.UpdateTwainDataSourceList(mTwain.GetSourcesList(True))
                    End If
                End If
            End If
            mSceyeSpherePanel.ShowSettings(tabname)
        End If
    End Sub

    ''' <summary>
    ''' errorCode is written only when the scan returns a negative value. On success the caller's
    ''' value is left as it was. When external is True, no message box is shown.
    ''' </summary>
    Private Sub TwainAcquire(ByVal external As Boolean, ByRef errorCode As Integer)
        If mTwainEnabled = True Then
            If mTwain IsNot Nothing Then
                Dim err As Integer
                ' The scan uses the source index currently selected in the settings panel.
                err = mTwain.Scan_With_GUI(mSceyeSpherePanel.GetSelectedTwainDataSourceIndex)
                If err < 0 Then
                    If external = False Then
                        MsgBox("Twain scanner not ready", , mMessageBoxTitle)
                    End If
                    errorCode = err
                Else
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Called from the settings panel, so external is False and a failure shows a message box; the
    ''' 99 only fills the ByRef argument and its value is not read afterwards.
    ''' </summary>
    Private Sub HandleTwainAcquire() Handles mSceyeSpherePanel.TwainAcquire
        TwainAcquire(False, 99)
    End Sub
#End Region
    Public Const mMessageBoxTitle As String = "SceyeSphere"

#Region "cSceyeSphere3DPanel"

    Private WithEvents m3DPanel As sceyeSphere_3D_Panel
    Private mLog As clsSceyeLogging
    Private WithEvents mSceyeSpherePanel As sceyeSphere_Panel

    ''' <summary>
    ''' Global settings are stored through the 3D panel. FreeLicenceOK also calls these two handlers
    ''' directly to read and write the countdown.
    ''' </summary>
    Private Sub HandleSetGlobalSetting(ByVal strName As String, ByVal strValue As String) Handles mSceyeSpherePanel.SetGlobalSetting
        m3DPanel.SetGlobalSetting(strName, strValue)
    End Sub

    Private Sub HandleGetGlobalSetting(ByVal strName As String, ByRef strValue As String) Handles mSceyeSpherePanel.GetGlobalSetting
        m3DPanel.GetGlobalSetting(strName, strValue)
    End Sub

    Private Sub HandleCamInitialized(ByVal init As Boolean) Handles m3DPanel.CamInitializedPanel
    End Sub


    ''' <summary>
    ''' Empties the two header labels that HandleHeadDataUpdate and HandleHeadFilenameUpdate later
    ''' fill.
    ''' </summary>
    Private Sub ClearInfo()
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name)

        ToolStripLabel3.Text = ""

        ToolStripLabel1.Text = ""

    End Sub

    Private Sub HandleSendCmd(ByVal strCmd As String) Handles mSceyeSpherePanel.SendCmd
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name)
        If m3DPanel Is Nothing Then
            mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " m3DPanel Is Nothing Then")
            Exit Sub
        End If


        m3DPanel.SendCommand(strCmd)
    End Sub

    Private Sub HandleSendValueChangeCmd(ByVal strCmd As String, ByVal strValue As String) Handles mSceyeSpherePanel.SendValueChangeCmd
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name)
        If m3DPanel Is Nothing Then
            mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " m3DPanel Is Nothing Then")
            Exit Sub
        End If

        m3DPanel.SendValueChangeCommand(strCmd, strValue)
    End Sub


    ''' <summary>
    ''' strValue is left unchanged when the 3D panel does not exist.
    ''' </summary>
    Private Sub HandleAcquireValue(ByVal strValueName As String, ByRef strValue As String) Handles mSceyeSpherePanel.AcquireValue
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & "strValueName: " & strValueName)
        If m3DPanel Is Nothing Then
            mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " m3DPanel Is Nothing Then")
            Exit Sub
        End If


        strValue = m3DPanel.GetState(strValueName)
    End Sub


    Private Sub HandleSliderUpdate(ByVal pos As Integer) Handles m3DPanel.ZoomSliderPosChanged
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name)
        If Sceye_VerticalSlider1 IsNot Nothing Then
            Sceye_VerticalSlider1.SetSliderPosFromValue(pos)
        End If
    End Sub

    ''' <summary>
    ''' The range is set before the position, so the position is placed within the new maximum.
    ''' </summary>
    Private Sub HandleScrollSliderUpdate(ByVal pos As Integer, ByVal max As Integer) Handles m3DPanel.ScrollSliderPosChanged
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name)
        If Sceye_VerticalSlider1 IsNot Nothing Then
            Sceye_VerticalScroller1.SetRange(0, max)
            Sceye_VerticalScroller1.SetSliderPosFromValue(pos)
        End If
    End Sub

    Private Sub HandleViewModeChanged(ByVal viewMode As Integer) Handles m3DPanel.ViewModeChanged
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name)
        If Sceye_VerticalSlider1 IsNot Nothing Then
            ' View mode 0 shows the scroller, and 1 shows the zoom slider; any other value leaves
            ' both as they are.
            Select Case viewMode
                Case 0
                    Sceye_VerticalSlider1.Visible = False
                    Sceye_VerticalScroller1.Visible = True
                Case 1

                    Sceye_VerticalSlider1.Visible = True
                    Sceye_VerticalScroller1.Visible = False
                Case Else
            End Select

        End If
    End Sub

    Private Sub HandleZoomSliderValueChanged(ByVal value As Integer, ByVal handleY As Integer) Handles Sceye_VerticalSlider1.ValueChanged
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name)
        If m3DPanel Is Nothing Then
            Exit Sub
        End If
        System.Console.WriteLine("HandleZoomSliderValueChanged")
        m3DPanel.SetZoomPos(value)
    End Sub

    Private Sub HandleScrollSliderValueChanged(ByVal value As Integer, ByVal handleY As Integer) Handles Sceye_VerticalScroller1.ValueChanged
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name)
        If m3DPanel Is Nothing Then
            Exit Sub
        End If

        m3DPanel.SetScrollPos(value)

    End Sub

    ''' <summary>
    ''' One colour is applied to the zoom panel, to the text of both header labels and to the
    ''' settings panel background.
    ''' </summary>
    Private Sub SceyeSphere_Panel_ChangeColor(ByVal NewColor As System.Drawing.Color) Handles mSceyeSpherePanel.ChangeColor
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name)
        PanelZoom.BackColor = NewColor
        ToolStripLabel1.ForeColor = NewColor
        ToolStripLabel3.ForeColor = NewColor
        mSceyeSpherePanel.BackColor = NewColor
    End Sub

    Private WithEvents mFinishDlg As appFinishDlg


    Private Sub FinishTimerTick()
        mFinishDlg.Show()
    End Sub
    ''' <summary>
    ''' Shuts down in order: stop the hot folder and wait for it, wait for exports, then dispose of
    ''' the panels and the TWAIN helper. The timer shows the finish dialog only if the waits last
    ''' longer than 3000 ms; until then the dialog stays hidden.
    ''' </summary>
    Private Sub HandleClosing()


        Dim FinishTimer As Windows.Forms.Timer = New Windows.Forms.Timer()

        AddHandler FinishTimer.Tick, AddressOf FinishTimerTick
        FinishTimer.Interval = 3000


        FinishTimer.Start()


        m3DPanel.StopHotFolder()
        m3DPanel.SendValueChangeCommand("HotFolderShutDown", "1")

        ' The loop waits for state 2, or ends early on -9999. DoEvents keeps the window responsive
        ' and lets the timer tick while it waits.
        While m3DPanel.GetHotFolderFinishedState() <> 2
            Console.WriteLine("isHotFolderFinished: " & CStr(m3DPanel.GetHotFolderFinishedState()))
            Application.DoEvents()
            If (m3DPanel.GetHotFolderFinishedState() = -9999) Then
                Exit While
            End If

        End While


        ' Exports must end before DeInit, or a running export would lose its panel.
        While (m3DPanel.isExportFinished() = False)
            Application.DoEvents()
        End While


        FinishTimer.Stop()
        FinishTimer.Dispose()
        mFinishDlg.Hide()

        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " 1")
        mSceyeSpherePanel.AppIsClosing()

        ' After this block m3DPanel and mSceyeSpherePanel are Nothing. Handlers that check
        ' m3DPanel for Nothing then exit, but handlers without that check must not run after
        ' shutdown.
        If m3DPanel IsNot Nothing Then
            mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " remove m3DPanel from TableLayoutPanel")
            Me.TableLayoutPanel2.Controls.Remove(m3DPanel)
            mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " m3DPanel Is Not Nothing Then")

            m3DPanel.DeInit()
            m3DPanel.Dispose()
            m3DPanel = Nothing


            mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " 2 ")

            Me.PanelSceyeSpherePanel.Controls.Remove(mSceyeSpherePanel)
            mSceyeSpherePanel.Dispose()
            mSceyeSpherePanel = Nothing
            If mTwainEnabled = True Then
                mTwain.DeInit()
                mTwain = Nothing
            End If


            mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " 3 ")
        End If

        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " 3")
    End Sub

    ''' <summary>
    ''' index is zero-based, so index 0 with pageCount 5 shows "(Page 1/5)".
    ''' </summary>
    Private Sub HandleHeadDataUpdate(ByVal index As Integer, ByVal pageCount As Integer) Handles m3DPanel.UpdateHeadData
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name)
        If ToolStripLabel3 IsNot Nothing Then
            ToolStripLabel3.Text = "(Page " & CStr(index + 1) & "/" & CStr(pageCount) & ")"
        End If

    End Sub

    Private Sub HandleHeadFilenameUpdate(ByVal filename As String) Handles m3DPanel.UpdateHeadFilename
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name)
        If ToolStripLabel1 IsNot Nothing Then
            ToolStripLabel1.Text = "Filename: (" & filename & ")"
        End If
    End Sub

    ''' <summary>
    ''' DoEvents first lets pending window messages run before the 3D panel starts up. Nothing
    ''' happens if Load failed to create the panel.
    ''' </summary>
    Private Sub Init3D(ByVal strLicence As String)
        Application.DoEvents()
        If m3DPanel IsNot Nothing Then
            m3DPanel.Init3D(strLicence, mDebug)
        End If
    End Sub

    ''' <summary>
    ''' Resize can fire before Load has created the 3D panel, hence the Nothing check.
    ''' </summary>
    Private Sub SphereControl_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " w:" & CStr(Me.Width) & " h: " & CStr(Me.Height))
        If m3DPanel Is Nothing Then
            mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " m3DPanel Is Nothing")
            Exit Sub
        End If

        m3DPanel.Resize3D()
    End Sub

    ''' <summary>
    ''' Touch input and keyboard/mouse input on the 3D panel are switched on or off together by one
    ''' flag.
    ''' </summary>
    Private Sub HandleSetInternalTouch(ByVal enable As Boolean) Handles mSceyeSpherePanel.SetInternalTouch
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " w:" & CStr(Me.Width) & " h: " & CStr(Me.Height))
        If m3DPanel Is Nothing Then
            mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " m3DPanel Is Nothing")
            Exit Sub
        End If

        m3DPanel.SetInternalTouchEnable(enable)
        m3DPanel.SetKeyBoardMouse(enable)
    End Sub

#End Region

#Region "toolbar"
    Private Sub ToolStripLabelExportDlg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripLabelExportDlg.Click

        If m3DPanel Is Nothing Then
            mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " m3DPanel Is Nothing")
            Exit Sub
        End If
        m3DPanel.ShowExportDialog()

    End Sub

    ''' <summary>
    ''' Maximum is set before Value because a ToolStripProgressBar throws when Value falls outside
    ''' its range; for example, moving from max 5 to max 10 with progress 8 works only in this
    ''' order. The export dialog link is shown and hidden together with the bar.
    ''' </summary>
    Private Sub HandleGeneralProgressUpdate(ByVal max As Integer, ByVal progress As Integer, ByVal hide As Boolean) Handles m3DPanel.GeneralProgressUpdated
        Me.ToolStripProgressBarGeneralProgress.Maximum = max
        Me.ToolStripProgressBarGeneralProgress.Value = progress
        If (hide) Then
            Me.ToolStripProgressBarGeneralProgress.Visible = False
            Me.ToolStripLabelExportDlg.Visible = False
        Else
            Me.ToolStripProgressBarGeneralProgress.Visible = True
            Me.ToolStripLabelExportDlg.Visible = True
        End If
    End Sub
#End Region

#Region "Twain"
    Private WithEvents mTwain As SceyeSphereToolbox_Twain.clsSceyeSphereToolbox_Twain
    Private mTwainEnabled As Boolean
    Private mDebug As Boolean
    Private WithEvents mTest As SphereControl

    Private Sub mSceyeSpherePanel_VerifyUlics(ByRef bAutoScan As Boolean, ByRef bPdfPlus As Boolean) Handles mSceyeSpherePanel.VerifyUlics
        m3DPanel.VerifyULics(bAutoScan, bPdfPlus)

    End Sub

    Private Sub mSceyeSpherePanel_UpdateTwainSourcesList() Handles mSceyeSpherePanel.UpdateTwainSourcesList

        If mTwainEnabled = True Then

            Dim bSceyeAvailable As Boolean = False
            Dim strSerialnumber As String = ""
            m3DPanel.IsSceyePresent(bSceyeAvailable, strSerialnumber)
            If bSceyeAvailable = True Then
                mSceyeSpherePanel.UpdateTwainDataSourceList(mTwain.GetSourcesList(False))
            Else
                mSceyeSpherePanel.UpdateTwainDataSourceList(mTwain.GetSourcesList(True))
            End If
        End If

    End Sub

    ''' <summary>
    ''' Answers the splitter with the names of the current TWAIN sources, each followed by ";". For
    ''' example, sources A and B give "A;B;", and no sources give "".
    ''' </summary>
    Public Event TwainGetSourceList(ByRef strSourceLst As String)
    Private Sub HandleTwainGetSourceList(ByRef strSourceLst As String) Handles mCmdSplit.TwainGetSourceList
        Dim bSceyeAvailable As Boolean = False
        Dim lstSources As List(Of SceyeSphereToolbox_Twain.clsSceyeSphereToolbox_Twain.SourceEntry) = New List(Of SceyeSphereToolbox_Twain.clsSceyeSphereToolbox_Twain.SourceEntry)()
        bSceyeAvailable = False
        Dim strSerialnumber As String = ""
        m3DPanel.IsSceyePresent(bSceyeAvailable, strSerialnumber)
        If bSceyeAvailable = True Then
            lstSources = mTwain.GetSourcesList(False)
        Else
            lstSources = mTwain.GetSourcesList(True)
        End If

        Dim sourceLstString As String = ""

        For Each item As SceyeSphereToolbox_Twain.clsSceyeSphereToolbox_Twain.SourceEntry In lstSources
            sourceLstString = sourceLstString & item.strSourceName & ";"
        Next

        strSourceLst = sourceLstString

    End Sub


    ''' <summary>
    ''' The chosen source is saved under the global setting "TWAIN|Source" and also selected in the
    ''' settings panel, so both stay in step.
    ''' </summary>
    Private Sub HandleTwainSetSource(ByVal strSourceName As String) Handles mCmdSplit.TwainSetSource
        m3DPanel.SetGlobalSetting("TWAIN|Source", strSourceName)
        mSceyeSpherePanel.SetTwainDataSource(strSourceName)
    End Sub
#End Region

End Class
