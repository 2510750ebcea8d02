''' <summary>
''' Checks that two ImageSize values are equal only with the same Bitmap instance and the same Size,
''' and that a different size, another equal-sized bitmap or Nothing compare unequal.
''' </summary>
Public Class ImageSizeTests
    <Fact>
    Public Sub EqualOnlyWhenImageAndSizeBothMatch()
        Using pic As New Bitmap(4, 4), other As New Bitmap(4, 4)
            Dim a As New AirClient.ImageSize(pic, New Size(4, 4))
            Assert.True(a.Equals(New AirClient.ImageSize(pic, New Size(4, 4))))
            Assert.False(a.Equals(New AirClient.ImageSize(pic, New Size(8, 8))))
            Assert.False(a.Equals(New AirClient.ImageSize(other, New Size(4, 4))))
            Assert.False(a.Equals(CType(Nothing, AirClient.ImageSize)))
        End Using
    End Sub
End Class
