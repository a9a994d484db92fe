' Hosts a clsSceyeSphere inside Panel1, with a sceyePreview control placed over it, and connects
' both to the host form. Init3D builds the parts in a fixed order: preview, sphere, export dialog
' and input manager. It then waits for the sphere to report ready and starts two Windows Forms
' timers; DeInit takes them down again. Most members check mInit or test mSceyeSphere for Nothing
' before using it. Host commands and values go in through SendCommand, SendValueChangeCommand and
' AddCommand, and a 50 ms event timer polls page, zoom, scroll and last-event values and turns
' them into this control's public events. Mouse and touch input from Panel1 and clsInputManager is
' converted to panel coordinates and forwarded as the sphere's MouseDown, MouseMove, MouseUp and
' click calls.
Imports System.Runtime.InteropServices
Imports SceyeSphereNet

Public Class sceyeSphere_3D_Panel

    ''' <summary>
    ''' Caption of the notice shown when the sphere reports event 100.
    ''' </summary>
    Public Const mMessageBoxTitle As String = "SceyeSphere"

    Private mSceyeSphere As clsSceyeSphere
    ''' <summary>
    ''' True only from the end of Init3D until DeInit. Timers, input handlers and command methods
    ''' check it before they touch the sphere.
    ''' </summary>
    Private mInit As Boolean
    ''' <summary>
    ''' Makes the first resize-timer tick pass flag 1 to NotifyResizeEnd; every later tick passes 0.
    ''' </summary>
    Private mFirstResize As Boolean
    Private WithEvents mInputMgr As clsInputManager
    Private WithEvents mResizeEndTimer As System.Windows.Forms.Timer
    Private WithEvents mEventTimer As System.Windows.Forms.Timer
    Private WithEvents mExportProgress As frmExportProgress
    Private mTouchUpPoint As Point
    ''' <summary>
    ''' Touch drives the sphere only while this flag and mExternal3DTouchEnabled are both True. If
    ''' either is False, TouchDown and TouchUp replay the touch as a system mouse press and release.
    ''' </summary>
    Private mInternal3DTouchEnabled As Boolean
    Private mExternal3DTouchEnabled As Boolean
    Private WithEvents mInitPreviewTimer As Timer
    ''' <summary>
    ''' Open-hand cursor shown while a page can be scrolled. mHandPanCursor is the closed hand shown
    ''' while the mouse button is held.
    ''' </summary>
    Private mHandCursor As Cursor
    Private mHandPanCursor As Cursor
    Private WithEvents mSceyePreview As sceyePreview

    Private Sub HandleDemo() Handles mBackGroundWorker.DoWork

    End Sub

    ''' <summary>
    ''' Read by TouchDown and TouchUp on each touch, so a change takes effect from the next touch.
    ''' </summary>
    Public Sub SetInternalTouchEnable(ByVal enabled As Boolean)
        Me.mInternal3DTouchEnabled = enabled
    End Sub

    Public Sub SetExternalTouchEnable(ByVal enabled As Boolean)
        Me.mExternal3DTouchEnabled = enabled
    End Sub

    Public Function GetInternalTouchEnabled() As Boolean
        Return Me.mInternal3DTouchEnabled
    End Function

    Public Function GetExternalTouchEnabled() As Boolean
        Return Me.mExternal3DTouchEnabled
    End Function

    ''' <summary>
    ''' Needs Init3D to have created mSceyeSphere. Before that the call is only logged and has no
    ''' other effect.
    ''' </summary>
    Public Sub StartHotFolder()
        If mSceyeSphere Is Nothing Then
            mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod().Name & " mSceyeSphere is Nothing")
            Return
        End If
        mSceyeSphere.ToogleHotFolder(True)
    End Sub

    ''' <summary>
    ''' Same guard as StartHotFolder; passes False instead of True.
    ''' </summary>
    Public Sub StopHotFolder()
        If mSceyeSphere Is Nothing Then
            mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod().Name & " mSceyeSphere is Nothing")
            Return
        End If
        mSceyeSphere.ToogleHotFolder(False)
    End Sub

    ''' <summary>
    ''' Only prepares fields and cursors. The sphere and preview are created later by Init3D, so
    ''' mSceyeSphere stays Nothing and mInit stays False until then.
    ''' </summary>
    Public Sub New()
        mLog = New clsSceyeLogging("sceye_3D_Panel")
        mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod().Name)

        mInit = False
        ' Touch starts off and is switched on below only when the touch handler can be built.
        mTouchEnabled = False


        ' This call is required by the designer.
        InitializeComponent()

        mHandCursor = Nothing
        mHandPanCursor = Nothing

        LoadCursors()

        ' Add any initialization after the InitializeComponent() call.
        mSceyeSphere = Nothing
        mSceyePreview = Nothing

        mResizeTimerRunning = False
        mInitPreviewTimer = Nothing


        ' -1 marks that no mouse press has been recorded yet; Panel1_MouseDown overwrites both
        ' coordinates.
        mMouseCoords.X = -1
        mMouseCoords.Y = -1

        Dim init_ok As Boolean = True
        ' If building the touch handler throws, mTouchEnabled stays False, so Init3D never calls
        ' ActivateTouch.
        Try
            mTouchEventHandler = New clsTouchEventHandler
        Catch e As Exception
            init_ok = False
        End Try

        If init_ok = True Then
            mTouchEnabled = True
        End If


        ' Both touch flags start on; the host can switch them off through SetInternalTouchEnable
        ' and SetExternalTouchEnable.
        Me.mInternal3DTouchEnabled = True
        Me.mExternal3DTouchEnabled = True

        mExportProgress = Nothing

    End Sub


    ''' <summary>
    ''' Most of these events are raised from EventTimer_Tick. That handler runs on a Windows Forms
    ''' timer, so those events arrive on the UI thread.
    ''' </summary>
    Public Event UpdateHeadData(ByVal index As Integer, ByVal pageCount As Integer)
    Public Event UpdateHeadFilename(ByVal filename As String)
    Public Event ZoomSliderPosChanged(ByVal pos As Integer)
    Public Event ScrollSliderPosChanged(ByVal pos As Integer, ByVal max As Integer)
    Public Event ViewModeChanged(ByVal viewMode As Integer)
    Public Event CamInitializedPanel(ByVal init As Boolean)
    Public Event SphereNotify(ByVal notification As String)
    Public Event ImportFinished()

    ''' <summary>
    ''' Passes the preview's camera-ready notice on unchanged. Init3D also raises
    ''' CamInitializedPanel(True) once by itself.
    ''' </summary>
    Public Sub HandleCamInitialized(ByVal init As Boolean) Handles mSceyePreview.CamInitializedPreview
        RaiseEvent CamInitializedPanel(init)
    End Sub

    Private mLog As clsSceyeLogging
    Private mResizeTimerRunning As Boolean
    Private WithEvents mBackGroundWorker As New System.ComponentModel.BackgroundWorker
    Private mDemo As Boolean
    Private Const TWF_FINETOUCH As UInteger = 1
    Private mTouchEnabled As Boolean
    Private mTouchEventHandler As clsTouchEventHandler

    ''' <summary>
    ''' Returns the sphere's GetInitRetVal. The preview is built first and the sphere receives
    ''' Panel1's handle. The method blocks until the sphere reports ready, and only then switches on
    ''' the input manager, timers and commands, so no handler reaches a half-built sphere.
    ''' </summary>
    Public Function Init3D(ByVal strLicence As String, ByVal debug As Boolean) As Integer

        mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod().Name)


        Dim sAppPath As String = Application.StartupPath

        ' The preview is added to Panel1 only when IsSceyePresent reports true.
        InitPreview()

        mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod().Name & " Panel1.Handle: " & Panel1.Handle.ToString & " sAppPAth:" & sAppPath)

        Dim sCacheDir As String = ""

        mSceyeSphere = New clsSceyeSphere(strLicence, sAppPath, sCacheDir, debug)


        ' The export dialog works on the same sphere instance and stays hidden until
        ' ShowExportDialog.
        mExportProgress = New frmExportProgress(mSceyeSphere)


        mSceyeSphere.Init(Panel1.Handle)


        ' Blocks the calling thread, checking every 50 ms, until the sphere reports that Init has
        ' completed.
        While Not mSceyeSphere.IsInitialized()

            System.Threading.Thread.Sleep(50)

        End While

        ' Assigning to the function name stores the value that the final Return hands back.
        Init3D = mSceyeSphere.GetInitRetVal


        'Setup Inputmanager

        mInputMgr = New clsInputManager(mSceyeSphere)

        ' Touch is switched on only when the constructor managed to build clsTouchEventHandler.
        If mTouchEnabled = True Then
            mInputMgr.ActivateTouch()
        End If

        ' mInit must be True before Resize3D, which does nothing while it is False.
        mFirstResize = True
        mInit = True

        Resize3D()

        ' This timer is restarted at the end of each tick, so it fires about once a second for the
        ' whole session, not just once after a resize.
        mResizeEndTimer = New System.Windows.Forms.Timer

        mResizeEndTimer.Interval = 1000


        mResizeEndTimer.Start()


        ' Drives all polling of sphere state; see EventTimer_Tick.
        mEventTimer = New System.Windows.Forms.Timer
        mEventTimer.Interval = 50
        mEventTimer.Start()

        mInputMgr.Activate()

        ' Commands are enabled only after the input manager is active; DeInit disables them first,
        ' which mirrors this order.
        mSceyeSphere.EnableCommands(True)

        ' Raised once the sphere accepts commands, so the host can start its first import.
        RaiseEvent TriggerInitialImport()

        If Panel1.Visible = False Then
            Panel1.Visible = True
        End If

        RaiseEvent CamInitializedPanel(True)
        RaiseEvent SphereNotify("init.done")

        Return Init3D

    End Function

    ''' <summary>
    ''' Does nothing until Init3D has created the export dialog.
    ''' </summary>
    Public Sub RestartExportGeneralProgress()
        If Not (mExportProgress Is Nothing) Then
            mExportProgress.RestartGeneralProgress()
        End If

    End Sub

    ''' <summary>
    ''' Returns -1 when no sphere exists yet. The function has no As clause, so its result is typed
    ''' Object.
    ''' </summary>
    Public Function GetInitRetVal()
        If Not (mSceyeSphere Is Nothing) Then
            Return mSceyeSphere.GetInitRetVal
        End If
        Return -1
    End Function

    Private Sub sceyeSphere_3D_Panel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod().Name)


        ' Double buffering reduces flicker when the control repaints.
        Me.DoubleBuffered = True


        ' Writes the virtual screen size and the control's DPI to the console, for diagnostics
        ' only.
        Console.WriteLine("SystemInformation.VirtualScreen.Width : " & System.Windows.Forms.SystemInformation.VirtualScreen.Width & _
                          "  SystemInformation.VirtualScreen.Height: " & System.Windows.Forms.SystemInformation.VirtualScreen.Height)

        Using g As Graphics = Me.CreateGraphics()
            Console.WriteLine("Me.CreateGraphics.DpiX: " & g.DpiX & "  Me.CreateGraphics.DpiY: " & g.DpiY)
        End Using




    End Sub

    ''' <summary>
    ''' Created together with the control. ShowImportProgress shows it, and sphere event 700 hides
    ''' it.
    ''' </summary>
    Private mImportProgress As New importProgress

    ''' <summary>
    ''' Switches both hot folders off while an import runs. Event 700 in EventTimer_Tick then hides
    ''' the dialog and turns the TWAIN hot folder back on. This method needs Init3D to have run.
    ''' </summary>
    Public Sub ShowImportProgress()
        mSceyeSphere.ToggleTwainHotFolder(False)
        mSceyeSphere.ToogleHotFolder(False)
        mImportProgress.Show()


    End Sub


    Public Event GeneralProgressUpdated(ByVal maxVal As Integer, ByVal progress As Integer, ByVal hide As Boolean)

    ''' <summary>
    ''' Passes the export dialog's progress straight on to the host.
    ''' </summary>
    Private Sub HandleGeneralProgressUpdate(ByVal max As Integer, ByVal progress As Integer, ByVal hide As Boolean) Handles mExportProgress.GeneralProgressUpdated
        RaiseEvent GeneralProgressUpdated(max, progress, hide)
    End Sub

    Public Sub ShowExportDialog()

        If Not (mExportProgress Is Nothing) Then
            mExportProgress.Show()
        End If

    End Sub


    Public Event TriggerInitialImport()

    ''' <summary>
    ''' Does nothing until Init3D has created the sphere.
    ''' </summary>
    Public Sub ImportFile(ByVal strFilePath As String, ByVal strDocType As String)
        If Not (mSceyeSphere Is Nothing) Then
            mSceyeSphere.ImportFile(strFilePath, strDocType)
        End If
    End Sub

    ''' <summary>
    ''' Same guard as ImportFile, but calls the sphere's silent import.
    ''' </summary>
    Public Sub ImportSilentFile(ByVal strFilePath As String, ByVal strDocType As String)
        If Not (mSceyeSphere Is Nothing) Then
            mSceyeSphere.ImporSilentFile(strFilePath, strDocType)
        End If
    End Sub

    ''' <summary>
    ''' Needs Init3D to have created the input manager.
    ''' </summary>
    Public Sub SetKeyBoardMouse(ByVal enable As Boolean)
        Me.mInputMgr.SetKeyBoardMouse(enable)
    End Sub

    Private Sub HandleInitPreview() Handles mInitPreviewTimer.Tick


    End Sub

    ''' <summary>
    ''' Ignored, apart from the log line, while no sphere exists.
    ''' </summary>
    Public Sub SetGlobalSetting(ByVal strName As String, ByVal strValue As String)
        mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod().Name)

        If mSceyeSphere Is Nothing Then
            Return
        End If
        mSceyeSphere.SetGlobalStringSetting(strName, strValue)
    End Sub

    ''' <summary>
    ''' strValue is left unchanged when the sphere does not exist yet.
    ''' </summary>
    Public Sub GetGlobalSetting(ByVal strName As String, ByRef strValue As String)
        mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod().Name)

        If mSceyeSphere Is Nothing Then
            Return
        End If
        strValue = mSceyeSphere.GetGlobalStringSetting(strName)
    End Sub

    Public Sub IsSceyePresent(ByRef bSceyeAvailable As Boolean, ByRef strSerialNumber As String)
        Dim bNotInstalled As Boolean = False
        Dim bOldSoftware As Boolean = False


        ' Needs InitPreview to have created mSceyePreview; the bNotInstalled and bOldSoftware
        ' outputs are not used here.
        If mSceyePreview.IsSceyePresent(bNotInstalled, bOldSoftware) Then

            strSerialNumber = mSceyePreview.GetState("Sceye.Snr")

            If strSerialNumber.Trim().Length > 0 Then
                ' A non-blank serial needs at least 16 characters: it is cut to characters 7–10
                ' followed by 12–15. For example, ABCDEFG1234X5678 becomes 12345678.
                strSerialNumber = strSerialNumber.Substring(7, 4) & strSerialNumber.Substring(12, 4)
            End If
            bSceyeAvailable = True
        Else
            bSceyeAvailable = False
            strSerialNumber = ""
        End If


    End Sub

    ''' <summary>
    ''' strLastConnectedSerialNumberString is left unchanged when the device is absent.
    ''' </summary>
    Public Sub GetLastConnectedSerialNumberString(ByRef strLastConnectedSerialNumberString As String)
        Dim bNotInstalled As Boolean = False
        Dim bOldSoftware As Boolean = False


        If mSceyePreview.IsSceyePresent(bNotInstalled, bOldSoftware) Then
            strLastConnectedSerialNumberString = mSceyePreview.GetLastConnectedCam(True)
        End If

    End Sub

    ''' <summary>
    ''' The preview object is always created. It is placed in Panel1, coloured and loaded with
    ''' settings only when IsSceyePresent reports true; otherwise it stays detached, but other
    ''' members still query it.
    ''' </summary>
    Private Sub InitPreview()
        mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod().Name & " Init Preview 1")

        Me.mSceyePreview = New sceyePreview

        Dim bNotInstalled As Boolean = False
        Dim bOldSoftware As Boolean = False

        If mSceyePreview.IsSceyePresent(bNotInstalled, bOldSoftware) Then
            Panel1.Controls.Add(mSceyePreview)
            mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod().Name & " Init Preview 2")
            If Not (mSceyePreview Is Nothing) Then
                mSceyePreview.Location = New Drawing.Point(10, 10)
                mSceyePreview.BackColor = System.Drawing.Color.FromArgb(177, 177, 178)
                mSceyePreview.SetColor(mSceyePreview.BackColor)


                LoadSettings()

                ' Runs after LoadSettings, so the auto-scan and auto-brightness states are already
                ' set when the preview is told its setup is done.
                mSceyePreview.NotifyInitDone()
            End If

        End If


    End Sub

    ''' <summary>
    ''' Copies the sphere's stored AutoScan and AutoBrightness integers into the preview. It returns
    ''' early, after a log line, if either object is missing; it also returns early if the device is
    ''' absent.
    ''' </summary>
    Private Sub LoadSettings()
        mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod().Name)

        If mSceyeSphere Is Nothing Then
            mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod().Name & " mSceyeSphere is Nothing")
            Return
        End If

        If mSceyePreview Is Nothing Then
            mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod().Name & " mSceyePreview is Nothing")
            Return
        End If

        Dim bNotInstalled As Boolean = False
        Dim bOldSoftware As Boolean = False

        If Not mSceyePreview.IsSceyePresent(bNotInstalled, bOldSoftware) Then
            Return
        End If

        Dim value As Integer
        value = mSceyeSphere.GetIntSetting("Sceye.AutoScan")
        mSceyePreview.SetAutoScanState(value)


        value = mSceyeSphere.GetIntSetting("Sceye.AutoBrightness")
        mSceyePreview.SetAutoBrightnessState(value)

    End Sub

    ''' <summary>
    ''' Builds the open-hand and closed-hand cursors from embedded resource bytes. EventTimer_Tick
    ''' and the mouse handlers switch between them.
    ''' </summary>
    Private Sub LoadCursors()
        mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod().Name)

        Dim myStream As New System.IO.MemoryStream(My.Resources.Resource1.openhand)
        Dim myStreamPan As New System.IO.MemoryStream(My.Resources.Resource1.closedhand)

        mHandCursor = New Cursor(myStream)
        mHandPanCursor = New Cursor(myStreamPan)

    End Sub

    ''' <summary>
    ''' Lets the preview put text commands straight into the sphere's command queue. They are
    ''' dropped while no sphere exists.
    ''' </summary>
    Private Sub HandlePreviewSphereCmd(ByVal cmd As String) Handles mSceyePreview._SendSphereCmd
        mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod().Name)

        If mSceyeSphere Is Nothing Then
            Return
        End If
        mSceyeSphere.AddCommand(cmd)

    End Sub

    ''' <summary>
    ''' Passes the preview's width and height to the sphere's FlyIn and echoes them to the console.
    ''' </summary>
    Private Sub HandleFlyIn(ByVal width As Integer, ByVal height As Integer) Handles mSceyePreview._FlyIn
        mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod().Name)

        If mSceyeSphere Is Nothing Then
            Return
        End If
        mSceyeSphere.FlyIn(width, height)

        Console.WriteLine(" Prescan Width: " & width & " height: " & height)

    End Sub

    ''' <summary>
    ''' Toggles the preview between shown and hidden by sliding it vertically, then picks the
    ''' sphere's preview size mode. The preview counts as shown when Y &gt; 0, i.e. at its rest
    ''' position of 10. A shown preview slides up to -378 and the sphere gets mode 0. A hidden one
    ''' slides down to 10 from -180 for A3 or from -245 otherwise, and the sphere gets mode 2 or 1.
    ''' </summary>
    Private Sub mSceyePreview__Cam_MinMax(ByVal isA3 As Boolean) Handles mSceyePreview._Cam_MinMax
        mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod().Name)

        If mSceyePreview Is Nothing Then
            Return
        End If
        If mSceyeSphere Is Nothing Then
            Return
        End If

        Dim bNotInstalled As Boolean = False
        Dim bOldSoftware As Boolean = False

        If Not mSceyePreview.IsSceyePresent(bNotInstalled, bOldSoftware) Then
            Return
        End If

        Dim i As Integer
        Dim bMaximizeSphere As Boolean = False

        If isA3 = True Then
            If mSceyePreview.Location.Y > 0 Then
                ' Each step sets Location once with no delay, so the whole slide runs inside this
                ' handler. From 10 down to -378 that is 389 moves.
                For i = 10 To -378 Step -1
                    mSceyePreview.Location = New Point(10, i)
                Next
                bMaximizeSphere = True
            Else
                For i = -180 To 10
                    mSceyePreview.Location = New Point(10, i)
                Next
            End If
        Else
            If mSceyePreview.Location.Y > 0 Then
                For i = 10 To -378 Step -1
                    mSceyePreview.Location = New Point(10, i)
                Next
                bMaximizeSphere = True
            Else
                For i = -245 To 10
                    mSceyePreview.Location = New Point(10, i)
                Next
            End If
        End If


        If bMaximizeSphere = True Then
            mSceyeSphere.SetPreviewSizeMode(0)


        Else

            If isA3 = True Then
                mSceyeSphere.SetPreviewSizeMode(2)
            Else
                mSceyeSphere.SetPreviewSizeMode(1)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Returns 1 or 0 from the preview's GetIsA3, or -1 when no preview exists.
    ''' </summary>
    Public Function isA3() As Integer

        If Not mSceyePreview Is Nothing Then
            If mSceyePreview.GetIsA3 <> 0 Then
                Return 1
            Else
                Return 0
            End If
        End If

        Return -1
    End Function

    ''' <summary>
    ''' Maps the bit depth of the image the preview put in shared memory to the sphere's import
    ''' format: 1 bit gives 3, 8 bits give 2 and 24 bits give 1. Any other depth imports nothing,
    ''' yet handled is still set to True once the sphere exists. pImg is not used.
    ''' </summary>
    Private Sub Cam_NotifyImageReadyOnMemory(ByRef pImg As Integer, ByVal width As Integer, ByVal height As Integer, ByVal bitperpixel As Integer, ByRef handled As Boolean) Handles mSceyePreview._Cam_NotifyImageReadyOnMemory

        mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod().Name)


        If mSceyeSphere Is Nothing Then
            Return
        End If
        Select Case bitperpixel

            Case 1
                mSceyeSphere.ImportSinglePageFromExternalSharedMemory(width, height, 3)
            Case 8
                mSceyeSphere.ImportSinglePageFromExternalSharedMemory(width, height, 2)
            Case 24
                mSceyeSphere.ImportSinglePageFromExternalSharedMemory(width, height, 1)
        End Select

        handled = True

    End Sub

    ''' <summary>
    ''' Queues a raw sphere command, bypassing the name mapping in SendCommand.
    ''' </summary>
    Public Sub AddCommand(ByVal cmd As String)
        mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod().Name)
        If mSceyeSphere Is Nothing Then
            Return
        End If
        mSceyeSphere.AddCommand(cmd)

    End Sub


    ''' <summary>
    ''' Appends to list, without clearing it, every uid that GetNextSelectedDocUid returns until the
    ''' call returns something other than 0. Call GetDocUidBegin first to restart the sequence.
    ''' Needs Init3D to have run.
    ''' </summary>
    Public Sub FillDocGuidList(ByRef list As List(Of String))

        'Get UID collection

        Dim strDocUid As String = ""
        While mSceyeSphere.GetNextSelectedDocUid(strDocUid) = 0
            list.Add(strDocUid)
        End While

    End Sub

    ''' <summary>
    ''' Starts a new pass over the selected document uids for FillDocGuidList.
    ''' </summary>
    Public Sub GetDocUidBegin()
        mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod().Name)
        If mSceyeSphere Is Nothing Then
            Return
        End If

        mSceyeSphere.GetSelectedDocUidBegin()
    End Sub

    ''' <summary>
    ''' Hands the document uid list to ShowSaveDialog, with this control as the owner.
    ''' </summary>
    Public Sub ExportDocs(ByRef list As List(Of String))
        mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod().Name)
        If mSceyeSphere Is Nothing Then
            Return
        End If

        ShowSaveDialog(Me, mSceyeSphere, list)

    End Sub

    ''' <summary>
    ''' Exports the marked document to path and waits for its job to finish, then returns 0 with the
    ''' output filename in exportName. Returns -1 when there is no sphere, when nothing is marked,
    ''' or when no job slot holds the marked uid.
    ''' </summary>
    Public Function ExportDocToPrint(ByVal path As String, ByRef exportName As String) As Integer
        mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod().Name)

        If mSceyeSphere Is Nothing Then
            Return -1
        End If

        Dim docGuid As String = mSceyeSphere.GetMarkedUid()

        If docGuid.Trim().Length = 0 Then
            Return -1
        End If


        ' Starts the export job; its state is then read back by slot index through
        ' GetExportProgress.
        mSceyeSphere.ExportDocument(docGuid, path, 4)


        Dim exportPageIndex As Integer
        Dim exportPageCount As Integer

        Dim strDocUid As String = ""
        Dim strOutputFilename As String = ""
        Dim exportProgressPercent As Integer

        ' -1 marks values that no GetExportProgress call has filled in yet.
        exportPageIndex = -1
        exportPageCount = -1
        exportProgressPercent = -1
        Dim exportResult As Integer
        Dim retVal As Integer
        Dim i As Integer = 0
        Dim jobIndex As Integer = 0

        Dim bJobFound As Boolean = False

        ' This scans the export job slots and records in jobIndex the slot whose document uid
        ' matches the marked document. Within one pass the query runs once for slot i and once for
        ' slot i + 1, and the scan stops when either call fails. The matched slot is then queried
        ' again, so the checks below read its values.
        While (mSceyeSphere.GetExportProgress(i, strDocUid, exportPageIndex, exportPageCount, exportProgressPercent, exportResult, strOutputFilename) = 0)

            Console.WriteLine("docUid: " & docGuid)
            Console.WriteLine("exportCurrentPageIndex: " & exportPageIndex & " exportPageCount: " & exportPageCount)


            If Not strDocUid Is Nothing Then
                If strDocUid = docGuid Then
                    jobIndex = i
                    bJobFound = True
                End If
            End If


            i = i + 1
            retVal = mSceyeSphere.GetExportProgress(i, strDocUid, exportPageIndex, exportPageCount, exportProgressPercent, exportResult, strOutputFilename)

            If retVal < 0 Then
                Exit While
            End If


        End While

        ' Re-reads the matched slot. A result of 0 returns the filename at once; any other result
        ' falls through to polling.
        If bJobFound Then
            mSceyeSphere.GetExportProgress(jobIndex, strDocUid, exportPageIndex, exportPageCount, exportProgressPercent, exportResult, strOutputFilename)
            If Not exportResult = 0 Then
            Else
                exportName = strOutputFilename
                Return 0
                'Falls finished ist

            End If


            ' Polls every 100 ms on the calling thread until the reported page index reaches the
            ' page count. For a 5-page export it loops until exportPageIndex is 5 or more.
            While Not exportPageIndex >= exportPageCount

                mSceyeSphere.GetExportProgress(jobIndex, strDocUid, exportPageIndex, exportPageCount, exportProgressPercent, exportResult, strOutputFilename)
                System.Threading.Thread.Sleep(100)

            End While

            exportName = strOutputFilename

            Return 0

        End If

        Return -1

    End Function

    ''' <summary>
    ''' Each command first goes to the preview when the device is present, then is translated into
    ''' sphere calls below. Both steps are skipped until Init3D completes.
    ''' </summary>
    Public Sub SendCommand(ByVal strCmd As String)
        If mSceyeSphere Is Nothing Then
            Return
        End If
        If mInit Then

            If Not (mSceyePreview Is Nothing) Then
                Dim bNotInstalled, bOldSoftware As Boolean
                bNotInstalled = False
                bOldSoftware = False
                If mSceyePreview.IsSceyePresent(bNotInstalled, bOldSoftware) Then
                    mSceyePreview.HandleCommand(strCmd)
                End If

            End If


            ' Host names differ from sphere names; for example, Doc.Split becomes Enter and
            ' Doc.Merge becomes Backspace. Names not listed reach only the preview.
            Select Case strCmd
                Case "Doc.Split"
                    mSceyeSphere.AddCommand("Enter")
                Case "Doc.Merge"
                    mSceyeSphere.AddCommand("Backspace")

                Case "Doc.New"
                    mSceyeSphere.AddCommand("Doc.New")

                Case "Page.Rotate.Right"
                    mSceyeSphere.AddCommand("RotateRight")

                Case "Page.Rotate.Left"
                    mSceyeSphere.AddCommand("RotateLeft")

                Case "Page.Delete"
                    mSceyeSphere.AddCommand("DeleteSelectedPage")

                Case "Sceye.Rotate.Landscape"
                    mSceyeSphere.SetLandScape(True)

                ' This name has no sphere counterpart. Exit Sub ends the call here, after the
                ' preview has already received it.
                Case "Sceye.Rotate.Left"
                    Exit Sub

                Case "Sceye.Rotate.Right"
                    mSceyeSphere.SetLandScape(False)
                Case "KeyboardManager.Off"
                    mInputMgr.Deactivate()
                Case "KeyboardManager.On"
                    mInputMgr.Activate()
                Case "Sceye.Autoscan.On"
                    mSceyeSphere.SetIntSetting("Sceye.AutoScan", 1)
                Case "Sceye.Autoscan.Off"
                    mSceyeSphere.SetIntSetting("Sceye.AutoScan", 0)
                Case "Sceye.AutoBrightness.On"
                    mSceyeSphere.SetIntSetting("Sceye.AutoBrightness", 1)
                Case "Sceye.AutoBrightness.Off"
                    mSceyeSphere.SetIntSetting("Sceye.AutoBrightness", 0)
                Case "Sceye.AutoContrast.On"
                    ' This key is written with a pipe, unlike AutoScan and AutoBrightness.
                    ' GetState reads the same Sceye|AutoContrast key, so the two must change
                    ' together.
                    mSceyeSphere.SetIntSetting("Sceye|AutoContrast", 1)
                Case "Sceye.AutoContrast.Off"
                    mSceyeSphere.SetIntSetting("Sceye|AutoContrast", 0)
                Case "Sceye.TriggerScan"
                    If Not (mSceyePreview Is Nothing) Then
                        mSceyePreview.TriggerScan()
                    End If
                ' A manual scan triggers the same preview scan as Sceye.TriggerScan.
                Case "Sceye.Scan.Manual"
                    If Not (mSceyePreview Is Nothing) Then
                        mSceyePreview.TriggerScan()
                    End If
                Case Else
            End Select
        End If


    End Sub

    ''' <summary>
    ''' Ignored until Init3D completes.
    ''' </summary>
    Public Sub SetZoomPos(ByVal zoom As Integer)
        mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod().Name)
        If mInit Then
            mSceyeSphere.SetZoomPos(zoom)
        End If
    End Sub

    Public Sub SetScrollPos(ByVal scroll As Integer)
        mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod().Name)
        If mInit Then
            mSceyeSphere.SetScrollPos(scroll)
        End If

    End Sub

    ''' <summary>
    ''' Brightness and contrast are sent to the preview. Every command then also runs through the
    ''' second Select, whose Case Else passes unlisted names, Sceye.Brightness included, to
    ''' SetStringValue.
    ''' </summary>
    Public Sub SendValueChangeCommand(ByVal strCmd As String, ByVal strValue As String)
        mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod().Name)
        If mSceyeSphere Is Nothing Then
            Return
        End If


        If mInit Then

            'Set settings in preview

            If Not (mSceyePreview Is Nothing) Then

                Select Case strCmd
                    Case "Sceye.Brightness"
                        mSceyePreview.SetBrightness(strValue)
                    Case "Sceye.Contrast"
                        mSceyePreview.SetContrast(strValue)

                    Case Else

                End Select
            End If

            Select Case strCmd
                Case "AddDocumentFromFile"
                    mSceyeSphere.ImportFile(strValue, "")
                ' Matched by the exact string SetHotFoldePath, so callers must send that spelling.
                Case "SetHotFoldePath"
                    mSceyeSphere.SetHotFolderPath(strValue)
                Case "SetTwainSource"
                    mSceyeSphere.SetGlobalStringSetting("TWAIN|Source", strValue)
                Case Else
                    mSceyeSphere.SetStringValue(strCmd, strValue)
            End Select
        End If
    End Sub


    ''' <summary>
    ''' Asks the preview first and falls back to the sphere only when the preview returns blank.
    ''' Before Init3D completes the result is an empty string. For example, a blank preview answer
    ''' for Sphere.ZoomPos returns the sphere's ZoomPercentagePos as text.
    ''' </summary>
    Public Function GetState(ByVal strStateName As String) As String
        mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod().Name)

        Dim retVal As String = ""
        Dim bNotInstalled As Boolean
        Dim bOldSoftware As Boolean
        If Not (mSceyeSphere Is Nothing) Then
            If mInit Then

                If Not (mSceyePreview Is Nothing) Then
                    bNotInstalled = False
                    bOldSoftware = False
                    If mSceyePreview.IsSceyePresent(bNotInstalled, bOldSoftware) Then

                        retVal = mSceyePreview.GetState(strStateName)
                    End If
                End If

                If retVal.Trim.Length = 0 Then
                    Select Case strStateName
                        Case "3D.State"
                            retVal = "Running"
                        Case "Sphere.ZoomPos"
                            retVal = mSceyeSphere.GetIntInfo("ZoomPercentagePos").ToString
                        Case "Base|MaxTextureCount"
                            retVal = mSceyeSphere.GetIntSetting("Base|MaxTextureCount").ToString
                        Case "Sceye.AutoContrast.State"
                            retVal = mSceyeSphere.GetIntSetting("Sceye|AutoContrast").ToString
                        ' Only the two flags are used here. If both are set, the old-software text
                        ' wins because it is assigned last; if neither is set, retVal stays blank.
                        Case "sceye.software.state"
                            bNotInstalled = False
                            bOldSoftware = False
                            mSceyePreview.IsSceyePresent(bNotInstalled, bOldSoftware)
                            If bNotInstalled = True Then
                                retVal = "Sceye software not installed!"
                            End If
                            If bOldSoftware = True Then
                                retVal = "Sceye software to old! Use Twain or update your sceye software to version 5.8 or higher."
                            End If
                        Case Else

                            retVal = mSceyeSphere.GetStringInfo(strStateName)
                    End Select
                End If
            End If
        End If


        ' Only chooses between two log lines; the return value is the same either way.
        If retVal Is Nothing Or strStateName Is Nothing Then
            mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod().Name & " retval or statename is nothing error")
        Else
            mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod().Name & " " & strStateName & " retVal = " & retVal)
        End If


        Return retVal

    End Function


    ''' <summary>
    ''' Answered by the preview alone; needs InitPreview to have run.
    ''' </summary>
    Public Function GetIntState(ByVal strStateName As String) As Integer

        Return mSceyePreview.GetIntState(strStateName)

    End Function


    ''' <summary>
    ''' Needs Init3D to have run; returns the sphere's IsHotFolderFinished integer unchanged.
    ''' </summary>
    Public Function GetHotFolderFinishedState() As Integer

        Return mSceyeSphere.GetIntInfo("IsHotFolderFinished")

    End Function


    ''' <summary>
    ''' Only Q and O do anything. Q makes the sphere update its scroll state and publishes the new
    ''' value and range. O forces a resize end with flag 1, as on the first resize-timer tick.
    ''' </summary>
    Private Sub GotKey(ByVal key As Windows.Forms.Keys) Handles mInputMgr.KeyDown
        mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod().Name)
        If mInit Then
            If key = Keys.Q Then
                mSceyeSphere.AddCommand("UpdateScroll")
                RaiseEvent ScrollSliderPosChanged(mSceyeSphere.GetIntInfo("ScrollValue"), mSceyeSphere.GetIntInfo("ScrollRange"))
            ElseIf key = Keys.O Then
                mSceyeSphere.NotifyResizeEnd(Panel1.Width, Panel1.Height, 1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Passes the preview's requested size mode to the sphere unchanged.
    ''' </summary>
    Private Sub HandleSetPreviewSizeMode(ByVal mode As Integer) Handles mSceyePreview._SetPreviewSizeMode
        If mSceyeSphere Is Nothing Then
            Return
        End If
        mSceyeSphere.SetPreviewSizeMode(mode)
    End Sub

    ''' <summary>
    ''' Answers the preview's query from the sphere's GetIntInfo; needs the sphere to exist.
    ''' </summary>
    Private Sub HandleGetSphereIntSetting(ByVal name As String, ByRef value As Integer) Handles mSceyePreview.GetSphereIntSetting
        value = mSceyeSphere.GetIntInfo(name)
    End Sub

    ''' <summary>
    ''' Reached from the input manager and from sphere event 23 in EventTimer_Tick; needs mInit and
    ''' the preview.
    ''' </summary>
    Private Sub HandleTriggerScan() Handles mInputMgr.TriggerScan

        mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod().Name)

        If mInit Then

            If Not (mSceyePreview Is Nothing) Then
                mSceyePreview.TriggerScan()
            End If

        End If


    End Sub

    ''' <summary>
    ''' Does nothing until Init3D has created the sphere.
    ''' </summary>
    Public Sub CleanUpArchive()
        If mSceyeSphere Is Nothing Then
            Return
        End If
        mSceyeSphere.ArchiveCleanUp()

    End Sub

    ''' <summary>
    ''' The timer is stopped while the tick runs and restarted at the end, so a slow NotifyResizeEnd
    ''' cannot overlap the next tick. The panel size is therefore sent about once per second. If no
    ''' sphere exists, the early return leaves the timer running.
    ''' </summary>
    Private Sub ResizeEndTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mResizeEndTimer.Tick
        mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod().Name)
        If mSceyeSphere Is Nothing Then
            Return
        End If

        mResizeEndTimer.Stop()


        If mInit Then

            If mFirstResize Then
                mSceyeSphere.NotifyResizeEnd(Panel1.Width, Panel1.Height, 1)
                mFirstResize = False
            Else
                mSceyeSphere.NotifyResizeEnd(Panel1.Width, Panel1.Height, 0)
            End If
        End If

        mResizeEndTimer.Start()
    End Sub

    ''' <summary>
    ''' The single polling loop that turns sphere state into this control's events. The timer is
    ''' stopped for the whole body because the boxes for events 100 and 600 run a modal message
    ''' loop, in which the timer could fire again and re-enter; it restarts at the end.
    ''' </summary>
    Private Sub EventTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mEventTimer.Tick
        mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod().Name)
        If mSceyeSphere Is Nothing Then
            Return
        End If

        mEventTimer.Stop()

        If mInit Then

            ' A scrollable page gets the open hand, but a closed hand set by HandleMouseDown is
            ' kept so a drag in progress keeps its cursor. Otherwise the default cursor is
            ' restored.
            If mSceyeSphere.canPageScrolled Then
                If Not (Me.Cursor = mHandCursor) Then
                    If Not (Me.Cursor = mHandPanCursor) Then
                        Me.Cursor = mHandCursor
                    End If

                End If
            Else


                If Not (Me.Cursor = System.Windows.Forms.Cursors.Default) Then
                    Me.Cursor = System.Windows.Forms.Cursors.Default
                End If

            End If


            ' Head data and filename are raised only when the sphere marks them dirty.
            If mSceyeSphere.IsCurrentPageInfoDirty Then
                RaiseEvent UpdateHeadData(mSceyeSphere.GetIntInfo("CurrentPageIndex"), mSceyeSphere.GetIntInfo("CurrentDocPageCount"))
            End If

            If mSceyeSphere.IsCurrentDocInfoDirty Then
                RaiseEvent UpdateHeadFilename(mSceyeSphere.GetStringInfo("CurrentDocFilename"))
            End If

            ' Zoom, view mode and scroll are raised on every tick, changed or not, which at 50 ms
            ' is about 20 times a second.
            RaiseEvent ZoomSliderPosChanged(mSceyeSphere.GetIntInfo("ZoomPercentagePos"))

            RaiseEvent ViewModeChanged(mSceyeSphere.GetIntInfo("ViewMode"))

            RaiseEvent ScrollSliderPosChanged(mSceyeSphere.GetIntInfo("ScrollValue"), mSceyeSphere.GetIntInfo("ScrollRange"))


            ' GetLastEvent is read once per tick and every check below uses that one value, so
            ' each tick handles one event code.
            Dim lastEvent As Integer = mSceyeSphere.GetLastEvent()


            ' Code 28 forces a resize end with flag 1.
            If lastEvent = 28 Then
                Me.Resize3DEndForce()
            End If


            ' Code 23 triggers a preview scan, but only when a preview exists.
            If lastEvent = 23 Then
                If Not (mSceyePreview Is Nothing) Then
                    HandleTriggerScan()
                End If
            End If


            Select Case lastEvent


                Case 50
                    RaiseEvent SphereNotify("viewmode.changed.overview")

                Case 51
                    RaiseEvent SphereNotify("viewmode.changed.docview")

                ' Keyboard and mouse input is switched off while the notice is open and back on
                ' after it closes.
                Case 100
                    mInputMgr.SetKeyBoardMouse(False)

                    MsgBox("This operation will not be applied to the embedded default documents.", MsgBoxStyle.OkOnly, mMessageBoxTitle)

                    mInputMgr.SetKeyBoardMouse(True)

                Case 200

                    RaiseEvent SphereNotify("Print")

                Case 300

                    RaiseEvent SphereNotify("Mail")

                Case 400

                    RaiseEvent SphereNotify("Export")

                Case 500
                    RaiseEvent SphereNotify("HotFolder_Action")
                Case 600

                    ' DeleteSelected is queued only if the user answers Yes.
                    Dim msgBoxValue As DialogResult = MessageBox.Show("This operation will delete all selected Objects permanently? Are you sure?", "Warning", MessageBoxButtons.YesNo)

                    If msgBoxValue = DialogResult.Yes Then
                        mSceyeSphere.AddCommand("DeleteSelected")
                    End If
                ' Ends an import started through ShowImportProgress: hides its dialog, turns the
                ' TWAIN hot folder back on and tells the host.
                Case 700
                    mImportProgress.Hide()
                    mSceyeSphere.ToggleTwainHotFolder(True)
                    RaiseEvent ImportFinished()

            End Select


        End If
        mEventTimer.Start()
    End Sub

    Public Event SceyeConnectionStateChanged(ByVal state As Integer, ByVal isA3 As Boolean)

    ''' <summary>
    ''' Passes the state on, then maps 3 to sceye.connected and every other value to
    ''' sceye.disconnected.
    ''' </summary>
    Private Sub HandleSceyeConnectionstateChanged(ByVal state As Integer, ByVal isA3 As Boolean) Handles mSceyePreview.SceyeConnectionStateChanged

        RaiseEvent SceyeConnectionStateChanged(state, isA3)

        If state = 3 Then
            RaiseEvent SphereNotify("sceye.connected")
        Else
            RaiseEvent SphereNotify("sceye.disconnected")
        End If

    End Sub

    ''' <summary>
    ''' Swaps the open hand for the closed hand when a press starts over a scrollable page;
    ''' HandleMouseUp swaps it back.
    ''' </summary>
    Private Sub HandleMouseDown() Handles mInputMgr.MouseDown
        mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod().Name)
        If Me.Cursor = mHandCursor Then

            Me.Cursor = mHandPanCursor

        End If

    End Sub

    Private Sub HandleMouseUp() Handles mInputMgr.MouseUp

        mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod().Name)
        If Me.Cursor = mHandPanCursor Then
            Me.Cursor = mHandCursor
        End If
    End Sub

    ''' <summary>
    ''' Sends the current Panel1 size during a resize. The end of a resize is reported separately,
    ''' through Resize3DEnd or the resize timer.
    ''' </summary>
    Public Sub Resize3D()
        mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod().Name)
        If mSceyeSphere Is Nothing Then
            Return
        End If
        If mInit Then
            mSceyeSphere.NotifyResize(Panel1.Width, Panel1.Height)
        End If
    End Sub

    ''' <summary>
    ''' Reports the end of a resize with flag 0, as later resize-timer ticks do.
    ''' </summary>
    Public Sub Resize3DEnd()
        mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod().Name)
        If mSceyeSphere Is Nothing Then
            Return
        End If
        If mInit Then
            mSceyeSphere.NotifyResizeEnd(Panel1.Width, Panel1.Height, 0)
        End If
    End Sub
    ''' <summary>
    ''' Same as Resize3DEnd but passes 1, as the first resize tick, sphere event 28 and the O key
    ''' do.
    ''' </summary>
    Public Sub Resize3DEndForce()
        mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod().Name)
        If mSceyeSphere Is Nothing Then
            Return
        End If
        If mInit Then
            mSceyeSphere.NotifyResizeEnd(Panel1.Width, Panel1.Height, 1)
        End If
    End Sub

    ''' <summary>
    ''' user32 functions used by SimulateMouseDown and SimulateMouseUp to move the cursor and inject
    ''' button events.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="mouse_event", CharSet:=CharSet.Ansi, SetLastError:=True, ExactSpelling:=True)> _
    Private Shared Function apimouse_event(ByVal dwFlags As Integer, ByVal dX As Integer, ByVal dY As Integer, ByVal cButtons As Integer, ByVal dwExtraInfo As Integer) As Boolean
    End Function

    <DllImport("user32", EntryPoint:="GetMessageExtraInfo", CharSet:=CharSet.Ansi, SetLastError:=True, ExactSpelling:=True)> _
    Private Shared Function apiGetMessageExtraInfo() As Integer
    End Function

    <DllImport("user32", EntryPoint:="SetCursorPos", CharSet:=CharSet.Ansi, SetLastError:=True, ExactSpelling:=True)> _
    Private Shared Function SetCursorPos(ByVal x As Integer, ByVal y As Integer) As Long
    End Function

    ''' <summary>
    ''' Standard mouse_event flag values; only LEFTDOWN and LEFTUP are used in this class.
    ''' </summary>
    Private Const MOUSEEVENTF_MOVE As Integer = &H1
    Private Const MOUSEEVENTF_LEFTDOWN As Integer = &H2
    Private Const MOUSEEVENTF_LEFTUP As Integer = &H4
    Private Const MOUSEEVENTF_RIGHTDOWN As Integer = &H8
    Private Const MOUSEEVENTF_RIGHTUP As Integer = &H10
    Private Const MOUSEEVENTF_MIDDLEDOWN As Integer = &H20
    Private Const MOUSEEVENTF_MIDDLEUP As Integer = &H40
    Private Const MOUSEEVENTF_ABSOLUTE As Integer = &H8000
    Private Const MOUSEEVENTF_WHEEL As Integer = &H800

    ''' <summary>
    ''' Moves the system cursor to the screen point and injects a left-button press there. Touches
    ''' that the sphere does not take reach the window under that point as ordinary mouse input.
    ''' </summary>
    Private Sub SimulateMouseDown(ByVal x As Integer, ByVal y As Integer)
        SetCursorPos(x, y)
        apimouse_event(MOUSEEVENTF_LEFTDOWN, x, y, 2, apiGetMessageExtraInfo())
    End Sub

    ''' <summary>
    ''' Counterpart of SimulateMouseDown for the release.
    ''' </summary>
    Private Sub SimulateMouseUp(ByVal x As Integer, ByVal y As Integer)
        SetCursorPos(x, y)
        apimouse_event(MOUSEEVENTF_LEFTUP, x, y, 2, apiGetMessageExtraInfo())
    End Sub
    ''' <summary>
    ''' A left release queues GrabPageFalse before MouseUp so any page grab ends. A right release
    ''' goes to MouseUp with False.
    ''' </summary>
    Private Sub Panel1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseUp

        If mSceyeSphere Is Nothing Then
            Return
        End If
        If mInit Then
            If e.Button = Windows.Forms.MouseButtons.Left Then

                mSceyeSphere.AddCommand("GrabPageFalse")

                mSceyeSphere.MouseUp(e.X, e.Y, True)
                mLog.WriteLog("Panel1_MMouseUp left")
            ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
                mSceyeSphere.MouseUp(e.X, e.Y, False)
                mLog.WriteLog("Panel1_MMouseUp right")
            End If
        End If

    End Sub

    ''' <summary>
    ''' p arrives in screen coordinates, and p2 is the same point relative to Panel1. The touch goes
    ''' to the sphere only when both touch flags are on and p2 lies inside the panel; otherwise it
    ''' is replayed as a system mouse press at p.
    ''' </summary>
    Private Sub TouchDown(ByVal p As Point) Handles mInputMgr.TouchDown
        Dim p2 As Drawing.Point = Panel1.PointToClient(p)
        If (mSceyeSphere Is Nothing) Then
            Exit Sub
        End If


        If Not Me.mInternal3DTouchEnabled Then
            SimulateMouseDown(p.X, p.Y)
            Exit Sub
        End If

        If Not Me.mExternal3DTouchEnabled Then
            SimulateMouseDown(p.X, p.Y)
            Exit Sub
        End If

        ' Example: with Panel1 at screen (100, 50) and 800 by 600 in size, a touch at (950, 300)
        ' gives p2 = (850, 250). That lies past the width of 800, so it becomes a simulated click.
        If Not Panel1.ClientRectangle.Contains(p2) Then
            SimulateMouseDown(p.X, p.Y)
            Exit Sub
        End If


        If (mInit = True) Then
            ' GrabPage is queued before MouseDown only when the page can scroll, the same as in
            ' Panel1_MouseDown.
            If mSceyeSphere.canPageScrolled Then

                mSceyeSphere.AddCommand("GrabPage")
            End If
            mSceyeSphere.MouseDown(p2.X, p2.Y, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same three checks as TouchDown to choose between the sphere and a simulated mouse
    ''' release at p.
    ''' </summary>
    Private Sub TouchUp(ByVal p As Point) Handles mInputMgr.TouchUp
        Dim p2 As Drawing.Point = Panel1.PointToClient(p)
        If (mSceyeSphere Is Nothing) Then
            Exit Sub
        End If


        If Not Me.mInternal3DTouchEnabled Then
            SimulateMouseUp(p.X, p.Y)
            Exit Sub
        End If

        If Not Me.mExternal3DTouchEnabled Then
            SimulateMouseUp(p.X, p.Y)
            Exit Sub
        End If

        If Not Panel1.ClientRectangle.Contains(p2) Then
            SimulateMouseUp(p.X, p.Y)
            Exit Sub
        End If

        If (mSceyeSphere Is Nothing) Then
            Return
        End If

        If (mInit = True) Then
            ' Unlike Panel1_MouseUp, a touch release sends MouseClick between GrabPageFalse and
            ' MouseUp. A real mouse click arrives separately through Panel1_MouseClick.
            mSceyeSphere.AddCommand("GrabPageFalse")

            mSceyeSphere.MouseClick(p2.X, p2.Y)


            mSceyeSphere.MouseUp(p2.X, p2.Y, True)
        End If

    End Sub

    ''' <summary>
    ''' Moves are forwarded in panel coordinates without TouchDown's flag and bounds checks.
    ''' </summary>
    Private Sub TouchUpdate(ByVal p As Point) Handles mInputMgr.TouchUpdate
        Dim p2 As Drawing.Point = Panel1.PointToClient(p)
        If (mInit = True) Then
            If (mSceyeSphere Is Nothing) Then
                Exit Sub
            End If
            mSceyeSphere.MouseMove(p2.X, p2.Y)

        End If
    End Sub

    ''' <summary>
    ''' MouseDoubleClick takes no coordinates, so the converted point is not passed on.
    ''' </summary>
    Private Sub TouchDoubleTap(ByVal point As System.Drawing.Point) Handles mInputMgr.DoubleTap
        Dim p As Drawing.Point = Panel1.PointToClient(point)
        If (mInit = True) Then
            If (mSceyeSphere Is Nothing) Then
                Return
            End If
            Console.WriteLine("TouchDoubleTap")
            mSceyeSphere.MouseDoubleClick()
        End If
    End Sub

    ''' <summary>
    ''' A middle click resets the camera position and a left click is forwarded as MouseClick; other
    ''' buttons are ignored.
    ''' </summary>
    Private Sub Panel1_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseClick
        mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod().Name)

        If mSceyeSphere Is Nothing Then
            Return
        End If
        If mInit Then
            If e.Button = Windows.Forms.MouseButtons.Middle Then

                mSceyeSphere.AddCommand("ResetCamPos")
            ElseIf e.Button = Windows.Forms.MouseButtons.Left Then
                mSceyeSphere.MouseClick(e.X, e.Y)
            End If
        End If

    End Sub

    Private Sub Panel1_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseDoubleClick

        mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod().Name)
        If mSceyeSphere Is Nothing Then
            Return
        End If


        If mInit Then
            If (e.Button = Windows.Forms.MouseButtons.Left) Then
                mSceyeSphere.MouseDoubleClick()
            End If
        End If

        Console.WriteLine("Panel1_MouseDoubleClick")
        mLog.WriteLog("Panel1_MMouseDoubleClick")
    End Sub

    ''' <summary>
    ''' Client coordinates of the last Panel1 press; stays at -1, -1 until the first press.
    ''' </summary>
    Private mMouseCoords As New Point

    ''' <summary>
    ''' Coordinates are stored before the null check, so they are kept even before Init3D. A left
    ''' press passes True to MouseDown and a right press passes False.
    ''' </summary>
    Private Sub Panel1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseDown

        mMouseCoords.X = e.X
        mMouseCoords.Y = e.Y
        If mSceyeSphere Is Nothing Then
            Return
        End If
        If mInit Then
            If e.Button = Windows.Forms.MouseButtons.Left Then

                If mSceyeSphere.canPageScrolled Then

                    mSceyeSphere.AddCommand("GrabPage")
                End If

                mSceyeSphere.MouseDown(e.X, e.Y, True)
                mLog.WriteLog("Panel1_MMouseDown left")
            ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
                mSceyeSphere.MouseDown(e.X, e.Y, False)
                mLog.WriteLog("Panel1_MMouseDown right")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Writes two log lines for every mouse move while initialized.
    ''' </summary>
    Private Sub Panel1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseMove
        If mInit Then
            If mSceyeSphere Is Nothing Then
                Return
            End If

            mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod().Name & " MouseMove 1")

            mSceyeSphere.MouseMove(e.X, e.Y)

            mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod().Name & " MouseMove 2")

        End If
    End Sub

    ''' <summary>
    ''' Tears down what Init3D set up. Commands, panel, timers, input, preview and sphere are
    ''' handled in that order, and the sphere is disposed last.
    ''' </summary>
    Public Sub DeInit()
        mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod().Name & " Begin")

        If mInit = True Then
            ' Cleared first so timers, input handlers and command methods that check mInit stop
            ' using the sphere during teardown. A second call finds it False and only logs.
            mInit = False

            mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod().Name & " Disable Commands")
            mSceyeSphere.EnableCommands(False)


            Panel1.Visible = False

            mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod().Name & " Stop Resize Timer")
            If Not (mResizeEndTimer Is Nothing) Then
                mResizeEndTimer.Stop()
            End If

            If Not (mEventTimer Is Nothing) Then
                mEventTimer.Stop()
            End If


            mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod().Name & " Deactivate KeyboardManager")
            mInputMgr.Deactivate()

            If Not (mSceyePreview Is Nothing) Then
                Dim bNotInstalled, bOldSoftware As Boolean
                bNotInstalled = False
                bOldSoftware = False
                ' The preview is shut down and released only when the device is present; otherwise
                ' mSceyePreview keeps its reference.
                If mSceyePreview.IsSceyePresent(bNotInstalled, bOldSoftware) Then
                    mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod().Name & " Delete SceyePreview")
                    mSceyePreview.DeInit()
                    mSceyePreview = Nothing
                    System.Threading.Thread.Sleep(500)

                End If
            End If


            ' The sphere is disposed last, after everything that forwards to it has been stopped.
            If Not (mSceyeSphere Is Nothing) Then
                mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod().Name & " Delete SceyeSphere")
                mSceyeSphere.Dispose()
                mSceyeSphere = Nothing
            End If

        End If
        mLog.WriteLog(System.Reflection.MethodInfo.GetCurrentMethod().Name & " End")

    End Sub


    ''' <summary>
    ''' Sets each flag only when LicenceQuery returns 0 or more and reports OK. Each key joins a
    ''' feature name, the last connected serial and a licence string read from the registry, for
    ''' example Autoscan|serial|UserLic. Needs both the preview and the sphere.
    ''' </summary>
    Public Sub VerifyULics(ByRef bAutoscan As Boolean, ByRef bPdfPlus As Boolean)

        bAutoscan = False
        bPdfPlus = False

        Dim strSnr As String = mSceyePreview.GetLastConnectedCam(False)

        Dim registry As ClsRegistry = New ClsRegistry("Software\Telratro\sceye5\sceye-autoscan")

        Dim i As Integer = 0

        Dim strlic As String
        Dim strLic2 As String

        strlic = registry.GetStrValue("", "UserLic", "", False)
        strLic2 = registry.GetStrValue("", "UserLic2", "", False)

        Dim strLicKey As String = "Autoscan|" & strSnr & "|" & strlic
        Dim strLic2Key As String = "PDFPlus|" & strSnr & "|" & strLic2

        Dim strVerified As String
        Dim strLicenceSource As String
        Dim strValidUntil As String

        strVerified = ""
        strLicenceSource = ""
        strValidUntil = ""

        If mSceyeSphere.LicenceQuery(strLicKey, strVerified, strLicenceSource, strValidUntil) >= 0 Then
            If strVerified = "OK" Then
                bAutoscan = True
            End If
        End If


        ' Reset so that an OK left over from the first query cannot be read as the second one's
        ' result.
        strVerified = ""
        strLicenceSource = ""
        strValidUntil = ""

        If mSceyeSphere.LicenceQuery(strLic2Key, strVerified, strLicenceSource, strValidUntil) >= 0 Then
            If strVerified = "OK" Then
                bPdfPlus = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns -1, leaving the ByRef outputs untouched, while no sphere exists.
    ''' </summary>
    Public Function LicenceQuery(ByVal strLic As String, ByRef strStatus As String, ByRef strSource As String, ByRef strValidUntil As String) As Integer
        If Not (mSceyeSphere Is Nothing) Then
            Return mSceyeSphere.LicenceQuery(strLic, strStatus, strSource, strValidUntil)
        End If

        Return -1
    End Function

    ''' <summary>
    ''' Counts job slots from index 0 until GetExportProgress returns a negative value, and returns
    ''' True when every counted slot has ended. With no jobs both counts are 0 and the result is
    ''' True. With three jobs whose results are 0, 2 and 1, it counts 2 of 3 and returns False.
    ''' </summary>
    Public Function isExportFinished() As Boolean
        Dim exportResult, exportPageIndex As Integer
        Dim exportPageCount As Integer
        Dim strDocUid As String = ""
        Dim strOutputFilename As String = ""
        Dim exportProgressPercent As Integer

        exportPageIndex = 0
        exportPageCount = 0
        exportProgressPercent = 0
        exportResult = 0
        Dim i As Integer = 0

        Dim sumExportJobs As Integer = 0
        Dim sumFinishedExportJobs As Integer = 0

        While (mSceyeSphere.GetExportProgress(i, strDocUid, exportPageIndex, exportPageCount, exportProgressPercent, exportResult, strOutputFilename) >= 0)

            i = i + 1
            sumExportJobs = sumExportJobs + 1
            ' Result 0 is a finished export and 2 a failed one; both have ended.
            If exportResult = 0 Or exportResult = 2 Then
                sumFinishedExportJobs = sumFinishedExportJobs + 1
            End If

        End While

        Console.WriteLine("sumFinishedExportJobs: " & sumFinishedExportJobs & " sumExportJobs: " & sumExportJobs)

        If sumFinishedExportJobs >= sumExportJobs Then
            Return True
        Else
            Return False
        End If

    End Function

End Class
