' Used by its callers (ImageView, ImageViewProducts): image sizing for the picture viewers.
Namespace Images

    Public Class ImagesFunctions

        ''' <summary>
        ''' The size at which an image of ImageSize fits inside AreaSize with its aspect ratio kept. A
        ''' smaller image keeps its own size (it is never enlarged); an empty size gives Size.Empty.
        ''' </summary>
        Public Shared Function GetOptimalImageSize(ByVal ImageSize As Size, ByVal AreaSize As Size) As Size
            If ImageSize.Width <= 0 OrElse ImageSize.Height <= 0 OrElse AreaSize.Width <= 0 OrElse AreaSize.Height <= 0 Then Return Size.Empty
            If ImageSize.Width <= AreaSize.Width AndAlso ImageSize.Height <= AreaSize.Height Then Return ImageSize
            Dim Pomer As Double = Math.Min(AreaSize.Width / ImageSize.Width, AreaSize.Height / ImageSize.Height)
            Return New Size(Math.Max(1, CInt(Math.Floor(ImageSize.Width * Pomer))), Math.Max(1, CInt(Math.Floor(ImageSize.Height * Pomer))))
        End Function

    End Class

End Namespace
