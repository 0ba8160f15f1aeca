''' <summary>HSVSample's Form1 with its hue ring and saturation/value square.</summary>
Public Class HSVSampleTests
    ''' <summary>The hue of the ring's own pixel there, which a pick at that point must give.</summary>
    Private Shared Function RingHue(Window As Form1, X As Integer, Y As Integer) As Single
        Return CType(Window.hsvColorPicker.picHueRing.Image, Bitmap).GetPixel(X, Y).GetHue
    End Function

    <Fact>
    Public Sub StartOpensAndTheRingGivesItsOwnHue()
        Using Window As Form1 = Shown(New Form1)
            Assert.Equal("HSV飛行士 Ver.1.0.0.0", Window.Text)
            Assert.Equal("↓クリップボードへ（FF000000）↓", Window.btnToClipboard.Text)
            Dim Ring As PictureBox = Window.hsvColorPicker.picHueRing
            Click(Ring, Ring.Width - 4, Ring.Height \ 2)
            Assert.Equal(0, Window.hsvColorPicker.Hue)
            Assert.InRange(RingHue(Window, Ring.Width - 4, Ring.Height \ 2), 0, 2)
            Click(Ring, Ring.Width \ 2, Ring.Height - 4)
            Assert.Equal(90, Window.hsvColorPicker.Hue)
            Assert.InRange(RingHue(Window, Ring.Width \ 2, Ring.Height - 4), 88, 92)
        End Using
    End Sub
End Class
