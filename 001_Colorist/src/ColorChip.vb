' A Label that shows a color swatch: setting SpecimenColor paints the background, shows the
' color's name and picks white or black text by the color's weighted distance from black. Nearness
' measures straight-line RGB distance to another color, optionally scaling each channel first, and
' Selected doubles or halves the height to mark selection.
Imports System.Drawing
Imports System.Windows.Forms

Public Class ColorChip
    Inherits Label

    ''' <summary>
    ''' The threshold is 0.56 of the black-to-white diagonal, about 441.7 × 0.56 ≈ 247.3.
    ''' </summary>
    Private ReadOnly BrightnessBorder As Double = Distance3D_P2P(0, 0, 0, 255, 255, 255) * 0.56

    Private _SpecimenColor As Color
    Public Property SpecimenColor() As Color
        Get
            Return _SpecimenColor
        End Get
        Set(value As Color)
            _SpecimenColor = value

            With Me
                ' Pure red scores about 178 from black, which is below the threshold, so its text
                ' is white; white scores about 373, so its text is black. Translucent colors with
                ' alpha under 127 always get white text.
                .ForeColor = If(Nearness(Color.Black, 0.7, 1.1, 0.67) < BrightnessBorder OrElse _SpecimenColor.A < 127, Color.White, Color.Black)
                .BackColor = _SpecimenColor
                .Text = _SpecimenColor.Name
            End With
        End Set
    End Property

    Private _Selected As Boolean = False
    Public Property Selected() As Boolean
        Get
            Return _Selected
        End Get
        Set(value As Boolean)
            ' Only a change rescales the chip; 23 becomes 46 and back to 23.
            If _Selected = value Then Exit Property
            _Selected = value
            If _Selected Then
                Me.Height = Me.Height * 2
            Else
                ' Integer division drops a pixel from odd heights.
                Me.Height = Me.Height \ 2
            End If
        End Set
    End Property

    Public Sub New(InitalColor As Color)
        SpecimenColor = InitalColor

        With Me
            Me.Name = InitalColor.Name
            Me.BorderStyle = BorderStyle.FixedSingle
            .Anchor = AnchorStyles.None
            .Margin = New Padding(2)
            .Padding = New Padding(1)
            .Size = New Size(100, 23)
            .Cursor = Cursors.Hand
            .AutoEllipsis = True
        End With
    End Sub

    Public Overloads Function Nearness(Cardinal As Color) As Double
        With Me
            Return .Distance3D_P2P(Cardinal.R, Cardinal.G, Cardinal.B, SpecimenColor.R, SpecimenColor.G, SpecimenColor.B)
        End With
    End Function

    Public Overloads Function Nearness(Cardinal As Color, RedPower As Single, GreenPower As Single, BluePower As Single) As Double
        With Me
            ' The scaled channels are Singles narrowed to Integer when passed on, so their
            ' fractions are rounded.
            Return .Distance3D_P2P(Cardinal.R * RedPower, Cardinal.G * GreenPower, Cardinal.B * BluePower, SpecimenColor.R * RedPower, SpecimenColor.G * GreenPower, SpecimenColor.B * BluePower)
        End With
    End Function


    Private Function Distance3D_P2P(x1 As Integer, y1 As Integer, z1 As Integer, x2 As Integer, y2 As Integer, z2 As Integer) As Double
        Return Math.Sqrt((x2 - x1) ^ 2 + (y2 - y1) ^ 2 + (z2 - z1) ^ 2)
    End Function
End Class
