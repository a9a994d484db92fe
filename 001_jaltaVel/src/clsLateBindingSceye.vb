' Hosts a camera control that is loaded at run time from a strong-named assembly and exposes it
' through early-bound members, so callers need no compile-time reference to it. IsSceyePresent
' checks the registry and file versions before loading. InitLateBinding then creates the
' CamControl instance, places it in a container, and routes its events to this class's IntHandler
' methods, which re-raise them as this class's own events. Every other public member forwards to
' the stored instance by late binding, so InitLateBinding has to run first.
Imports System.Reflection
Imports Microsoft.Win32

Public Class clsLateBindingSceye

    ''' <summary>
    ''' Held as Object so every call on it is resolved by name at run time. It stays Nothing until
    ''' InitLateBinding creates the control, and most wrappers below fail if called before that.
    ''' </summary>
    Private m_Sceye As Object
    Private m_Container As Control

    Private m_methods() As MethodInfo
    ''' <summary>
    ''' Events of the loaded control, in the order GetEvents returns them. WireEvents refers to them
    ''' only by index into this array.
    ''' </summary>
    Private m_events() As EventInfo

    ''' <summary>
    ''' Set only at the end of InitLateBinding, so a second call does nothing, while a call that
    ''' threw partway can be repeated.
    ''' </summary>
    Private m_bInitialized As Boolean



