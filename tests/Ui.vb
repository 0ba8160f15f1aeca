Imports System.Reflection

''' <summary>
''' Drives the real forms as a user does under Mono: modal boxes are answered from a WinForms
''' timer, and mouse and key events go through the controls' own On… methods.
''' </summary>
Friend Module Ui
    ''' <summary>
    ''' Runs Act. Each modal window that it opens is handed in turn to the next answer, one
    ''' without an answer is closed. Returns the text of every message box met.
    ''' </summary>
    Public Function Answering(Act As Action, ParamArray Answers() As Action(Of Form)) As List(Of String)
        Dim Messages As New List(Of String)
        Dim Met As New List(Of Form)
        Using Watch As New Timer With {.Interval = 50}
            AddHandler Watch.Tick, Sub()
                                       For Each Box As Form In Application.OpenForms.Cast(Of Form).ToArray
                                           If Box.Modal AndAlso Box.Visible AndAlso Not Met.Contains(Box) Then
                                               Met.Add(Box)
                                               Dim Text As FieldInfo = Box.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                               If Text IsNot Nothing Then Messages.Add(CStr(Text.GetValue(Box)))
                                               ' Answered from the message loop, so a box that the answer opens meets this timer again.
                                               If Met.Count <= Answers.Length Then
                                                   Box.BeginInvoke(Answers(Met.Count - 1), Box)
                                               Else
                                                   Box.BeginInvoke(New Action(AddressOf Box.Close))
                                               End If
                                           End If
                                       Next
                                   End Sub
            Watch.Start()
            Act()
        End Using
        Return Messages
    End Function

    ''' <summary>The answer that clicks the button with this caption.</summary>
    Public Function Press(Caption As String) As Action(Of Form)
        Return Sub(Box) Box.Controls.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = Caption).PerformClick()
    End Function

    ''' <summary>Raises an event as Windows Forms does, through the protected On… method.</summary>
    Public Sub Raise(Target As Object, Handler As String, e As EventArgs)
        Target.GetType.GetMethod(Handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Target, {e})
    End Sub

    Public Sub Click(Target As Control, X As Integer, Y As Integer)
        Raise(Target, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, X, Y, 0))
    End Sub

    ''' <summary>Types over a number box; it takes the text when read, as when the user leaves it.</summary>
    Public Function TypeInto(Box As NumericUpDown, Text As String) As Decimal
        Box.Text = ""
        Box.Text = Text
        Return Box.Value
    End Function

    Public Function Shown(Of T As Form)(Window As T) As T
        Window.Show()
        Application.DoEvents()
        Return Window
    End Function

    ''' <summary>A file beside the programs, where they look for memo.dat and the others.</summary>
    Public Function Beside(Name As String) As String
        Return IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Name)
    End Function
End Module
