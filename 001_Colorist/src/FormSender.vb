' Lets the user type the main form's current sample color into another application's input fields
' as keystrokes. The form is shown without taking focus, so the window the user was typing in
' stays active when the send button is clicked. While this form is open, it keeps the opener's
' toolbar button checked.
Imports System.Drawing.Drawing2D

Partial Public Class FormSender
#Region "狸窓"
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As System.Windows.Forms.CreateParams = MyBase.CreateParams
            ' WS_EX_NOACTIVATE stops a click on this form from activating it, so the keystrokes go
            ' to the previously focused window; it is skipped at design time.
            If DesignMode = False Then cp.ExStyle = cp.ExStyle Or WS_EX_NOACTIVATE
            Return cp
        End Get
    End Property
    Private Const WS_EX_NOACTIVATE As Integer = &H8000000
#End Region

#Region "狸構造体"
    Private _Mother As FormMain = Nothing
    Public Property Mother() As FormMain
        Get
            Return _Mother
        End Get
        Set(ByVal value As FormMain)
            _Mother = value
        End Set
    End Property
#End Region
#Region "狸動作"
    Public Sub New(ByVal Opener As FormMain)
        InitializeComponent()
        Me.Mother = Opener
    End Sub
    Private Sub FormSender_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The opener's toolbar toggle reflects whether this form is open, set here and cleared on
        ' close.
        Me.Mother.tsbSender.Checked = True
    End Sub
    Private Sub FormSender_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Mother.tsbSender.Checked = False
    End Sub
    Private Sub btnSend_Click(sender As System.Object, e As System.EventArgs) Handles btnSend.Click
        ' 処理の開始
        Cursor.Current = Cursors.WaitCursor
        btnSend.Enabled = False

        ' 送出するキーを作る
        Dim T As String
        ' The sample box's Tag must hold a Color, or this conversion fails.
        Dim C As Color = Me.Mother.picSampleBox.Tag
        ' For R=10, G=20, B=30 this gives "^a10{TAB}^a20{TAB}^a30": Ctrl+A selects the field's
        ' text, the number replaces it, and Tab moves on to the next field; the doubled braces
        ' become literal braces.
        T = String.Format("^a{0}{{TAB}}^a{1}{{TAB}}^a{2}", C.R, C.G, C.B)
        System.Windows.Forms.SendKeys.SendWait(T)

        ' 処理の完了
        btnSend.Enabled = True
    End Sub
    Private Sub FormSender_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Using Hatch As New HatchBrush(HatchStyle.WideUpwardDiagonal, Color.Gold, Color.Black)
            e.Graphics.FillRectangle(Hatch, ClientRectangle)
        End Using
    End Sub
#End Region
End Class