#Region "events"
    ''' <summary>
    ''' The ByRef parameters here and in NotifyImageReadyOnMemory let subscribers hand a value back.
    ''' Whatever a handler writes returns through the IntHandler method to the loaded control that
    ''' raised the event.
    ''' </summary>
    Public Event GetSettings(ByRef iSettingsBitArray As Long)
    Public Event SettingsSelected(ByVal iSelectedSetting As Integer)
    Public Event SettingsSelected2(ByVal iColormode As Integer, ByVal iResolution As Integer, ByVal iFilter As Integer, ByVal iLaser As Integer, ByVal iLight As Integer, ByVal iAutoCrop As Integer, ByVal iOrientation As Integer, ByVal iWhiteBalance As Integer, ByVal iContrast As Integer, ByVal iBrightness As Integer, ByVal iPlaySnapshotWav As Integer, ByVal iCompression As Integer)
    Public Event NewObjectDetected(ByVal status As Integer, ByVal ObjCounter As Integer, ByVal AutoBrightnessSteadyState As Integer, ByVal NumValidCorners As Integer)
    Public Event NotifyImageReady(ByVal filename As String)
    Public Event NotifyImageReadyOnMemory(ByRef pImg As Integer, ByVal width As Integer, ByVal height As Integer, ByVal bitperpixel As Integer, ByRef handled As Boolean)
    Public Event ReRegisterUserLicence(ByVal status As Integer)
    Public Event CamClosed()
    Public Event CamOpen()
    Public Event CamError()
    Public Event ConnectionStatusChanged(ByVal OldStatus As Long, ByVal NewStatus As Long)
    Public Event Initialized()
    Public Event LiveStreamOff()
    Public Event LiveStreamOn()
#End Region


#Region "public delegates"
    ''' <summary>
    ''' The IntHandler methods are public because WireEvents finds them with GetMethods, which by
    ''' default returns only public members. Each one re-raises the matching event of this class,
    ''' and its parameter list must fit the delegate type of the control event it is bound to, or
    ''' CreateDelegate throws.
    ''' </summary>
    Public Sub IntHandlerGetSettings(ByRef iSettingsBitArray As Long)
        RaiseEvent GetSettings(iSettingsBitArray)
    End Sub

    Public Sub IntHandlerSettingsSelected(ByVal iSelectedSetting As Integer)
        RaiseEvent SettingsSelected(iSelectedSetting)
    End Sub

    Public Sub IntHandlerSettingsSelected2(ByVal iColormode As Integer, ByVal iResolution As Integer, ByVal iFilter As Integer, ByVal iLaser As Integer, ByVal iLight As Integer, ByVal iAutoCrop As Integer, ByVal iOrientation As Integer, ByVal iWhiteBalance As Integer, ByVal iContrast As Integer, ByVal iBrightness As Integer, ByVal iPlaySnapshotWav As Integer, ByVal iCompression As Integer)
        RaiseEvent SettingsSelected2(iColormode, iResolution, iFilter, iLaser, iLight, iAutoCrop, iOrientation, iWhiteBalance, iContrast, iBrightness, iPlaySnapshotWav, iCompression)
    End Sub

    Public Sub IntHandlerNewObjectDetected(ByVal status As Integer, ByVal ObjCounter As Integer, ByVal AutoBrightnessSteadyState As Integer, ByVal NumValidCorners As Integer)
        RaiseEvent NewObjectDetected(status, ObjCounter, AutoBrightnessSteadyState, NumValidCorners)
    End Sub

    Public Sub IntHandlerNotifyImageReady(ByVal filename As String)
        RaiseEvent NotifyImageReady(filename)
    End Sub

    ''' <summary>
    ''' handled is ByRef, so a subscriber that sets it True passes that back to the control after
    ''' RaiseEvent returns.
    ''' </summary>
    Public Sub IntHandlerNotifyImageReadyOnMemory(ByRef pImg As Integer, ByVal width As Integer, ByVal height As Integer, ByVal bitperpixel As Integer, ByRef handled As Boolean)
        RaiseEvent NotifyImageReadyOnMemory(pImg, width, height, bitperpixel, handled)
    End Sub

    Public Sub IntHandlerReRegisterUserLicence(ByVal status As Integer)
        RaiseEvent ReRegisterUserLicence(status)
    End Sub
    Public Sub IntHandlerCamClosed()
        RaiseEvent CamClosed()
    End Sub

    Public Sub IntHandlerCamOpen()
        RaiseEvent CamOpen()
    End Sub

    Public Sub IntHandlerCamError()
        RaiseEvent CamError()
    End Sub

    Public Sub IntHandlerConnectionStatusChanged(ByVal OldStatus As Long, ByVal NewStatus As Long)
        RaiseEvent ConnectionStatusChanged(OldStatus, NewStatus)
    End Sub

    Public Sub IntHandlerInitialized()
        RaiseEvent Initialized()
    End Sub

    Public Sub IntHandlerLiveStreamOff()
        RaiseEvent LiveStreamOff()
    End Sub

    Public Sub IntHandlerLiveStreamOn()
        RaiseEvent LiveStreamOn()
    End Sub

#End Region

    ''' <summary>
    ''' Only resets state; no control exists until InitLateBinding runs.
    ''' </summary>
    Public Sub New()
        m_Sceye = Nothing
        m_bInitialized = False

    End Sub

    ''' <summary>
    ''' Reports whether the needed control is installed in a usable version. bNotInstalled is True
    ''' when the key, its default value, or the file it names is missing, and bTooOld is then left
    ''' untouched. Otherwise bNotInstalled is False and bTooOld is the opposite of the return value.
    ''' </summary>
    Public Function IsSceyePresent(ByRef bNotInstalled As Boolean, ByRef bTooOld As Boolean) As Boolean

        Dim bRet As Boolean = False

        ' The default value of this type library key holds the full path of the registered library
        ' file.
        Dim regkey As RegistryKey = Registry.ClassesRoot.OpenSubKey("TypeLib\{144BDA6D-5660-4E50-98F1-787CB755A57D}\1.0\0\win32")
        If (regkey IsNot Nothing) Then
            Dim keyvalue As Object = regkey.GetValue("")
            If ((keyvalue IsNot Nothing)) Then

                Dim strLibPath As String = CType(keyvalue, String)
                If (System.IO.File.Exists(strLibPath) = True) Then

                    Dim strDllfolder As String = GetFolderFromFullFilename(strLibPath)
                    ' A library folder whose path contains "\SVN\" is accepted without any version
                    ' check.
                    If strDllfolder.Contains("\SVN\") Then
                        'is SVN
                        bRet = True
                    Else
                        ' The explorer executable is expected in an app folder beside the library
                        ' folder. If it is missing, bRet stays False, which is reported as too old
                        ' rather than not installed.
                        Dim strExplorerExe As String = strDllfolder & "\..\app\sceye-explorer.exe"
                        If System.IO.File.Exists(strExplorerExe) Then
                            Dim cFileInfo As FileVersionInfo = FileVersionInfo.GetVersionInfo(strExplorerExe)

                            ' Accepts 5.8 and anything later. 5.7 fails, 5.8 and 5.12 pass the
                            ' minor check, 6.0 passes on the major part alone, and 4.9 fails.
                            If (cFileInfo.FileMajorPart = 5) Then
                                'version must be >= 5.8
                                If (cFileInfo.FileMinorPart >= 8) Then
                                    bRet = True
                                End If
                            ElseIf (cFileInfo.FileMajorPart > 5) Then
                                bRet = True
                            End If

                        End If
                    End If

                    bNotInstalled = False
                    If bRet = True Then
                        bTooOld = False
                    Else
                        bTooOld = True
                    End If


                Else
                    bNotInstalled = True
                End If
            Else
                bNotInstalled = True
            End If
            ' Closed only on this branch, because regkey is Nothing on the other one.
            regkey.Close()
        Else
            bNotInstalled = True
        End If

        Return bRet

    End Function
    Public Function ReleaseLateBinding() As Integer

        Return -1

    End Function
    ''' <summary>
    ''' Loads the control's assembly, creates the type named CamControl, places it in
    ''' aContainerControl and wires its events. Assembly.Load throws if that exact assembly identity
    ''' cannot be found, before anything is stored.
    ''' </summary>
    Public Function InitLateBinding(ByRef aContainerControl As Control) As Integer

        Dim iRet As Integer = -1

        If (m_bInitialized = False) Then
            ' The full name pins version, culture and public key token, so only an assembly
            ' matching all of them loads.
            Dim theDLL As Assembly = Assembly.Load("sceye_menucam2, Version=1.0.0.0, Culture=neutral,PublicKeyToken=18c4a4b38157a32f")
            Dim t As Type
            ' If several types are named CamControl, the last one found wins. If none is, m_Sceye
            ' stays Nothing and the Controls.Add below fails.
            For Each t In theDLL.GetTypes
                If (t.Name = "CamControl") Then

                    m_methods = t.GetMethods(BindingFlags.Public Or BindingFlags.Static Or BindingFlags.Instance)
                    ' Activator.CreateInstance needs a public parameterless constructor on the
                    ' type.
                    m_Sceye = Activator.CreateInstance(t)

                End If
            Next


            ' The instance must derive from Control for Add to accept it. Joining the container's
            ' Controls collection makes the container its parent.
            aContainerControl.Controls.Add(m_Sceye)

            m_events = m_Sceye.GetType.GetEvents
            'evnt, method

            WireEvents(0, "IntHandlerGetSettings")
            ' Each index is a position in m_events and must name an event whose delegate fits the
            ' handler beside it. Index 18 below needs at least 19 events in the array, or the
            ' lookup throws.
            WireEvents(1, "IntHandlerSettingsSelected")
            WireEvents(2, "IntHandlerSettingsSelected2")
            WireEvents(3, "IntHandlerNewObjectDetected")
            ' Names are matched with Contains, so this text fits both IntHandlerNotifyImageReady
            ' and IntHandlerNotifyImageReadyOnMemory. WireEvents takes whichever of them
            ' GetMethods lists first.
            WireEvents(4, "IntHandlerNotifyImage")
            WireEvents(5, "IntHandlerNotifyImageReadyOnMemory")
            WireEvents(6, "IntHandlerReRegisterUserLicence")
            WireEvents(7, "IntHandlerCamClosed")
            WireEvents(8, "IntHandlerCamOpen")
            WireEvents(9, "IntHandlerCamError")
            WireEvents(10, "IntHandlerConnectionStatusChanged")
            WireEvents(11, "IntHandlerInitialized")
            WireEvents(12, "IntHandlerLiveStreamOff")
            WireEvents(13, "IntHandlerLiveStreamOn")

            ' No method of this class has a name containing either of these texts, so WireEvents
            ' finds no match and adds no handler for events 14 and 18.
            WireEvents(14, "IntHandlerSinglePageReady")
            WireEvents(18, "IntHandlerNotifyImageReadyOnMemory2")

            ' Fill makes the control take the whole client area of the container.
            m_Sceye.Dock = DockStyle.Fill
            m_bInitialized = True

        End If

        Return iRet

    End Function

    ''' <summary>
    ''' Binds one event of the loaded control to the first public method of this class whose name
    ''' contains strMethodName, in GetMethods order. The delegate is bound to this instance, so the
    ''' handler runs on this object. If no name matches, nothing happens. If the signature does not
    ''' fit EventHandlerType, CreateDelegate throws.
    ''' </summary>
    Private Sub WireEvents(ByVal iEvent As Integer, ByVal strMethodName As String)

        Dim allMyMethods() As MethodInfo = Me.GetType().GetMethods

        For Each Method As MethodInfo In allMyMethods

            If (Method.Name.Contains(strMethodName)) Then

                ' AddEventHandler subscribes on m_Sceye, so events raised there call into this
                ' object for as long as the subscription lasts.
                m_events(iEvent).AddEventHandler(m_Sceye, System.Delegate.CreateDelegate(m_events(iEvent).EventHandlerType, Me, Method))
                Exit For

            End If

        Next


    End Sub

