' Wraps the DTWAIN library to list TWAIN scanners and acquire pages from one of them into a
' hotfolder under the user's AppData. Init must run first: it creates the hotfolder and starts
' DTWAIN, and DeInit shuts DTWAIN down. GetSourcesList enumerates sources, optionally filters out
' names containing "sceye", and caches the result in m_SourcesList. Scan_With_GUI takes an index
' into that cached list, enumerates again to get a fresh handle for the same name, and acquires
' with it. Every acquired image is written to the hotfolder with a timestamped file name from
' GenerateFilename.
Imports System
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

Public Class clsSceyeSphereToolbox_Twain

    Structure SourceEntry
        ''' <summary>
        ''' Holds the source handle returned by DTWAIN's enumeration, not a position in the list.
        ''' </summary>
        Public iSource As Integer
        Public strSourceName As String
    End Structure
    Structure DefaultValueSet
        Public iResolution As Integer
        Public iColormode As Integer
        Public iBrightness As Integer
        Public iContrast As Integer
        Public rScanArea As System.Drawing.Rectangle
    End Structure


    Private m_bInitialized As Boolean
    Private m_strHotfolderPath As String

    Private m_bWithSceye As Boolean

    ''' <summary>
    ''' Scan_With_GUI indexes this list, so it stays empty until GetSourcesList has run once.
    ''' </summary>
    Private m_SourcesList As List(Of SourceEntry)
    Private m_DefaultValueSet As DefaultValueSet
    Public Sub New()
        m_SourcesList = New List(Of SourceEntry)

    End Sub

    Public Function Init() As Integer


        m_strHotfolderPath = Environment.GetEnvironmentVariable("AppData") + "\SceyeSphere\Twain"

        ' The hotfolder must exist before Scan_With_GUI saves into it.
        If Not Directory.Exists(m_strHotfolderPath) Then Directory.CreateDirectory(m_strHotfolderPath)

        Dim nResult As Integer = 0
        Dim strKey As String = "{00000000-0000-0000-0000-000000000000}"
        DTWAINAPI.DTWAIN_X(strKey)

        nResult = DTWAINAPI.DTWAIN_SysInitialize()
        DTWAINAPI.DTWAIN_SetTwainMode(0)

        ' Set whatever DTWAIN_SysInitialize returned, so the caller has to check the returned
        ' value itself.
        m_bInitialized = True

        Return nResult
    End Function
    Public Function DeInit() As Integer
        ' The flag makes repeated calls harmless, because DTWAIN_SysDestroy runs only once per
        ' Init.
        If m_bInitialized Then
            m_bInitialized = False
            DTWAINAPI.DTWAIN_SysDestroy()
        End If

        Return 0


    End Function

    Public Function GetSourcesList(ByVal bWithSceye As Boolean) As List(Of SourceEntry)
        Dim iCount As Integer
        Dim hSourceArray As Integer = 0

        Dim ResultList As New List(Of SourceEntry)
        DTWAINAPI.DTWAIN_EnumSources(hSourceArray)

        ' Kept so that Scan_With_GUI can repeat the enumeration with the same filter.
        m_bWithSceye = bWithSceye

        iCount = DTWAINAPI.DTWAIN_ArrayGetCount(hSourceArray)

        For i As Integer = 0 To iCount - 1


            Dim hSource As Integer = 0
            DTWAINAPI.DTWAIN_ArrayGetAtLong(hSourceArray, i, hSource)
            Dim sNameManuf As String
            Dim sNameProduct As String
            Dim sNameFamily As String

            sNameManuf = Space$(256)
            sNameProduct = Space$(256)
            sNameFamily = Space$(256)
            DTWAINAPI.DTWAIN_GetSourceProductName(hSource, sNameProduct, 256)
            DTWAINAPI.DTWAIN_GetSourceProductFamily(hSource, sNameFamily, 256)
            DTWAINAPI.DTWAIN_GetSourceManufacturer(hSource, sNameManuf, 256)

            sNameManuf = sNameManuf.Trim()
            ' After trimming, the last character of each name is dropped, so only the text before
            ' it is kept.
            sNameManuf = sNameManuf.Substring(0, sNameManuf.Length - 1)
            sNameFamily = sNameFamily.Trim()
            sNameFamily = sNameFamily.Substring(0, sNameFamily.Length - 1)
            sNameProduct = sNameProduct.Trim()
            sNameProduct = sNameProduct.Substring(0, sNameProduct.Length - 1)
            Dim oProduct As SourceEntry = Nothing
            oProduct.iSource = hSource
            oProduct.strSourceName = sNameProduct

            ' A source is skipped only when its product name contains "sceye" in any letter case
            ' and bWithSceye is False.
            If (Not (sNameProduct.ToLower.Contains("sceye")) OrElse bWithSceye = True) Then ResultList.Add(oProduct)

        Next
        ' The entries keep the source handles after the enumeration array is freed.
        DTWAINAPI.DTWAIN_ArrayDestroy(hSourceArray)

        m_SourcesList = ResultList

        Return ResultList
    End Function ' GetSourcesList
