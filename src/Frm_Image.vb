Imports System.Runtime.InteropServices

Public Class Frm_Image

    ''' <summary>Shows a bottom-up RGB24 frame of the given size.</summary>
    Public Sub DrawRGB24(ByVal pDib As IntPtr, ByVal sz As Size)
        Dim bmp As New Bitmap(sz.Width, sz.Height, Imaging.PixelFormat.Format24bppRgb)
        Dim data As Imaging.BitmapData = bmp.LockBits(New Rectangle(Point.Empty, sz), Imaging.ImageLockMode.WriteOnly, Imaging.PixelFormat.Format24bppRgb)
        Dim stride As Integer = sz.Width * 3
        ' The rows are copied one at a time through a managed buffer because the bitmap's Stride
        ' may be padded past the source's tight Width*3 bytes.
        Dim row(stride - 1) As Byte
        For y As Integer = 0 To sz.Height - 1
            ' The source rows run bottom-up, so source row Height-1-y fills bitmap row y. With 120
            ' rows, bitmap row 0 comes from offset 119*stride.
            Marshal.Copy(pDib + (sz.Height - 1 - y) * stride, row, 0, stride)
            Marshal.Copy(row, 0, data.Scan0 + y * data.Stride, stride)
        Next
        bmp.UnlockBits(data)
        Pic_Image.Image = bmp
        Me.ClientSize = sz
        Me.Show()
    End Sub
End Class