#Region "public interfaces"
    ''' <summary>
    ''' Each wrapper in this region forwards its arguments to the member of m_Sceye with the same
    ''' name, resolved at run time. A missing member or a wrong argument type shows up only when the
    ''' wrapper is called, and any call before InitLateBinding fails because m_Sceye is Nothing.
    ''' </summary>
    Public Sub InitCameraExt(ByVal strLicenceName As String, ByVal strLicenceNumber As String)
        m_Sceye.InitCameraExt(strLicenceName, strLicenceNumber)
    End Sub


    Public Sub ExitControl()
        m_Sceye.ExitControl()
    End Sub

    Public Function GetLastFrameExt(ByVal strFilename As String, ByVal AddParam As Integer) As Integer
        GetLastFrameExt = m_Sceye.GetLastFrameExt(strFilename, AddParam)
    End Function

    Public Function GetArmStatus() As Integer
        GetArmStatus = m_Sceye.GetArmStatus
    End Function

    Public Function GetAutoBrightnessSteadyState() As Integer
        GetAutoBrightnessSteadyState = m_Sceye.GetAutoBrightnessSteadyState
    End Function

    Public Function GetAutoDetection() As Integer
        GetAutoDetection = m_Sceye.GetAutoDetection
    End Function

    Public Function GetAutoDetectionSensibility() As Integer
        GetAutoDetectionSensibility = m_Sceye.GetAutoDetectionSensibility
    End Function

    ''' <summary>
    ''' The ByRef arguments are copied back after the late-bound call, so the caller's variables
    ''' receive the values the control writes into them.
    ''' </summary>
    Public Sub GetAutoSelection2(ByRef status As Integer, ByRef angle As Double, ByRef p1x As Integer, ByRef p1y As Integer, ByRef p2x As Integer, ByRef p2y As Integer, ByRef p3x As Integer, ByRef p3y As Integer, ByRef p4x As Integer, ByRef p4y As Integer)
        m_Sceye.GetAutoSelection2(status, angle, p1x, p1y, p2x, p2y, p3x, p3y, p4x, p4y)
    End Sub

    Public Function GetBrightness() As Integer
        GetBrightness = m_Sceye.GetBrightness
    End Function

    Public Sub GetCameraDetails(ByRef P_ID As Integer, ByRef firmware As Integer, ByRef serialnumber As Integer)
        m_Sceye.GetCameraDetails(P_ID, firmware, serialnumber)
    End Sub

    Public Function GetConnectionStatus() As Integer
        GetConnectionStatus = m_Sceye.GetConnectionStatus
    End Function

    Public Function GetContrast() As Integer
        GetContrast = m_Sceye.GetContrast
    End Function

    Public Sub GetFastModeStatus(ByRef iFastModeStatus As Integer)
        m_Sceye.GetFastModeStatus(iFastModeStatus)
    End Sub

    Public Function GetFrameAsync(ByVal strFilename As String) As Integer
        GetFrameAsync = m_Sceye.GetFrameAsync(strFilename)
    End Function

    ''' <summary>
    ''' The late-bound result is converted to Long at run time when it is assigned to the function
    ''' name.
    ''' </summary>
    Public Function GetFrameSync(ByVal strFilename As String) As Long
        GetFrameSync = m_Sceye.GetFrameSync(strFilename)
    End Function

    Public Sub GetInternalState(ByVal iQueryType As Integer, ByRef iRetVal1 As Integer, ByRef iRetVal2 As Integer, ByRef iRetVal3 As Integer, ByRef iRetVal4 As Integer, ByRef iRetVal5 As Integer, ByRef iRetVal6 As Integer, ByRef iRetVal7 As Integer, ByRef iRetVal8 As Integer, ByRef strRetVal1 As String, ByRef strRetval2 As String, ByRef dRetVal1 As Double, ByRef dRetVal2 As Double)
        m_Sceye.GetInternalState(iQueryType, iRetVal1, iRetVal2, iRetVal3, iRetVal4, iRetVal5, iRetVal6, iRetVal7, iRetVal8, strRetVal1, strRetval2, dRetVal1, dRetVal2)
    End Sub

    Public Function GetLaserStatus() As Integer
        GetLaserStatus = m_Sceye.GetLaserStatus
    End Function

    Public Function GetLastConnectedFirmware() As Integer
        ' This checks for a loaded control and returns -1 when InitLateBinding has not created
        ' one.
        If (Not m_Sceye Is Nothing) Then
            GetLastConnectedFirmware = m_Sceye.GetLastConnectedFirmware
        Else
            GetLastConnectedFirmware = -1
        End If

    End Function

    Public Function GetLastConnectedSerialNumber() As Integer
        If (Not m_Sceye Is Nothing) Then
            GetLastConnectedSerialNumber = m_Sceye.GetLastConnectedSerialNumber
        Else
            GetLastConnectedSerialNumber = -1
        End If
    End Function

    Public Function GetLastConnectedSerialNumberString() As String

        If (Not m_Sceye Is Nothing) Then
            GetLastConnectedSerialNumberString = m_Sceye.GetLastConnectedSerialNumberString
        Else
            GetLastConnectedSerialNumberString = -1
        End If

    End Function

    Public Function GetLEDStatus() As Integer
        GetLEDStatus = m_Sceye.GetLEDStatus
    End Function

    Public Function GetPrescanImage(ByVal iType As Integer, ByRef iWidth As Integer, ByRef iHeight As Integer) As Integer
        GetPrescanImage = m_Sceye.GetPrescanImage(iType, iWidth, iHeight)
    End Function

    Public Function GetSelection(ByVal index As Integer, ByRef left As Integer, ByRef right As Integer, ByRef top As Integer, ByRef bottom As Integer) As Long
        GetSelection = m_Sceye.GetSelection(index, left, right, top, bottom)
    End Function

    Public Function GetSerialNum() As Integer
        GetSerialNum = m_Sceye.GetSerialNum
    End Function

    Public Function GetSerialNumberString() As String
        GetSerialNumberString = m_Sceye.GetSerialNumberString
    End Function

    Public Sub GetServiceStatus(ByRef nInstances As Integer, ByRef ConnectionStatus As Integer, ByRef ButtonStatus As Integer, ByRef StreamRunning As Integer, ByRef FrameCounter As Integer, ByRef BadFrameCounter As Integer)
        m_Sceye.GetServiceStatus(nInstances, ConnectionStatus, ButtonStatus, StreamRunning, FrameCounter, BadFrameCounter)
    End Sub

    Public Function GetShutterWidth() As Integer
        GetShutterWidth = m_Sceye.GetShutterWidth
    End Function

    Public Function GetStatus() As Integer
        GetStatus = m_Sceye.GetStatus
    End Function

    Public Sub LaserSwitch(ByVal state As Integer)
        m_Sceye.LaserSwitch(state)
    End Sub

    Public Sub LEDSwitch(ByVal status As Integer)
        m_Sceye.LEDSwitch(status)
    End Sub

    Public Sub LightSwitch(ByVal state As Integer)
        m_Sceye.LightSwitch(state)
    End Sub

    Public Sub PauseStream()
        m_Sceye.PauseStream()
    End Sub

    Public Sub PerformReset()
        m_Sceye.PerformReset()
    End Sub

    Public Sub ProceedStream()
        m_Sceye.ProceedStream()
    End Sub

    Public Function RegisterUserLicence(ByVal strUserLicence As String) As Integer
        RegisterUserLicence = m_Sceye.RegisterUserLicence(strUserLicence)
    End Function

    Public Sub ReloadLanguage()
        m_Sceye.ReloadLanguage()
    End Sub

    Public Sub SetAnimation(ByVal AnimationTime As Integer, ByVal AnimationDirection As Integer)
        m_Sceye.SetAnimation(AnimationTime, AnimationDirection)
    End Sub

    Public Sub SetAppName(ByVal strAppName As String)
        m_Sceye.SetAppName(strAppName)
    End Sub

    Public Sub SetAutoDetection(ByVal status As Integer)
        m_Sceye.SetAutoDetection(status)
    End Sub

    Public Sub SetAutoDetectionPauseObj(ByVal width As Integer, ByVal height As Integer, ByVal tolerance As Integer)
        m_Sceye.SetAutoDetectionPauseObj(width, height, tolerance)
    End Sub

    Public Sub SetAutoDetectionSensibility(ByVal iSensibility As Integer)
        m_Sceye.SetAutoDetectionSensibility(iSensibility)
    End Sub

    Public Sub SetBrightness(ByVal brightness As Integer)
        m_Sceye.SetBrightness(brightness)
    End Sub

    Public Sub SetBrightnessDelta(ByVal iDelta As Integer)
        m_Sceye.SetBrightnessDelta(iDelta)
    End Sub

    Public Sub SetColorMode(ByVal colormode As Integer)
        m_Sceye.SetColorMode(colormode)
    End Sub

    Public Sub SetContrast(ByVal Value As Integer)
        m_Sceye.SetContrast(Value)
    End Sub

    Public Sub SetInfoText(ByVal strInfoMessage As String)
        m_Sceye.SetInfoText(strInfoMessage)
    End Sub

    Public Sub SetLensZoom(ByVal Value As Integer)
    End Sub

    Public Sub SetLightProfile(ByVal iLightProfile As Integer)
    End Sub

    Public Sub SetMenuFontSize(ByVal iFontSize As Integer)
    End Sub

    Public Function SetSaveAddParam(ByVal iSetSaveAddParam As Integer) As Integer
        SetSaveAddParam = m_Sceye.SetSaveAddParam(iSetSaveAddParam)
    End Function

    Public Function SetSaveColorMode(ByVal iSaveColorMode As Integer) As Integer
        SetSaveColorMode = m_Sceye.SetSaveColorMode(iSaveColorMode)
    End Function

    Public Function SetSaveDPI(ByVal iSaveDPI As Integer) As Integer
        SetSaveDPI = m_Sceye.SetSaveDPI(iSaveDPI)
    End Function

    ''' <summary>
    ''' The Short arguments are passed as given; any conversion to the parameter types of the
    ''' control's method happens at run time.
    ''' </summary>
    Public Function SetSelection(ByVal left As Short, ByVal right As Short, ByVal top As Short, ByVal bottom As Short) As Integer
        SetSelection = m_Sceye.SetSelection(left, right, top, bottom)
    End Function

    Public Sub SetShutterWidth(ByVal iValue As Short)
        m_Sceye.SetShutterWidth(iValue)
    End Sub

    Public Sub SetSpecialFeatures(ByVal index As Long, ByVal Value As Long)
        m_Sceye.SetSpecialFeatures(index, Value)
    End Sub

    Public Sub ShowBrightnessSlider(ByVal bEnabled As Boolean)
        m_Sceye.ShowBrightnessSlider(bEnabled)
    End Sub

    Public Sub ShowContrastSlider(ByVal bEnabled As Boolean)
        m_Sceye.ShowContrastSlider(bEnabled)
    End Sub

    Public Sub ShowMenu(ByVal bEnabled As Boolean, ByVal strAppName As String)
        m_Sceye.ShowMenu(bEnabled, strAppName)
    End Sub

    Public Sub StartLive()
        m_Sceye.StartLive()
    End Sub


    Public Sub StopLive()
        m_Sceye.StopLive()
    End Sub

    Public Sub WriteLog(ByVal strMessage As String)
    End Sub

    Public Sub AddToDisabledMenuItemList(ByVal strItemName As String)
        m_Sceye.AddToDisabledMenuItemList(strItemName)
    End Sub
#End Region


#Region "public properties"

    ''' <summary>
    ''' The colour is read and written through late binding. The Get converts the control's value to
    ''' Color, and returns Nothing, which becomes the default Color, when the control yields
    ''' Nothing.
    ''' </summary>
    Public Property BackColor() As System.Drawing.Color
        Get
            Dim obj As Object = m_Sceye.BackColor
            If (obj Is Nothing) Then
                Return Nothing
            Else
                Return CType(obj, Drawing.Color)
            End If

        End Get
        Set(ByVal value As Drawing.Color)
            m_Sceye.BackColor = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Returns the text before the last backslash, so "C:\lib\x.dll" gives "C:\lib". A path without
    ''' a backslash makes LastIndexOf return -1, and Substring then throws.
    ''' </summary>
    Private Function GetFolderFromFullFilename(ByVal strFilePath As String) As String
        Dim iLastIndex As Integer = strFilePath.LastIndexOf("\")
        Return strFilePath.Substring(0, iLastIndex)
    End Function
End Class
