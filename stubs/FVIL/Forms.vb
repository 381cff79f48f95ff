' Stand-in for the vendor's vision library (FVIL): the image view control.
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports FVIL.Data
Imports FVIL.GDI

Namespace FVIL.Forms

    ' Paints Image at Display.Magnification from its top-left corner, with scroll bars where the
    ' magnified image is larger than the control, and the A-scope over it while
    ' Display.OverlayAscope.Enable is set.
    Public Class CFviImageView
        Inherits ScrollableControl

        Public Property Display As New CFviDisplay
        Public Property Image As CFviImage
        Public Property EnableMouseGrip As Boolean
        Public Property EnableScrollBar As Boolean
        Public Property FocusMode As Byte

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        End Sub

        Private ReadOnly Property HasImage() As Boolean
            Get
                Return Image IsNot Nothing AndAlso Image.Width > 0
            End Get
        End Property

        ' Sets the magnification at which the whole image fits the control.
        Public Sub FitImageSize()
            If HasImage Then
                Display.Magnification = Math.Min(ClientSize.Width / Image.Width, ClientSize.Height / Image.Height)
            End If
        End Sub

        Public Overrides Sub Refresh()
            Dim scrollSize As New Size(0, 0)
            If EnableScrollBar AndAlso HasImage Then
                scrollSize = New Size(CInt(Image.Width * Display.Magnification), CInt(Image.Height * Display.Magnification))
            End If
            AutoScroll = EnableScrollBar
            AutoScrollMinSize = scrollSize
            MyBase.Refresh()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            g.Clear(BackColor)
            If Not HasImage Then Return

            Dim mag As Double = Display.Magnification
            g.TranslateTransform(AutoScrollPosition.X, AutoScrollPosition.Y)
            g.InterpolationMode = InterpolationMode.NearestNeighbor
            g.PixelOffsetMode = PixelOffsetMode.Half
            Using bmp As Bitmap = Image.ToBitmap()
                g.DrawImage(bmp, 0.0F, 0.0F, CSng(Image.Width * mag), CSng(Image.Height * mag))
            End Using

            ' The A-scope: the grey levels of the middle row, 0 at the image's bottom edge, 255 at its top.
            If Display.OverlayAscope.Enable AndAlso Image.Width > 1 Then
                Dim row As Integer = (Image.Height \ 2) * Image.Width
                Dim points(Image.Width - 1) As PointF
                For x As Integer = 0 To Image.Width - 1
                    points(x) = New PointF(CSng((x + 0.5) * mag), CSng((255 - Image.Pixels(row + x)) / 255.0 * Image.Height * mag))
                Next
                g.DrawLines(Pens.Red, points)
            End If
        End Sub
    End Class

End Namespace
