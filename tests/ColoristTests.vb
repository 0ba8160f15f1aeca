''' <summary>Colorist's main window: start, named colours, palette, sample box and status buttons.</summary>
Public Class ColoristTests
    Private Shared Function Current(Window As FormMain) As Color
        ' The current colour is kept in the sample box's Tag; the cast throws if Tag holds
        ' anything else.
        Return CType(Window.picSampleBox.Tag, Color)
    End Function

    ''' <summary>Makes a colour current the way a user does, by picking it in the memo.</summary>
    Private Shared Sub Pick(Window As FormMain, ARGB As Integer)
        ' X8 writes all 32 bits as eight hex digits, so &HFF0000FF becomes "FF0000FF"; selecting
        ' the new last entry makes it current.
        Window.lstMemo.Items.Add(ARGB.ToString("X8"))
        Window.lstMemo.SelectedIndex = Window.lstMemo.Items.Count - 1
    End Sub

    <Fact>
    Public Sub StartShowsEveryKnownColourWithWhiteCurrent()
        Using Window As FormMain = Shown(New FormMain)
            Dim Names As String() = [Enum].GetNames(GetType(KnownColor))
            ' There is one chip per KnownColor name, and the web and system lists split those
            ' names between them.
            Assert.Equal(Names.Length, Window.flpColorCollection.Controls.Count)
            Assert.Equal(Names.Length, Window.cmbDefinitionColor.Items.Count)
            Assert.Equal(Names.Length, Window.cmbWebColor.Items.Count + Window.cmbSystemColor.Items.Count)
            Assert.All(Window.cmbSystemColor.Items.Cast(Of ColorChip), Sub(c) Assert.True(c.SpecimenColor.IsSystemColor))
            Assert.Equal(Color.White, Current(Window))
            ' At start the code shows "Color.White", the HTML name "White" and the numeric code
            ' eight lowercase hex digits.
            Assert.Equal({"Color.White", "White", "ffffffff"}, {Window.tssbCode.Text, Window.tssbHtml.Text, Window.tssbNumerical.Text})
            Assert.Equal("Version 1.0.0.0" & vbCrLf & "Copyright ©  2026" & vbCrLf & "Colorist", Window.lnkInformation.Text)
        End Using
    End Sub

    <Fact>
    Public Sub NamedColourFromChipOrListBecomesCurrent()
        Using Window As FormMain = Shown(New FormMain)
            Dim Chips As Control.ControlCollection = Window.flpColorCollection.Controls
            ' The normal chip height is kept to check that the current chip doubles and the others
            ' stay.
            Dim Height As Integer = Chips("Red").Height

            Raise(Chips("Red"), "OnClick", EventArgs.Empty)
            Assert.Equal(Color.Red, Current(Window))
            ' A chip click loads the colour into the palette rows, here 255, 0, 0.
            Assert.Equal({255, 0, 0}, {Window.pltRed.trkAdjust.Value, Window.pltGreen.trkAdjust.Value, Window.pltBlue.trkAdjust.Value})
            Assert.Equal({"Color.Red", "Red"}, {Window.tssbCode.Text, Window.tssbHtml.Text})
            Assert.Equal(Height * 2, Chips("Red").Height)
            Assert.Equal(Height, Chips("White").Height)
            ' Red is a web colour, so the web list's tab is brought forward.
            Assert.Same(Window.tabWeb, Window.tabListIndex.SelectedTab)

            ' Picking from the system list moves to its tab, shrinks Red back and writes the code
            ' with the SystemColors prefix.
            Window.cmbSystemColor.SelectedItem = Chips("Highlight")
            Assert.Equal(Color.FromKnownColor(KnownColor.Highlight), Current(Window))
            Assert.Same(Window.tabSystem, Window.tabListIndex.SelectedTab)
            Assert.Equal(Height, Chips("Red").Height)
            Assert.Equal("SystemColors.Highlight", Window.tssbCode.Text)

            Window.cmbWebColor.SelectedItem = Chips("Navy")
            Assert.Equal(Color.Navy, Current(Window))
            ' The definition list sets the current colour too and doubles that colour's chip.
            Window.cmbDefinitionColor.SelectedItem = Chips("Gold")
            Assert.Equal(Color.Gold, Current(Window))
            Assert.Equal(Height * 2, Chips("Gold").Height)
        End Using
    End Sub

    <Fact>
    Public Sub FarNamedColourFromAListKeepsTheChipRows()
        Using Window As FormMain = Shown(New FormMain)
            Dim Chips As Control.ControlCollection = Window.flpColorCollection.Controls
            Window.cmbWebColor.SelectedItem = Chips("YellowGreen")
            Assert.Equal(Color.YellowGreen, Current(Window))
            ' Picking a colour far down the list must still leave ActiveBorder and AliceBlue on
            ' different chip rows.
            Assert.NotEqual(Chips("ActiveBorder").Top, Chips("AliceBlue").Top)
        End Using
    End Sub

    <Fact>
    Public Sub PaletteRowsMakeAnUnnamedColour()
        Using Window As FormMain = Shown(New FormMain)
            ' The entry is added but not selected.
            Window.lstMemo.Items.Add("FF10FFFF")
            Window.pltRed.trkAdjust.Value = &H10
            ' Moving red from white to &H10 gives FF10FFFF, which matches no named colour, clears
            ' both lists' selections and selects the equal memo entry.
            Assert.Equal(&HFF10FFFF, Current(Window).ToArgb)
            Assert.False(Current(Window).IsNamedColor)
            Assert.Equal({-1, -1}, {Window.cmbWebColor.SelectedIndex, Window.cmbSystemColor.SelectedIndex})
            Assert.Equal(0, Window.lstMemo.SelectedIndex)

            ' The boxes start in hexadecimal, so "20" is &H20, 32; after Base10 the same text is
            ' 20.
            Assert.Equal(&H20, TypeInto(Window.pltGreen.nudValue, "20"))
            Assert.Equal(&H20, Current(Window).G)
            Window.tsmBase10.PerformClick()
            Assert.Equal(20, TypeInto(Window.pltGreen.nudValue, "20"))
            Assert.Equal(20, Current(Window).G)

            Raise(Window.pltBlue.nudValue, "OnKeyDown", New KeyEventArgs(Keys.PageUp))
            ' PageUp lowers by the large change of 16, so blue 255 becomes 239.
            Assert.Equal(255 - 16, Current(Window).B)

            ' The left edge of the alpha bar gives 0 and its last pixel, Width - 1, gives 255; no
            ' memo entry matches the result, so the selection clears.
            Click(Window.pltAlpha.PicSampleBar, 0, 0)
            Assert.Equal(0, Current(Window).A)
            Click(Window.pltAlpha.PicSampleBar, Window.pltAlpha.PicSampleBar.Width - 1, 0)
            Assert.Equal(255, Current(Window).A)
            Assert.Equal(-1, Window.lstMemo.SelectedIndex)
        End Using
    End Sub

    <Theory>
    <InlineData(Keys.PageUp, 20, 4)>
    <InlineData(Keys.PageUp, 10, 0)>
    <InlineData(Keys.PageDown, 200, 216)>
    <InlineData(Keys.PageDown, 250, 255)>
    Public Sub PageKeysStepByLargeChangeAndStopAtTheEnds(Key As Keys, Before As Integer, After As Integer)
        Using Row As New PalletElement
            Row.nudValue.Value = Before
            Raise(Row.nudValue, "OnKeyDown", New KeyEventArgs(Key))
            ' The row's value comes back through ARGB's alpha; PageUp subtracts 16 and PageDown
            ' adds 16, clamped to 0 to 255, so 10 goes to 0 and 250 to 255.
            Assert.Equal(After, Row.ARGB.A)
        End Using
    End Sub

    <Fact>
    Public Sub SampleBoxSetsItsBackgroundAndTakesTheBlend()
        Using Window As FormMain = Shown(New FormMain)
            ' The sample box and every palette row share the chosen background.
            Window.tsmWhite.PerformClick()
            Assert.Equal(Color.White, Window.picSampleBox.BackColor)
            Assert.Equal(Color.White, Window.pltRed.BackgroundColor)
            Pick(Window, &H80FF0000)
            ' Pallet makes the current colour, with its alpha &H80, the background.
            Window.tsmPallet.PerformClick()
            Assert.Equal(&H80FF0000, Window.picSampleBox.BackColor.ToArgb)
            Assert.Equal(&H80FF0000, Window.pltBlue.BackgroundColor.ToArgb)
            Window.tsmBlack.PerformClick()
            Assert.Equal(Color.Black, Window.pltAlpha.BackgroundColor)

            Raise(Window.picSampleBox, "OnClick", EventArgs.Empty)
            ' Clicking the sample box takes red at alpha 128 over black, 255 × 128 / 255 = 128, as
            ' an opaque colour.
            Assert.Equal(Color.FromArgb(255, 128, 0, 0), Current(Window))
        End Using
    End Sub

    <Fact>
    Public Sub InverseAndComplementKeepAlpha()
        Using Window As FormMain = Shown(New FormMain)
            Pick(Window, Color.FromArgb(200, 200, 100, 50).ToArgb)
            Window.btnReverse.PerformClick()
            ' Inverse takes 255 minus each channel: 200, 100, 50 becomes 55, 155, 205, with alpha
            ' 200 kept.
            Assert.Equal(Color.FromArgb(200, 55, 155, 205), Current(Window))
            Window.btnReverse.PerformClick()
            ' Two inverses give back the start; the complement then takes max plus min minus each
            ' channel, 250 - 200, 250 - 100 and 250 - 50, giving 50, 150, 200.
            Window.btnComplementary.PerformClick()
            Assert.Equal(Color.FromArgb(200, 50, 150, 200), Current(Window))
        End Using
    End Sub

    <Fact>
    Public Sub EditDialogOpensOnTheCurrentColourWithTheMemo()
        Using Window As FormMain = Shown(New FormMain)
            Pick(Window, &HFF0000FF)
            ' The last pick, FF8000, is the current colour.
            Pick(Window, &HFFFF8000)
            Dim Seen As Color
            Dim Custom As Integer() = Nothing
            Answering(Sub() Window.btnEditDialog.PerformClick(),
                      Sub(Dialog)
                          Seen = Window.cdlColorEditor.Color
                          ' Custom colours are memo entries without alpha in 0x00BBGGRR order, so
                          ' blue becomes &HFF0000 and orange FF8000 becomes &H80FF.
                          Custom = Window.cdlColorEditor.CustomColors
                          ' The user clicks the red swatch among the dialog's basic colours.
                          Dim Swatches As Control = Dialog.Controls.Cast(Of Control).First(Function(c) c.GetType.Name = "BaseColorControl")
                          ' The swatch panel and each swatch's colour are reached by reflection
                          ' into the dialog's non-public members.
                          Raise(Swatches.Controls.Cast(Of Control).First(Function(c) Color.Red.Equals(c.GetType.GetField("internalcolor", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(c))), "OnClick", EventArgs.Empty)
                          Press("OK")(Dialog)
                      End Sub)
            Assert.Equal(&HFFFF8000, Seen.ToArgb)
            Assert.Equal({&HFF0000, &H80FF}, Custom.Take(2))
            ' OK on the dialog makes its colour current.
            Assert.Equal(Color.Red.ToArgb, Current(Window).ToArgb)
        End Using
    End Sub

    <Fact>
    Public Sub MatchingListsEveryNamedColourNearestFirst()
        Using Window As FormMain = Shown(New FormMain)
            ' Matching lists every known colour by its nearness to the current white, nearest
            ' first, and brings its tab forward.
            Window.btnMatching.PerformClick()
            Dim Items As List(Of ColorBrotherItem) = Window.lstMatchingResult.Items.Cast(Of ColorBrotherItem).ToList
            Assert.Equal([Enum].GetNames(GetType(KnownColor)).Length, Items.Count)
            Assert.Equal(Items.OrderBy(Function(i) i.NearnessValue).Select(Function(i) i.NearnessValue), Items.Select(Function(i) i.NearnessValue))
            ' White itself is at distance 0, so it comes first and is selected.
            Assert.Equal(0, Items(0).NearnessValue)
            Assert.Equal("White", Window.lstMatchingResult.Text)
            Assert.Same(Window.tabMatchingResult, Window.tabListIndex.SelectedTab)

            Window.lstMatchingResult.SelectedIndex = Items.Count - 1
            ' Selecting a result makes that named colour current.
            Assert.Equal(Color.FromName(Items.Last.ColorName), Current(Window))

            Pick(Window, &HFF000001)
            ' Enter in the range box reruns the match; no named colour equals 0, 0, 1, so the
            ' nearest is 1 away.
            Raise(Window.nudNearRange, "OnKeyDown", New KeyEventArgs(Keys.Enter))
            Assert.Equal(1, Window.lstMatchingResult.Items.Cast(Of ColorBrotherItem).First.NearnessValue)
        End Using
    End Sub

    <Fact>
    Public Sub StatusButtonsShowAndCopyTheCodes()
        Using Window As FormMain = Shown(New FormMain)
            ' NameOnly drops the "Color." prefix.
            Window.tsmNameOnly.PerformClick()
            Assert.Equal("White", Window.tssbCode.Text)
            Window.tsmUpper.PerformClick()
            Assert.Equal("WHITE", Window.tssbHtml.Text)
            Window.tsmLower.PerformClick()
            Assert.Equal("white", Window.tssbHtml.Text)

            Window.tsmBase10.PerformClick()
            ' Base 10 shows white as signed -1 and turns the palette boxes to decimal.
            Assert.Equal("-1", Window.tssbNumerical.Text)
            Assert.False(Window.pltRed.nudValue.Hexadecimal)
            ' -16776961 is FF0000FF as a signed integer: 4278190335 - 4294967296.
            Window.tstInputARGB.Text = "-16776961"
            Assert.Equal({"入力されたARGB値をパレットに反映します。"}, Answering(Sub() Window.tsmOK.PerformClick(), Press("OK")))
            Assert.Equal(Color.Blue.ToArgb, Current(Window).ToArgb)
            Assert.Equal("#0000ff", Window.tssbHtml.Text)
            Window.tstInputARGB.Text = "FF0000FF"
            ' In base 10 "FF0000FF" is not a number, so after the confirmation a second box
            ' reports it invalid.
            Assert.Equal("ARGB値が、無効です。", Answering(Sub() Window.tsmOK.PerformClick(), Press("OK"), Press("OK")).Last)
            Window.tstInputARGB.Text = ""
            Window.tsmBase16.PerformClick()
            Assert.True(Window.pltRed.nudValue.Hexadecimal)

            Window.tstFormat.Text = "{5}&{7}{0}{3}"
            Window.tsmNameOnly.PerformClick()
            ' For blue, {5} gives red 0 and {7} blue 255, {3} the signed ARGB and {0} the line
            ' break shown as "|↵|"; the "&" is doubled in the status text.
            Assert.Equal("0&&255|↵|-16776961", Window.tssbUser.Text)
            Window.tssbUser.PerformButtonClick()
            ' The copy has a single "&" and a real CRLF.
            Assert.Equal("0&255" & vbCrLf & "-16776961", Clipboard.GetText)
            Window.tssbNumerical.PerformButtonClick()
            Assert.Equal("ff0000ff", Clipboard.GetText)
        End Using
    End Sub

    <Theory>
    <InlineData(&HFFFFFFFF, 2, "11111111111111111111111111111111")>
    <InlineData(&HFFFF0000, 8, "37777600000")>
    <InlineData(&HFFFF0000, 16, "ffff0000")>
    <InlineData(&H7F000001, 10, "2130706433")>
    Public Sub NumericCodeIsTheTwosComplementPattern(ARGB As Integer, Base As Integer, Shown As String)
        Using Window As FormMain = Ui.Shown(New FormMain)
            Pick(Window, ARGB)
            ' The menu item is found by name, for example tsmBase8.
            CType(Window.tssbNumerical.DropDownItems("tsmBase" & Base), ToolStripMenuItem).PerformClick()
            ' Bases 2, 8 and 16 print the 32-bit pattern, so FFFF0000 is 37777600000 in octal.
            Assert.Equal(Shown, Window.tssbNumerical.Text)
        End Using
    End Sub

    <Theory>
    <InlineData(&HFFFFFFFF, "Black")>
    <InlineData(&HFF0000FF, "White")>
    <InlineData(&H7FFFFFFF, "Black")>
    <InlineData(&H7EFFFFFF, "White")>
    Public Sub ChipTextIsWhiteOnDarkOrTranslucentColours(ARGB As Integer, Text As String)
        Using Chip As New ColorChip(Color.FromArgb(ARGB))
            ' The text turns white below alpha 127: &H7F on white keeps black and &H7E turns
            ' white.
            Assert.Equal(Color.FromName(Text), Chip.ForeColor)
        End Using
    End Sub

    <Fact>
    Public Sub NearnessOrdersByStraightRgbDistance()
        Using Chip As New ColorChip(Color.FromArgb(10, 20, 30))
            Dim Items As New ArrayList From {
                New ColorBrotherItem With {.ColorName = "Far", .NearnessValue = Chip.Nearness(Color.White)},
                New ColorBrotherItem With {.ColorName = "Same", .NearnessValue = Chip.Nearness(Color.FromArgb(10, 20, 30))},
                New ColorBrotherItem With {.ColorName = "Near", .NearnessValue = Chip.Nearness(Color.FromArgb(13, 24, 30))}}
            ' ColorBrotherSorter orders by nearness value, smallest first.
            Items.Sort(New ColorBrotherSorter)
            Assert.Equal({"Same", "Near", "Far"}, Items.Cast(Of ColorBrotherItem).Select(Function(i) i.ColorName))
            ' 13, 24, 30 against 10, 20, 30 gives √(9 + 16 + 0) = 5.
            Assert.Equal(5, CType(Items(1), ColorBrotherItem).NearnessValue)
        End Using
    End Sub

    <Fact>
    Public Sub BlendStartsFromTheFormColour()
        Using Window As FormMain = Shown(New FormMain)
            Pick(Window, 0)
            Window.tsmPallet.PerformClick()
            Raise(Window.picSampleBox, "OnClick", EventArgs.Empty)
            ' Transparent black over the form's Control colour blends to that colour, made opaque.
            Assert.Equal(Color.FromArgb(255, SystemColors.Control), Current(Window))
        End Using
    End Sub
End Class
