' Stand-in for the 3D engine SceyeSphereNet.clsSceyeSphere, which draws the documents into a window
' handle. It draws nothing: it prints one line per call ("engine: ...") and keeps the state the project
' reads back: settings (in %AppData%\SceyeSphere\SceyeSphereNet.settings), documents, pages, selection,
' export jobs (files written, several polls each) and the two hot folders (checked on each GetLastEvent).
' It checks no licence and passes none. Everything runs on the caller's (UI) thread.
Imports System.Drawing.Imaging
Imports System.IO

Public Class clsSceyeSphere

    Private Class Doc
        Public Uid As String = Guid.NewGuid().ToString("N"), Name As String, Pages As New List(Of Bitmap)
    End Class

    Private Class Job
        Public Uid, Target As String, Format, Steps As Integer, Result As Integer = 1, Pages As Bitmap()
    End Class

    Private mDocs As New List(Of Doc), mSel As New List(Of Doc), mEnum As New Queue(Of Doc), mCur As Integer = -1, mPage As Integer
    Private mJobs As New List(Of Job), mEvents As New Queue(Of Integer), mSet As New Dictionary(Of String, String), mSetFile As String
    Private mInit, mHotOn, mShutDown As Boolean, mTwainOn As Boolean = True, mZoom, mScroll As Integer, mPageKey, mDocKey As String
    Private mHot As String, mTwain As String = Path.Combine(Environment.GetEnvironmentVariable("AppData"), "SceyeSphere", "Twain")
    Private mSeen As New HashSet(Of String), mExt As String() = {".png", ".jpg", ".jpeg", ".tif", ".tiff", ".bmp", ".gif"}

    Private Sub Log(ByVal name As String, ByVal ParamArray args() As Object)
        Console.WriteLine("engine: " & name & "(" & String.Join(", ", Array.ConvertAll(args, Function(a) Convert.ToString(a))) & ")")
    End Sub

    Public Sub New(ByVal strLicence As String, ByVal strAppPath As String, ByVal strCacheDir As String, ByVal bDebug As Boolean)
        Log("New", strLicence, strAppPath, strCacheDir, bDebug)
        mSetFile = Path.Combine(Environment.GetEnvironmentVariable("AppData"), "SceyeSphere", "SceyeSphereNet.settings")
        If File.Exists(mSetFile) Then
            For Each l In File.ReadAllLines(mSetFile)
                Dim p = l.Split(New Char() {ControlChars.Tab}, 2)
                If p.Length = 2 Then mSet(p(0)) = p(1)
            Next
        End If
    End Sub

    Public Sub Init(ByVal hWnd As IntPtr)
        Log("Init", hWnd.ToString())
        ScanFolder(mTwain, True)
        mInit = True
    End Sub

    Public Function IsInitialized() As Boolean
        Log("IsInitialized")
        Return mInit
    End Function

    Public Function GetInitRetVal() As Integer
        Log("GetInitRetVal")
        Return -4
    End Function

    Public Function LicenceQuery(ByVal strLic As String, ByRef strStatus As String, ByRef strSource As String, ByRef strValidUntil As String) As Integer
        Log("LicenceQuery", strLic)
        strStatus = "INVALID" : strSource = "" : strValidUntil = ""
        Return 0
    End Function

    ' ---- settings (one store for string and integer settings, kept in a file of its own)
    Public Sub SetGlobalStringSetting(ByVal strName As String, ByVal strValue As String)
        Log("SetGlobalStringSetting", strName, strValue)
        mSet(strName) = "" & strValue
        Directory.CreateDirectory(Path.GetDirectoryName(mSetFile))
        File.WriteAllLines(mSetFile, mSet.Select(Function(kv) kv.Key & vbTab & kv.Value))
    End Sub

    Public Function GetGlobalStringSetting(ByVal strName As String) As String
        Log("GetGlobalStringSetting", strName)
        Return If(mSet.ContainsKey(strName), mSet(strName), "")
    End Function

    Public Sub SetIntSetting(ByVal strName As String, ByVal value As Integer)
        Log("SetIntSetting", strName, value)
        SetGlobalStringSetting(strName, CStr(value))
    End Sub

    Public Function GetIntSetting(ByVal strName As String) As Integer
        Log("GetIntSetting", strName)
        Return CInt(Val(If(mSet.ContainsKey(strName), mSet(strName), "")))
    End Function

    ' ---- documents, pages and selection
    Private Sub AddDoc(ByVal name As String, ByVal pages As List(Of Bitmap))
        Dim d As New Doc With {.Name = name}
        d.Pages.AddRange(pages)
        mDocs.Add(d) : mCur = mDocs.Count - 1 : mPage = 0
    End Sub

    Private Function Copy(ByVal img As Image) As Bitmap
        Copy = New Bitmap(img)
        Copy.SetResolution(If(img.HorizontalResolution > 0, img.HorizontalResolution, 96), If(img.VerticalResolution > 0, img.VerticalResolution, 96))
    End Function

    ' One page per image frame; the document is named after the file.
    Private Function AddFile(ByVal strFile As String) As Boolean
        Try
            Using img = Image.FromStream(New MemoryStream(File.ReadAllBytes(strFile)))
                Dim fd As New FrameDimension(img.FrameDimensionsList(0)), pages As New List(Of Bitmap)
                For i = 0 To img.GetFrameCount(fd) - 1
                    img.SelectActiveFrame(fd, i)
                    pages.Add(Copy(img))
                Next
                AddDoc(Path.GetFileNameWithoutExtension(strFile), pages)
            End Using
            Return True
        Catch ex As Exception
            Console.WriteLine("engine: cannot import " & strFile & ": " & ex.Message)
            Return False
        End Try
    End Function

    Public Sub ImportFile(ByVal strFilePath As String, ByVal strDocType As String)
        Log("ImportFile", strFilePath, strDocType)
        AddFile(strFilePath)
        mEvents.Enqueue(700)
    End Sub

    Public Sub ImporSilentFile(ByVal strFilePath As String, ByVal strDocType As String)
        Log("ImporSilentFile", strFilePath, strDocType)
        AddFile(strFilePath)
    End Sub

    ' The camera stand-in hands its frame over in AppDomain data "SceyeSphere.SharedFrame"; it becomes
    ' the next page of the current document.
    Public Sub ImportSinglePageFromExternalSharedMemory(ByVal width As Integer, ByVal height As Integer, ByVal format As Integer)
        Log("ImportSinglePageFromExternalSharedMemory", width, height, format)
        Dim frame = TryCast(AppDomain.CurrentDomain.GetData("SceyeSphere.SharedFrame"), Bitmap)
        If frame Is Nothing Then Return
        If mCur < 0 Then AddDoc("Document_" & Now.ToString("yyyyMMdd_HHmmss"), New List(Of Bitmap))
        mDocs(mCur).Pages.Add(Copy(frame))
        mPage = mDocs(mCur).Pages.Count - 1
    End Sub

    Public Sub AddCommand(ByVal strCmd As String)
        Log("AddCommand", strCmd)
        Select Case strCmd
            Case "Doc.New" : AddDoc("Document_" & Now.ToString("yyyyMMdd_HHmmss"), New List(Of Bitmap))
            Case "SelectNext" : mPage += 1
            Case "SelectPrev" : mPage -= 1
            Case "SelectNextDoc" : mCur += 1 : mPage = 0
            Case "SelectPrevDoc" : mCur -= 1 : mPage = 0
            Case "SelectAllDocs" : mSel = New List(Of Doc)(mDocs)
            Case "DeSelectAllDocs" : mSel.Clear()
            Case "SelectMarkedDoc" : If mCur >= 0 AndAlso Not mSel.Contains(mDocs(mCur)) Then mSel.Add(mDocs(mCur))
            Case "DeleteSelectedPage" : If mCur >= 0 AndAlso mDocs(mCur).Pages.Count > 0 Then mDocs(mCur).Pages.RemoveAt(mPage)
        End Select
        mCur = Math.Max(Math.Min(mCur, mDocs.Count - 1), If(mDocs.Count > 0, 0, -1))
        mPage = If(mCur < 0, 0, Math.Max(0, Math.Min(mPage, mDocs(mCur).Pages.Count - 1)))
    End Sub

    Public Sub SetStringValue(ByVal strName As String, ByVal strValue As String)
        Log("SetStringValue", strName, strValue)
        If strName = "SetCurrentDocFilename" AndAlso mCur >= 0 Then mDocs(mCur).Name = strValue
        If strName = "HotFolderShutDown" Then mShutDown = True
    End Sub

    Public Function GetIntInfo(ByVal strName As String) As Integer
        Log("GetIntInfo", strName)
        Select Case strName
            Case "CurrentPageIndex" : Return mPage
            Case "CurrentDocPageCount" : Return If(mCur < 0, 0, mDocs(mCur).Pages.Count)
            Case "ZoomPercentagePos" : Return mZoom
            Case "ScrollValue" : Return mScroll
            Case "ScrollRange" : Return 100
            Case "IsHotFolderFinished" : Return If(mShutDown AndAlso Not mHotOn, 2, 0)
        End Select
        Return 0
    End Function

    Public Function GetStringInfo(ByVal strName As String) As String
        Log("GetStringInfo", strName)
        Return If(strName = "CurrentDocFilename" AndAlso mCur >= 0, mDocs(mCur).Name, "")
    End Function

    Private Function Changed(ByRef strLast As String, ByVal strNow As String) As Boolean
        Changed = strLast <> strNow
        strLast = strNow
    End Function

    Public Function IsCurrentPageInfoDirty() As Boolean
        Log("IsCurrentPageInfoDirty")
        Return Changed(mPageKey, If(mCur < 0, "", mDocs(mCur).Uid & "|" & mPage & "|" & mDocs(mCur).Pages.Count))
    End Function

    Public Function IsCurrentDocInfoDirty() As Boolean
        Log("IsCurrentDocInfoDirty")
        Return Changed(mDocKey, If(mCur < 0, "", mDocs(mCur).Uid & "|" & mDocs(mCur).Name))
    End Function

    Public Function GetMarkedUid() As String
        Log("GetMarkedUid")
        Return If(mCur < 0, "", mDocs(mCur).Uid)
    End Function

    ' Walks the selected documents, or the marked one when none is selected, as "uid:name".
    Public Sub GetSelectedDocUidBegin()
        Log("GetSelectedDocUidBegin")
        mEnum = New Queue(Of Doc)(If(mSel.Count > 0 OrElse mCur < 0, mSel, New List(Of Doc) From {mDocs(mCur)}))
    End Sub

    Public Function GetNextSelectedDocUid(ByRef strDocUid As String) As Integer
        Log("GetNextSelectedDocUid")
        If mEnum.Count = 0 Then Return -1
        Dim d = mEnum.Dequeue()
        strDocUid = d.Uid & ":" & d.Name
        Return 0
    End Function

    ' ---- export: 0 TIF, 1 JPG, 3 and 4 PDF; four polls per page, the file written at the last
    Public Sub ExportDocument(ByVal strDocUid As String, ByVal strPath As String, ByVal iFormat As Integer)
        Log("ExportDocument", strDocUid, strPath, iFormat)
        Dim d = mDocs.Find(Function(x) x.Uid = strDocUid)
        mJobs.Add(New Job With {.Uid = strDocUid, .Target = strPath, .Format = iFormat, .Result = If(d Is Nothing, 2, 1),
                                .Pages = If(d Is Nothing, New Bitmap() {}, d.Pages.ToArray())})
    End Sub

    ' Reports job index as (doc uid, page index, page count, progress %, result 0 done / 1 busy / 2 failed,
    ' file name); returns -1 past the last job.
    Public Function GetExportProgress(ByVal index As Integer, ByRef strDocUid As String, ByRef iPageIndex As Integer, ByRef iPageCount As Integer, ByRef iProgress As Integer, ByRef iResult As Integer, ByRef strFilename As String) As Integer
        Log("GetExportProgress", index)
        If index < 0 OrElse index >= mJobs.Count Then Return -1
        Dim j = mJobs(index), n = j.Pages.Length
        If j.Result = 1 Then
            j.Steps += 1
            If j.Steps >= 4 * Math.Max(n, 1) Then
                Try
                    WriteJob(j)
                    j.Result = 0
                Catch ex As Exception
                    Console.WriteLine("engine: export of " & j.Target & " failed: " & ex.Message)
                    j.Result = 2
                End Try
            End If
        End If
        strDocUid = j.Uid : iPageCount = n : iResult = j.Result : strFilename = j.Target
        iPageIndex = If(j.Result = 1, j.Steps \ 4, n)
        iProgress = If(j.Result = 1, (j.Steps Mod 4) * 25, 100)
        Return 0
    End Function

    Private Sub WriteJob(ByVal j As Job)
        Select Case j.Format
            Case 0
                WriteTiff(j.Pages, j.Target)
            Case 1
                For i = 0 To j.Pages.Length - 1
                    Using fs = File.Create(If(i = 0, j.Target, Path.ChangeExtension(j.Target, Nothing) & "_" & (i + 1) & ".jpg"))
                        j.Pages(i).Save(fs, ImageFormat.Jpeg)
                    End Using
                Next
            Case 3, 4
                WritePdf(j.Pages, j.Target)
            Case Else
                Throw New NotSupportedException("format " & j.Format)
        End Select
    End Sub

    ' A baseline TIFF (libgdiplus cannot add frames): one uncompressed RGB strip and one IFD per page.
    Private Sub WriteTiff(ByVal pages As Bitmap(), ByVal strPath As String)
        Using fs = File.Create(strPath), bw As New BinaryWriter(fs)
            bw.Write(&H2A4949) : bw.Write(0)
            Dim link As Long = 4
            For Each p In pages
                Dim w = p.Width, h = p.Height, px(w * h * 3 - 1) As Byte
                Using b As New Bitmap(w, h, PixelFormat.Format24bppRgb)
                    Using g = Graphics.FromImage(b)
                        g.DrawImage(p, 0, 0, w, h)
                    End Using
                    Dim bd = b.LockBits(New Rectangle(0, 0, w, h), ImageLockMode.ReadOnly, PixelFormat.Format24bppRgb)
                    For y = 0 To h - 1
                        Runtime.InteropServices.Marshal.Copy(IntPtr.Add(bd.Scan0, y * bd.Stride), px, y * w * 3, w * 3)
                    Next
                    b.UnlockBits(bd)
                End Using
                For i = 0 To px.Length - 1 Step 3 ' BGR to RGB
                    Dim t = px(i) : px(i) = px(i + 2) : px(i + 2) = t
                Next
                Dim data = CInt(fs.Position)
                bw.Write(px)
                If fs.Position Mod 2 = 1 Then bw.Write(CByte(0))
                Dim ext = CInt(fs.Position), ifd = ext + 22
                bw.Write(CShort(8)) : bw.Write(CShort(8)) : bw.Write(CShort(8))
                bw.Write(CInt(p.HorizontalResolution)) : bw.Write(1) : bw.Write(CInt(p.VerticalResolution)) : bw.Write(1)
                fs.Position = link : bw.Write(ifd) : fs.Position = ifd
                Dim tags = {{256, 4, 1, w}, {257, 4, 1, h}, {258, 3, 3, ext}, {259, 3, 1, 1}, {262, 3, 1, 2}, {273, 4, 1, data}, {277, 3, 1, 3}, {278, 4, 1, h}, {279, 4, 1, px.Length}, {282, 5, 1, ext + 6}, {283, 5, 1, ext + 14}, {296, 3, 1, 2}}
                bw.Write(CShort(12))
                For t = 0 To 11 ' tag, type, count, value or offset (a short value sits in the low bytes)
                    bw.Write(CShort(tags(t, 0))) : bw.Write(CShort(tags(t, 1))) : bw.Write(tags(t, 2)) : bw.Write(tags(t, 3))
                Next
                link = fs.Position
                bw.Write(0)
            Next
        End Using
    End Sub

    ' A minimal PDF: one page per image, each page image embedded as JPEG (DCTDecode), sized by its dpi.
    Private Sub WritePdf(ByVal pages As Bitmap(), ByVal strPath As String)
        Dim ms As New MemoryStream(), offsets As New List(Of Long)
        Dim W = Sub(s As String)
                    Dim b = Text.Encoding.ASCII.GetBytes(s)
                    ms.Write(b, 0, b.Length)
                End Sub
        Dim Obj = Sub(s As String)
                      offsets.Add(ms.Position)
                      W(offsets.Count & " 0 obj" & vbLf & s & vbLf & "endobj" & vbLf)
                  End Sub
        W("%PDF-1.4" & vbLf)
        Obj("<< /Type /Catalog /Pages 2 0 R >>")
        Obj("<< /Type /Pages /Kids [" & String.Join(" ", Enumerable.Range(0, pages.Length).Select(Function(i) (3 + 3 * i) & " 0 R")) & "] /Count " & pages.Length & " >>")
        For i = 0 To pages.Length - 1
            Dim p = pages(i), jpg As Byte()
            Using m As New MemoryStream()
                p.Save(m, ImageFormat.Jpeg)
                jpg = m.ToArray()
            End Using
            Dim pw = CInt(p.Width * 72 / p.HorizontalResolution), ph = CInt(p.Height * 72 / p.VerticalResolution)
            Dim c = "q " & pw & " 0 0 " & ph & " 0 0 cm /Im0 Do Q"
            Obj("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 " & pw & " " & ph & "] /Resources << /XObject << /Im0 " & (5 + 3 * i) & " 0 R >> >> /Contents " & (4 + 3 * i) & " 0 R >>")
            Obj("<< /Length " & c.Length & " >>" & vbLf & "stream" & vbLf & c & vbLf & "endstream")
            offsets.Add(ms.Position)
            W(offsets.Count & " 0 obj" & vbLf & "<< /Type /XObject /Subtype /Image /Width " & p.Width & " /Height " & p.Height & " /ColorSpace /DeviceRGB /BitsPerComponent 8 /Filter /DCTDecode /Length " & jpg.Length & " >>" & vbLf & "stream" & vbLf)
            ms.Write(jpg, 0, jpg.Length)
            W(vbLf & "endstream" & vbLf & "endobj" & vbLf)
        Next
        Dim xref = ms.Position
        W("xref" & vbLf & "0 " & (offsets.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
        For Each o In offsets
            W(o.ToString("0000000000") & " 00000 n " & vbLf)
        Next
        W("trailer" & vbLf & "<< /Size " & (offsets.Count + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
        File.WriteAllBytes(strPath, ms.ToArray())
    End Sub

    ' ---- hot folders: new image files are imported, each reporting event 500
    Private Sub ScanFolder(ByVal strDir As String, ByVal bMarkOnly As Boolean)
        If String.IsNullOrEmpty(strDir) OrElse Not Directory.Exists(strDir) Then Return
        For Each f In Directory.GetFiles(strDir)
            If mSeen.Contains(f) OrElse Not mExt.Contains(Path.GetExtension(f).ToLower()) Then Continue For
            If Not bMarkOnly Then
                If Not AddFile(f) Then Continue For ' e.g. still being written: tried again next time
                mEvents.Enqueue(500)
            End If
            mSeen.Add(f)
        Next
    End Sub

    Public Sub SetHotFolderPath(ByVal strPath As String)
        Log("SetHotFolderPath", strPath)
        mHot = strPath
        ScanFolder(mHot, True)
    End Sub

    Public Sub ToogleHotFolder(ByVal bOn As Boolean)
        Log("ToogleHotFolder", bOn)
        If bOn AndAlso Not mHotOn Then ScanFolder(mHot, True)
        mHotOn = bOn
    End Sub

    Public Sub ToggleTwainHotFolder(ByVal bOn As Boolean)
        Log("ToggleTwainHotFolder", bOn)
        If bOn AndAlso Not mTwainOn Then ScanFolder(mTwain, True)
        mTwainOn = bOn
    End Sub

    Public Function GetLastEvent() As Integer
        Log("GetLastEvent")
        If mHotOn Then ScanFolder(mHot, False)
        If mTwainOn Then ScanFolder(mTwain, False)
        Return If(mEvents.Count > 0, mEvents.Dequeue(), 0)
    End Function

    ' ---- view values read back
    Public Sub SetZoomPos(ByVal zoom As Integer)
        Log("SetZoomPos", zoom)
        mZoom = zoom
    End Sub

    Public Sub SetScrollPos(ByVal scroll As Integer)
        Log("SetScrollPos", scroll)
        mScroll = scroll
    End Sub

    ' ---- printed only
    Public Function canPageScrolled() As Boolean
        Log("canPageScrolled")
        Return False
    End Function

    Public Sub EnableCommands(ByVal bEnable As Boolean)
        Log("EnableCommands", bEnable)
    End Sub

    Public Sub Dispose()
        Log("Dispose")
    End Sub

    Public Sub ArchiveCleanUp()
        Log("ArchiveCleanUp")
    End Sub

    Public Sub FlyIn(ByVal width As Integer, ByVal height As Integer)
        Log("FlyIn", width, height)
    End Sub

    Public Sub SetPreviewSizeMode(ByVal mode As Integer)
        Log("SetPreviewSizeMode", mode)
    End Sub

    Public Sub SetLandScape(ByVal bLandscape As Boolean)
        Log("SetLandScape", bLandscape)
    End Sub

    Public Sub NotifyResize(ByVal width As Integer, ByVal height As Integer)
        Log("NotifyResize", width, height)
    End Sub

    Public Sub NotifyResizeEnd(ByVal width As Integer, ByVal height As Integer, ByVal force As Integer)
        Log("NotifyResizeEnd", width, height, force)
    End Sub

    Public Sub MouseWheel(ByVal delta As Integer)
        Log("MouseWheel", delta)
    End Sub

    Public Sub MouseClick(ByVal x As Integer, ByVal y As Integer)
        Log("MouseClick", x, y)
    End Sub

    Public Sub MouseDoubleClick()
        Log("MouseDoubleClick")
    End Sub

    Public Sub MouseDown(ByVal x As Integer, ByVal y As Integer, ByVal bLeft As Boolean)
        Log("MouseDown", x, y, bLeft)
    End Sub

    Public Sub MouseUp(ByVal x As Integer, ByVal y As Integer, ByVal bLeft As Boolean)
        Log("MouseUp", x, y, bLeft)
    End Sub

    Public Sub MouseMove(ByVal x As Integer, ByVal y As Integer)
        Log("MouseMove", x, y)
    End Sub

End Class
