' Stand-in for the vendor's vision library (FVIL): image files. The error codes of SaveImageFile:
'   12  the image is empty (not yet sized)   21  the file's extension names no format it writes
Imports System.Drawing.Imaging
Imports FVIL.Data

Namespace FVIL.File

    Public Class [Function]
        Public Const ErrImageEmpty As Integer = 12
        Public Const ErrFileType As Integer = 21

        ' Writes the image in the format its extension names: .raw is the pixels row by row.
        Public Shared Sub SaveImageFile(ByVal fileName As String, ByVal image As CFviImage)
            Dim format As ImageFormat = Nothing
            Select Case System.IO.Path.GetExtension(fileName).ToLowerInvariant()
                Case ".bmp", ".dib" : format = ImageFormat.Bmp
                Case ".png" : format = ImageFormat.Png
                Case ".jpg", ".jpeg" : format = ImageFormat.Jpeg
                Case ".tif", ".tiff" : format = ImageFormat.Tiff
                Case ".raw"
                Case Else : Throw New CFviException(ErrFileType, "SaveImageFile")
            End Select
            If image Is Nothing OrElse image.Width = 0 Then Throw New CFviException(ErrImageEmpty, "SaveImageFile")

            If format Is Nothing Then
                System.IO.File.WriteAllBytes(fileName, image.Pixels)
                Return
            End If
            Using bmp As Bitmap = image.ToBitmap()
                bmp.Save(fileName, format)
            End Using
        End Sub
    End Class

End Namespace
