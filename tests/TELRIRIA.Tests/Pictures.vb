Public Module Pictures
    ''' <summary>
    ''' How many pixels of the picture are dark, as text is on the program's light panels.
    ''' </summary>
    Public Function Ink(picture As Bitmap) As Integer
        For x = 0 To picture.Width - 1
            For y = 0 To picture.Height - 1
                If picture.GetPixel(x, y).GetBrightness() < 0.4 Then Ink += 1
            Next
        Next
    End Function
End Module
