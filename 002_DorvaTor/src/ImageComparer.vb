''' <summary>
''' Compares two images first by size and then by SHA-256 hashes of their byte encodings, returning
''' a CompareResult. Two overloads, one for Bitmap and one for Image, repeat the same steps. The
''' Bitmap overload is picked when both arguments are Bitmaps at compile time. A size mismatch is
''' reported without looking at content, and ciCompareOk means the two hashes matched byte for byte.
''' </summary>
Public Class ImageComparer
    Public Enum CompareResult
        ciCompareOk
        ciPixelMismatch
        ciSizeMismatch
    End Enum

    Public Shared Function Compare(ByVal image1 As System.Drawing.Bitmap, ByVal image2 As System.Drawing.Bitmap) As CompareResult

        Dim ret As CompareResult = CompareResult.ciCompareOk

        If Not image1.Size.Equals(image2.Size) Then
            ret = CompareResult.ciSizeMismatch

        Else
            Dim converter As New System.Drawing.ImageConverter
            ' The two-byte array only supplies the Byte() type for ConvertTo and is replaced by
            ' the converted result.
            Dim imageBytes1() As Byte = New Byte(1) {}
            imageBytes1 = CType(converter.ConvertTo(image1, imageBytes1.GetType), Byte())
            Dim imageBytes2() As Byte = New Byte(1) {}
            imageBytes2 = CType(converter.ConvertTo(image2, imageBytes2.GetType), Byte())

            ' Hashing reduces each encoding to 32 bytes, so the loop compares fixed-length digests
            ' rather than the full image data.
            Dim sha As New System.Security.Cryptography.SHA256Managed
            Dim hash1() As Byte = sha.ComputeHash(imageBytes1)
            Dim hash2() As Byte = sha.ComputeHash(imageBytes2)

            Dim i As Integer = 0
            ' The loop stops after the first differing byte because ret leaves ciCompareOk. With
            ' equal hashes it checks all 32 positions.
            While ((Not i >= hash1.Length) And (Not i >= hash2.Length) And ret = CompareResult.ciCompareOk)
                If (hash1(i) <> hash2(i)) Then
                    ret = CompareResult.ciPixelMismatch
                End If
                i += 1
            End While
        End If
        Return ret

    End Function
    Public Shared Function Compare(ByVal image1 As System.Drawing.Image, ByVal image2 As System.Drawing.Image) As CompareResult

        Dim ret As CompareResult = CompareResult.ciCompareOk

        If Not image1.Size.Equals(image2.Size) Then
            ret = CompareResult.ciSizeMismatch

        Else
            Dim converter As New System.Drawing.ImageConverter
            Dim imageBytes1() As Byte = New Byte(1) {}
            imageBytes1 = CType(converter.ConvertTo(image1, imageBytes1.GetType), Byte())
            Dim imageBytes2() As Byte = New Byte(1) {}
            imageBytes2 = CType(converter.ConvertTo(image2, imageBytes2.GetType), Byte())

            Dim sha As New System.Security.Cryptography.SHA256Managed
            Dim hash1() As Byte = sha.ComputeHash(imageBytes1)
            Dim hash2() As Byte = sha.ComputeHash(imageBytes2)

            Dim i As Integer = 0
            ' Same walk as the Bitmap overload; AndAlso skips the remaining tests once an index
            ' reaches a hash length.
            While ((Not i >= hash1.Length) AndAlso (Not i >= hash2.Length) AndAlso ret = CompareResult.ciCompareOk)
                If (hash1(i) <> hash2(i)) Then
                    ret = CompareResult.ciPixelMismatch
                End If
                i += 1
            End While
        End If
        Return ret

    End Function

End Class
