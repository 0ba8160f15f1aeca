''' <summary>
''' A control that edits one channel of an ARGB color through a slider, a numeric box and a gradient
''' bar. All three inputs feed Color_Make, which rebuilds ARGB with only the channel chosen by Part
''' changed. The ARGB setter then moves the slider and box to that channel, repaints the bar and
''' raises ValueChanged. Part decides which channel every input, the labels and the gradient refer
''' to. ARGB is set before Part in the constructor so that the channel values Part reads come from a
''' defined color.
''' </summary>
Public Class PalletElement
#Region "狸列挙体定義"
    ''' <summary>
    ''' Numbering starts at 1 because Choose is 1-based, so Part picks A, R, G or B by its value.
    ''' </summary>
    Public Enum PartNo As Byte
        Alpha = 1
        Red
        Green
        Blue
    End Enum
#End Region
#Region "狸構造体"
    ' 当インスタンスの値が変更されたときに発生する
    <System.ComponentModel.Category("プロパティ変更")> _
    <System.ComponentModel.Description("値が変更されたときに発生します。")> _
    Public Event ValueChanged(sender As Object, e As System.EventArgs)
#End Region
#Region "狸変数"
    <System.ComponentModel.Category("表示")> _
    <System.ComponentModel.Description("現在の色を取得・設定する。")> _
    Public Property ARGB() As Color
        Get
            Return _ARGB
        End Get
        Set(ByVal value As Color)
            ' The equality guard ends the feedback loop: setting the slider or box raises their
            ' ValueChanged, which calls Color_Make with the same channel value, so the rebuilt
            ' color matches and this block does not run again.
            If _ARGB <> value Then
                _ARGB = value

                ' For example, Part = Green (3) makes Choose return _ARGB.G.
                trkAdjust.Value = Choose(Part, _ARGB.A, _ARGB.R, _ARGB.G, _ARGB.B)
                nudValue.Value = trkAdjust.Value
                PicSampleBar.Refresh()

                ' アクティブコントロールが変更されているため,保存
                Dim MotherActivity As Control = Me.ActiveControl

                ' イベント実行 
                RaiseEvent ValueChanged(Me, New EventArgs)

                ' アクティブコントロール復元
                Me.ActiveControl = MotherActivity
            End If
        End Set
    End Property
    Private _ARGB As Color
    <System.ComponentModel.Category("動作")> _
    <System.ComponentModel.Description("担当する色要素を取得・設定する。")> _
    <System.ComponentModel.DefaultValue(CByte(1))> _
    Public Property Part() As PartNo
        Get
            Return _Part
        End Get
        Set(ByVal value As PartNo)
            _Part = value

            ' 部品毎に設定
            Select Case _Part
                Case PartNo.Alpha
                    With Me.lblPartName
                        .Text = "A"
                        .ForeColor = Drawing.Color.Black
                    End With
                    ' Only the box is set in each case, and the slider follows it after the
                    ' Select.
                    nudValue.Value = ARGB.A
                Case PartNo.Red
                    With Me.lblPartName
                        .Text = "R"
                        .ForeColor = Drawing.Color.Red
                    End With
                    nudValue.Value = ARGB.R
                Case PartNo.Green
                    With Me.lblPartName
                        .Text = "G"
                        .ForeColor = Drawing.Color.Green
                    End With
                    nudValue.Value = ARGB.G
                Case PartNo.Blue
                    With Me.lblPartName
                        .Text = "B"
                        .ForeColor = Drawing.Color.Blue
                    End With
                    nudValue.Value = ARGB.B
            End Select
            ' The box alone may not change the color, so the slider and bar follow the new part here.
            trkAdjust.Value = nudValue.Value
            PicSampleBar.Refresh()
        End Set
    End Property
    Private _Part As PartNo
    <System.ComponentModel.Category("表示")> _
    <System.ComponentModel.Description("背景色を取得・設定する。")> _
    Public Property BackgroundColor() As Color
        Get
            Return Me.PicSampleBar.BackColor
        End Get
        Set(ByVal value As Color)
            Me.PicSampleBar.BackColor = value
        End Set
    End Property
#End Region
#Region "狸動作"
    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        ARGB = Color.FromArgb(0, 0, 0, 0)
        Part = PartNo.Alpha
        BackgroundColor = Color.Black
    End Sub
    Private Sub trkAdjust_ValueChanged(sender As Object, e As EventArgs) Handles trkAdjust.ValueChanged
        Color_Make(DirectCast(sender, TrackBar).Value)
    End Sub
    Private Sub nudValue_KeyDown(sender As Object, e As KeyEventArgs) Handles nudValue.KeyDown
        Select Case e.KeyCode
            Case Keys.PageUp
                ' PageUp lowers the value by the slider's LargeChange, but if that would not stay
                ' above Minimum it subtracts the whole value. For example, with Value 3,
                ' LargeChange 5 and Minimum 0, 3−5 is not above 0, so 3 is subtracted and the
                ' result is 0.
                nudValue.Value -= If(nudValue.Value - trkAdjust.LargeChange > nudValue.Minimum, trkAdjust.LargeChange, nudValue.Value)
            Case Keys.PageDown
                ' PageDown raises the value by LargeChange and clamps it at Maximum. For example,
                ' with Value 250, LargeChange 10 and Maximum 255, 260 is not below 255, so 5 is
                ' added and the result is 255.
                nudValue.Value += If(nudValue.Value + trkAdjust.LargeChange < nudValue.Maximum, trkAdjust.LargeChange, nudValue.Maximum - nudValue.Value)
            Case Else    ' 何もしない
        End Select
    End Sub
    Private Sub nudValue_ValueChanged(sender As Object, e As EventArgs) Handles nudValue.ValueChanged
        Color_Make(DirectCast(sender, NumericUpDown).Value)
    End Sub
    Private Sub PicSampleBar_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PicSampleBar.MouseDown
        ' This maps the click position to 0–255. For Width 256, X=0 gives 1+0.9, which Int reduces
        ' to 1, and subtracting 1 gives 0; X=255 gives 256.9 → 256 → 255. For Width 128, X=63
        ' gives 128.9 → 128 → 127.
        Color_Make(Int(((((e.X + 1) / sender.Width) * 256) + 0.9)) - 1)
    End Sub
    Private Sub PicSampleBar_Resize(sender As Object, e As System.EventArgs) Handles PicSampleBar.Resize
        ' Repainting stretches the gradient across the new size.
        DirectCast(sender, PictureBox).Refresh()
    End Sub
    Private Sub PicSampleBar_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles PicSampleBar.Paint
        Dim C1, C2 As Color
        Const Full As Byte = 255

        With ARGB
            ' 元になる色を作る
            Select Case Part
                Case PartNo.Alpha
                    C2 = Color.FromArgb(0, .R, .G, .B)
                    C1 = Color.FromArgb(Full, .R, .G, .B)
                Case PartNo.Red
                    C2 = Color.FromArgb(.A, 0, .G, .B)
                    C1 = Color.FromArgb(.A, Full, .G, .B)
                Case PartNo.Green
                    C2 = Color.FromArgb(.A, .R, 0, .B)
                    C1 = Color.FromArgb(.A, .R, Full, .B)
                Case Else 'PartNo.Blue
                    C2 = Color.FromArgb(.A, .R, .G, 0)
                    C1 = Color.FromArgb(.A, .R, .G, Full)
            End Select

            ' グラデーション領域の作成
            With DirectCast(sender, PictureBox)
                Using Brush As New Drawing2D.LinearGradientBrush(.ClientRectangle, C2, C1, Drawing2D.LinearGradientMode.Horizontal)

                    ' 描画
                    e.Graphics.FillRectangle(Brush, .ClientRectangle)
                End Using
            End With
        End With
    End Sub
#End Region
#Region "狸内部手続き"
    ''' <summary>
    ''' Value must be within 0–255, or Color.FromArgb throws. Assigning through the ARGB property
    ''' rather than _ARGB is what syncs the other inputs and raises ValueChanged.
    ''' </summary>
    Private Sub Color_Make(Value As Integer)
        ' 色をつくる
        Select Case Part
            Case PartNo.Alpha
                ARGB = Color.FromArgb(Value, ARGB.R, ARGB.G, ARGB.B)
            Case PartNo.Red
                ARGB = Color.FromArgb(ARGB.A, Value, ARGB.G, ARGB.B)
            Case PartNo.Green
                ARGB = Color.FromArgb(ARGB.A, ARGB.R, Value, ARGB.B)
            Case PartNo.Blue
                ARGB = Color.FromArgb(ARGB.A, ARGB.R, ARGB.G, Value)
        End Select
    End Sub
#End Region
End Class
