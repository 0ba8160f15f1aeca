' Keeps a color picker, HSV and RGB numeric fields, a sample box and a clipboard button showing
' the same color. When the picker raises HSVChanged, its color is copied into the sample, all six
' numeric fields and the button text. Edits to the numeric fields are passed back to the picker
' through SetHSV or SetRGB. ChangingFlag stops the field updates made during that copy from
' calling back into the picker. Hex text can be pasted in from the clipboard, and the current
' value, with or without alpha, copied out through the button's Tag.
Option Explicit On
Option Infer Off

Public Class Form1
#Region "私用フィールド"
    '' <summary>更新中フラグ</summary>
    Private ChangingFlag As Boolean = False
    '' <summary>出力文字列</summary>
    Private Output As String = "{0}"
#End Region

#Region "フォームのイベント処理..."
    '' <summary>起動時処理</summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text &= " Ver." & My.Application.Info.Version.ToString()
        '' リンク設定
        Me.lnkDocument.Links.Add(0, lnkDocument.Text.Length, IO.Path.Combine(My.Application.Info.DirectoryPath, "./HSV_Spaceman_readme.txt"))
        '' ボタン用設定
        Output = btnToClipboard.Text.Replace("FF000000", "{0}")
        PrintARGB(hsvColorPicker.GetRGB().ToArgb())
    End Sub

    '' <summary>クリップボードから取得</summary>
    Private Sub btnFromClipboard_Click(sender As Object, e As EventArgs) Handles btnFromClipboard.Click
        '' 取得
        Dim ARGB As String = Clipboard.GetText()

        ' Empty clipboard text is ignored without a message.
        If Not ARGB = "" Then
            ' After lowercasing and stripping &h, 0x and #, the text is parsed as hex and ORed
            ' with opaque black to force alpha FF; "ff8000" becomes &HFFFF8000, giving R=255,
            ' G=128, B=0. Non-hex text or more than 8 digits makes Convert throw, which the Catch
            ' reports.
            Try
                '' 16進数文字列整形
                ARGB = ARGB.ToLower().Replace("&h", "").Replace("0x", "").Replace("#", "")
                '' 16進数->Integer変換(不透明)
                Dim Val As Integer = Convert.ToInt32(ARGB, 16) Or Color.Black.ToArgb
                '' RGB値に変換
                Dim rgbColor As Color = Color.FromArgb(Val)
                '' ポストに投函
                hsvColorPicker.SetRGB(rgbColor.R, rgbColor.G, rgbColor.B)
                '' お気持ち
                Beep()
            Catch ex As Exception
                ' Shows the stripped, lowercased string rather than the raw clipboard text.
                MessageBox.Show("ARGB値が、無効です。" & vbCrLf & vbCrLf &
                                """" & ARGB & """", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
#End Region

#Region "項目の値変更"
    '' <summary>色選択オブジェクト変更時の処理</summary>
    Private Sub hsvColorPicker_HSVChanged(sender As Object, e As EventArgs) Handles hsvColorPicker.HSVChanged
        '' 更新中ならイベントは飲み込む
        If ChangingFlag Then Exit Sub
        ' Set before the numeric fields are written so their ValueChanged handlers exit early
        ' instead of sending values back to the picker.
        ChangingFlag = True
        '' 色再設定
        picSample.BackColor = hsvColorPicker.GetRGB()
        picSample.Refresh()

        '' HSVを再設定
        With hsvColorPicker
            ' NumericUpDown.Value throws if the value lies outside the control's Minimum to
            ' Maximum range.
            nudHue.Value = CDec(.Hue)
            nudSaturation.Value = CDec(.Saturation)
            nudValue.Value = CDec(.Value)
        End With
        '' 表示更新
        nudHue.Refresh()
        nudSaturation.Refresh()
        nudValue.Refresh()

        '' RGBを再設定
        With picSample.BackColor
            ' RGB is read from the sample's BackColor, which was just set from GetRGB.
            nudRed.Value = CDec(.R)
            nudGreen.Value = CDec(.G)
            nudBlue.Value = CDec(.B)
            '' 表示更新
            nudRed.Refresh()
            nudGreen.Refresh()
            nudBlue.Refresh()
            '' 出力文字列
            PrintARGB(.ToArgb())
        End With
        '' 更新終了
        ChangingFlag = False
    End Sub

    '' <summary>HSVコントロール値変更</summary>
    Private Sub nudHSV_ValueChanged(sender As Object, e As EventArgs) Handles nudHue.ValueChanged,
        nudSaturation.ValueChanged, nudValue.ValueChanged
        '' 更新中ならイベントは飲み込む
        If ChangingFlag Then Exit Sub
        '' 色変更
        hsvColorPicker.SetHSV(Convert.ToSingle(nudHue.Value), Convert.ToSingle(nudSaturation.Value), Convert.ToSingle(nudValue.Value))
    End Sub

    '' <summary>RGBコントロール値変更</summary>
    Private Sub nudRGB_ValueChanged(sender As Object, e As EventArgs) Handles nudRed.ValueChanged,
        nudGreen.ValueChanged, nudBlue.ValueChanged
        '' 更新中ならイベントは飲み込む
        If ChangingFlag Then Exit Sub

        '' 色変更
        hsvColorPicker.SetRGB(Convert.ToInt32(nudRed.Value), Convert.ToInt32(nudGreen.Value), Convert.ToInt32(nudBlue.Value))
    End Sub
#End Region

#Region "表示データ操作"
    '' <summary>クリップボードへボタンクリック</summary>
    Private Sub btnToClipboard_Click(sender As Object, e As EventArgs) Handles btnToClipboard.Click
        '' クリックでクリップボードに放り込む
        My.Computer.Clipboard.SetText(CType(btnToClipboard.Tag, String))
        '' お気持ち
        Beep()
    End Sub

    '' <summary>基数切り替えスイッチ</summary>
    Private Sub chkHex_CheckedChanged(sender As Object, e As EventArgs) Handles chkHex.CheckedChanged
        With chkHex
            ' Only the RGB fields switch radix; the HSV fields stay decimal.
            nudRed.Hexadecimal = .Checked
            nudGreen.Hexadecimal = .Checked
            nudBlue.Hexadecimal = .Checked
        End With
    End Sub

    '' <summary>透明度変更スイッチ</summary>
    Private Sub chkAlpha_CheckedChanged(sender As Object, e As EventArgs) Handles chkAlpha.CheckedChanged
        ' Rebuilds the output so it includes or drops the alpha digits.
        PrintARGB(hsvColorPicker.GetRGB().ToArgb())
    End Sub

    '' <summary>書式に辿らせて出力</summary>
    '' <param name="ARGB">書式に出すARGB値</param>
    Private Sub PrintARGB(ARGB As Integer)
        With btnToClipboard
            If chkAlpha.Checked Then
                ' Tag keeps the bare hex text that btnToClipboard_Click copies, and Text shows it
                ' inside the caption. Without alpha, masking keeps the low 24 bits: &HFFFF8000
                ' gives "FF8000".
                .Tag = ARGB.ToString("X8")
            Else
                .Tag = (ARGB And &HFFFFFF).ToString("X6")
            End If
            .Text = String.Format(Output, .Tag)
            .Refresh()
        End With
    End Sub
#End Region

    '' <summary>[？]ボタン　クリック</summary>
    Private Sub lnkDocument_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkDocument.LinkClicked
        ' Cancel is the default button; LinkData is the readme path added in Form1_Load.
        If MessageBox.Show("ドキュメントを表示します。" & vbCrLf & e.Link.LinkData,
                           Me.Text, MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.OK Then
            Try
                ' Opens the path with its associated program; Visited is set only when Start does
                ' not throw.
                Process.Start(e.Link.LinkData)
                e.Link.Visited = True
            Catch ex As Exception
                MessageBox.Show("表示に失敗しました。" & vbCrLf & vbCrLf &
                                ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

End Class
