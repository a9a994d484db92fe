' Stand-in for the wrapper of the Windows pointer (touch) API: Win32 (GET_POINTER_ID, POINTER_INFO,
' GetPointerInfo) and clsTouchEventHandler. GET_POINTER_ID runs for every window message once touch is on;
' under Mono touch stays off (clsTouchEventHandler cannot be created), so it is never called there.
Imports System.Runtime.InteropServices

Namespace WindowsPointer
    Public Class Win32

        <StructLayout(LayoutKind.Sequential)>
        Public Structure POINT
            Public X As Integer
            Public Y As Integer
            Public Function ToPoint() As System.Drawing.Point
                Return New System.Drawing.Point(X, Y)
            End Function
        End Structure

        ' Field layout of the user32 POINTER_INFO structure.
        <StructLayout(LayoutKind.Sequential)>
        Public Structure POINTER_INFO
            Public PointerType As Integer
            Public PointerId As Integer
            Public FrameId As Integer
            Public PointerFlags As Integer
            Public SourceDevice As IntPtr
            Public HwndTarget As IntPtr
            Public PtPixelLocation As POINT
            Public PtHimetricLocation As POINT
            Public PtPixelLocationRaw As POINT
            Public PtHimetricLocationRaw As POINT
            Public Time As Integer
            Public HistoryCount As Integer
            Public InputData As Integer
            Public KeyStates As Integer
            Public PerformanceCount As Long
            Public ButtonChangeType As Integer
        End Structure

        Public Shared Function GET_POINTER_ID(ByVal wParam As IntPtr) As Integer
            Console.WriteLine("pointer: GET_POINTER_ID(" & wParam.ToString() & ")")
            Return CInt(wParam.ToInt64() And &HFFFF)
        End Function

        Public Shared Function GetPointerInfo(ByVal pointerId As Integer, ByRef pointerInfo As POINTER_INFO) As Boolean
            Console.WriteLine("pointer: GetPointerInfo(" & pointerId & ")")
            Return NativeGetPointerInfo(pointerId, pointerInfo)
        End Function

        <DllImport("user32.dll", EntryPoint:="GetPointerInfo", SetLastError:=True)>
        Private Shared Function NativeGetPointerInfo(ByVal pointerId As Integer, ByRef pointerInfo As POINTER_INFO) As Boolean
        End Function

        <DllImport("user32.dll", SetLastError:=True)>
        Friend Shared Function GetPointerDevices(ByRef count As Integer, ByVal devices As IntPtr) As Boolean
        End Function
    End Class
End Namespace

' Declared at the global level: the 3D panel names it without importing WindowsPointer. Creating it asks
' user32 for the pointer devices, which throws where the pointer API is missing (Mono, Windows before 8).
Public Class clsTouchEventHandler
    Public Sub New()
        Console.WriteLine("pointer: clsTouchEventHandler()")
        WindowsPointer.Win32.GetPointerDevices(0, IntPtr.Zero)
    End Sub
End Class