#Region "Hilfsfunktionen"
    ' Deklarationen Windows-APIs erlauben Zugriff auf globale Daten (hier Bilddaten)
    Friend Declare Function GlobalLock Lib "kernel32.dll" (ByVal handle As IntPtr) As IntPtr
    Friend Declare Function GlobalUnlock Lib "kernel32.dll" (ByVal handle As IntPtr) As Boolean


    ''' <summary>
    ''' Wraps one value in a one-element DTWAIN array, passes it to DTWAIN_SetCapValues and frees
    ''' the array. The result is always 0 whatever the call did.
    ''' </summary>
    Private Function SetCap_Float(ByVal iSourceIndex As Integer, ByVal iCap As Integer, ByVal aValue As Single) As Integer
        Dim hValueArray As Integer
        hValueArray = DTWAINAPI.DTWAIN_ArrayCreate(3, 1)

        DTWAINAPI.DTWAIN_ArraySetAtFloat(hValueArray, 0, aValue)


        DTWAINAPI.DTWAIN_SetCapValues(iSourceIndex, iCap, 6, hValueArray)

        DTWAINAPI.DTWAIN_ArrayDestroy(hValueArray)


        Return 0
    End Function
    ''' <summary>
    ''' Reads a capability through a one-element DTWAIN array and returns element 0, freeing the
    ''' array before returning.
    ''' </summary>
    Private Function GetCap_Float(ByVal iSourceIndex As Integer, ByVal iCap As Integer) As Double

        Dim hValueArray As Integer
        hValueArray = DTWAINAPI.DTWAIN_ArrayCreate(3, 1)

        DTWAINAPI.DTWAIN_GetCapValues(iSourceIndex, iCap, 1, hValueArray)

        Dim dReturnValue As Double

        DTWAINAPI.DTWAIN_ArrayGetAtFloat(hValueArray, 0, dReturnValue)

        DTWAINAPI.DTWAIN_ArrayDestroy(hValueArray)


        Return dReturnValue

    End Function

