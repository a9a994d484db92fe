' Stand-in for the DIB converter (ClsDibToBitmap): builds a Bitmap from a packed DIB (BITMAPINFOHEADER,
' palette or colour masks, bits; 1, 4, 8, 16, 24 or 32 bits per pixel, rows bottom-up unless the height is negative).
Namespace ClsDibToBitmap
    Public Class ClassDibConvert
        Public Sub Convert(ByVal p As IntPtr, ByRef bm As Bitmap)
            Dim w = Marshal.ReadInt32(p, 4), ht = Marshal.ReadInt32(p, 8), bpp As Integer = Marshal.ReadInt16(p, 14), nPal = Marshal.ReadInt32(p, 32)
            If nPal = 0 AndAlso bpp <= 8 Then nPal = 1 << bpp
            If Marshal.ReadInt32(p, 16) = 3 Then nPal = 3
            Dim h = Math.Abs(ht), stride = ((w * bpp + 31) \ 32) * 4, bits = p + Marshal.ReadInt32(p, 0) + nPal * 4
            bm = New Bitmap(w, h, New Dictionary(Of Integer, PixelFormat) From {{1, PixelFormat.Format1bppIndexed}, {4, PixelFormat.Format4bppIndexed},
                {8, PixelFormat.Format8bppIndexed}, {16, PixelFormat.Format16bppRgb555}, {24, PixelFormat.Format24bppRgb}, {32, PixelFormat.Format32bppRgb}}(bpp))
            If bpp <= 8 Then
                Dim pal = bm.Palette
                For i = 0 To nPal - 1
                    pal.Entries(i) = Color.FromArgb(Marshal.ReadInt32(p, Marshal.ReadInt32(p, 0) + i * 4) Or &HFF000000)
                Next
                bm.Palette = pal
            End If
            If Marshal.ReadInt32(p, 24) > 0 Then bm.SetResolution(Marshal.ReadInt32(p, 24) * 0.0254F, Marshal.ReadInt32(p, 28) * 0.0254F)
            Dim d = bm.LockBits(New Rectangle(0, 0, w, h), ImageLockMode.WriteOnly, bm.PixelFormat)
            Dim row(stride - 1) As Byte
            For y = 0 To h - 1
                Marshal.Copy(bits + If(ht > 0, h - 1 - y, y) * stride, row, 0, stride)
                Marshal.Copy(row, 0, d.Scan0 + y * d.Stride, Math.Min(stride, d.Stride))
            Next
            bm.UnlockBits(d)
        End Sub
    End Class
End Namespace
