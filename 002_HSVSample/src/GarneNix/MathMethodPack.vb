Namespace Global.GarneNix.MathematicsEx
    ''' <summary>
    ''' 図形の計算に使う手続きの詰め合わせ。角度は画面座標で、右を0として時計回りに測る。
    ''' </summary>
    Public Module MathMethodPack
        '' <summary>中心から見た点の角度（0以上360未満、IsRadianならラジアン）</summary>
        Public Function GetAngle(ByVal Center As Point, ByVal Target As Point, ByVal IsRadian As Boolean) As Double
            ' Screen Y grows downward, so Atan2 already turns clockwise, as Graphics.FillPie does.
            Dim Angle As Double = Math.Atan2(Target.Y - Center.Y, Target.X - Center.X)
            ' Atan2 gives -π to π, so a negative angle gets 2π added to land in 0 to 2π; a point
            ' straight above the center (dx 0, dy -1) gives -π/2, which becomes 3π/2, that is 270
            ' degrees.
            If Angle < 0 Then Angle += 2 * Math.PI
            Return If(IsRadian, Angle, Angle * 180 / Math.PI)
        End Function

        '' <summary>中心から半径と角度（度）で指す点</summary>
        Public Function CircleMotion(ByVal Center As Point, ByVal Radius As Double, ByVal Degree As Double) As Point
            Dim Angle As Double = Degree * Math.PI / 180
            ' CInt rounds each offset to the nearest integer, so Radius 10 at Degree 90 gives
            ' offsets (0, 10), a point below the center on screen.
            Return New Point(Center.X + CInt(Radius * Math.Cos(Angle)), Center.Y + CInt(Radius * Math.Sin(Angle)))
        End Function
    End Module
End Namespace
