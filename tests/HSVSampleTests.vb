''' <summary>HSVSample's Form1 with its hue ring and saturation/value square.</summary>
Public Class HSVSampleTests
    ''' <summary>The hue of the ring's own pixel there, which a pick at that point must give.</summary>
    Private Shared Function RingHue(Window As Form1, X As Integer, Y As Integer) As Single
        ' GetHue of the ring's own pixel, from 0 to 360 degrees.
        Return CType(Window.hsvColorPicker.picHueRing.Image, Bitmap).GetPixel(X, Y).GetHue
    End Function

    <Fact>
    Public Sub StartOpensAndTheRingGivesItsOwnHue()
        Using Window As Form1 = Shown(New Form1)
            Assert.Equal("HSV飛行士 Ver.1.0.0.0", Window.Text)
            Assert.Equal("↓クリップボードへ（FF000000）↓", Window.btnToClipboard.Text)
            Dim Ring As PictureBox = Window.hsvColorPicker.picHueRing
            ' Four pixels in from the right at mid-height is angle 0; angles turn clockwise on
            ' screen, so the bottom point is 90.
            Click(Ring, Ring.Width - 4, Ring.Height \ 2)
            Assert.Equal(0, Window.hsvColorPicker.Hue)
            Assert.InRange(RingHue(Window, Ring.Width - 4, Ring.Height \ 2), 0, 2)
            Click(Ring, Ring.Width \ 2, Ring.Height - 4)
            Assert.Equal(90, Window.hsvColorPicker.Hue)
            Assert.InRange(RingHue(Window, Ring.Width \ 2, Ring.Height - 4), 88, 92)
        End Using
    End Sub

    Private Shared Function Boxes(Window As Form1) As Decimal()
        ' Hue, saturation, value, then red, green, blue.
        Return {Window.nudHue.Value, Window.nudSaturation.Value, Window.nudValue.Value, Window.nudRed.Value, Window.nudGreen.Value, Window.nudBlue.Value}
    End Function

    <Fact>
    Public Sub RingAndSquarePicksAreFollowedEverywhere()
        Using Window As Form1 = Shown(New Form1)
            Dim Square As PictureBox = Window.hsvColorPicker.picSandV
            ' The top-right corner of the square is saturation 1 and value 1, pure red at hue 0.
            Click(Square, Square.ClientSize.Width - 1, 0)
            Assert.Equal({0D, 1D, 1D, 255D, 0D, 0D}, Boxes(Window))

            Dim Ring As PictureBox = Window.hsvColorPicker.picHueRing
            ' Dragging with the left button held to the top centre of the ring gives 270.
            Raise(Ring, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, Ring.Width \ 2, 4, 0))
            Assert.Equal(270, Window.hsvColorPicker.Hue)
            ' Hue 270 lies 30 degrees past blue, so red is 255 × 30 / 60 = 127.5, drawn as 128.
            Assert.Equal(Color.FromArgb(128, 0, 255).ToArgb, CType(Square.Image, Bitmap).GetPixel(Square.ClientSize.Width - 1, 0).ToArgb)
            Click(Square, (Square.ClientSize.Width - 1) \ 2, Square.ClientSize.Height - 1)
            ' The bottom row is value 0, so RGB is 0; saturation is x / (width - 1), carried
            ' through Single as the picker stores it.
            Assert.Equal({270D, CDec(CSng(((Square.ClientSize.Width - 1) \ 2) / (Square.ClientSize.Width - 1))), 0D, 0D, 0D, 0D}, Boxes(Window))
            Click(Square, Square.ClientSize.Width - 1, (Square.ClientSize.Height - 1) \ 2)
            ' The full-saturation middle row gives about half value, so blue is 128 and red half
            ' of it, 64.
            Assert.Equal(Color.FromArgb(64, 0, 128), Window.picSample.BackColor)
            Assert.Equal("↓クリップボードへ（FF400080）↓", Window.btnToClipboard.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TypingHsvOrRgbMovesThePicker()
        Using Window As Form1 = Shown(New Form1)
            TypeInto(Window.nudValue, "1")
            TypeInto(Window.nudSaturation, "1")
            ' Value and saturation are typed before hue 120, so the hue lands on full green.
            TypeInto(Window.nudHue, "120")
            Assert.Equal({120D, 1D, 1D, 0D, 255D, 0D}, Boxes(Window))
            Assert.Equal(Color.FromArgb(0, 255, 0), Window.picSample.BackColor)

            ' The RGB boxes read hex by default, so "FF" is 255 and "33" is 51; 255, 0, 51 gives
            ' hue 360 - 60 × 51 / 255 = 348.
            Assert.Equal({0D, 255D, 51D}, {TypeInto(Window.nudGreen, "0"), TypeInto(Window.nudRed, "FF"), TypeInto(Window.nudBlue, "33")})
            Assert.Equal(348, Window.hsvColorPicker.Hue)
            Assert.Equal(348D, Window.nudHue.Value)
            Assert.Equal("↓クリップボードへ（FFFF0033）↓", Window.btnToClipboard.Text)
        End Using
    End Sub

    <Fact>
    Public Sub HexAndAlphaSwitchOnlyTheirDisplay()
        Using Window As Form1 = Shown(New Form1)
            Window.chkHex.Checked = False
            Assert.False(Window.nudRed.Hexadecimal)
            Assert.Equal(51D, TypeInto(Window.nudBlue, "51"))
            Window.chkHex.Checked = True
            Assert.True(Window.nudGreen.Hexadecimal)
            ' The hex switch turns only the RGB boxes; hue stays decimal.
            Assert.False(Window.nudHue.Hexadecimal)

            Window.chkAlpha.Checked = False
            ' With alpha off, the code drops its leading FF pair; the sample colour does not
            ' change.
            Assert.Equal("↓クリップボードへ（000033）↓", Window.btnToClipboard.Text)
            Window.chkAlpha.Checked = True
            Assert.Equal("↓クリップボードへ（FF000033）↓", Window.btnToClipboard.Text)
            Assert.Equal(Color.FromArgb(0, 0, 51), Window.picSample.BackColor)
        End Using
    End Sub

    <Fact>
    Public Sub ClipboardTakesAndGivesTheCode()
        Using Window As Form1 = Shown(New Form1)
            Window.btnToClipboard.PerformClick()
            Assert.Equal("FF000000", Clipboard.GetText)

            Clipboard.SetText("#80ff0000")
            Window.btnFromClipboard.PerformClick()
            ' Red from "#80ff0000" is taken, but alpha 80 is not kept: the sample is opaque red.
            Assert.Equal(Color.FromArgb(255, 0, 0), Window.picSample.BackColor)
            Assert.Equal("↓クリップボードへ（FFFF0000）↓", Window.btnToClipboard.Text)
            ' A leading "&h0x" is accepted too.
            Clipboard.SetText("&h0x00FF00")
            Window.btnFromClipboard.PerformClick()
            Assert.Equal(120, Window.hsvColorPicker.Hue)

            Clipboard.SetText("Green")
            ' The refused text is quoted in lower case, and the colour stays green.
            Assert.Equal({"ARGB値が、無効です。" & vbCrLf & vbCrLf & """green"""}, Answering(Sub() Window.btnFromClipboard.PerformClick(), Press("OK")))
            Assert.Equal(Color.FromArgb(0, 255, 0), Window.picSample.BackColor)
            Window.chkAlpha.Checked = False
            Window.btnToClipboard.PerformClick()
            Assert.Equal("00FF00", Clipboard.GetText)
        End Using
    End Sub

    <Fact>
    Public Sub DocumentLinkPointsAtTheShippedReadme()
        Using Window As Form1 = Shown(New Form1)
            Dim Link As LinkLabel.Link = Window.lnkDocument.Links(0)
            ' Both paths are made full so that different spellings of the same file compare equal.
            Assert.Equal(IO.Path.GetFullPath(Beside("HSV_Spaceman_readme.txt")), IO.Path.GetFullPath(CStr(Link.LinkData)))
            Assert.True(IO.File.Exists(CStr(Link.LinkData)))
            Assert.Equal({"ドキュメントを表示します。" & vbCrLf & CStr(Link.LinkData)},
                         Answering(Sub() Raise(Window.lnkDocument, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Link)), Press("Cancel")))
        End Using
    End Sub

    <Theory>
    <InlineData(128, 128, 128)>
    <InlineData(0, 0, 0)>
    Public Sub GreyHasHue0AndBlackSaturation0(R As Integer, G As Integer, B As Integer)
        Using Window As Form1 = Shown(New Form1)
            Dim Picker As HsvColorSpace = Window.hsvColorPicker
            Picker.SetRGB(R, G, B)
            ' For grey and black the hue and saturation are both 0.
            Assert.Equal(0, Picker.Hue)
            Assert.Equal(0, Picker.Saturation)
        End Using
    End Sub

    <Fact>
    Public Sub HueOf360IsTheRedOf0()
        Using Window As Form1 = Shown(New Form1)
            Dim Picker As HsvColorSpace = Window.hsvColorPicker
            Picker.SetHSV(360, 1, 1)
            ' Hue 360 wraps to the red of 0.
            Assert.Equal(Color.FromArgb(255, 0, 0), Picker.GetRGB)
        End Using
    End Sub

    <Theory>
    <InlineData(255, 102, 0)>
    <InlineData(102, 255, 0)>
    <InlineData(0, 255, 102)>
    <InlineData(0, 102, 255)>
    <InlineData(102, 0, 255)>
    <InlineData(255, 0, 102)>
    Public Sub RgbRoundTripsThroughEachSector(R As Integer, G As Integer, B As Integer)
        Using Window As Form1 = Shown(New Form1)
            Dim Picker As HsvColorSpace = Window.hsvColorPicker
            Picker.SetRGB(R, G, B)
            ' Each case falls in a different 60-degree sector of the hue circle and must come back
            ' exactly.
            Assert.Equal(Color.FromArgb(R, G, B), Picker.GetRGB)
        End Using
    End Sub
End Class
