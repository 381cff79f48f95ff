' Stand-in for the vendor's vision library (FVIL): the image object.
Imports System.Drawing.Imaging

Namespace FVIL.Data

    ' An 8-bit monochrome image, stored row by row; empty until it is sized.
    Public Class CFviImage
        Private m_width As Integer
        Private m_height As Integer
        Private m_pixels As Byte() = New Byte() {}

        Public ReadOnly Property Width() As Integer
            Get
                Return m_width
            End Get
        End Property

        Public ReadOnly Property Height() As Integer
            Get
                Return m_height
            End Get
        End Property

        Public ReadOnly Property Pixels() As Byte()
            Get
                Return m_pixels
            End Get
        End Property

        Friend Sub Resize(ByVal width As Integer, ByVal height As Integer)
            If width <> m_width OrElse height <> m_height Then
                m_width = width
                m_height = height
                m_pixels = New Byte(width * height - 1) {}
            End If
        End Sub

        ' A 24-bit grey copy, which every GDI+ encoder and painter takes.
        Friend Function ToBitmap() As Bitmap
            Dim bmp As New Bitmap(m_width, m_height, PixelFormat.Format24bppRgb)
            Dim data As BitmapData = bmp.LockBits(New Rectangle(0, 0, m_width, m_height), ImageLockMode.WriteOnly, bmp.PixelFormat)
            Dim row(data.Stride - 1) As Byte
            For y As Integer = 0 To m_height - 1
                For x As Integer = 0 To m_width - 1
                    Dim value As Byte = m_pixels(y * m_width + x)
                    row(3 * x) = value
                    row(3 * x + 1) = value
                    row(3 * x + 2) = value
                Next
                System.Runtime.InteropServices.Marshal.Copy(row, 0, New IntPtr(data.Scan0.ToInt64() + CLng(y) * data.Stride), data.Stride)
            Next
            bmp.UnlockBits(data)
            Return bmp
        End Function
    End Class

End Namespace
