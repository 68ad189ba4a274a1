''' <summary>
''' Resizes and crops model photos. The returned bitmaps belong to the caller, who must dispose
''' them.
''' </summary>
Public Class Photo

    'Provide function to resize models image
    Public Function ResizePhoto(ByVal isourcePhoto As Bitmap, ByVal newSize As Drawing.Size) As Bitmap
        ' This constructor already scales the source to newSize, so outputPhoto holds the resized
        ' image before any drawing.
        Dim outputPhoto As New Bitmap(isourcePhoto, newSize.Width, newSize.Height)

        'using g we access the graphics elements of our new bitmap
        Dim g As Graphics = Drawing.Graphics.FromImage(outputPhoto)
        isourcePhoto.SetResolution(96, 96)

        'now we are ready to create our thumbnail
        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        g.DrawImage(isourcePhoto, 0, 0, newSize.Width, newSize.Height)
        g.Dispose()

        Return outputPhoto
    End Function

    'Provide function to crop models image to correct aspect ratio
    Public Function CropPhoto(inputPhoto As Bitmap, cropShape As Rectangle) As Bitmap

        'define our bitmap
        Dim bmpThumb As Bitmap = New Bitmap(cropShape.Width, cropShape.Height, _
                                            Drawing.Imaging.PixelFormat.Format24bppRgb)

        'using grphx we access the graphics elements of our new bitmap
        Dim grphx As Graphics = Graphics.FromImage(bmpThumb)

        'now we are ready to create our thumbnail
        grphx.DrawImage(inputPhoto, New Rectangle(0, 0, cropShape.Width, cropShape.Height), _
                        cropShape, GraphicsUnit.Pixel)
        ' Only the Graphics is released here. The 24bpp thumbnail has no alpha channel, and
        ' cropShape is read in source pixels.
        grphx.Dispose()

        'expose the final bitmap
        CropPhoto = bmpThumb

    End Function
End Class
