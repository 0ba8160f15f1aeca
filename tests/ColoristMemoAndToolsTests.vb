Imports System.IO
Imports System.Text

''' <summary>Colorist's memo, user formats and presets, sender console and info link.</summary>
Public Class ColoristMemoAndToolsTests
    ''' <summary>
    ''' The memo and preset files are written and read back in Shift_JIS, so every check on their
    ''' lines uses this encoding.
    ''' </summary>
    Private Shared ReadOnly ShiftJIS As Encoding = Encoding.GetEncoding("shift_jis")

    ''' <summary>
    ''' The cast throws if any memo item is not a string.
    ''' </summary>
    Private Shared Function Memo(Window As FormMain) As String()
        Return Window.lstMemo.Items.Cast(Of String).ToArray
    End Function

    ''' <summary>Opens a window over a preset.csv of these lines, then puts the shipped one back.</summary>
    Private Shared Sub WithPresets(Lines As String(), Check As Action(Of FormMain, List(Of String)))
        ' The shipped bytes are read before the Try, so if preset.csv is missing the read throws
        ' and nothing is deleted, and otherwise Finally can put the same bytes back.
        Dim Shipped As Byte() = File.ReadAllBytes(Beside("preset.csv"))
        Try
            File.Delete(Beside("preset.csv"))
            ' Nothing for Lines leaves no preset.csv at all, so the window starts without presets.
            If Lines IsNot Nothing Then File.WriteAllLines(Beside("preset.csv"), Lines, ShiftJIS)
            Dim Window As FormMain = Nothing
            ' The window is built inside Answering so a message box raised while loading is
            ' answered OK and its text kept; the closure assigns Window.
            Dim Messages As List(Of String) = Answering(Sub() Window = Shown(New FormMain), Press("OK"))
            Using Window
                Check(Window, Messages)
            End Using
        Finally
            File.WriteAllBytes(Beside("preset.csv"), Shipped)
        End Try
    End Sub

    Private Shared Function Presets(Window As FormMain) As IEnumerable(Of ToolStripMenuItem)
        ' The presets are the items after the tssPreset separator in the user-format drop-down;
        ' every item after it is cast to ToolStripMenuItem.
        Return Window.tssbUser.DropDownItems.Cast(Of ToolStripItem).Skip(Window.tssbUser.DropDownItems.IndexOf(Window.tssPreset) + 1).Cast(Of ToolStripMenuItem)
    End Function

    <Fact>
    Public Sub MemoKeepsColoursAndIsSavedOnClose()
        ' With no memo.dat the memo starts empty and unchanged.
        File.Delete(Beside("memo.dat"))
        Dim Window As FormMain = Shown(New FormMain)
        ' With nothing selected, memorizing adds the current colour, white at start, and the
        ' trailing asterisk marks the memo as changed.
        Window.btnMemorize.PerformClick()
        Assert.Equal("覚え書き*", Window.grpMemo.Text)
        ' Chips are found by their control Name, so "Red" is the chip of Color.Red.
        Raise(Window.flpColorCollection.Controls("Red"), "OnClick", EventArgs.Empty)
        Window.btnMemorize.PerformClick()
        Raise(Window.flpColorCollection.Controls("Blue"), "OnClick", EventArgs.Empty)
        Window.btnMemorize.PerformClick()
        Window.lstMemo.SelectedIndex = 0
        ' Memorizing white while its own entry is selected still leaves three entries, with the
        ' selection and the current colour unchanged.
        Window.btnMemorize.PerformClick()
        Assert.Equal({"FFFFFFFF", "FFFF0000", "FF0000FF"}, Memo(Window))
        Assert.Equal(0, Window.lstMemo.SelectedIndex)
        ' White's ARGB FFFFFFFF read as a signed 32-bit integer is -1.
        Assert.Equal(-1, CType(Window.picSampleBox.Tag, Color).ToArgb)

        Window.lstMemo.SelectedIndex = 2
        ' Up swaps the selected entry with the one above, and the selection follows it from 2 to
        ' 1.
        Window.btnUp.PerformClick()
        Assert.Equal({"FFFFFFFF", "FF0000FF", "FFFF0000"}, Memo(Window))
        Assert.Equal(1, Window.lstMemo.SelectedIndex)
        Window.btnDown.PerformClick()
        Assert.Equal(2, Window.lstMemo.SelectedIndex)
        ' Down moves blue back to 2, and the selected entry becomes the current colour.
        Assert.Equal(Color.Blue.ToArgb, CType(Window.picSampleBox.Tag, Color).ToArgb)
        Window.lstMemo.SelectedIndex = 0
        Window.btnDelete.PerformClick()
        Assert.Equal({"FFFF0000", "FF0000FF"}, Memo(Window))

        Dim Question As String = "「覚え書き」が、変更されています。" & vbCrLf & "保存しますか？"
        ' Cancel keeps the window open and writes no file.
        Assert.Equal({Question}, Answering(Sub() Window.Close(), Press("Cancel")))
        Assert.False(Window.IsDisposed)
        Assert.False(File.Exists(Beside("memo.dat")))
        Assert.Equal({Question}, Answering(Sub() Window.Close(), Press("Yes")))
        Assert.True(Window.IsDisposed)
        ' Yes saves one ARGB hex line per entry, in memo order.
        Assert.Equal({"FFFF0000", "FF0000FF"}, File.ReadAllLines(Beside("memo.dat"), ShiftJIS))

        Window = Shown(New FormMain)
        Window.btnMemorize.PerformClick()
        ' The reopened window loads the two saved entries; after a new entry marks the memo
        ' changed, No closes without writing, so the file keeps only two lines.
        Assert.Equal({Question}, Answering(Sub() Window.Close(), Press("No")))
        Assert.True(Window.IsDisposed)
        Assert.Equal({"FFFF0000", "FF0000FF"}, File.ReadAllLines(Beside("memo.dat"), ShiftJIS))
        File.Delete(Beside("memo.dat"))
    End Sub

    <Fact>
    Public Sub MemoIsReadBackWithBadLinesReportedTogether()
        ' Six hex digits are read as a colour with alpha 00, so "ff0000" comes back as 00FF0000;
        ' the empty line adds no entry, and "zz" and the nine-digit line are refused.
        File.WriteAllLines(Beside("memo.dat"), {"ff0000", "", "zz", "FF00FF00", "123456789"}, ShiftJIS)
        Dim Window As FormMain = Nothing
        Dim Messages As List(Of String) = Answering(Sub() Window = Shown(New FormMain), Press("OK"))
        ' The file is removed right after loading, before any assert can fail.
        File.Delete(Beside("memo.dat"))
        Using Window
            Assert.Equal({"00FF0000", "FF00FF00"}, Memo(Window))
            ' Both refused lines are reported in one message box, not one box each.
            Assert.Equal(1, Messages.Count)
            Assert.Contains("""zz""", Messages(0))
            Assert.Contains("""123456789""", Messages(0))
            ' A memo loaded with dropped lines still counts as unchanged: no asterisk.
            Assert.Equal("覚え書き", Window.grpMemo.Text)
        End Using
    End Sub

    <Fact>
    Public Sub MemoThatCannotBeSavedKeepsTheWindowOpen()
        File.Delete(Beside("memo.dat"))
        ' A directory named memo.dat makes writing the memo fail.
        Directory.CreateDirectory(Beside("memo.dat"))
        Try
            Using Window As FormMain = Shown(New FormMain)
                Window.btnMemorize.PerformClick()
                ' Yes answers the save question and OK the error box that follows.
                Dim Messages As List(Of String) = Answering(Sub() Window.Close(), Press("Yes"), Press("OK"))
                Assert.Equal(2, Messages.Count)
                Assert.StartsWith("「覚え書き」の保存中にエラーが発生しました。", Messages(1))
                Assert.False(Window.IsDisposed)
                ' After a failed save the window stays open and keeps the asterisk, so the memo is
                ' still marked changed.
                Assert.Equal("覚え書き*", Window.grpMemo.Text)
            End Using
        Finally
            Directory.Delete(Beside("memo.dat"))
        End Try
    End Sub

    <Fact>
    Public Sub PresetsComeFromTheShippedFileAndApply()
        Using Window As FormMain = Shown(New FormMain)
            ' The shipped file gives three presets in this order, with FromArgb checked and its
            ' format applied to white.
            Assert.Equal({"RGB", "FromArgb", "CSS rgba"}, Presets(Window).Select(Function(p) p.Text))
            Assert.Equal({False, True, False}, Presets(Window).Select(Function(p) p.Checked))
            Assert.Equal("Color.FromArgb(255, 255, 255, 255)", Window.tssbUser.Text)
            ' Choosing a preset applies its format and moves the single check mark to it.
            Presets(Window).First.PerformClick()
            Assert.Equal("255, 255, 255", Window.tssbUser.Text)
            Assert.Equal({True, False, False}, Presets(Window).Select(Function(p) p.Checked))
        End Using
    End Sub

    <Fact>
    Public Sub EditedFormatIsAskedForWhenTheMenuCloses()
        Using Window As FormMain = Shown(New FormMain)
            Dim Question As String = "入力された書式に変更します。"
            Window.tstFormat.Text = "{5}/{6}"
            ' Setting Text from code leaves Modified false, so it is set here to stand for a user
            ' edit.
            Window.tstFormat.Modified = True
            ' Closing the Edit menu asks before applying; for white {5} and {6} both give 255, and
            ' a typed format leaves no preset checked.
            Assert.Equal({Question}, Answering(Sub() Raise(Window.tsmEdit, "OnDropDownClosed", EventArgs.Empty), Press("OK")))
            Assert.Equal("255/255", Window.tssbUser.Text)
            Assert.All(Presets(Window), Sub(p) Assert.False(p.Checked))

            Window.tstFormat.Text = "{7}"
            Window.tstFormat.Modified = True
            ' Cancel puts back the format last applied.
            Answering(Sub() Raise(Window.tsmEdit, "OnDropDownClosed", EventArgs.Empty), Press("Cancel"))
            Assert.Equal("{5}/{6}", Window.tstFormat.Text)

            Window.tstFormat.Text = "{12}"
            Window.tstFormat.Modified = True
            Answering(Sub() Raise(Window.tsmEdit, "OnDropDownClosed", EventArgs.Empty), Press("OK"))
            ' Index 12 lies past {11}, the last placeholder the sample format lists, so the status
            ' shows the format error instead of a code.
            Assert.Equal("エラー：書式が不正です。", Window.tssbUser.Text)
        End Using
    End Sub

    <Fact>
    Public Sub WithoutPresetsTheSampleFormatShows()
        WithPresets(Nothing,
                    Sub(Window, Messages)
                        Assert.Empty(Presets(Window))
                        ' Without presets the separator is hidden and the status shows the sample
                        ' format, in which "|↵|" marks a line break.
                        Assert.False(Window.tssPreset.Available)
                        Assert.Contains("{8}:透明度[乗数](1)　{9}:色相(0)　{10}:彩度(0)　{11}:明度(1)|↵|以上", Window.tssbUser.Text)
                        Assert.Contains("{11} 輝度(明度:HLS)", Window.tslEditArea.Text)
                    End Sub)
    End Sub

    <Fact>
    Public Sub ShortPresetRowStopsLoadingButKeepsTheRowsBefore()
        ' The "/" row adds no item, row A loads, ",B" has too few fields and stops loading with
        ' one error, so the "!" row after it is never reached; A ends up checked and shows 255 for
        ' white.
        WithPresets({"/,comment,,", ",A,{5},red", ",B", "!,C,{6},green"},
                    Sub(Window, Messages)
                        Assert.Equal({"A"}, Presets(Window).Select(Function(p) p.Text))
                        Assert.True(Presets(Window).Single.Checked)
                        Assert.Equal("255", Window.tssbUser.Text)
                        Assert.StartsWith("「プリセット」の読み込み中にエラーが発生しました。", Messages.Single)
                    End Sub)
    End Sub

    <Fact>
    Public Sub SenderConsoleTypesRgbIntoTheFocusedWindow()
        ' Other stands for a different program that receives the keystrokes.
        Using Window As FormMain = Shown(New FormMain), Other As New Form
            ' FF0A141E is R 10, G 20, B 30, and selecting it makes it current.
            Window.lstMemo.Items.Add("FF0A141E")
            Window.lstMemo.SelectedIndex = 0
            ' The first click opens a single topmost FormSender and checks the button.
            Window.tsbSender.PerformClick()
            Dim Sender As FormSender = Application.OpenForms.OfType(Of FormSender).Single
            Assert.True(Sender.TopMost)
            Assert.True(Window.tsbSender.Checked)

            ' The other program: what its fields receive is logged as SendKeys writes it.
            Dim Received As New StringBuilder
            Dim Field As New TextBox
            ' Keystrokes are logged back in SendKeys notation; Keys.D0 to D9 are the codes 48 to
            ' 57, so ChrW turns them into the digits.
            AddHandler Field.KeyDown, Sub(s, e)
                                          Select Case e.KeyData
                                              Case Keys.Control Or Keys.A : Received.Append("^a")
                                              Case Keys.Tab : Received.Append("{TAB}")
                                              Case Keys.D0 To Keys.D9 : Received.Append(ChrW(e.KeyData))
                                          End Select
                                      End Sub
            Other.Controls.Add(Field)
            Shown(Other).Activate()
            Field.Focus()
            Sender.btnSend.PerformClick()
            ' Each channel is sent in decimal after a select-all, with a tab between fields.
            Assert.Equal("^a10{TAB}^a20{TAB}^a30", Received.ToString)

            ' A second click closes and disposes the sender and unchecks the button.
            Window.tsbSender.PerformClick()
            Assert.True(Sender.IsDisposed)
            Assert.False(Window.tsbSender.Checked)
            Window.tsbSender.PerformClick()
            ' Closing the sender window itself also unchecks the button.
            Application.OpenForms.OfType(Of FormSender).Single.Close()
            Assert.False(Window.tsbSender.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub InfoLinkPointsAtTheShippedReadme()
        Using Window As FormMain = Shown(New FormMain)
            Dim Link As LinkLabel.Link = Window.lnkInformation.Links(0)
            Assert.Equal("Colorist", Window.lnkInformation.Text.Substring(Link.Start, Link.Length))
            ' The link's data is the full path of readme.txt beside the program.
            Assert.Equal(Beside("readme.txt"), Link.LinkData)
            Assert.True(File.Exists(Beside("readme.txt")))
            ' Cancel answers the confirmation, so the document is not opened.
            Assert.Equal({"ドキュメントを表示します。" & vbCrLf & Beside("readme.txt")},
                         Answering(Sub() Raise(Window.lnkInformation, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Link)), Press("Cancel")))
        End Using
    End Sub
End Class
