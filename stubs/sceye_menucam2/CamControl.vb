' Stand-in for the document camera control (assembly sceye_menucam2, type CamControl) that
' clsLateBindingSceye loads by name and calls late-bound. It prints one line per call it receives.
' Settings: SCEYE_CAMERA_A3=1 makes it an A3 camera (A4 otherwise); SCEYE_CAMERA_IMAGE names the image
' file it sees (a blank white page when unset). A scanned frame goes to the engine stand-in as a
' Format24bppRgb Bitmap in AppDomain data "SceyeSphere.SharedFrame".
Imports System.Drawing.Imaging
Imports System.Reflection
Imports System.Runtime.InteropServices

<Assembly: AssemblyVersion("1.0.0.0")>

Public Class CamControl
    Inherits UserControl

    ' Declared in the order clsLateBindingSceye wires them by position (GetEvents indices 0 to 13).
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

    Private Const SERIAL As Integer = 31415926
    Private Shared ReadOnly SerialString As String = "SC_511_" & SERIAL.ToString("0000_0000")
    Private mA3 As Boolean = Environment.GetEnvironmentVariable("SCEYE_CAMERA_A3") = "1"
    Private mConnection, mLaser, mLight, mAutoDetection, mContrast As Integer
    Private mColorMode As Integer = 1, mDPI As Integer = 300, mAddParam As Integer = 10, mBrightness As Integer = 65536
    Private mFeatures(300) As Long
    Private WithEvents mConnectTimer As New Timer With {.Interval = 1000}

    Public Sub New()
        BackgroundImageLayout = ImageLayout.Zoom
    End Sub

    Private Sub Log(ByVal name As String, ByVal ParamArray args() As Object)
        Console.WriteLine("camera: " & name & "(" & String.Join(", ", args) & ")")
    End Sub

    ' The field the camera sees at dpi, in pixels (A4 portrait, A3 landscape unless feature 300 turns it).
    Private Function Field(ByVal dpi As Integer) As Size
        Dim w As Integer = If(mA3, 420, 210) * dpi / 25.4, h As Integer = 297 * dpi / 25.4
        Return If((mFeatures(300) And 1) = 1, New Size(h, w), New Size(w, h))
    End Function

    ' The field at dpi, filled with the image of SCEYE_CAMERA_IMAGE or left a white page.
    Private Function Grab(ByVal dpi As Integer) As Bitmap
        Dim s As Size = Field(dpi), w As Integer = s.Width, h As Integer = s.Height
        Dim b As New Bitmap(w, h, PixelFormat.Format24bppRgb), f As String = Environment.GetEnvironmentVariable("SCEYE_CAMERA_IMAGE")
        Using g As Graphics = Graphics.FromImage(b)
            g.Clear(Color.White)
            If f <> "" Then
                Using img As Image = Image.FromFile(f)
                    g.DrawImage(img, 0, 0, w, h)
                End Using
            End If
        End Using
        Return b
    End Function

    ' Turns the frame into colour mode 2 (grey) or 3 (black/white); returns its mean brightness 0..255.
    Private Function Develop(ByVal b As Bitmap, ByVal mode As Integer) As Integer
        Dim d As BitmapData = b.LockBits(New Rectangle(0, 0, b.Width, b.Height), ImageLockMode.ReadWrite, PixelFormat.Format24bppRgb)
        Dim px(d.Stride * b.Height - 1) As Byte, sum As Long
        Marshal.Copy(d.Scan0, px, 0, px.Length)
        For y = 0 To b.Height - 1
            For x = y * d.Stride To y * d.Stride + b.Width * 3 - 1 Step 3
                Dim v As Integer = (px(x) * 114 + px(x + 1) * 587 + px(x + 2) * 299) \ 1000
                sum += v
                If mode = 3 Then v = If(v < 128, 0, 255)
                If mode > 1 Then px(x) = v : px(x + 1) = v : px(x + 2) = v
            Next
        Next
        Marshal.Copy(px, 0, d.Scan0, px.Length)
        b.UnlockBits(d)
        Return sum \ (b.Width * b.Height)
    End Function

    ' The device comes up a second after init, once the host's message loop runs.
    Private Sub Connect() Handles mConnectTimer.Tick
        mConnectTimer.Stop()
        mConnection = 3
        BackgroundImage = Grab(40)
        Log("ConnectionStatusChanged", 0, 3)
        RaiseEvent ConnectionStatusChanged(0, 3)
    End Sub

    Public Sub SetAppName(ByVal strAppName As String)
        Log("SetAppName", strAppName)
    End Sub

    Public Sub InitCameraExt(ByVal strLicenceName As String, ByVal strLicenceNumber As String)
        Log("InitCameraExt", strLicenceName, strLicenceNumber)
        mConnectTimer.Start()
    End Sub

    Public Sub ExitControl()
        Log("ExitControl")
        mConnectTimer.Stop()
        mConnection = 0
    End Sub

    Public Sub ShowContrastSlider(ByVal bEnabled As Boolean)
        Log("ShowContrastSlider", bEnabled)
    End Sub

    Public Sub ShowBrightnessSlider(ByVal bEnabled As Boolean)
        Log("ShowBrightnessSlider", bEnabled)
    End Sub

    Public Sub ShowMenu(ByVal bEnabled As Boolean, ByVal strAppName As String)
        Log("ShowMenu", bEnabled, strAppName)
    End Sub

    Public Function GetConnectionStatus() As Integer
        Log("GetConnectionStatus")
        Return mConnection
    End Function

    Public Function GetArmStatus() As Integer
        Log("GetArmStatus")
        Return 0
    End Function

    Public Sub LaserSwitch(ByVal state As Integer)
        Log("LaserSwitch", state)
        mLaser = state
    End Sub

    Public Function GetLaserStatus() As Integer
        Log("GetLaserStatus")
        Return mLaser
    End Function

    Public Sub LightSwitch(ByVal state As Integer)
        Log("LightSwitch", state)
        mLight = state
    End Sub

    Public Function GetLEDStatus() As Integer
        Log("GetLEDStatus")
        Return mLight
    End Function

    Public Sub SetColorMode(ByVal colormode As Integer)
        Log("SetColorMode", colormode)
        mColorMode = colormode
    End Sub

    Public Function SetSaveDPI(ByVal iSaveDPI As Integer) As Integer
        Log("SetSaveDPI", iSaveDPI)
        mDPI = iSaveDPI
        Return 0
    End Function

    Public Function SetSaveAddParam(ByVal iSetSaveAddParam As Integer) As Integer
        Log("SetSaveAddParam", iSetSaveAddParam)
        mAddParam = iSetSaveAddParam
        Return 0
    End Function

    Public Sub SetAutoDetection(ByVal status As Integer)
        Log("SetAutoDetection", status)
        mAutoDetection = status
    End Sub

    Public Function GetAutoDetection() As Integer
        Log("GetAutoDetection")
        Return mAutoDetection
    End Function

    Public Sub SetAutoDetectionSensibility(ByVal iSensibility As Integer)
        Log("SetAutoDetectionSensibility", iSensibility)
    End Sub

    Public Sub SetBrightness(ByVal brightness As Integer)
        Log("SetBrightness", brightness)
        mBrightness = brightness
    End Sub

    ' 65536 is auto: the brightness is then that of the live frame, on the 0 to 27 scale.
    Public Function GetBrightness() As Integer
        Log("GetBrightness")
        If mBrightness <> 65536 Then Return mBrightness
        Using b As Bitmap = Grab(40)
            Return Develop(b, 1) * 27 \ 255
        End Using
    End Function

    Public Sub SetContrast(ByVal Value As Integer)
        Log("SetContrast", Value)
        mContrast = Value
    End Sub

    Public Function GetContrast() As Integer
        Log("GetContrast")
        Return mContrast
    End Function

    ' Features seen: 2, 9, 11 (scan sound), 13 (book mode), 300 (rotation: 0 landscape, 1 right, 3 left).
    Public Sub SetSpecialFeatures(ByVal index As Long, ByVal Value As Long)
        Log("SetSpecialFeatures", index, Value)
        mFeatures(index) = Value
    End Sub

    ' Query 2: slot 1 book mode. Query 4: colour mode, save colour mode, save DPI, filter (bits 5-6 of
    ' the save parameter: 74 gives 2, text; 10 gives 0), rotation, A3, autodetection.
    Public Sub GetInternalState(ByVal iQueryType As Integer, ByRef iRetVal1 As Integer, ByRef iRetVal2 As Integer, ByRef iRetVal3 As Integer, ByRef iRetVal4 As Integer, ByRef iRetVal5 As Integer, ByRef iRetVal6 As Integer, ByRef iRetVal7 As Integer, ByRef iRetVal8 As Integer, ByRef strRetVal1 As String, ByRef strRetval2 As String, ByRef dRetVal1 As Double, ByRef dRetVal2 As Double)
        Log("GetInternalState", iQueryType)
        Select Case iQueryType
            Case 2
                iRetVal1 = mFeatures(13)
            Case 4
                iRetVal1 = mColorMode : iRetVal2 = mColorMode : iRetVal3 = mDPI : iRetVal4 = (mAddParam \ 32) And 3
                iRetVal5 = mFeatures(300) : iRetVal6 = If(mA3, 1, 0) : iRetVal7 = mAutoDetection
        End Select
    End Sub

    Public Function GetSerialNum() As Integer
        Log("GetSerialNum")
        Return SERIAL
    End Function

    Public Function GetSerialNumberString() As String
        Log("GetSerialNumberString")
        Return SerialString
    End Function

    Public Function GetLastConnectedSerialNumber() As Integer
        Log("GetLastConnectedSerialNumber")
        Return SERIAL
    End Function

    Public Function GetLastConnectedSerialNumberString() As String
        Log("GetLastConnectedSerialNumberString")
        Return SerialString
    End Function

    Public Sub GetCameraDetails(ByRef P_ID As Integer, ByRef firmware As Integer, ByRef serialnumber As Integer)
        Log("GetCameraDetails")
        P_ID = If(mA3, 3, 4) : firmware = 58 : serialnumber = SERIAL
    End Sub

    Public Function GetPrescanImage(ByVal iType As Integer, ByRef iWidth As Integer, ByRef iHeight As Integer) As Integer
        Log("GetPrescanImage", iType)
        Dim s As Size = Field(mDPI)
        iWidth = s.Width : iHeight = s.Height
        Return 0
    End Function

    Public Function GetLastFrameExt(ByVal strFilename As String, ByVal AddParam As Integer) As Integer
        Log("GetLastFrameExt", strFilename, AddParam)
        Dim b As Bitmap = Grab(mDPI), pImg As Integer = 0, handled As Boolean = False, bits As Integer = Choose(mColorMode, 24, 8, 1)
        Develop(b, mColorMode)
        BackgroundImage = New Bitmap(b, b.Width * 40 \ mDPI, b.Height * 40 \ mDPI)
        AppDomain.CurrentDomain.SetData("SceyeSphere.SharedFrame", b)
        Log("NotifyImageReadyOnMemory", b.Width, b.Height, bits)
        RaiseEvent NotifyImageReadyOnMemory(pImg, b.Width, b.Height, bits, handled)
        Return 0
    End Function
End Class
