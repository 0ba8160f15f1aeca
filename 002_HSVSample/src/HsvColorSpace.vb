''' <summary>
''' A Windows Forms control for picking a color as hue, saturation and value: a hue ring surrounds a
''' square whose pixels show every saturation and value at the current hue. Dragging on the ring
''' sets the hue and rebuilds the square, and dragging on the square sets saturation and value; both
''' paths, like SetHSV, raise HSVChanged. The three private fields are the shared state read by both
''' paint handlers and by GetRGB. Resize runs Initialize, which lays out both boxes and creates the
''' drawing surfaces the mouse and paint handlers use.
''' </summary>
Public Class HsvColorSpace

    '++ HSVの値が変わったときに発生するイベント
    Public Event HSVChanged As HSVChangedEventHandler
    '一旦、デリゲートを宣言（これはイベントの型を定義する事になる）
    Public Delegate Sub HSVChangedEventHandler( _
ByVal sender As System.Object, _
ByVal e As System.EventArgs)


    ''' <summary>
    ''' Surface for the hue ring, recreated by every Initialize; its Center drives both hue picking
    ''' and marker placement.
    ''' </summary>
    Private ScreenHueRing As GarneNix.GraphicEx.GraphicSuite

    ''' <summary>
    ''' Surface for the saturation/value square, whose pixels DrawSandV writes.
    ''' </summary>
    Private ScreenSandV As GarneNix.GraphicEx.GraphicSuite

    ''' <summary>
    ''' Translucent 3-pixel pen drawn beneath the white PenLine so markers stay visible over any
    ''' color.
    ''' </summary>
    Private ReadOnly PenShadow As New Pen(Color.FromArgb(160, Color.Black), 3)
    Private ReadOnly PenLine As Pen = Pens.White

    Public ReadOnly Property Hue() As Single
        Get
            Return _hue
        End Get
    End Property
    Private _hue As Single = 0

    Public ReadOnly Property Saturation() As Single
        Get
            Return _Saturation
        End Get
    End Property
    ''' <summary>
    ''' Range 0 to 1 when set from the square, 0 at the left edge.
    ''' </summary>
    Private _Saturation As Single = 0

    Public ReadOnly Property Value() As Single
        Get
            Return _Value
        End Get
    End Property
    ''' <summary>
    ''' Range 0 to 1 when set from the square, 1 at the top edge.
    ''' </summary>
    Private _Value As Single = 0

    Public Sub New()
        MyBase.New()
        '
        ' この呼び出しは Windows フォーム デザイナで必要です。
        '
        InitializeComponent()

        '
        ' InitializeComponent() 呼び出しの後で初期化処理を追加します
        '
    End Sub

    ''' <summary>
    ''' Every resize rebuilds the layout and both images from scratch.
    ''' </summary>
    Private Sub HsvColorSpace_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        Initialize()
    End Sub


    Private Sub picHueRing_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picHueRing.MouseDown
        ' Forwarding lets a single click pick a hue, since MouseMove only acts while a button is
        ' held.
        picHueRing_MouseMove(sender, e)
    End Sub

    Private Sub picHueRing_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picHueRing.MouseMove

        If e.Button <> Windows.Forms.MouseButtons.None Then

            ' Hue is the helper's angle for the cursor relative to the ring center; the marker and
            ' the square are redrawn for the new hue before listeners are told.
            _hue = CSng(GarneNix.MathematicsEx.MathMethodPack.GetAngle(ScreenHueRing.Center, e.Location, False))
            picHueRing.Refresh()
            DrawSandV()
            RaiseEvent HSVChanged(Me, New EventArgs)
        End If

    End Sub


    Private Sub picSandV_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSandV.MouseDown
        Dim targetPic As PictureBox = DirectCast(sender, PictureBox)
        ' Clipping the cursor to the square keeps e.Location inside the client area, so saturation
        ' and value stay within 0 to 1 for the whole drag; MouseUp lifts the clip.
        Windows.Forms.Cursor.Clip = targetPic.RectangleToScreen(targetPic.ClientRectangle)

        picSandV_MouseMove(sender, e)
    End Sub

    Private Sub picSandV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSandV.MouseUp
        Windows.Forms.Cursor.Clip = New Rectangle
    End Sub

    Private Sub picSandV_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSandV.MouseMove

        If e.Button <> Windows.Forms.MouseButtons.None Then
            ' Dividing by width − 1 maps the first column to 0 and the last to 1; with width 101,
            ' X = 50 gives 0.5.
            Me._Saturation = CSng(e.Location.X / (picSandV.ClientSize.Width - 1))
            ' Y is inverted so the top row is value 1; with height 101, Y = 25 gives 0.75. Only
            ' the crosshair is repainted because the hue, and so the square's pixels, is
            ' unchanged.
            Me._Value = CSng(1 - (e.Location.Y / (picSandV.ClientSize.Height - 1)))
            picSandV.Refresh()
            RaiseEvent HSVChanged(Me, New EventArgs)
        End If

    End Sub


    Private Sub picHueRing_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picHueRing.Paint
        With e.Graphics
            ' The radius is 8 pixels less than Center.X, which places the marker mid-band in the
            ' 16-pixel ring cut by Initialize.
            Dim P As Point = GarneNix.MathematicsEx.MathMethodPack.CircleMotion(ScreenHueRing.Center, ScreenHueRing.Center.X - 8, Me.Hue)
            Dim CurrentColorRect As New Rectangle(P.X - 6, P.Y - 6, 11, 11)
            .DrawEllipse(PenShadow, CurrentColorRect)
            .DrawEllipse(PenLine, CurrentColorRect)
        End With
    End Sub

    Private Sub picSandV_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picSandV.Paint
        With e.Graphics
            ' Inverse of the mapping in picSandV_MouseMove, so the crosshair lands on the chosen
            ' pixel.
            Dim x As Integer = CInt(Saturation * (picSandV.ClientSize.Width - 1))
            Dim y As Integer = CInt((1 - Value) * (picSandV.ClientSize.Height - 1))
            ' Each arm stops 2 pixels short of (x, y), leaving the chosen pixel visible; shadow
            ' goes first, then white on top.
            .DrawLine(PenShadow, x, -1, x, y - 2)
            .DrawLine(PenLine, x, -1, x, y - 2)
            .DrawLine(PenShadow, x, y + 2, x, picSandV.ClientSize.Height)
            .DrawLine(PenLine, x, y + 2, x, picSandV.ClientSize.Height)
            .DrawLine(PenShadow, -1, y, x - 2, y)
            .DrawLine(PenLine, -1, y, x - 2, y)
            .DrawLine(PenShadow, x + 2, y, picSandV.ClientSize.Width, y)
            .DrawLine(PenLine, x + 2, y, picSandV.ClientSize.Width, y)
        End With
    End Sub

    Private Sub Initialize()
        ' The ring uses the smaller client side and the square is half that plus one, centered; a
        ' 200×150 client gives a 150 ring and a 76 square offset by 37.
        Dim MinSize As Integer = Math.Min(Me.ClientSize.Width, Me.ClientSize.Height)
        picHueRing.Size = New Size(MinSize, MinSize)
        picSandV.Size = New Size(MinSize \ 2 + 1, MinSize \ 2 + 1)
        picSandV.Location = New Point(picHueRing.Left + (picHueRing.Width - picSandV.Width) \ 2, picHueRing.Top + (picHueRing.Height - picSandV.Height) \ 2)

        ScreenHueRing = New GarneNix.GraphicEx.GraphicSuite(picHueRing)
        With ScreenHueRing

            Dim InnerRect As New Rectangle(0, 0, .Canvas.Width - 1, .Canvas.Height - 1)
            Dim i As Single
            ' 361 overlapping 2-degree wedges, each filled and outlined, leave no gaps between hue
            ' steps.
            For i = 0 To 360
                Using b As New SolidBrush(ConvertHSV2RGB(i, 1, 1)), p As New Pen(b)
                    .Tools.FillPie(b, InnerRect, i, 2)
                    .Tools.DrawPie(p, InnerRect, i, 2)
                End Using
            Next

            ' Painting an ellipse inset by 16 pixels in the background color hollows the disk into
            ' a ring.
            InnerRect.Inflate(-16, -16)
            Using b As New SolidBrush(picHueRing.BackColor), p As New Pen(picHueRing.BackColor)
                .Tools.FillEllipse(b, InnerRect)
                .Tools.DrawEllipse(p, InnerRect)
            End Using

            Using b As New SolidBrush(Me.ForeColor)
                ' The axis labels are drawn onto the ring surface around the square, with H and V
                ' set vertically.
                .Tools.DrawString("H→", Me.Font, b, .Canvas.Width - 19, .Center.Y, New StringFormat(StringFormatFlags.DirectionVertical) With {.LineAlignment = StringAlignment.Far})
                .Tools.DrawString("S→", Me.Font, b, picSandV.Left, picSandV.Bottom + 2)
                .Tools.DrawString("←V", Me.Font, b, picSandV.Left - 3, picSandV.Bottom, New StringFormat(StringFormatFlags.DirectionVertical) With {.Alignment = StringAlignment.Far, .LineAlignment = StringAlignment.Far})
            End Using

        End With

        ' Created after the layout so the surface matches the square's new size.
        ScreenSandV = New GarneNix.GraphicEx.GraphicSuite(picSandV)
        DrawSandV()
    End Sub

    Private Sub DrawSandV()
        ' These locals shadow the Saturation and Value properties, so inside this method the names
        ' mean the sample being drawn, not the selection.
        Dim Saturation As Single
        Dim Value As Single
        Dim i As Integer
        Dim j As Integer
        With ScreenSandV.Canvas
            ' Steps match the mouse mapping, so column i gets saturation near i/(width − 1).
            Dim deltaS As Single = CSng(1 / (Me.picSandV.ClientSize.Width - 1))
            Dim deltaV As Single = CSng(1 / (Me.picSandV.ClientSize.Height - 1))

            Value = 0
            ' Rows run bottom-up so value climbs from 0 at the bottom row to 1 at the top.
            For j = Me.picSandV.ClientSize.Height - 1 To 0 Step -1
                Saturation = 0
                For i = 0 To Me.picSandV.ClientSize.Width - 1
                    .SetPixel(i, j, Me.ConvertHSV2RGB(Me.Hue, Saturation, Value))
                    Saturation += deltaS
                Next
                Value += deltaV
            Next

        End With
        Me.picSandV.Refresh()
    End Sub

    Public Sub SetHSV(ByVal HueValue As Single, ByVal SaturationValue As Single, ByVal BrightnessValue As Single)
        ' When all three values equal the stored ones, nothing is redrawn and no event is raised.
        If (_hue <> HueValue) OrElse (_Saturation <> SaturationValue) OrElse (_Value <> BrightnessValue) Then
            _Saturation = SaturationValue
            _Value = BrightnessValue
            ' Only a hue change alters the square's pixels; a saturation or value change just
            ' moves the crosshair.
            If _hue <> HueValue Then
                _hue = HueValue
                Me.picHueRing.Refresh()
                Me.DrawSandV()
            Else
                Me.picSandV.Refresh()
            End If
            RaiseEvent HSVChanged(Me, New EventArgs)
        End If
    End Sub

    Public Sub SetRGB(ByVal R As Integer, ByVal G As Integer, ByVal B As Integer)
        ' The array holds hue, saturation, value in that order.
        Dim value() As Single = ConvertRGB2HSV(R, G, B)
        SetHSV(value(0), value(1), value(2))
    End Sub

    Public Function GetRGB() As System.Drawing.Color
        ' Computed from the stored HSV on every call.
        Return Me.ConvertHSV2RGB(Me.Hue, Me.Saturation, Me.Value)
    End Function

    Private Function ConvertRGB2HSV(ByVal R As Integer, ByVal G As Integer, ByVal B As Integer) As Single()

        'Hの計算
        Dim max As Integer = Math.Max(Math.Max(R, G), B)
        Dim min As Integer = Math.Min(Math.Min(R, G), B)

        Dim H As Single
        ' Gray (max = min) has no defined hue; 0 is used, which also avoids dividing by zero.
        If max = min Then
            H = 0
        ElseIf max = R Then
            ' For R=255, G=0, B=128: H = 60 × (−128/255) ≈ −30.1, which the next step turns into
            ' 329.9.
            H = CSng(60 * ((G - B) / (max - min)))
        ElseIf max = G Then
            H = CSng(60 * ((B - R) / (max - min)) + 120)
        ElseIf max = B Then
            H = CSng(60 * ((R - G) / (max - min)) + 240)
        End If
        If H < 0 Then H += 360

        Dim S As Single
        ' Black would divide by zero, so its saturation is 0.
        If max = 0 Then
            S = 0
        Else
            S = CSng((max - min) / max)
        End If

        ' V scales the largest channel to 0..1, the same range the square uses.
        Dim V As Single = CSng(max / 255)
        Dim hsv(2) As Single
        hsv(0) = H
        hsv(1) = S
        hsv(2) = V

        Return hsv

    End Function


    Private Function ConvertHSV2RGB(ByVal H As Single, ByVal S As Single, ByVal V As Single) As Color

        ' i is the 60-degree sector and f the position inside it; H=90, S=1, V=1 gives i=1, f=0.5,
        ' m=0, n=0.5, so Case 1 yields R=128, G=255, B=0.
        Dim i As Integer = CInt(Math.Floor(H / 60))
        Dim f As Single = H / 60 - i
        ' H = 360 gives sector 6, folded to 0, so it renders the same red as 0.
        i = i Mod 6
        Dim m As Single = V * (1 - S)
        Dim n As Single = V * (1 - f * S)
        Dim k As Single = V * (1 - (1 - f) * S)

        Dim R As Integer
        Dim G As Integer
        Dim B As Integer
        Select Case i
            Case 0
                R = CInt(255 * V)
                G = CInt(255 * k)
                B = CInt(255 * m)
            Case 1
                R = CInt(255 * n)
                G = CInt(255 * V)
                B = CInt(255 * m)
            Case 2
                R = CInt(255 * m)
                G = CInt(255 * V)
                B = CInt(255 * k)
            Case 3
                R = CInt(255 * m)
                G = CInt(255 * n)
                B = CInt(255 * V)
            Case 4
                R = CInt(255 * k)
                G = CInt(255 * m)
                B = CInt(255 * V)
            Case 5
                R = CInt(255 * V)
                G = CInt(255 * m)
                B = CInt(255 * n)
        End Select

        ' S and V must lie within 0 to 1, or a component leaves 0..255 and Color.FromArgb throws.
        Return Color.FromArgb(R, G, B)

    End Function

End Class
