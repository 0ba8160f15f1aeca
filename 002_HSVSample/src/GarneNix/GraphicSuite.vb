Namespace Global.GarneNix.GraphicEx
    ''' <summary>
    ''' PictureBoxに表示するビットマップと、そこへ描く道具の一式。
    ''' </summary>
    Public Class GraphicSuite
        '' <summary>PictureBoxに表示するビットマップ</summary>
        Public ReadOnly Canvas As Bitmap
        '' <summary>Canvasに描くためのGraphics</summary>
        Public ReadOnly Tools As Graphics
        '' <summary>Canvasの中心点</summary>
        Public ReadOnly Center As Point

        Public Sub New(ByVal Target As PictureBox)
            ' The picture box's client area is the canvas, so its pixels match the mouse
            ' coordinates.
            Canvas = New Bitmap(Target.ClientSize.Width, Target.ClientSize.Height)
            Tools = Graphics.FromImage(Canvas)
            Center = New Point(Canvas.Width \ 2, Canvas.Height \ 2)
            Target.Image = Canvas
        End Sub
    End Class
End Namespace
