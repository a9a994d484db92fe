' Hosts a camera preview through a late-bound wrapper and draws a laser-frame picture around it,
' sized for either an A3 or an A4 camera. It turns string commands and state queries from the host
' into wrapper calls. It also forwards wrapper events to the host: image ready, connection changes
' and new-object detections, which can drive an automatic scan. Two flags gate the work: mCamInit,
' set once the constructor's camera setup succeeds and cleared by DeInit, guards most camera
' calls, while mInit, set by NotifyInitDone, guards HandleCommand and the layout half of
' ConnectionStatusChanged. The expected order is construction, then NotifyInitDone, then commands
' and scans, then DeInit. State getters share the miValue, mstrValue and mdValue scratch fields,
' which each GetCamStateExt call zeroes and refills.
Imports System.IO

Public Class sceyePreview

    Public Const mMessageBoxTitle As String = "SceyeSphere"
    ''' <summary>
    ''' Stays False here and is passed to ShowMenu during construction, so the wrapper's own menu is
    ''' hidden from the start.
    ''' </summary>
    Private mMenuVisible As Boolean

    ''' <summary>
    ''' Set to -1 in the constructor, which checks for -1 to collapse the control to 0x0 after
    ''' camera setup; nothing in this class assigns it another value.
    ''' </summary>
    Private mPreviewSize As Integer

    ''' <summary>
    ''' Has five slots but only two are filled: index 0 is the 300x400 A4/portrait layout and index
    ''' 1 the 500x412 A3/landscape layout. SetLaserFrame, SwitchRotate and ConnectionStatusChanged
    ''' always choose between these two.
    ''' </summary>
    Private mSizeArray(4) As Size

    ''' <summary>
    ''' found an item, which could be scanned
    ''' </summary>
    ''' <param name="pImg"></param>
    ''' <param name="width"></param>
    ''' <param name="height"></param>
    ''' <param name="bitperpixel"></param>
    ''' <param name="handled"></param>
    ''' <remarks></remarks>
    Public Event _Cam_NotifyImageReadyOnMemory(ByRef pImg As Integer, ByVal width As Integer, ByVal height As Integer, ByVal bitperpixel As Integer, ByRef handled As Boolean)

    ''' <summary>
    ''' triggers the Sceye MinMax- function. this could be used to sav an image to the local disk
    ''' </summary>
    ''' <param name="isA3">Flag indicating whether camera is detected as A3 camera</param>
    ''' <remarks></remarks>
    Public Event _Cam_MinMax(ByVal isA3 As Boolean)

    ''' <summary>
    ''' Raised if the plugin like to send a command to sceyeSphere
    ''' </summary>
    ''' <param name="cmd">The command to execute</param>
    ''' <remarks></remarks>
    Public Event _SendSphereCmd(ByVal cmd As String)

    ''' <summary>
    ''' Raised only from TriggerScan, right after _SendSphereCmd("AddSpaceForNewScan"), carrying the
    ''' width and height reported by a successful prescan.
    ''' </summary>
    Public Event _FlyIn(ByVal width As Integer, ByVal height As Integer)

    ''' <summary>
    ''' Raised after the preview plugin is initialized.
    ''' </summary>
    ''' <param name="init">true, if plugin has been succesfully initialized.</param>
    ''' <remarks>This event is raised only once!</remarks>
    Public Event CamInitializedPreview(ByVal init As Boolean)
    ''' <summary>
    ''' Raised from ConnectionStatusChanged with 2 for a connected A3 camera, 1 for a connected A4
    ''' camera and 0 for any state other than 3.
    ''' </summary>
    Public Event _SetPreviewSizeMode(ByVal mode As Integer)


    'This object is late bounded. This workaround is used, because of issues wwith mixed driver models combinations
    Private WithEvents m_LateBindingSceye As clsLateBindingSceye
    ''' <summary>
    ''' Most public and event-handling methods write their own name here on entry, using reflection
    ''' on the current method.
    ''' </summary>
    Private mLog As New clsSceyeLogging("sceye_previewPanel")


    ''' <summary>
    ''' Raised on every wrapper connection change, even before NotifyInitDone, so the host learns of
    ''' connections that arrive before this class adjusts its layout.
    ''' </summary>
    Public Shadows Event SceyeConnectionStateChanged(ByVal connected As Integer, ByVal isA3 As Boolean)

    ''' <summary>
    ''' Scratch outputs filled by reference through GetInternalState. Every GetCamStateExt call
    ''' zeroes and overwrites all of them, so a getter must read its slot straight after its own
    ''' query and cannot rely on an earlier one.
    ''' </summary>
    Dim miValue1 As Integer = 0
    Dim miValue2 As Integer = 0
    Dim miValue3 As Integer = 0
    Dim miValue4 As Integer = 0
    Dim miValue5 As Integer = 0
    Dim miValue6 As Integer = 0
    Dim miValue7 As Integer = 0
    Dim miValue8 As Integer = 0
    Dim mstrValue1 As String = ""
    Dim mstrValue2 As String = ""
    Dim mdValue1 As Double = 0.0
    Dim mdValue2 As Double = 0.0

    ''' <summary>
    ''' This function is part of the "menu hiding workaround". The class detects an installed sceyeSphere. If sceyeSphere is installed all menu can be hidden.
    ''' But if no sceyeSphere is installed. The menu information will be used to handle and operate a "twain- camera" is a similar view.
    ''' So maybe this function has an additional purpose and may later be used for other purposes.
    ''' </summary>
    ''' <param name="bNotInstalled"></param>
    ''' <param name="bTooOld"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function IsSceyePresent(ByRef bNotInstalled As Boolean, ByRef bTooOld As Boolean) As Boolean
        ' The wrapper fills both flags by reference; TriggerScan uses them to tell "not installed"
        ' apart from "too old".
        Return m_LateBindingSceye.IsSceyePresent(bNotInstalled, bTooOld)
    End Function


    Private mILaserA4On As Image
    Private mILaserA4Off As Image
    Private mILaserA3On As Image
    Private mILaserA3Off As Image

    ''' <summary>
    ''' Holds the last laser state read at startup or requested by a command. It is compared with
    ''' zero whenever the frame image is redrawn, so a layout change keeps the on/off picture in
    ''' step.
    ''' </summary>
    Private mLaserWish As Integer
    ''' <summary>
    ''' Starts as True and is refreshed from GetIsA3 only on connection changes after
    ''' NotifyInitDone; the Integer result converts to Boolean, so any nonzero value means A3.
    ''' </summary>
    Private mIsA3 As Boolean

    ''' <summary>
    ''' Construction performs the whole camera startup. If the camera software is absent, or a
    ''' wrapper call throws before mCamInit is set, mCamInit stays False and CamInitializedPreview
    ''' is never raised, so every mCamInit-guarded method becomes a no-op or returns 0.
    ''' </summary>
    Public Sub New()
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod.Name)
        mInit = False
        mAutoBrightness = True
        mCamInit = False
        ' This call is required by the Windows Form Designer.
        InitializeComponent()


        ' Add any initialization after the InitializeComponent() call.
        mMenuVisible = False
        mPreviewSize = -1
        mSizeArray(0).Width = 300
        mSizeArray(0).Height = 400
        mSizeArray(1).Width = 500
        mSizeArray(1).Height = 412
        mLastObjectCounter = -1
        mbNewObject = False

        ' NewObj starts this timer and its Tick handler stops it and calls TriggerScan, so an
        ' automatic scan runs once, about 200 ms after a qualifying detection.
        mAutoScanTimer = New Timer()
        mAutoScanTimer.Interval = 200
        mAutoscanEnabled = False
        mILaserA4On = Nothing
        mILaserA4Off = Nothing
        mILaserA3On = Nothing
        mILaserA3Off = Nothing
        ' 10 is the same value that "Sceye.Filter.Text.Off" sets; TriggerScan re-sends the current
        ' value before every capture.
        mSaveAddParam = 10

        mLaserWish = 0
        mIsA3 = True
        mScanInProgress = False

        mHandleLicenceTimer = Nothing

        m_LateBindingSceye = New clsLateBindingSceye()
        Dim bNotInstalled As Boolean = False
        Dim bTooOld As Boolean = False
        If m_LateBindingSceye.IsSceyePresent(bNotInstalled, bTooOld) Then


            ' Attaches the wrapper to Panel_LateBindingSceye, which SetLaserFrame later positions
            ' and resizes inside the frame image.
            m_LateBindingSceye.InitLateBinding(Me.Panel_LateBindingSceye)
            Try

                m_LateBindingSceye.SetAppName("SceyeSphereApp")
                m_LateBindingSceye.InitCameraExt("YOUR_APP_ID", "YOUR_LICENSE_KEY")

                m_LateBindingSceye.ShowContrastSlider(False)
                m_LateBindingSceye.ShowBrightnessSlider(False)
                m_LateBindingSceye.ShowMenu(mMenuVisible, "SceyeSphereApp_Menue")


                m_LateBindingSceye.SetContrast(20)

                m_LateBindingSceye.SetSpecialFeatures(9, 1)

                m_LateBindingSceye.SetSpecialFeatures(2, 0)

                System.Threading.Thread.Sleep(500)
                mCamInit = True
                ' mPreviewSize is still -1 at this point, so the control shrinks to 0x0; a visible
                ' size comes back only when ConnectionStatusChanged sees state 3 after
                ' NotifyInitDone.
                If (mPreviewSize = -1) Then
                    Me.Size = New Size(0, 0)

                End If

                ' Must run before SetLaserFrame, because the four frame images start as Nothing
                ' and SetLaserFrame would otherwise assign an empty image.
                LoadLaserFrame()

                Me.PictureBox1.BackgroundImage = Nothing
                ' Stores the raw laser status; any positive value picks the "on" frame here, and
                ' later code treats any nonzero value as on.
                mLaserWish = m_LateBindingSceye.GetLaserStatus()
                If (mLaserWish > 0) Then
                    SetLaserFrame(mIsA3, True)
                Else
                    SetLaserFrame(mIsA3, False)
                End If

                ' The catch below swallows every exception without logging, so a failure in any
                ' step above silently skips this event.
                RaiseEvent CamInitializedPreview(True)
            Catch ex As Exception

            End Try




        End If
    End Sub
    ''' <summary>
    ''' notify scyeSphere preview that application has finished to initialization
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub NotifyInitDone()
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod.Name)
        ' Until this runs, HandleCommand ignores every command and ConnectionStatusChanged only
        ' forwards the event without resizing.
        mInit = True
    End Sub
    ''' <summary>
    ''' Sets the brightness value of the camera
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetBrightness(ByVal value As Integer)
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod.Name)

        ' Before camera setup has succeeded, the value is dropped silently rather than queued.
        If mCamInit = True Then
            m_LateBindingSceye.SetBrightness(value)
        End If
    End Sub
    ''' <summary>
    ''' Sets the contrast value
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetContrast(ByVal value As Integer)
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod.Name)

        If mCamInit = True Then
            m_LateBindingSceye.SetContrast(value)
        End If
    End Sub
    ''' <summary>
    ''' Gets the internal settings of the camera
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub GetCamStateExt4()
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod.Name)
        ' Zeroing first means that, when the camera is not initialized, every getter built on this
        ' query returns 0.
        miValue1 = 0
        miValue2 = 0
        miValue3 = 0
        miValue4 = 0
        miValue5 = 0
        miValue6 = 0
        miValue7 = 0
        miValue8 = 0
        mstrValue1 = ""
        mstrValue2 = ""
        mdValue1 = 0.0
        mdValue2 = 0.0
        If mCamInit = True Then

            m_LateBindingSceye.GetInternalState(4, miValue1, miValue2, miValue3, miValue4, miValue5, miValue6, miValue7, miValue8, mstrValue1, mstrValue2, mdValue1, mdValue2)

        End If
    End Sub

    ''' <summary>
    ''' Same pattern as GetCamStateExt4 but asks for state block 2; GetBookModeOn reads only
    ''' miValue1 from it.
    ''' </summary>
    Private Sub GetCamStateExt2()
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod.Name)
        miValue1 = 0
        miValue2 = 0
        miValue3 = 0
        miValue4 = 0
        miValue5 = 0
        miValue6 = 0
        miValue7 = 0
        miValue8 = 0
        mstrValue1 = ""
        mstrValue2 = ""
        mdValue1 = 0.0
        mdValue2 = 0.0
        If mCamInit = True Then

            m_LateBindingSceye.GetInternalState(2, miValue1, miValue2, miValue3, miValue4, miValue5, miValue6, miValue7, miValue8, mstrValue1, mstrValue2, mdValue1, mdValue2)

        End If
    End Sub

    Private Sub GetCamStateExt3()
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod.Name)
        miValue1 = 0
        miValue2 = 0
        miValue3 = 0
        miValue4 = 0
        miValue5 = 0
        miValue6 = 0
        miValue7 = 0
        miValue8 = 0
        mstrValue1 = ""
        mstrValue2 = ""
        mdValue1 = 0.0
        mdValue2 = 0.0
        If mCamInit = True Then

            m_LateBindingSceye.GetInternalState(3, miValue1, miValue2, miValue3, miValue4, miValue5, miValue6, miValue7, miValue8, mstrValue1, mstrValue2, mdValue1, mdValue2)

        End If
    End Sub

    Public Function GetMultiDetection() As Boolean
        GetCamStateExt4()
        ' Reads the same block-4 slot that GetAutocrop returns; 4 is also the value HandleCommand
        ' passes to SetAutoDetection for "Sceye.Multiscan.On".
        If (miValue7 = 4) Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function GetBookModeOn() As Boolean
        GetCamStateExt2()
        ' Any nonzero first value of block 2 counts as book mode on.
        If (miValue1 <> 0) Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Gets the current colormode of the camera
    ''' </summary>
    ''' <returns>colormode</returns>
    ''' <remarks></remarks>
    Public Function GetColorMode() As Integer
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod.Name)


        ' Each block-4 getter re-queries the camera and returns one slot: 1 color mode, 2 save
        ' color mode, 3 save DPI, 4 filter, 5 rotation, 6 A3 flag, 7 autocrop.
        GetCamStateExt4()

        Return miValue1
    End Function
    ''' <summary>
    ''' Gets the so called "save colormode"
    ''' </summary>
    ''' <returns>colormode</returns>
    ''' <remarks>The save color mode is similar to the colormode, but distinguishes between 3 colors. Black and white binary is regarded as a none color, which can be filtered out</remarks>
    Public Function GetSaveColormode() As Integer
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod.Name)

        GetCamStateExt4()
        Return miValue2
    End Function
    ''' <summary>
    ''' Gets save-DPI value
    ''' </summary>
    ''' <returns>DPI value</returns>
    ''' <remarks></remarks>
    Public Function GetSaveDPI() As Integer
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod.Name)

        GetCamStateExt4()

        Return miValue3
    End Function
    ''' <summary>
    ''' Gets the value of the image filter
    ''' </summary>
    ''' <returns>filter</returns>
    ''' <remarks></remarks>
    Public Function GetFilter() As Integer
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod.Name)

        GetCamStateExt4()

        Return miValue4
    End Function

    ''' <summary>
    ''' Gets the current rotation
    ''' </summary>
    ''' <returns>rotation</returns>
    ''' <remarks></remarks>
    Public Function GetRotation() As Integer
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod.Name)

        GetCamStateExt4()

        ' The raw value is remapped by the cached mIsA3. For A3, 0 becomes 1, 1 becomes 2, 3
        ' becomes 3, and 2 hits an empty Case and stays 2. For A4, 0, 1 and 3 become 2 and 2 stays
        ' 2, so every raw value from 0 to 3 reports 2. Values outside 0 to 3 pass through
        ' unchanged.
        Dim rotation As Integer = miValue5
        If (mIsA3) Then
            Select Case (miValue5)
                Case 0 ' landscape
                    rotation = 1
                Case 1 ' vertical left
                    rotation = 2
                Case 2 ' vertical right
                Case 3 'landscape
                    rotation = 3
            End Select
        Else
            Select Case (miValue5)
                Case 0 ' landscape
                    rotation = 2
                Case 1 ' vertical left
                    rotation = 2
                Case 2 ' vertical right
                Case 3 'landscape
                    rotation = 2
            End Select

            'LANDSCAPE_RIGHT          =0x00,
            'LANDSCAPE_LEFT           =0x10,
            'PORTRAIT_DOWN            =0x01,
            'PORTRAIT_UP              =0x11

        End If
        Return rotation
    End Function
    ''' <summary>
    ''' Returns whether the camera connected is A3 (TRUE) or A4 (FALSE)
    ''' </summary>
    ''' <returns>True, if A3, false otherwise</returns>
    ''' <remarks></remarks>
    Public Function GetIsA3() As Integer
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod.Name)

        GetCamStateExt4()

        ' Returned as an Integer; callers treat any nonzero value as A3.
        Return miValue6
    End Function
    ''' <summary>
    ''' Returns the current autocrop state
    ''' </summary>
    ''' <returns>autocrop state</returns>
    ''' <remarks></remarks>
    Public Function GetAutocrop() As Integer
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod.Name)

        GetCamStateExt4()

        Return miValue7
    End Function

    Public Function GetContrast() As Integer
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod.Name)
        If mCamInit = True Then
            ' Read live from the wrapper rather than from the state block.
            Return m_LateBindingSceye.GetContrast()
        End If
        Return 0
    End Function

    Public Function GetBrightness() As Integer
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod.Name)
        If mCamInit = True Then
            Return m_LateBindingSceye.GetBrightness()
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Callback function called by the sceye software if object ready to save
    ''' </summary>
    ''' <param name="pImg">adress of the image in memory, given as an integer value</param>
    ''' <param name="width">image witdh</param>
    ''' <param name="height">image height</param>
    ''' <param name="bitperpixel">bit per pixel value</param>
    ''' <param name="handled">Should always be false, otherwise the sceye sphere software wants to assume, that the image was saved 
    ''' by the plugin and will send an abort command to ScanSoft</param>
    ''' <remarks></remarks>
    Private Sub Cam_NotifyImageReadyOnMemory(ByRef pImg As Integer, ByVal width As Integer, ByVal height As Integer, ByVal bitperpixel As Integer, ByRef handled As Boolean) Handles m_LateBindingSceye.NotifyImageReadyOnMemory
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod.Name)
        ' pImg and handled are passed by reference, so values that the host's handlers set flow
        ' back to the wrapper that raised the original event.
        RaiseEvent _Cam_NotifyImageReadyOnMemory(pImg, width, height, bitperpixel, handled)
    End Sub
    ''' <summary>
    ''' Sets the background color of the plugin
    ''' </summary>
    ''' <param name="color"></param>
    ''' <remarks></remarks>
    Public Sub SetColor(ByRef color As Color)
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod.Name)

        If mCamInit = True Then
            ' The panel is always recolored once the camera is initialized, while the wrapper's
            ' BackColor is set only when the camera software is detected as present.
            Me.Panel_LateBindingSceye.BackColor = color
            Dim bNotInstalled As Boolean = False
            Dim bTooOld As Boolean = False
            If IsSceyePresent(bNotInstalled, bTooOld) Then

                m_LateBindingSceye.BackColor = color
            End If

        End If

    End Sub
    ''' <summary>
    ''' The first tick stops and disposes the timer and clears the field, which lets
    ''' ConnectionStatusChanged create a fresh one on the next state-3 change; the handler does
    ''' nothing else.
    ''' </summary>
    Private Sub Handle_LicenceTimer() Handles mHandleLicenceTimer.Tick

        If Not (mHandleLicenceTimer Is Nothing) Then
            mHandleLicenceTimer.Stop()
            mHandleLicenceTimer.Dispose()
            mHandleLicenceTimer = Nothing
        End If

    End Sub
    Private Sub ConnectionStatusChanged(ByVal oldState As Integer, ByVal newState As Integer) Handles m_LateBindingSceye.ConnectionStatusChanged
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod.Name)
        ' The A3 flag is queried afresh here; if mCamInit is False the query returns 0, so
        ' handlers see False.
        RaiseEvent SceyeConnectionStateChanged(newState, GetIsA3() <> 0)
        If Not mInit Then Return
        mIsA3 = GetIsA3()
        ' State 0 collapses the control and state 3 sizes it for the detected model; every other
        ' state leaves the size alone but still reports mode 0.
        If (newState = 0) Then
            Me.Size = New Size(0, 0)
        End If
        If (newState = 3) Then

            If mIsA3 Then
                Me.Size = mSizeArray(1)
                SetLaserFrame(True, mLaserWish <> 0)
                RaiseEvent _SetPreviewSizeMode(2)
            Else
                Me.Size = mSizeArray(0)
                SetLaserFrame(False, mLaserWish <> 0)
                RaiseEvent _SetPreviewSizeMode(1)
            End If
            ' The null check ensures at most one such timer exists at a time.
            If (mHandleLicenceTimer Is Nothing) Then
                mHandleLicenceTimer = New Timer()
                mHandleLicenceTimer.Interval = 200
                mHandleLicenceTimer.Start()
            End If
        Else
            RaiseEvent _SetPreviewSizeMode(0)
        End If
    End Sub

    Private Sub LoadLaserFrame()
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod.Name)
        ' The four byte-array resources are decoded into images. The streams stay open, since an
        ' image created by Image.FromStream needs its stream for its whole lifetime.
        Dim tmpLaserImage As MemoryStream = New MemoryStream(My.Resources.Resource1.laser_on_a4)
        Dim tmpLaserImageOff As MemoryStream = New MemoryStream(My.Resources.Resource1.laser_off_a4)
        Dim tmpLaserImageA3 As MemoryStream = New MemoryStream(My.Resources.Resource1.laser_on_a3)
        Dim tmpLaserImageOffA3 As MemoryStream = New MemoryStream(My.Resources.Resource1.laser_off_a3)
        mILaserA4On = Bitmap.FromStream(tmpLaserImage)
        mILaserA4Off = Bitmap.FromStream(tmpLaserImageOff)
        mILaserA3On = Bitmap.FromStream(tmpLaserImageA3)
        mILaserA3Off = Bitmap.FromStream(tmpLaserImageOffA3)
    End Sub

    Private Sub SetLaserFrame(ByVal isA3 As Boolean, ByVal isOn As Boolean)
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod.Name)
        ' Before camera setup nothing changes, including the PictureBox sizes that SwitchRotate
        ' sets just before calling this.
        If (mCamInit = True) Then
            If (isA3) Then

                If (isOn) Then
                    Me.PictureBox1.Image = mILaserA3On
                Else
                    Me.PictureBox1.Image = mILaserA3Off
                End If
                PictureBox1.Size = mSizeArray(1)
                Me.Panel_LateBindingSceye.Location = New Point(35, 47)
                ' The preview panel is placed as a fraction of the frame. For A3 that is 500*0.84
                ' by 412*0.77, which is 420 by 317 after conversion to Integer, at (35,47). For A4
                ' it is 300*0.8 by 400*0.85, which is 240 by 340, at (30,26).
                Me.Panel_LateBindingSceye.Size = New Size(mSizeArray(1).Width * 0.84, mSizeArray(1).Height * 0.77)
            Else
                If (isOn) Then
                    Me.PictureBox1.Image = mILaserA4On
                Else
                    Me.PictureBox1.Image = mILaserA4Off
                End If
                PictureBox1.Size = mSizeArray(0)
                Me.Panel_LateBindingSceye.Location = New Point(30, 26)
                Me.Panel_LateBindingSceye.Size = New Size(mSizeArray(0).Width * 0.8, mSizeArray(0).Height * 0.85)
            End If


        End If
    End Sub

    Private Sub NewObj(ByVal status As Integer, ByVal ObjCounter As Integer, ByVal AutoBrightnessSteadyState As Integer, ByVal NumValidCorners As Integer) Handles m_LateBindingSceye.NewObjectDetected
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod.Name)
        If (mAutoscanEnabled = True) Then
            ' Only status 1 with an object counter different from the last accepted one counts, so
            ' repeated reports of the same object never trigger a second scan. Detections with
            ' fewer than two valid corners are dropped.
            If (status = 1 And Not (ObjCounter = mLastObjectCounter)) Then
                If (NumValidCorners >= 2) Then
                    mbNewObject = True
                    mLastObjectCounter = ObjCounter
                    Console.WriteLine("NewObj")
                    ' The scan is deferred to the timer's Tick rather than run inside this wrapper
                    ' event.
                    mAutoScanTimer.Start()
                End If
            End If
        End If
    End Sub

    Public Sub SetAutoScanState(ByVal state As Integer)
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod.Name)
        ' Any nonzero state enables autoscan; this only sets the flag and sends nothing to the
        ' camera.
        If state = 0 Then
            mAutoscanEnabled = False
        Else
            mAutoscanEnabled = True
        End If
    End Sub

    Public Sub SetAutoBrightnessState(ByVal state As Integer)
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod.Name)
        If state = 0 Then
            mAutoBrightness = False
        Else
            mAutoBrightness = True
        End If
    End Sub

    Public Event GetSphereIntSetting(ByVal name As String, ByRef value As Integer)

    Public Sub AutoScanTimerTick() Handles mAutoScanTimer.Tick
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod.Name)
        ' Stopping first makes each timer start yield exactly one TriggerScan call, which may show
        ' message boxes and block.
        mAutoScanTimer.Stop()
        Me.TriggerScan()
    End Sub
    ''' <summary>
    ''' Interface for requests to get property values of the camera
    ''' </summary>
    ''' <param name="strStateName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetState(ByVal strStateName As String) As String
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod.Name & "stateName: " + strStateName)
        ' Values come back as strings, with Booleans as "True" or "False". Unknown names, and any
        ' name before camera setup, return "". "Sceye.Colormode" always returns "", while
        ' "Sceye.ColorMode.State" queries the camera.
        If mCamInit = True Then
            Select Case strStateName
                Case "Sceye.Colormode"
                    Return ""
                Case "Sceye.Laser.State"
                    Return m_LateBindingSceye.GetLaserStatus().ToString()
                Case "Sceye.Light.State"
                    Return m_LateBindingSceye.GetLEDStatus().ToString()
                Case "Sceye.Autocrop.State"
                    Return Me.GetAutocrop().ToString()
                Case "Sceye.Autoscan.State"
                    Return mAutoscanEnabled.ToString()
                Case "Sceye.Contrast.State"
                    Return GetContrast.ToString()
                Case "Sceye.Brightness.State"
                    Return GetBrightness().ToString()
                Case "Sceye.ColorMode.State"
                    Return GetColorMode().ToString()

                Case "Sceye.SaveDPI.State"
                    Return GetSaveDPI().ToString()
                Case "Sceye.AutoBrightness.State"
                    Return mAutoBrightness.ToString()
                Case "Sceye.Filter.State"
                    Return GetFilter().ToString()
                Case "Sceye.Rotation.State"
                    Return GetRotation().ToString()
                Case "Sceye.Connection.State"
                    Return m_LateBindingSceye.GetConnectionStatus().ToString()
                Case "Sceye.Scan.State"
                    Return (mScanInProgress.ToString())
                Case "Sceye.A3.State"
                    ' The Boolean and Integer results on these branches are converted implicitly
                    ' to String.
                    Return mIsA3
                Case "Sceye.ArmStatus"
                    Return m_LateBindingSceye.GetArmStatus()
                Case "Sceye.Snr"
                    Return m_LateBindingSceye.GetSerialNumberString()
                Case "Sceye.Snr_Int"
                    Return m_LateBindingSceye.GetSerialNum()

                Case Else
                    Return ""

            End Select
        End If
        Return ""
    End Function
    ''' <summary>
    ''' interface for requests to get Integer property values of the camera
    ''' </summary>
    ''' <param name="strStateName"></param>
    ''' <returns></returns>
    ''' <remarks>At the moment only the contrast value is implemented!</remarks>
    Public Function GetIntState(ByVal strStateName As String) As Integer
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod.Name & "stateName: " + strStateName)
        ' Only contrast is answered; every other name, or any name before camera setup, yields -1.
        If mCamInit = True Then
            Select Case strStateName
                Case "Sceye.Contrast.State"
                    Return GetContrast()

                Case Else


            End Select
        End If
        Return -1
    End Function

    ''' <summary>
    ''' mInit is set by NotifyInitDone; mCamInit is set in the constructor once camera setup
    ''' succeeds and is cleared by DeInit.
    ''' </summary>
    Private mInit As Boolean
    Private mCamInit As Boolean
    Private WithEvents mAutoScanTimer As Timer

    ''' <summary>
    ''' Remembers the last autocrop choice: 0 for none, 1 for on, 3 for intelligent. Autoscan off,
    ''' multiscan off and book mode on re-apply it after sending their own detection value.
    ''' </summary>
    Private mLastAutoCropState As Integer
    Private mAutoBrightness As Boolean

    ''' <summary>
    ''' True only while GetLastFrameExt runs inside TriggerScan, which is what "Sceye.Scan.State"
    ''' reports.
    ''' </summary>
    Private mScanInProgress As Boolean

    ''' <summary>
    ''' Executes commands made from the plugin to the sceye sphere software
    ''' </summary>
    ''' <param name="strCmd"></param>
    ''' <remarks></remarks>
    Public Sub HandleCommand(ByVal strCmd As String)
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod.Name)
        ' This method is gated by mInit, not mCamInit, so it calls the wrapper directly once
        ' NotifyInitDone has run.
        If Not mInit Then Return

        Select Case strCmd
            Case "Sceye.Autoscan.On"

                ' Traced example: after "Sceye.Autocrop.Intelligent" the saved state is 3, so this
                ' sends 2 and then 3; with no saved state it sends only 2.
                If mLastAutoCropState > 0 Then
                    m_LateBindingSceye.SetAutoDetection(2)
                    m_LateBindingSceye.SetAutoDetection(mLastAutoCropState)
                Else
                    m_LateBindingSceye.SetAutoDetection(2)
                End If
                m_LateBindingSceye.SetAutoDetectionSensibility(3)
                mAutoscanEnabled = True

            Case "Sceye.Autoscan.Off"
                If mLastAutoCropState > 0 Then
                    m_LateBindingSceye.SetAutoDetection(1)
                    m_LateBindingSceye.SetAutoDetection(mLastAutoCropState)
                Else
                    m_LateBindingSceye.SetAutoDetection(0)
                End If
                mAutoscanEnabled = False

            Case "Sceye.Autocrop.No"
                ' Choosing no autocrop also turns autoscan off and forgets the saved autocrop
                ' state.
                m_LateBindingSceye.SetAutoDetection(0)
                mAutoscanEnabled = False
                mLastAutoCropState = 0

            Case "Sceye.Autocrop.On"
                m_LateBindingSceye.SetAutoDetection(1)
                mLastAutoCropState = 1

            Case "Sceye.Autocrop.Intelligent"
                mLastAutoCropState = 3
                m_LateBindingSceye.SetAutoDetection(3)

            Case "Sceye.Multiscan.On"
                ' Sends 0 before 4; 4 is the value GetMultiDetection later checks to skip the
                ' prescan fly-in.
                m_LateBindingSceye.SetAutoDetection(0)
                m_LateBindingSceye.SetAutoDetection(4)

            Case "Sceye.Multiscan.Off"
                If mLastAutoCropState > 0 Then
                    m_LateBindingSceye.SetAutoDetection(1)
                    m_LateBindingSceye.SetAutoDetection(mLastAutoCropState)
                Else
                    m_LateBindingSceye.SetAutoDetection(0)
                End If

            Case "Sceye.ScanColor.BlackWhite"

                m_LateBindingSceye.SetColorMode(3)
            Case "Sceye.ScanColor.Greyscale"

                m_LateBindingSceye.SetColorMode(2)

            Case "Sceye.ScanColor.Color"

                m_LateBindingSceye.SetColorMode(1)

            Case "Sceye.ScanDPI.100"
                m_LateBindingSceye.SetSaveDPI(100)

            Case "Sceye.ScanDPI.200"
                m_LateBindingSceye.SetSaveDPI(200)

            Case "Sceye.ScanDPI.300"
                m_LateBindingSceye.SetSaveDPI(300)

            Case "Sceye.ScanDPI.400"
                m_LateBindingSceye.SetSaveDPI(400)

            Case "Sceye.Filter.Text.On"
                ' The text filter toggles the saved parameter between 74 and 10, and it is also
                ' re-sent before each scan.
                mSaveAddParam = 74
                m_LateBindingSceye.SetSaveAddParam(mSaveAddParam)

            Case "Sceye.Filter.Text.Off"
                mSaveAddParam = 10
                m_LateBindingSceye.SetSaveAddParam(mSaveAddParam)

            Case "Sceye.Laser.On"
                m_LateBindingSceye.LaserSwitch(1)
                mLaserWish = 1
                ' Redraws the frame for the cached camera model so the picture matches the laser
                ' state just requested.
                SetLaserFrame(mIsA3, mLaserWish <> 0)

            Case "Sceye.Laser.Off"
                m_LateBindingSceye.LaserSwitch(0)
                mLaserWish = 0
                SetLaserFrame(mIsA3, mLaserWish <> 0)

            Case "Sceye.Light.On"
                m_LateBindingSceye.LightSwitch(1)
            Case "Sceye.Light.Off"
                m_LateBindingSceye.LightSwitch(0)
            Case "Sceye.Rotate.Landscape"
                SwitchRotate(1)
            Case "Sceye.Rotate.Left"
                SwitchRotate(2)
            Case "Sceye.Rotate.Right"
                SwitchRotate(3)

            Case "Sceye.AutoBrightness.On"
                ' Auto brightness on sends 65536 as the brightness value; off writes back whatever
                ' brightness the wrapper currently reports. Neither changes mAutoBrightness, which
                ' only SetAutoBrightnessState sets.
                m_LateBindingSceye.SetBrightness(65536)
            Case "Sceye.AutoBrightness.Off"
                m_LateBindingSceye.SetBrightness(m_LateBindingSceye.GetBrightness)

            Case "Sceye.Bookmode.On"
                If mLastAutoCropState > 0 Then
                    m_LateBindingSceye.SetAutoDetection(1)
                    m_LateBindingSceye.SetAutoDetection(mLastAutoCropState)
                Else
                    m_LateBindingSceye.SetAutoDetection(0)
                End If
                ' Detection is restored first, then after a 100 ms pause on the calling thread,
                ' special feature 13 is switched on.
                System.Threading.Thread.Sleep(100)
                m_LateBindingSceye.SetSpecialFeatures(13, 1)

            Case "Sceye.Bookmode.Off"
                m_LateBindingSceye.SetSpecialFeatures(13, 0)

            Case "Sceye.ScanSound.Off"
                m_LateBindingSceye.SetSpecialFeatures(11, 0)

            Case "Sceye.ScanSound.On"
                m_LateBindingSceye.SetSpecialFeatures(11, 1)
        End Select
    End Sub
    ''' <summary>
    ''' Mode 1 switches to the A3 layout and modes 2 and 3 to the A4 layout. The explicit PictureBox
    ''' sizes are overwritten by SetLaserFrame whenever mCamInit is True. mIsA3 is not changed, so
    ''' click thresholds and GetRotation still follow the connected camera.
    ''' </summary>
    Private Sub SwitchRotate(ByVal rotate As Integer)
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod.Name)
        Select Case rotate
            Case 1
                ' golandscape   

                m_LateBindingSceye.SetSpecialFeatures(300, 0)
                Me.Size = mSizeArray(1)
                Me.PictureBox1.Size = New Size(267, 194)
                SetLaserFrame(True, mLaserWish <> 0)
            Case 2
                ' goleft
                m_LateBindingSceye.SetSpecialFeatures(300, 3)
                Me.Size = mSizeArray(0)
                Me.PictureBox1.Size = New Size(194, 267)
                SetLaserFrame(False, mLaserWish <> 0)
            Case 3
                ' goright
                m_LateBindingSceye.SetSpecialFeatures(300, 1)
                Me.Size = mSizeArray(0)
                Me.PictureBox1.Size = New Size(194, 267)
                SetLaserFrame(False, mLaserWish <> 0)
        End Select
    End Sub
    ''' <summary>
    ''' Deinitialize the class. Afterwards the class is not usable.
    ''' </summary>
    ''' <remarks>The implementation of this function is not finished! Please call this function before
    ''' the "kofax thread" is closed to make sure that all sceye sphere threads are closed</remarks>
    Public Sub DeInit()
        mLog.WriteLog(Me.GetType.FullName + "::" + System.Reflection.MethodBase.GetCurrentMethod.Name + " 1")
        ' mCamInit is cleared first so that guarded getters and setters stop calling the wrapper
        ' before it is shut down and released.
        mCamInit = False
        If mAutoScanTimer IsNot Nothing Then
            mAutoScanTimer.Stop()
            mAutoScanTimer.Dispose()
            mAutoScanTimer = Nothing
        End If
        ' Waits 200 ms, the same as the autoscan interval, before tearing down the licence timer
        ' and the wrapper.
        Threading.Thread.Sleep(200)
        If Not (mHandleLicenceTimer Is Nothing) Then
            mHandleLicenceTimer.Stop()
            mHandleLicenceTimer.Dispose()
            mHandleLicenceTimer = Nothing
        End If
        Dim bNotInstalled As Boolean = False
        Dim bTooOld As Boolean = False
        If IsSceyePresent(bNotInstalled, bTooOld) Then


            m_LateBindingSceye.ExitControl()

        End If
        m_LateBindingSceye = Nothing
        mLog.WriteLog(Me.GetType.FullName + "::" + System.Reflection.MethodBase.GetCurrentMethod.Name + " 2")
    End Sub
    ''' <summary>
    ''' Executes a scan in sceye sphere
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub TriggerScan()
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod.Name)
        Dim bNotInstalled, bTooOld As Boolean
        ' Only the two flags matter here; the return value is ignored. A missing or too-old
        ' install ends the scan with a message box before any camera call.
        Call m_LateBindingSceye.IsSceyePresent(bNotInstalled, bTooOld)

        If bNotInstalled Then
            MsgBox("Sceye software not installed!", vbOKOnly, mMessageBoxTitle)
            Return
        End If
        If (bTooOld) Then
            MsgBox("Sceye software to old! Use Twain or update your sceye software to version 5.8 or higher.")
            Return
        End If
        If mCamInit Then
            ' 3 is the only connection state accepted for scanning; any other value shows the "not
            ' connected" message.
            If (m_LateBindingSceye.GetConnectionStatus() <> 3) Then
                MsgBox("Sceye not connected!", vbOKOnly, mMessageBoxTitle)
                Return
            End If
            m_LateBindingSceye.GetAutoDetection()


            ' Any nonzero arm status stops the scan.
            If (m_LateBindingSceye.GetArmStatus() <> 0) Then
                MsgBox("Sceye arm closed! Please open first", vbOKOnly, mMessageBoxTitle)
                Return
            End If

            Dim bMultiDetectionOn As Boolean = GetMultiDetection()
            Dim bBookModeOn As Boolean = GetBookModeOn()

            ' The prescan fly-in is shown only when neither multi-detection nor book mode is on. A
            ' prescan that throws is swallowed, and the capture below runs either way.
            If Not (bMultiDetectionOn) And Not (bBookModeOn) Then

                Dim iWidth As Integer
                Dim iHeight As Integer

                iWidth = 0
                iHeight = 0
                Try
                    ' A negative prescan result skips both host events.
                    If (m_LateBindingSceye.GetPrescanImage(0, iWidth, iHeight) >= 0) Then
                        RaiseEvent _SendSphereCmd("AddSpaceForNewScan")
                        RaiseEvent _FlyIn(iWidth, iHeight)
                    End If
                Catch ex As Exception

                End Try

            End If


            Dim strImageFilename As String
            strImageFilename = "C:\\test.tif"
            ' The filter parameter is re-sent before each capture so the latest text-filter choice
            ' applies.
            m_LateBindingSceye.SetSaveAddParam(mSaveAddParam)
            mScanInProgress = True
            m_LateBindingSceye.GetLastFrameExt(strImageFilename, 1)
            mScanInProgress = False


        End If
    End Sub
    Private Sub PictureBox1_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseClick
        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod.Name)
        ' Clicks below y=185 on the A3 frame, or below y=250 on the A4 frame, raise _Cam_MinMax;
        ' clicks above those lines do nothing.
        If (mIsA3) Then
            If (e.Y > 185) Then
                RaiseEvent _Cam_MinMax(mIsA3)
            End If
        Else
            If (e.Y > 250) Then
                RaiseEvent _Cam_MinMax(mIsA3)
            End If
        End If
    End Sub

    Private Sub PictureBox1_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDoubleClick

    End Sub

    Private WithEvents mHandleLicenceTimer As Timer


    Private mbNewObject As Boolean 'flag for new object after autoscan
    Private mLastObjectCounter As Integer 'last object counter for newly detected objects
    Private mSaveAddParam As Integer
    Private mAutoscanEnabled As Boolean
    ''' <summary>
    ''' With the optional flag False, the numeric serial is returned as a string; with it True, the
    ''' full serial-number string is returned.
    ''' </summary>
    Public Function GetLastConnectedCam(Optional bCompleteSerialNumberString As Boolean = False) As String
        Dim res As String = ""
        Dim iFirmware As Integer
        If Not bCompleteSerialNumberString Then
            res = m_LateBindingSceye.GetLastConnectedSerialNumber()
        Else
            res = m_LateBindingSceye.GetLastConnectedSerialNumberString()
        End If

        ' An empty, whitespace-only or "0" result falls back to a live query. The numeric path
        ' uses the serial number from GetCameraDetails, converted to a string. The string path
        ' uses GetSerialNumberString and turns an exception into "".
        If (res.Trim.Length = 0 Or res = "0") Then
            If Not bCompleteSerialNumberString Then
                Dim iProductId As Integer = 0
                iFirmware = 0
                Dim iSerialNumber As Integer = 0
                m_LateBindingSceye.GetCameraDetails(iProductId, iFirmware, iSerialNumber)
                res = iSerialNumber
            Else

                Try
                    res = m_LateBindingSceye.GetSerialNumberString()
                Catch ex As Exception
                    res = ""
                End Try

            End If


        End If

        Return res
    End Function


End Class
