Public Class ImageComparerTests

    <Fact>
    Public Sub SameSizeImagesAreComparedByTheirBytes()
        Using a As New Bitmap(4, 4), b As New Bitmap(4, 4), c As New Bitmap(4, 4), d As New Bitmap(5, 4)
            c.SetPixel(1, 1, Color.Red)
            Assert.Equal(DorvaTor.ImageComparer.CompareResult.ciCompareOk, DorvaTor.ImageComparer.Compare(a, b))
            Assert.Equal(DorvaTor.ImageComparer.CompareResult.ciPixelMismatch, DorvaTor.ImageComparer.Compare(a, c))
            Assert.Equal(DorvaTor.ImageComparer.CompareResult.ciSizeMismatch, DorvaTor.ImageComparer.Compare(a, d))
        End Using
    End Sub

End Class
