''' <summary>
''' The rounded panel drawn to a bitmap, as the preview shows it.
''' </summary>
Public Class CustomRoundedPanelTests

    ''' <summary>
    ''' Draws the panel at 200 by 100 on a white back colour, so any pixel the fill does not reach
    ''' reads white.
    ''' </summary>
    Private Shared Function Draw(panel As CustomRoundedPanel) As Bitmap
        panel.Size = New Size(200, 100)
        panel.BackColor = Color.White
        Dim bitmap As New Bitmap(200, 100)
        panel.DrawToBitmap(bitmap, New Rectangle(0, 0, 200, 100))
        Return bitmap
    End Function

    <Fact>
    Public Sub SolidFill_IsRoundedAndInsetByTheBorder()
        Dim bitmap As Bitmap = Draw(New CustomRoundedPanel With {._FillColor = Color.Red, ._BorderSize = 5})

        ' Pixel (7,7) lies in the rounded corner and (2,50) inside the five-pixel border, so both
        ' stay white; (8,50) is just past the border and is red.
        Assert.Equal(Color.White.ToArgb(), bitmap.GetPixel(7, 7).ToArgb())
        Assert.Equal(Color.White.ToArgb(), bitmap.GetPixel(2, 50).ToArgb())
        Assert.Equal(Color.Red.ToArgb(), bitmap.GetPixel(8, 50).ToArgb())
        Assert.Equal(Color.Red.ToArgb(), bitmap.GetPixel(100, 50).ToArgb())
    End Sub

    <Fact>
    Public Sub GradientFill_RunsFromStartColourAtTheTopToEndColourAtTheBottomAndKeepsTheFillColour()
        Dim panel As New CustomRoundedPanel With {._FillColor = Color.Green, ._UseGradientFillColor = True, ._GradientStartFillColor = Color.Red, ._GradientEndFillColor = Color.Blue}
        Dim bitmap As Bitmap = Draw(panel)

        ' Rows 3 and 96 lie near the top and bottom edges, so red outweighs blue at the top and
        ' blue outweighs red at the bottom. Turning the gradient off must bring back the fill
        ' colour unchanged.
        Dim top As Color = bitmap.GetPixel(100, 3)
        Dim bottom As Color = bitmap.GetPixel(100, 96)
        Assert.True(top.R > top.B, "top " & top.ToString())
        Assert.True(bottom.B > bottom.R, "bottom " & bottom.ToString())
        panel._UseGradientFillColor = False
        Assert.Equal(Color.Green.ToArgb(), Draw(panel).GetPixel(100, 50).ToArgb())
    End Sub
End Class
