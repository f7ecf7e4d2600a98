' Stand-in for the maker's image file functions, written from the sample's callers alone.
Namespace FVIL.File

    Public Class [Function]

        ''' <summary>
        ''' Writes the image by the path's extension: bmp/dib, png, jpg/jpeg, tif/tiff through
        ''' System.Drawing, raw as the bare pixel bytes. A pattern file (.pat) cannot hold an image.
        ''' </summary>
        Public Shared Sub SaveImageFile(ByVal path As String, ByVal image As FVIL.Data.CFviImage)
            If image Is Nothing OrElse image.Pixels.Length = 0 Then
                Throw New CFviException(NO_IMAGE, "SaveImageFile")
            End If
            Dim format As Imaging.ImageFormat
            Select Case System.IO.Path.GetExtension(path).ToLowerInvariant()
                Case ".bmp", ".dib" : format = Imaging.ImageFormat.Bmp
                Case ".png" : format = Imaging.ImageFormat.Png
                Case ".jpg", ".jpeg" : format = Imaging.ImageFormat.Jpeg
                Case ".tif", ".tiff" : format = Imaging.ImageFormat.Tiff
                Case ".raw"
                    System.IO.File.WriteAllBytes(path, image.Pixels)
                    Return
                Case ".pat" : Throw New CFviException(UNSUPPORTED_OBJECT, "SaveImageFile")
                Case Else : Throw New CFviException(UNSUPPORTED_FORMAT, "SaveImageFile")
            End Select
            Using bmp As Bitmap = image.ToBitmap()
                bmp.Save(path, format)
            End Using
        End Sub

    End Class

End Namespace