#End Region
    Public Function Scan_With_GUI(ByVal iSourceIndex As Integer) As Integer
        Dim strActiveSourceName As String
        ' Both bounds checks return -1. With an empty cache (Count 0) every index fails the first
        ' one.
        If (iSourceIndex > m_SourcesList.Count - 1) Then Return -1
        If (iSourceIndex < 0) Then Return -1

        strActiveSourceName = m_SourcesList.Item(iSourceIndex).strSourceName

        Dim bSourceSelected As Boolean = False

        Dim olSources As List(Of SourceEntry)
        Dim hSource As Integer = -1
        ' Enumerating again replaces m_SourcesList. The source is then matched by product name, so
        ' the first entry with a matching name supplies the handle.
        olSources = GetSourcesList(m_bWithSceye)
        For Each oEntry As SourceEntry In olSources
            If (oEntry.strSourceName = strActiveSourceName) Then
                hSource = oEntry.iSource
                bSourceSelected = True
                Exit For
            End If
        Next

        ' If selecting by name fails, the source counts as not selected and the method returns -1.
        If bSourceSelected AndAlso DTWAINAPI.DTWAIN_SelectSourceByNameW(strActiveSourceName) = 0 Then
            bSourceSelected = False
        End If

        If bSourceSelected Then

            Dim hArray As Integer


            hArray = DTWAINAPI.DTWAIN_CreateAcquisitionArray()


            Dim nResult As Integer = 0
            If (DTWAINAPI.DTWAIN_AcquireNativeEx(hSource, 2, 100, 1, 0, hArray, nResult) > 0) Then

                If (nResult = 1000) Then
                    Dim aScanIndex As Integer
                    Dim iScanNr As Integer
                    ' Counts across all acquisitions in this call, so pages that share the one
                    ' dNow timestamp still get distinct file names.
                    Dim aPage As Integer = 0

                    ' Scanvorgang abgeschlossen
                    Dim hImages As Integer
                    Dim iNumImages As Integer

                    iScanNr = DTWAINAPI.DTWAIN_ArrayGetCount(hArray)

                    Dim dNow As DateTime
                    dNow = DateTime.Now

                    For aScanIndex = 0 To iScanNr - 1
                        ' Scanvorgänge
                        iNumImages = DTWAINAPI.DTWAIN_GetNumAcquiredImages(hArray, aScanIndex)

                        For iPicIndex As Integer = 0 To iNumImages - 1
                            ' pro Scanvogngang 1 oder mehr Bilder
                            ' DIBs der Bildübertragung vom Scanner übergeben
                            'GetAcquiredImage returns the image handle pointing to the Device-Independent-Bitmap(DIB) 
                            hImages = DTWAINAPI.DTWAIN_GetAcquiredImage(hArray, aScanIndex, iPicIndex)

                            Dim pBuf As IntPtr
                            ' The DIB stays locked while it is converted and saved, and it is
                            ' unlocked only after the Bitmap has been written and disposed.
                            pBuf = GlobalLock(CType(hImages, IntPtr))

                            Dim bm As Bitmap = Nothing
                            Dim bmpio As ClsDibToBitmap.ClassDibConvert
                            bmpio = New ClsDibToBitmap.ClassDibConvert
                            bmpio.Convert(pBuf, bm)

                            bm.Save(Path.GetFullPath(m_strHotfolderPath + "\" + GenerateFilename(dNow, aPage)))
                            bm.Dispose()

                            aPage += 1

                            GlobalUnlock(CType(hImages, IntPtr))
                        Next
                    Next
                End If


            End If
            ' The source is closed and the acquisition array destroyed whatever
            ' DTWAIN_AcquireNativeEx returned.
            DTWAINAPI.DTWAIN_CloseSource(hSource)

            DTWAINAPI.DTWAIN_DestroyAcquisitionArray(hArray, -1)
            ' Returns 0 once a source was selected, even when no image was acquired or saved.
            Return 0
        End If

        Return -1

    End Function
    ''' <summary>
    ''' Builds the name from the timestamp fields, zero-padded to four digits for the year and two
    ''' for the others. A non-negative index adds a three-digit suffix, so index 7 gives "_007"
    ''' before ".png". The default of -1 leaves the suffix out.
    ''' </summary>
    Private Function GenerateFilename(ByVal dNow As DateTime, Optional ByVal iIndex As Integer = -1) As String
        Dim strFileName As String = ""
        If (iIndex >= 0) Then
            strFileName = String.Format( _
                        "Scan_{0:0000}{1:00}{2:00}-{3:00}{4:00}{5:00}_{6:000}.png", dNow.Year, dNow.Month, dNow.Day,
                    dNow.Hour, dNow.Minute, dNow.Second, iIndex)
        Else
            strFileName = String.Format(
                      "Scan_{0:0000}{1:00}{2:00}-{3:00}{4:00}{5:00}.png", dNow.Year, dNow.Month, dNow.Day,
                  dNow.Hour, dNow.Minute, dNow.Second)

        End If
        Return strFileName
    End Function
End Class
