' Main window of a color inspector: every KnownColor becomes a clickable ColorChip in a flow panel
' and is also filed into a Web or System combo, while the definition combo is bound straight to
' the panel's controls. Every way of picking a color (chips, combos, match list, memo list,
' palette sliders, color dialog, typed ARGB, sample-box blending) funnels into ColorReplace.
' ColorReplace syncs all those selectors, stores the color in picSampleBox.Tag and calls
' StatusRewrite, which renders the status-strip buttons as name, HTML code, number in the chosen
' base and a user format string. picSampleBox.Tag is the shared current color that most handlers
' read back. The memo list of 8-digit hex codes is loaded from and saved to a Shift_JIS file
' beside the executable, with a dirty flag checked on close, and format presets come from a CSV
' file read at startup.
Option Explicit On
Option Infer Off

Imports System.IO
Imports System.Text
Imports Microsoft.VisualBasic.FileIO
Imports System.Globalization.NumberStyles

Public Class FormMain

    '--------------------------------------------------------------------------------
    ' 定数
    '--------------------------------------------------------------------------------
    Private Const ENTER_STRING As String = "|↵|"        '改行の代替記号

    ''' <summary>
    ''' Gap in pixels left of the swatch and above and below it inside each owner-drawn list row;
    ''' DrawColorBoxItem also doubles it for the gap before the text.
    ''' </summary>
    Private Const COLOR_BOX_MARGIN As Integer = 2       '色スウォッチ表示の外枠幅
    ''' <summary>
    ''' Swatch width in pixels; the swatch height follows the row height instead.
    ''' </summary>
    Private Const COLOR_BOX_WIDTH As Integer = 8        '色スウォッチ表示の幅

    '--------------------------------------------------------------------------------
    ' インスタンス
    '--------------------------------------------------------------------------------
    Private SenderConsole As FormSender                 '送信コンソール

    ''' <summary>
    ''' Set only through MemoChanged, which also marks the memo group caption with "*";
    ''' FormMain_FormClosing reads it to decide whether to offer saving.
    ''' </summary>
    Private MemoChange As Boolean = False               'メモの変更を記録するフラグ
    ''' <summary>
    ''' Resolved against the application directory by both MemoLoad and MemoSave.
    ''' </summary>
    Private Const MEMO_FILE_NAME As String = "memo.dat" 'メモの保存用ファイル名

    ''' <summary>
    ''' Resolved against the application directory by PresetLoad; a missing file just means no
    ''' presets.
    ''' </summary>
    Private Const PRESET_FILE_NAME As String = "preset.csv" 'プリセット用ファイル名


    ''' <summary>
    ''' Builds all color lists, restores memo and presets, then makes the first ColorReplace call;
    ''' the sample color in picSampleBox.Tag stays unset until that final call.
    ''' </summary>
    Private Sub FormMain_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        '　タイトル・説明・アプリケーション情報等の設定
        With My.Application.Info
            Me.Text = .Title
            ' The link area is placed over the company-name part of this three-line text, found by
            ' IndexOf, and its LinkData is the readme path that lnkInformation_LinkClicked opens.
            Me.lnkInformation.Text = "Version " & .Version.ToString & vbCrLf & .Copyright & vbCrLf & .CompanyName
            '　[Reade me.txt]へのリンクを生成
            Me.lnkInformation.Links.Add(Me.lnkInformation.Text.IndexOf(.CompanyName), .CompanyName.Length, Path.Combine(My.Application.Info.DirectoryPath, "readme.txt"))
        End With
        ' Appends a legend of the {0}..{11} placeholders, in the same order as the arguments
        ' StatusRewrite passes to String.Format.
        tslEditArea.Text &= vbCrLf & _
                            "　{0} 改行" & _
                            "　{1} 名前" & _
                            "　{2} HTML名" & _
                            "　{3} ARGB" & vbCrLf & _
                            "　{4} 透明度" & _
                            "　{5} 赤" & _
                            "　{6} 緑" & _
                            "　{7} 青" & _
                            "　{8} 透明度[乗数]" & _
                            "　{9} 色相(HLS)" & _
                            "　{10} 彩度(HLS)" & _
                            "　{11} 輝度(明度:HLS)"


        '　コンボボックスの設定（項目の幅の設定）
        With cmbDefinitionColor
            ' Items are ColorChip objects, so DisplayMember "Text" supplies the text that
            ' ColorReplace later matches by assigning the combo's Text; the height matches the
            ' font because rows are painted by cmbColorList_DrawItem.
            .DisplayMember = "Text"
            .ItemHeight = .Font.Height
        End With
        With cmbWebColor
            .DisplayMember = "Text"
            .ItemHeight = .Font.Height
        End With
        With cmbSystemColor
            .DisplayMember = "Text"
            .ItemHeight = .Font.Height
        End With

        '　色一覧をカテゴリー分けしてコントロールのコレクションに追加
        Dim tmpChips As ColorChip
        Dim Category As String
        ' Layout and combo redraw are suspended while one chip per KnownColor name is added, so
        ' the panel and combos do not refresh after each insert.
        flpColorCollection.SuspendLayout()
        cmbWebColor.BeginUpdate()
        cmbSystemColor.BeginUpdate()
        For Each tmpName As String In [Enum].GetNames(GetType(KnownColor))

            ' Color.FromName gives a named color, so IsSystemColor below can split system colors
            ' from web colors.
            tmpChips = New ColorChip(Color.FromName(tmpName)) '塗る色を描くオブジェクトを生成
            Category = ""           'カテゴリー名（ツールチップ用）を初期化

            '　塗る色を描くオブジェクトをコレクションに追加
            flpColorCollection.Controls.Add(tmpChips)
            '　クリックイベントを登録
            AddHandler tmpChips.Click, AddressOf ColorChip_Click

            '　塗る色を描くオブジェクトをカテゴリー別にリストに追加
            If tmpChips.SpecimenColor.IsSystemColor Then
                ' The same ColorChip instance lives in the panel and in exactly one of the two
                ' category combos.
                cmbSystemColor.Items.Add(tmpChips)
                Category = "システム"
            Else
                cmbWebColor.Items.Add(tmpChips)
                Category = "Web"
            End If

            '　ツールチップを設定（ボックスに説明文を添える）
            ttpHint.SetToolTip(tmpChips, String.Format("[{1}]{0}Dec:{2:D}{0}Hex:{2:X8}", vbCrLf, Category, tmpChips.SpecimenColor.ToArgb))
        Next

        flpColorCollection.ResumeLayout()
        cmbWebColor.EndUpdate()
        ' Once updates resume, the definition combo is bound to flpColorCollection.Controls as its
        ' DataSource, so its items are the panel's chips in panel order with no second copy.
        cmbSystemColor.EndUpdate()

        '　コンボボックスにコレクションをAddなしでバインド
        cmbDefinitionColor.DataSource = flpColorCollection.Controls

        ' Memo rows are owner-drawn, so the row height is set from the font here.
        lstMemo.ItemHeight = lstMemo.Font.Height

        ' Memo entries must exist before the first ColorReplace so an unnamed start color could be
        ' found in the list.
        MemoLoad()

        ' May click a preset item, which runs StatusRewrite before any color is set.
        PresetLoad()


        '　初期処理！
        picSampleBox.BackColor = Color.Black
        ' The spinner's upper bound is the Nearness that the chip whose control name is "White"
        ' reports for black, rounded up; the chip is found by control name in the panel.
        Me.nudNearRange.Maximum = CDec(Math.Ceiling(CType(flpColorCollection.Controls("White"), ColorChip).Nearness(Color.Black)))
        ' Setting BackColor to black just above already ran picSampleBox_BackColorChanged; this
        ' call then fills Tag, the palette, the selections and the status strip for the first
        ' time.
        ColorReplace(Color.White)

    End Sub

    ''' <summary>
    ''' Yes saves and lets the form close unless MemoSave throws, No closes without saving, and
    ''' Cancel keeps the form open.
    ''' </summary>
    Private Sub FormMain_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        'フォームを閉じようとした時に、メモの書き込みを指示していない場合。
        If MemoChange Then
            Select Case MessageBox.Show("「覚え書き」が、変更されています。" & vbCrLf & "保存しますか？", Me.Text, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
                Case Windows.Forms.DialogResult.Yes
                    Try
                        MemoSave()
                    Catch ex As Exception
                        e.Cancel = True
                    End Try
                Case Windows.Forms.DialogResult.Cancel
                    e.Cancel = True
            End Select
        End If
    End Sub
    ''' <summary>
    ''' The confirmation defaults to Cancel (Button2); the link is marked visited only after
    ''' Process.Start has opened the readme path with its associated application.
    ''' </summary>
    Private Sub lnkInformation_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkInformation.LinkClicked
        '　クリックされたリンクを起動するようにユーザーに問い合わせる
        If MessageBox.Show("ドキュメントを表示します。" & vbCrLf & e.Link.LinkData, Me.Text, MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then

            Try
                System.Diagnostics.Process.Start(e.Link.LinkData)   '関連付けられたアプリケーションか、WEBブラウザを起動
                e.Link.Visited = True  'リンク先を訪問済とする
            Catch ex As Exception
                MessageBox.Show("表示に失敗しました。" & vbCrLf & vbCrLf & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Shared by all three combos; Index is -1 when there is no item to paint, such as an empty
    ''' edit area.
    ''' </summary>
    Private Sub cmbColorList_DrawItem(sender As System.Object, e As System.Windows.Forms.DrawItemEventArgs) Handles cmbDefinitionColor.DrawItem, cmbWebColor.DrawItem, cmbSystemColor.DrawItem
        If e.Index < 0 Then Exit Sub      '例外処理

        With CType(CType(sender, ComboBox).Items.Item(e.Index), ColorChip)
            Me.DrawColorBoxItem(.Text, .SpecimenColor, e)
        End With
    End Sub

    '　照合結果一覧用
    Private Sub lstMatchingResult_DrawItem(sender As System.Object, e As System.Windows.Forms.DrawItemEventArgs) Handles lstMatchingResult.DrawItem
        If e.Index < 0 Then Exit Sub      '例外処理（多分実行されることはない）

        With CType(CType(sender, ListBox).Items.Item(e.Index), ColorBrotherItem)

            Dim ColorBoxItemArgs As DrawItemEventArgs

            ' The copied args pass e.BackColor and e.ForeColor into the constructor's foreColor
            ' and backColor positions, so exact matches (0) and colors beyond the range spinner
            ' are painted with text and background exchanged, while in-range non-zero rows keep
            ' the normal colors.
            If .NearnessValue = 0 OrElse .NearnessValue > CDbl(Me.nudNearRange.Value) Then
                '近似の近さが境界値より遠い色の時は、文字と背景の色反転をしない処理をオーバーライドする
                ColorBoxItemArgs = New DrawItemEventArgs(e.Graphics, _
                                                         e.Font, _
                                                         e.Bounds, _
                                                         e.Index, _
                                                         e.State, _
                                                         e.BackColor, _
                                                         e.ForeColor)
            Else
                ColorBoxItemArgs = e
            End If

            ' Nearness is rounded half away from zero and right-aligned in three places, with "*"
            ' marking an exact match; 12.5 for AliceBlue gives "( 13) AliceBlue" and 0 for Red
            ' gives "(  0)*Red".
            DrawColorBoxItem(String.Format("({0,3:##0}){2}{1}", _
                                           System.Math.Round(.NearnessValue, MidpointRounding.AwayFromZero), _
                                           .ColorName, _
                                           IIf(.NearnessValue = 0, "*", " ")), _
                             Color.FromName(.ColorName), _
                             ColorBoxItemArgs)
        End With
    End Sub

    '　「覚え書き」一覧用
    Private Sub lstMemo_DrawItem(sender As System.Object, e As System.Windows.Forms.DrawItemEventArgs) Handles lstMemo.DrawItem
        If e.Index < 0 Then Exit Sub      '例外処理（多分実行されることはない）

        With CType(sender, ListBox)
            ' Memo items are 8-digit hex strings; Convert.ToInt32 with base 16 accepts values
            ' above 7FFFFFFF as negative integers, so "FF0000FF" becomes opaque blue through
            ' Color.FromArgb.
            Dim ARGBCode As String = .Items.Item(e.Index).ToString 'Itemから16進文字列の色コードを取り出す
            Dim TargetColor As Color = Color.FromArgb(Convert.ToInt32(ARGBCode, 16)) '16進文字列を数値にしてColor構造体に変換

            Me.DrawColorBoxItem(ARGBCode, TargetColor, e) 'ItemのIndexと一緒にメソッドを呼び出す
        End With
    End Sub

    ''' <summary>
    ''' ColorReplace sets these combos itself, which raises this event again; its InProcess guard
    ''' drops that nested call, and index -1 (cleared combo) is ignored here.
    ''' </summary>
    Private Sub cmbColorList_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbDefinitionColor.SelectedIndexChanged, cmbWebColor.SelectedIndexChanged, cmbSystemColor.SelectedIndexChanged
        With CType(sender, ComboBox)
            If .SelectedIndex > -1 Then
                ColorReplace(CType(.SelectedItem, ColorChip).SpecimenColor)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Turns the stored color name back into a named color, so ColorReplace takes its named-color
    ''' branch.
    ''' </summary>
    Private Sub lstMatchingResult_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles lstMatchingResult.SelectedIndexChanged
        With CType(sender, ListBox)
            If .SelectedIndex > -1 Then
                ColorReplace(Color.FromName(CType(.SelectedItem, ColorBrotherItem).ColorName))
            End If
        End With
    End Sub

    ''' <summary>
    ''' Attached to every chip with AddHandler in FormMain_Load.
    ''' </summary>
    Private Sub ColorChip_Click(sender As System.Object, e As System.EventArgs)
        ColorReplace(CType(sender, ColorChip).SpecimenColor)
    End Sub
    ''' <summary>
    ''' The list's Text is the selected hex string; Up is enabled only off the first row and Down
    ''' only off the last, which keeps btnMemoItemMove_Click inside the list bounds.
    ''' </summary>
    Private Sub lstMemo_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles lstMemo.SelectedIndexChanged
        With CType(sender, ListBox)
            If .SelectedIndex > -1 Then
                ColorReplace(Color.FromArgb(Int32.Parse(.Text, Globalization.NumberStyles.HexNumber)))
                btnUp.Enabled = (.SelectedIndex > 0)
                btnDown.Enabled = (.SelectedIndex < .Items.Count - 1)
                btnDelete.Enabled = True
            Else
                btnUp.Enabled = False
                btnDown.Enabled = False
                btnDelete.Enabled = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Stores the current color as an 8-digit uppercase hex code, so the same ARGB value can never
    ''' be stored twice.
    ''' </summary>
    Private Sub btnMemorize_Click(sender As System.Object, e As System.EventArgs) Handles btnMemorize.Click
        With Me.lstMemo
            Dim ARGBCode As String = CType(picSampleBox.Tag, Color).ToArgb.ToString("X8") 'HEX入力で色を登録する

            If .Items.Contains(ARGBCode) Then

                '　登録済の色の場合、覚え書きには追加せず表示をそこに移して終了する
                .Text = ARGBCode

            Else
                Try
                    '　未登録の色の場合、覚え書きに登録する
                    .Items.Add(ARGBCode)
                    ' Scrolls so the newly added last row is visible.
                    .TopIndex = .Items.Count - 1
                    Me.MemoChanged() '　覚え書きが変更されたことを報告
                Catch ex As SystemException
                    '　これ以上、登録できないぞ！

                    CType(sender, Button).Enabled = False   '「記憶」ボタンを使用不能にする
                    ' Any SystemException from adding is treated as the list being full; the
                    ' Memorize button stays disabled until btnDelete_Click turns it back on.
                    MessageBox.Show("これ以上記憶できません。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Catch ex As Exception
                    '　それ以外のエラー（予期しないものだからメッセージを表示）
                    MessageBox.Show("予期しない例外が発生しました。" & vbCrLf & vbCrLf & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        End With
    End Sub
    Private Sub btnDelete_Click(sender As System.Object, e As System.EventArgs) Handles btnDelete.Click
        With lstMemo
            If .SelectedIndex > -1 Then
                ' Removing the selected row clears the selection, which disables Up, Down and
                ' Delete through lstMemo_SelectedIndexChanged.
                .Items.RemoveAt(.SelectedIndex)
                Me.MemoChanged()    '　覚え書きが変更されたことを報告
                btnMemorize.Enabled = True
            End If
        End With
    End Sub
    Private Sub btnMemoItemMove_Click(sender As System.Object, e As System.EventArgs) Handles btnUp.Click, btnDown.Click
        With Me.lstMemo
            ' The button's Tag holds the step added to the selected index; the selected row and
            ' its neighbour swap places, and reselecting the moved row re-runs
            ' lstMemo_SelectedIndexChanged to refresh the button states.
            Dim tmpIndex As Integer = .SelectedIndex + CInt(CType(sender, Button).Tag)
            Dim tmpItem = .SelectedItem
            .Items.Item(.SelectedIndex) = .Items.Item(tmpIndex)
            .Items.Item(tmpIndex) = tmpItem
            .SelectedIndex = tmpIndex

            Me.MemoChanged() '　覚え書きが変更されたことを報告
        End With

    End Sub

    Private Sub PalletElement_ValueChanged(sender As Object, e As System.EventArgs) Handles pltAlpha.ValueChanged, pltRed.ValueChanged, pltGreen.ValueChanged, pltBlue.ValueChanged
        ' Each palette element reports a whole Color through ARGB; ColorReplace then writes it
        ' back to all four elements, and any ValueChanged this raises is dropped by the InProcess
        ' guard.
        ColorReplace(CType(sender, PalletElement).ARGB)
    End Sub

    Private Sub BackColorSetting_Click(sender As System.Object, e As System.EventArgs) Handles tsmBlack.Click, tsmWhite.Click, tsmPallet.Click
        With picSampleBox
            ' Choose is 1-based on the menu item's Tag: 1 picks black, 2 white and 3 the current
            ' sample color.
            .BackColor = CType(Choose(sender.tag, Color.Black, Color.White, CType(picSampleBox.Tag, Color)), Color)
        End With
    End Sub

    ''' <summary>
    ''' Keeps the four palette elements' backgrounds and the sample box tooltip in step with the
    ''' sample background.
    ''' </summary>
    Private Sub picSampleBox_BackColorChanged(sender As System.Object, e As System.EventArgs) Handles picSampleBox.BackColorChanged
        With CType(sender, PictureBox)
            pltAlpha.BackgroundColor = .BackColor
            pltRed.BackgroundColor = .BackColor
            pltGreen.BackgroundColor = .BackColor
            pltBlue.BackgroundColor = .BackColor
            ttpHint.SetToolTip(CType(sender, Control), String.Format("左クリック：合成色を取得{0}右クリック：背景色を変更{0}現在：{1}({2:X})", vbCrLf, .BackColor.Name, .BackColor.ToArgb))
        End With

    End Sub
    Private Sub picSampleBox_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles picSampleBox.Paint
        With CType(sender, PictureBox)
            Using SampleBrush As New SolidBrush(CType(.Tag, Color))
                ' The sample fill is inset 4 pixels left and right and 8 top and bottom, so a
                ' 100x40 box gets a 92x24 fill with the background showing around it and through
                ' any transparency.
                e.Graphics.FillRectangle(SampleBrush, Rectangle.Inflate(.ClientRectangle, -4, -8))
            End Using
        End With
    End Sub
    ''' <summary>
    ''' Computes the color actually seen on screen: start from the form's control color, alpha-blend
    ''' the background over it, then the sample over that. Example: black opaque background gives R
    ''' 0; a red sample with A 128 gives opacity 0.502 and R = 255 * 0.502 = 128; the result is
    ''' always opaque.
    ''' </summary>
    Private Sub picSampleBox_Click(sender As System.Object, e As System.EventArgs) Handles picSampleBox.Click

        Dim Opacity As Double
        Dim R, G, B As Integer

        '　フォーム背景をベースに計算
        With SystemColors.Control
            R = .R : G = .G : B = .B
        End With

        '　背景色、範例色の順にベースカラーと合成
        For Each tmpColor As Color In New Color() {picSampleBox.BackColor, CType(picSampleBox.Tag, Color)}
            Opacity = tmpColor.A / 255
            R = CInt((tmpColor.R - R) * Opacity + R)
            G = CInt((tmpColor.G - G) * Opacity + G)
            B = CInt((tmpColor.B - B) * Opacity + B)
        Next

        ColorReplace(Color.FromArgb(255, R, G, B))

    End Sub

    Private Sub btnEditDialog_Click(sender As Object, e As System.EventArgs) Handles btnEditDialog.Click

        With cdlColorEditor
            '　覚え書きから、カスタムカラーに16色分登録する
            Dim Codes As New List(Of Integer)

            ' Feeds memo entries into the dialog's custom colors, stopping early when the memo
            ' runs out.
            For Idx As Integer = 0 To 16
                If Idx = lstMemo.Items.Count Then Exit For
                ' ColorDialog custom colors are 0x00BBGGRR integers, so red and blue are swapped
                ' and alpha dropped by ColorCodeReverses.
                Codes.Add(ColorCodeReverses(Convert.ToInt32(CStr(lstMemo.Items(Idx)), 16)))
            Next

            ' The dialog starts on the current color; on OK its result goes through ColorReplace
            ' like any other pick.
            .Color = CType(picSampleBox.Tag, Color)
            .CustomColors = Codes.ToArray
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                ColorReplace(.Color)
            End If
        End With
    End Sub

    Private Sub btnReverse_Click(sender As Object, e As System.EventArgs) Handles btnReverse.Click
        With CType(picSampleBox.Tag, Color)
            ' Inverts each channel and keeps alpha; (10, 200, 255) becomes (245, 55, 0).
            ColorReplace(Color.FromArgb(.A, 255 - .R, 255 - .G, 255 - .B))
        End With
    End Sub
    Private Sub btnComplementary_Click(sender As Object, e As System.EventArgs) Handles btnComplementary.Click
        With CType(picSampleBox.Tag, Color)
            '　最大値と最小値の和から各成分を引いて補色を作る
            Dim Total As Integer = CInt(Math.Max(Math.Max(.R, .G), .B)) + CInt(Math.Min(Math.Min(.R, .G), .B))
            ' Each channel lies between min and max, so max + min - channel also stays within
            ' 0..255. Example: (200, 50, 100) gives total 250 and the result (50, 200, 150), with
            ' alpha kept.
            ColorReplace(Color.FromArgb(.A, Total - .R, Total - .G, Total - .B))
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds the match list with one ColorBrotherItem per chip in the definition combo, holding
    ''' that chip's Nearness to the current sample color.
    ''' </summary>
    Private Sub btnMatching_Click(sender As Object, e As System.EventArgs) Handles btnMatching.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        With lstMatchingResult
            .BeginUpdate()
            .Items.Clear()
            For Each tmpColor As ColorChip In cmbDefinitionColor.Items
                .Items.Add(New ColorBrotherItem With {.ColorName = tmpColor.SpecimenColor.Name, _
                                                      .NearnessValue = tmpColor.Nearness(CType(Me.picSampleBox.Tag, Color))})
            Next
            ' ArrayList.Adapter wraps the ListBox item collection so it can be sorted in place
            ' with ColorBrotherSorter.
            With System.Collections.ArrayList.Adapter(.Items)
                .Sort(New ColorBrotherSorter) '　照合結果は、近さの順に並べる
            End With
            ' FindStringExact returns -1 when no row's text equals the definition combo text, such
            ' as for an unnamed color, which leaves nothing selected.
            .SelectedIndex = .FindStringExact(Me.cmbDefinitionColor.Text)

            '処理が終ったら、結果を見られるようスイッチ！
            Me.tabListIndex.SelectTab(Me.tabMatchingResult)
            .EndUpdate()
        End With
    End Sub
    Private Sub nudNearRange_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles nudNearRange.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the range spinner reruns matching so the new limit shows in the row colors.
            btnMatching.PerformClick()
            e.SuppressKeyPress = False
        End If
    End Sub

    Private Sub CodeSwitch_Click(sender As Object, e As System.EventArgs) Handles tsmNameOnly.Click, tsmNamePlus.Click
        ' Only one code style is checked at a time; the status text is then redrawn in that style.
        Me.CheckMarkSwitcher(Me.tssbCode.DropDownItems, CType(sender, ToolStripMenuItem))
        Me.StatusRewrite()
    End Sub
    Private Sub HtmlSwith_Click(sender As Object, e As System.EventArgs) Handles tsmNatural.Click, tsmUpper.Click, tsmLower.Click
        ' Only one HTML letter-case option is checked at a time before redrawing.
        Me.CheckMarkSwitcher(Me.tssbHtml.DropDownItems, CType(sender, ToolStripMenuItem))
        Me.StatusRewrite()
    End Sub

    Private Sub BaseSwitch_Click(sender As Object, e As System.EventArgs) Handles tsmBase2.Click, tsmBase8.Click, tsmBase10.Click, tsmBase16.Click
        Me.CheckMarkSwitcher(Me.tssbNumerical.DropDownItems, CType(sender, ToolStripMenuItem))
        ' Any ARGB text still in the input box is applied now and read in the newly checked base,
        ' since tsmOK_Click looks up the checked base item.
        Me.tsmOK.PerformClick()
        Me.StatusRewrite()

        '基数の変更に合わせてパレットArgb欄の表示・非表示を設定する
        If sender Is tsmBase10 Then
            ' Palette number boxes show decimal only for base 10; bases 2, 8 and 16 all show
            ' hexadecimal there.
            pltAlpha.nudValue.Hexadecimal = False
            pltRed.nudValue.Hexadecimal = False
            pltGreen.nudValue.Hexadecimal = False
            pltBlue.nudValue.Hexadecimal = False
        Else
            pltAlpha.nudValue.Hexadecimal = True
            pltRed.nudValue.Hexadecimal = True
            pltGreen.nudValue.Hexadecimal = True
            pltBlue.nudValue.Hexadecimal = True
        End If
    End Sub
    Private Sub tssbNumerical_DropDownOpening(sender As Object, e As System.EventArgs) Handles tssbNumerical.DropDownOpening
        ' Clearing the box each time the menu opens means tsmOK_Click only applies text typed
        ' during this opening.
        Me.tstInputARGB.Text = ""
    End Sub

    ''' <summary>
    ''' Reads the typed text in the checked base; "FFFF0000" in base 16 and "-65536" in base 10 both
    ''' give opaque red. Bad digits or overflow end in the invalid-value message.
    ''' </summary>
    Private Sub tsmOK_Click(sender As Object, e As System.EventArgs) Handles tsmOK.Click
        If Me.tstInputARGB.Text <> "" Then
            If MessageBox.Show("入力されたARGB値をパレットに反映します。", Me.Text, MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.OK Then
                Dim IntegerBase As Integer
                Try
                    Select Case True
                        Case tsmBase2.Checked
                            IntegerBase = 2
                        Case tsmBase8.Checked
                            IntegerBase = 8
                        Case tsmBase10.Checked
                            IntegerBase = 10
                        Case tsmBase16.Checked
                            IntegerBase = 16
                    End Select
                    ColorReplace(Color.FromArgb(Convert.ToInt32(Me.tstInputARGB.Text, IntegerBase)))
                Catch ex As Exception
                    MessageBox.Show("ARGB値が、無効です。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        End If
    End Sub

    Private Sub tsmEdit_DropDownClosed(sender As Object, e As System.EventArgs) Handles tsmEdit.DropDownClosed
        ' The format box is checked only when the Edit menu closes, and only if the user typed
        ' into it.
        If Me.tstFormat.Modified Then

            If MessageBox.Show("入力された書式に変更します。", Me.Text, MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.OK Then

                ' Passing Nothing unchecks every preset, because the typed format now differs from
                ' all of them.
                Me.CheckMarkSwitcher(Me.tssbUser.DropDownItems, Nothing)
                FormatDecide()
                Me.StatusRewrite()
            Else
                ' Cancel restores the last committed format, which FormatDecide and
                ' PresetItem_Click keep in Tag.
                Me.tstFormat.Text = CStr(Me.tstFormat.Tag)
            End If

            Me.tstFormat.Modified = False
        End If
    End Sub

    '　これを「天才」と言わずして何と言おう
    Private Sub TextInput_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tstInputARGB.KeyDown, tstFormat.KeyDown

        Select Case e.KeyCode
            Case Keys.Enter

                With CType(sender, ToolStripTextBox) '呼び出し元がテキストボックス

                    '　エンターキーで「OK」ボタン押下
                    Dim NextControl As ToolStripMenuItem
                    ' Enter clicks the menu item directly below the text box in its owner's
                    ' dropdown, which must be a ToolStripMenuItem for the cast to work.
                    NextControl = CType(CType(.OwnerItem, ToolStripMenuItem).DropDown.GetNextItem(CType(sender, ToolStripItem), ArrowDirection.Down), ToolStripMenuItem)
                    NextControl.PerformClick()

                    e.SuppressKeyPress = True

                End With

            Case Keys.A
                ' Ctrl+A selects all text in the box, and the key press is suppressed.
                If e.Control Then
                    CType(sender, ToolStripTextBox).SelectAll()

                    e.SuppressKeyPress = True
                End If
        End Select

    End Sub


    ''' <summary>
    ''' Attached to each preset item built by PresetLoad; the item's Tag holds the preset's format
    ''' string.
    ''' </summary>
    Private Sub PresetItem_Click(sender As Object, e As System.EventArgs)

        Me.CheckMarkSwitcher(Me.tssbUser.DropDownItems, CType(sender, ToolStripMenuItem))

        With CType(sender, ToolStripMenuItem)
            Me.tssbUser.ToolTipText = "プリセット：" & .Text & vbCrLf & "※クリックでコピーできます。"

            '　プリセットをセット
            Me.tstFormat.Text = CStr(.Tag)
            Me.tstFormat.Tag = .Tag '　一度ENTERキーでテキストを確定させないと、TAGが変わらないのを逆用
        End With

        StatusRewrite()
    End Sub
    Private Sub StatusButton_ButtonClick(sender As Object, e As System.EventArgs) Handles tssbCode.ButtonClick, tssbHtml.ButtonClick, tssbNumerical.ButtonClick, tssbUser.ButtonClick
        '　ボタンに書かれた文字列をクリップボードに格納

        'sender.Text : ボタンに描かれている文字列
        '  表示では改行が代替文字列 ENTER_STRING に、"&" が "&&" になっているので、
        '  元に戻してクリップボードにコピーする
        Clipboard.SetText(sender.text.Replace(ENTER_STRING, vbCrLf).Replace("&&", "&"))

        ' Audible confirmation that the button text was copied.
        Beep()
    End Sub

    Private Sub tsbSender_Click(sender As Object, e As System.EventArgs) Handles tsbSender.Click

        ' Toggles the sender console: a new FormSender, given this form, is made when none is
        ' open, otherwise the open one is closed.
        If SenderConsole Is Nothing OrElse SenderConsole.IsDisposed Then
            SenderConsole = New FormSender(Me)
            SenderConsole.Show()
        Else
            SenderConsole.Close()
        End If

    End Sub

    '--------------------------------------------------------------------------------
    ' Function
    '--------------------------------------------------------------------------------
    ''' <summary>
    ''' 覚え書き・定義色・近似色一覧の項目を描く
    ''' </summary>
    ''' <param name="Text"></param>
    ''' <param name="BoxColor"></param>
    ''' <param name="e"></param>
    Private Sub DrawColorBoxItem(Text As String, BoxColor As Color, e As DrawItemEventArgs)

        ' Layout for a 16-pixel row: swatch 8x12 at X+2 and Y+2, drawn as a 7x11 rectangle because
        ' DrawRectangle's outline adds one pixel, and text starting at X+12 centred on the font
        ' height.
        e.DrawBackground()  '項目の範囲をBackColorで塗る

        Dim Points As Point     '文字列の描き始め位置を格納する
        Dim BoxRect As Rectangle ' 「色スウォッチ」を描く四角形を格納する
        Dim BoxSize As Size     '「色スウォッチ」のサイズを格納する


        With e.Bounds

            BoxSize = New Size(COLOR_BOX_WIDTH, .Height - (COLOR_BOX_MARGIN * 2)) '      「色スウォッチ」のサイズを取得

            '　「色スウォッチ」の描画場所を取得
            BoxRect = New Rectangle(.X + COLOR_BOX_MARGIN, _
                                    .Y + (.Height - BoxSize.Height) \ 2, _
                                    BoxSize.Width - 1, _
                                    BoxSize.Height - 1)
            '　文字列の描き始め位置を取得
            Points = New Point(.X + BoxSize.Width + (COLOR_BOX_MARGIN * 2), _
                               .Y + (.Height - e.Font.Height) \ 2)
        End With

        '　項目の前について「色スウォッチ」を描く
        Using BoxBrush As New SolidBrush(BoxColor), TextBrush As New SolidBrush(e.ForeColor)
            With e.Graphics
                .FillRectangle(BoxBrush, BoxRect) '色見本を描く
                .DrawRectangle(Pens.Black, BoxRect)   '周りを線で囲む
                '　文字列を描く，フォーカス矩形を付ける
                .DrawString(Text, e.Font, TextBrush, Points)
            End With
        End Using

        e.DrawFocusRectangle() '　項目全体にフォーカス矩形を描く
    End Sub

    ''' <summary>
    ''' 色サンプル一覧の、選ばれているボックスの色反転を制御する
    ''' </summary>
    ''' <param name="ChoiceColorChip">色スライダ</param>
    Private Sub CollectionSelectChange(ChoiceColorChip As ColorChip)
        ' The panel's Tag holds the chip currently shown as selected; it is cleared before the new
        ' chip is marked, and Nothing leaves no chip selected.
        With flpColorCollection
            .SuspendLayout()
            '　変更前の選択があればそれをデスレクト
            If .Tag IsNot Nothing Then
                CType(.Tag, ColorChip).Selected = False
                .Tag = Nothing
            End If
            '　選択した色スライダをセレクト
            If ChoiceColorChip IsNot Nothing Then
                ChoiceColorChip.Selected = True
                .Tag = ChoiceColorChip
                .ScrollControlIntoView(ChoiceColorChip) '表示領域へスクロール（コンボボックス選択時）
            End If
            .ResumeLayout()
            ' Forces layout right away so the selected chip's changed look shows without waiting.
            .PerformLayout()
        End With
    End Sub

    ''' <summary>
    ''' メニューの排他処理
    ''' </summary>
    ''' <param name="MenuObject"></param>
    ''' <param name="NewCheckItem"></param>
    Private Sub CheckMarkSwitcher(ByRef MenuObject As ToolStripItemCollection, ByRef NewCheckItem As ToolStripMenuItem)
        '　MenuObjectの中身にType：ToolStripMenuItemがある場合、Checkedを解除する
        For Each tmpObj As ToolStripItem In MenuObject
            ' Only items whose exact type is ToolStripMenuItem are touched, so text boxes and
            ' separators in the same dropdown are skipped; NewCheckItem Nothing unchecks them all.
            If tmpObj.GetType Is GetType(ToolStripMenuItem) Then
                CType(tmpObj, ToolStripMenuItem).Checked = (tmpObj Is NewCheckItem)
            End If
        Next
    End Sub

    ''' <summary>
    ''' ユーザ設定の書式を決定する
    ''' </summary>
    Private Sub FormatDecide()
        ' A non-empty format is kept as typed; an empty one is replaced by a sample in which
        ' doubled braces print literally, so "{{1}}:色名({1})" shows as "{1}:色名(Red)".
        If tstFormat.Text <> "" Then
            tssbUser.ToolTipText = "ユーザ設定" & vbCrLf & "※クリックでコピーできます。"
        Else
            tstFormat.Text = "{{0}}:改行{0}" & _
                             "{{1}}:色名({1})" & _
                             "　{{2}}:HTMLカラー({2})" & _
                             "　{{3}}:ARGB({3}){0}" & _
                             "{{4}}:透明度({4})" & _
                             "　{{5}}:赤({5})" & _
                             "　{{6}}:緑({6})" & _
                             "　{{7}}:青({7}){0}" & _
                             "{{8}}:透明度[乗数]({8})" & _
                             "　{{9}}:色相({9})" & _
                             "　{{10}}:彩度({10})" & _
                             "　{{11}}:明度({11}){0}以上"
            tssbUser.ToolTipText = "ユーザ書式：サンプル" & vbCrLf & "書式を作成することができます。"
        End If
        ' Tag holds the committed format that tsmEdit_DropDownClosed restores on Cancel.
        tstFormat.Tag = tstFormat.Text
    End Sub
    Private Sub ColorReplace(NewColor As Color)
        ' Setting combo text, list selections and palette values below raises events that call
        ' ColorReplace again; the static flag makes those nested calls return at once, so only the
        ' outermost call updates everything.
        Static InProcess As Boolean = False

        If InProcess Then Exit Sub
        InProcess = True

        ' Only colors made from a name or KnownColor count as named; a FromArgb color with the
        ' same values as Red takes the unnamed branch.
        If NewColor.IsNamedColor Then
            '定義されている色
            cmbDefinitionColor.Text = NewColor.ToKnownColor.ToString
            ' The definition combo Text was just set to the known-color name, which selects the
            ' matching chip; the category combo and tab follow it.
            Select Case True
                Case NewColor.IsSystemColor
                    'システム色の場合
                    cmbWebColor.SelectedIndex = -1
                    cmbSystemColor.Text = cmbDefinitionColor.Text
                    tabListIndex.SelectTab(tabSystem)
                Case Else
                    'それ以外の定義されている色の場合
                    cmbWebColor.Text = cmbDefinitionColor.Text
                    cmbSystemColor.SelectedIndex = -1
                    tabListIndex.SelectTab(tabWeb)
            End Select
            With lstMatchingResult
                .SelectedIndex = .FindStringExact(cmbDefinitionColor.Text)
            End With

            ' The chip selected in the definition combo becomes the highlighted chip in the panel.
            CollectionSelectChange(CType(cmbDefinitionColor.SelectedItem, ColorChip))

            ' Memo entries are hex codes and load as unnamed colors, so a named color never
            ' matches one.
            lstMemo.SelectedIndex = -1
        Else
            '定義されていない色
            cmbDefinitionColor.SelectedIndex = -1
            cmbSystemColor.SelectedIndex = -1
            cmbWebColor.SelectedIndex = -1
            lstMatchingResult.SelectedIndex = -1

            tabListIndex.SelectTab(tabDefinition)
            CollectionSelectChange(Nothing)

            With lstMemo
                ' Selects the memo row with the same 8-digit hex code, or clears the selection
                ' when the code is not stored.
                .SelectedIndex = .Items.IndexOf(NewColor.ToArgb.ToString("X8"))
            End With
        End If

        pltAlpha.ARGB = NewColor
        pltRed.ARGB = NewColor
        pltGreen.ARGB = NewColor
        pltBlue.ARGB = NewColor

        With Me.picSampleBox
            ' Tag becomes the current color read by painting, memorizing, the dialog, matching and
            ' StatusRewrite; Refresh repaints the sample at once.
            .Tag = NewColor
            .Refresh()
        End With

        StatusRewrite()

        InProcess = False

    End Sub
    Private Sub StatusRewrite()
        ' Tag is still Nothing while PresetLoad runs during FormMain_Load, because
        ' ColorReplace(White) comes after it. A preset click at that point only sets the format.
        If picSampleBox.Tag Is Nothing Then Exit Sub

        ' Builds the four status-strip button texts from the current color and the checked menu
        ' options.
        Dim TmpColor As Color = CType(picSampleBox.Tag, Color)
        Dim HTMLCode As String
        Dim CodePrefix As String

        CodePrefix = ""

        ' With the name-plus option, Red shows as "Color.Red" and system colors get
        ' "SystemColors."; unnamed colors keep their bare hex Name such as "ff102030".
        If tsmNamePlus.Checked Then
            If TmpColor.IsSystemColor Then
                CodePrefix = "SystemColors."
            ElseIf TmpColor.IsKnownColor Then
                CodePrefix = "Color."
            End If
        End If

        tssbCode.Text = CodePrefix & TmpColor.Name

        ' The case options are applied to whatever ToHtml returns, whether a color name or a
        ' #RRGGBB code.
        HTMLCode = ColorTranslator.ToHtml(TmpColor)
        Select Case True
            Case tsmLower.Checked : tssbHtml.Text = HTMLCode.ToLower
            Case tsmUpper.Checked : tssbHtml.Text = HTMLCode.ToUpper
            Case Else : tssbHtml.Text = HTMLCode
        End Select

        ' Bases 2, 8 and 16 print the 32-bit two's-complement pattern while base 10 prints the
        ' signed value: opaque white (-1) gives "ffffffff" in base 16 but "-1" in base 10.
        Select Case True
            Case tsmBase2.Checked
                tssbNumerical.Text = Convert.ToString(TmpColor.ToArgb, 2)
            Case tsmBase8.Checked
                tssbNumerical.Text = Convert.ToString(TmpColor.ToArgb, 8)
            Case tsmBase10.Checked
                tssbNumerical.Text = Convert.ToString(TmpColor.ToArgb, 10)
            Case tsmBase16.Checked
                tssbNumerical.Text = Convert.ToString(TmpColor.ToArgb, 16)
        End Select

        ' {8} is alpha over 255 as Single (A 128 gives 0.5019608); {9} is hue in degrees and {10},
        ' {11} are fractions 0 to 1. "&" is doubled so it does not become a mnemonic, and line
        ' breaks become ENTER_STRING, both undone by StatusButton_ButtonClick.
        Try
            '　書式の部分にさしこんで表示するユーザ設定
            '     {0} 改行
            '     {1} 色名
            '     {2} HTML色名
            '     {3} ARGB
            '     {4} 透明度
            '     {5} 赤
            '     {6} 緑
            '     {7} 青
            '     {8} 透明度[乗数]
            '     {9} 色相
            '     {10} 彩度
            '     {11} 明度
            tssbUser.Text = String.Format(tstFormat.Text, vbCrLf, TmpColor.Name, HTMLCode, TmpColor.ToArgb, TmpColor.A, TmpColor.R, TmpColor.G, TmpColor.B, CSng(TmpColor.A / 255), TmpColor.GetHue, TmpColor.GetSaturation, TmpColor.GetBrightness).Replace("&", "&&").Replace(vbCrLf, ENTER_STRING)
        Catch ex As Exception
            ' Unbalanced braces or an index above 11 make String.Format throw, and the button then
            ' shows this error text instead.
            tssbUser.Text = "エラー：書式が不正です。"
            Debug.Print("Status書式不正！")
        End Try

    End Sub

    ''' <summary>
    ''' 覚え書きが変更されたことを印す
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub MemoChanged()
        ' Only the first change appends "*" to the memo group caption, so repeated edits do not
        ' stack marks.
        If MemoChange = False Then
            MemoChange = True
            With grpMemo
                .Text &= "*"
            End With
        End If
    End Sub
    ''' <summary>
    ''' 赤と青を入れ換えたコードを提示する
    ''' </summary>
    ''' <param name="Code"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ColorCodeReverses(Code As Integer) As Integer
        ' Swaps the red and blue bytes and drops alpha: &HFF112233 gives &H330000 Or &H2200 Or
        ' &H11 = &H332211.
        Dim BlueNoShiftCode As Integer = (Code And &HFF) << 16
        Dim GreenNoShiftCode As Integer = Code And &HFF00
        Dim RedNoShiftCode As Integer = (Code And &HFF0000) >> 16

        Return BlueNoShiftCode Or GreenNoShiftCode Or RedNoShiftCode
    End Function

    ''' <summary>
    '''  覚え書き情報を読み込む
    ''' </summary>
    Private Sub MemoLoad()
        ' A missing file is silently skipped. Each non-blank line is read as hex and stored as 8
        ' uppercase digits, so "ff" becomes "000000FF"; bad or too-long lines are collected and
        ' reported together after loading, and duplicate lines are added as they stand.
        Dim FilePath As String

        FilePath = Path.Combine(My.Application.Info.DirectoryPath, MEMO_FILE_NAME)

        Try
            If File.Exists(FilePath) = True Then
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                '読み込み（名工！）
                Dim Codes As String() = File.ReadAllLines(FilePath, Encoding.GetEncoding("shift_jis"))
                Dim ErrorMessage As String = ""

                With lstMemo
                    .BeginUpdate()

                    For Each ARGBCode As String In Codes

                        Try
                            If ARGBCode <> "" Then
                                .Items.Add(Convert.ToInt32(ARGBCode, 16).ToString("X8"))
                            End If
                        Catch ex As Exception
                            ErrorMessage &= String.Format("""{0}""・・・{1}", ARGBCode, ex.Message) & vbCrLf
                        End Try
                    Next

                    .EndUpdate()

                    If ErrorMessage <> "" Then
                        MessageBox.Show(String.Format("「覚え書き」の復元中にエラーが発生しました。読み飛ばして起動を継続します。{0}※記述は、1行1色, Integer型(32bit), 16進数表記でなければなりません。{0}{0}{1}", _
                                                      vbCrLf, ErrorMessage), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End With
            End If
        Catch ex As Exception
            MessageBox.Show("「覚え書き」の読み込み中に予期しないエラーが発生しました。" & vbCrLf & vbCrLf & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    '''  覚え書き情報を保存する
    ''' </summary>
    Private Sub MemoSave()
        ' Overwrites the file with one memo code per line; after showing its message, a failure is
        ' passed on to the caller.
        Dim FilePath As String

        FilePath = Path.Combine(My.Application.Info.DirectoryPath, MEMO_FILE_NAME)

        Try
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            '書き込み（先生！）
            Using SaveFile As New StreamWriter(FilePath, False, Encoding.GetEncoding("shift_jis"))
                Dim Line As String

                For Each Line In lstMemo.Items
                    SaveFile.WriteLine(Line)
                Next

            End Using
        Catch ex As Exception
            MessageBox.Show("「覚え書き」の保存中にエラーが発生しました。" & vbCrLf & vbCrLf & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Rethrown so FormMain_FormClosing can cancel the close and keep the unsaved memo.
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Each CSV row gives a marker, menu text, format string and tooltip; "/" marks a comment row
    ''' and "!" marks the preset to start with, the last one winning. A row with fewer than four
    ''' fields throws, which stops reading but keeps the presets already added.
    ''' </summary>
    Public Sub PresetLoad()
        Dim FilePath As String
        Dim Fields As String()
        Dim Buff As ToolStripMenuItem
        Dim CurrentPreset As ToolStripMenuItem = Nothing
        Dim NewFormatIndex As Integer

        tssbUser.DropDown.SuspendLayout()

        FilePath = Path.Combine(My.Application.Info.DirectoryPath, PRESET_FILE_NAME)
        Try
            If File.Exists(FilePath) = True Then
                ' TextFieldParser handles quoted fields, so a format may contain commas when
                ' quoted.
                Using PresetFile As New TextFieldParser(FilePath, Encoding.GetEncoding("shift_jis")) With {.Delimiters = New String() {","}}

                    Do Until PresetFile.EndOfData
                        Fields = PresetFile.ReadFields
                        '1カラム目が「/」の場合、コメントとする
                        If Fields(0) <> "/" Then
                            Buff = New ToolStripMenuItem(Fields(1), Nothing, AddressOf PresetItem_Click)
                            With Buff
                                '3カラム目を書式文字列：Tagに格納
                                .Tag = Fields(2)
                                '4カラム目をツールチップ：Tooltiptextに格納 
                                .ToolTipText = Fields(3)
                            End With
                            '作ったメニューにボタンを追加
                            tssbUser.DropDownItems.Add(Buff)
                            '1カラム目がエクスクラメーションマークの場合、このアイテムを初期処理で選択すべきアイテムとする
                            If Fields(0) = "!" Then CurrentPreset = Buff
                        End If
                    Loop

                End Using
            End If
        Catch ex As Exception
            MessageBox.Show("「プリセット」の読み込み中にエラーが発生しました。" & vbCrLf & vbCrLf & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        tssbUser.DropDown.ResumeLayout()

        If CurrentPreset Is Nothing Then
            '　ロード後、初期処理にて選択すべきアイテムが無い場合
            NewFormatIndex = tssbUser.DropDownItems.IndexOf(tssPreset) + 1
            If tssbUser.DropDownItems.Count > NewFormatIndex Then
                '　プリセットアイテムが一つ以上ある時は、一番上を採用する
                tssbUser.DropDownItems(NewFormatIndex).PerformClick()
            Else
                '　プリセットが一つもない時は、書式デフォルト、[ユーザー設定]セパレータを非表示
                Me.FormatDecide()
                tssPreset.Visible = False
            End If
        Else
            CurrentPreset.PerformClick()
        End If

    End Sub
End Class
