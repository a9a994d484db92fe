' Stand-in for the TWAIN library (DTWAINAPI). Its sources are the sub-folders of the folder named by the
' environment variable DTWAIN_SOURCES; acquiring from one returns each image file in it as a page, a packed DIB.
Public Class DTWAINAPI
    ' Handle n is Objs(n - 1): arrays are List(Of Object), sources their folder paths.
    Private Shared Objs As New List(Of Object)
    Private Shared Caps As New Dictionary(Of String, List(Of Object))
    Private Declare Function mmap Lib "libc" (ByVal a As IntPtr, ByVal n As IntPtr, ByVal prot As Integer, ByVal flags As Integer, ByVal fd As Integer, ByVal off As IntPtr) As IntPtr
    Private Declare Function munmap Lib "libc" (ByVal a As IntPtr, ByVal n As IntPtr) As Integer

    Private Shared Function Log(ByVal s As String, Optional ByVal r As Integer = 1) As Integer
        Console.WriteLine("twain: " & s)
        Return r
    End Function
    Private Shared Function NewH(ByVal o As Object) As Integer
        Objs.Add(o)
        Return Objs.Count
    End Function
    Private Shared Function Arr(ByVal h As Integer) As List(Of Object)
        Return CType(Objs(h - 1), List(Of Object))
    End Function
    Private Shared Function Sources() As String()
        Dim root = Environment.GetEnvironmentVariable("DTWAIN_SOURCES")
        Return If(Directory.Exists(root), Directory.GetDirectories(root).OrderBy(Function(d) d, StringComparer.Ordinal).ToArray(), New String() {})
    End Function
    ' The name lands in the caller's buffer as a C string with its terminator would.
    Private Shared Function Fill(ByVal fn As String, ByVal src As Integer, ByRef s As String, ByVal n As Integer, ByVal v As String) As Integer
        Mid(s, 1, n) = v & ChrW(0)
        Return Log(fn & "(" & src & ", " & n & ") = " & v, v.Length)
    End Function

    Public Shared Function DTWAIN_X(ByVal key As String) As Integer
        Return Log("DTWAIN_X(" & key & ")")
    End Function
    Public Shared Function DTWAIN_SysInitialize() As Integer
        Return Log("DTWAIN_SysInitialize()")
    End Function
    Public Shared Function DTWAIN_SetTwainMode(ByVal mode As Integer) As Integer
        Return Log("DTWAIN_SetTwainMode(" & mode & ")")
    End Function
    Public Shared Function DTWAIN_SysDestroy() As Integer
        Return Log("DTWAIN_SysDestroy()")
    End Function
    Public Shared Function DTWAIN_EnumSources(ByRef hArray As Integer) As Integer
        hArray = NewH(Sources().Select(Function(d) CObj(NewH(d))).ToList())
        Return Log("DTWAIN_EnumSources() = " & hArray)
    End Function
    Public Shared Function DTWAIN_ArrayCreate(ByVal t As Integer, ByVal n As Integer) As Integer
        Return Log("DTWAIN_ArrayCreate(" & t & ", " & n & ")", NewH(New List(Of Object)(New Object(n - 1) {})))
    End Function
    Public Shared Function DTWAIN_ArrayGetCount(ByVal h As Integer) As Integer
        Return Log("DTWAIN_ArrayGetCount(" & h & ")", Arr(h).Count)
    End Function
    Public Shared Function DTWAIN_ArrayGetAtLong(ByVal h As Integer, ByVal i As Integer, ByRef v As Integer) As Integer
        v = CInt(Arr(h)(i))
        Return Log("DTWAIN_ArrayGetAtLong(" & h & ", " & i & ") = " & v)
    End Function
    Public Shared Function DTWAIN_ArraySetAtFloat(ByVal h As Integer, ByVal i As Integer, ByVal v As Double) As Integer
        Arr(h)(i) = v
        Return Log("DTWAIN_ArraySetAtFloat(" & h & ", " & i & ", " & v & ")")
    End Function
    Public Shared Function DTWAIN_ArrayGetAtFloat(ByVal h As Integer, ByVal i As Integer, ByRef v As Double) As Integer
        v = CDbl(Arr(h)(i))
        Return Log("DTWAIN_ArrayGetAtFloat(" & h & ", " & i & ") = " & v)
    End Function
    Public Shared Function DTWAIN_ArrayDestroy(ByVal h As Integer) As Integer
        Objs(h - 1) = Nothing
        Return Log("DTWAIN_ArrayDestroy(" & h & ")")
    End Function
    ''' <summary>
    ''' In this stub the values are only stored per source and capability, and the call never fails.
    ''' DTWAIN sends them to the source, which may reject them.
    ''' </summary>
    Public Shared Function DTWAIN_SetCapValues(ByVal src As Integer, ByVal cap As Integer, ByVal what As Integer, ByVal h As Integer) As Integer
        Caps(src & "|" & cap) = New List(Of Object)(Arr(h))
        Return Log("DTWAIN_SetCapValues(" & src & ", " & cap & ", " & what & ", " & h & ")")
    End Function
    ''' <summary>
    ''' In this stub a capability that was never set gives 0 and leaves the array untouched, and
    ''' what is ignored. DTWAIN asks the source itself for the values of the kind named by what.
    ''' </summary>
    Public Shared Function DTWAIN_GetCapValues(ByVal src As Integer, ByVal cap As Integer, ByVal what As Integer, ByRef h As Integer) As Integer
        Log("DTWAIN_GetCapValues(" & src & ", " & cap & ", " & what & ", " & h & ")")
        If Not Caps.ContainsKey(src & "|" & cap) Then Return 0
        Arr(h).Clear()
        Arr(h).AddRange(Caps(src & "|" & cap))
        Return 1
    End Function
    Public Shared Function DTWAIN_GetSourceProductName(ByVal src As Integer, ByRef s As String, ByVal n As Integer) As Integer
        Return Fill("DTWAIN_GetSourceProductName", src, s, n, Path.GetFileName(CStr(Objs(src - 1))))
    End Function
    Public Shared Function DTWAIN_GetSourceProductFamily(ByVal src As Integer, ByRef s As String, ByVal n As Integer) As Integer
        Return Fill("DTWAIN_GetSourceProductFamily", src, s, n, "Folder")
    End Function
    Public Shared Function DTWAIN_GetSourceManufacturer(ByVal src As Integer, ByRef s As String, ByVal n As Integer) As Integer
        Return Fill("DTWAIN_GetSourceManufacturer", src, s, n, Path.GetFileName(Path.GetDirectoryName(CStr(Objs(src - 1)))))
    End Function
    Public Shared Function DTWAIN_SelectSourceByNameW(ByVal name As String) As Integer
        Dim d = Sources().FirstOrDefault(Function(x) Path.GetFileName(x) = name)
        Return Log("DTWAIN_SelectSourceByNameW(" & name & ")", If(d Is Nothing, 0, NewH(d)))
    End Function
    Public Shared Function DTWAIN_CreateAcquisitionArray() As Integer
        Return Log("DTWAIN_CreateAcquisitionArray()", NewH(New List(Of Object)))
    End Function
    ' One acquisition: every image file of the source's folder, in name order, as a 24-bit packed DIB.
    Public Shared Function DTWAIN_AcquireNativeEx(ByVal src As Integer, ByVal pixelType As Integer, ByVal maxPages As Integer, ByVal showUI As Integer, ByVal closeSource As Integer, ByVal hAcq As Integer, ByRef status As Integer) As Integer
        Dim pages As New List(Of Object)
        For Each f In Directory.GetFiles(CStr(Objs(src - 1))).OrderBy(Function(x) x, StringComparer.Ordinal)
            Dim bm As Bitmap
            Try
                bm = New Bitmap(f)
            Catch
                Continue For
            End Try
            pages.Add(ToDib(bm))
            bm.Dispose()
        Next
        Arr(hAcq).Add(pages)
        status = 1000
        Return Log("DTWAIN_AcquireNativeEx(" & src & ", " & pixelType & ", " & maxPages & ", " & showUI & ", " & closeSource & ", " & hAcq & ") = " & pages.Count & " pages")
    End Function
    Private Shared Function ToDib(ByVal bm As Bitmap) As Integer
        Dim w = bm.Width, ht = bm.Height, stride = (w * 3 + 3) And Not 3
        ' MAP_PRIVATE|MAP_ANONYMOUS|MAP_32BIT: an address below 2 GB, so the 32-bit handle holds it.
        Dim p = mmap(IntPtr.Zero, New IntPtr(40 + stride * ht), 3, &H62, -1, IntPtr.Zero)
        ' BITMAPINFOHEADER: size, width, height (bottom-up), planes 1 and 24 bits, BI_RGB, image size, pixels per metre.
        Marshal.Copy(New Integer() {40, w, ht, &H180001, 0, stride * ht, CInt(bm.HorizontalResolution / 0.0254), CInt(bm.VerticalResolution / 0.0254), 0, 0}, 0, p, 10)
        Dim d = bm.LockBits(New Rectangle(0, 0, w, ht), ImageLockMode.ReadOnly, PixelFormat.Format24bppRgb)
        Dim row(stride - 1) As Byte
        For y = 0 To ht - 1
            Marshal.Copy(d.Scan0 + y * d.Stride, row, 0, stride)
            Marshal.Copy(row, 0, p + 40 + (ht - 1 - y) * stride, stride)
        Next
        bm.UnlockBits(d)
        Return p.ToInt32()
    End Function
    Public Shared Function DTWAIN_GetNumAcquiredImages(ByVal hAcq As Integer, ByVal i As Integer) As Integer
        Return Log("DTWAIN_GetNumAcquiredImages(" & hAcq & ", " & i & ")", CType(Arr(hAcq)(i), List(Of Object)).Count)
    End Function
    Public Shared Function DTWAIN_GetAcquiredImage(ByVal hAcq As Integer, ByVal i As Integer, ByVal j As Integer) As Integer
        Return Log("DTWAIN_GetAcquiredImage(" & hAcq & ", " & i & ", " & j & ")", CInt(CType(Arr(hAcq)(i), List(Of Object))(j)))
    End Function
    Public Shared Function DTWAIN_CloseSource(ByVal src As Integer) As Integer
        Return Log("DTWAIN_CloseSource(" & src & ")")
    End Function
    Public Shared Function DTWAIN_DestroyAcquisitionArray(ByVal hAcq As Integer, ByVal destroyDibs As Integer) As Integer
        If destroyDibs <> 0 Then
            For Each a As List(Of Object) In Arr(hAcq)
                For Each dib As Integer In a
                    munmap(New IntPtr(dib), New IntPtr(40 + Marshal.ReadInt32(New IntPtr(dib), 20)))
                Next
            Next
        End If
        Objs(hAcq - 1) = Nothing
        Return Log("DTWAIN_DestroyAcquisitionArray(" & hAcq & ", " & destroyDibs & ")")
    End Function
End Class
