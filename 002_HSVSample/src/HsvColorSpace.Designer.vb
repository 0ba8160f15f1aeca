<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HsvColorSpace
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.picHueRing = New System.Windows.Forms.PictureBox()
        Me.picSandV = New System.Windows.Forms.PictureBox()
        CType(Me.picHueRing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSandV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picHueRing
        '
        Me.picHueRing.Location = New System.Drawing.Point(0, 0)
        Me.picHueRing.Name = "picHueRing"
        Me.picHueRing.Size = New System.Drawing.Size(100, 50)
        Me.picHueRing.TabIndex = 0
        Me.picHueRing.TabStop = False
        '
        'picSandV
        '
        Me.picSandV.Location = New System.Drawing.Point(8, 8)
        Me.picSandV.Name = "picSandV"
        Me.picSandV.Size = New System.Drawing.Size(100, 50)
        Me.picSandV.TabIndex = 1
        Me.picSandV.TabStop = False
        '
        'HsvColorSpace
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.Controls.Add(Me.picSandV)
        Me.Controls.Add(Me.picHueRing)
        Me.ForeColor = System.Drawing.SystemColors.Info
        Me.MinimumSize = New System.Drawing.Size(150, 150)
        Me.Name = "HsvColorSpace"
        Me.Size = New System.Drawing.Size(200, 200)
        CType(Me.picHueRing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSandV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picHueRing As System.Windows.Forms.PictureBox
    Friend WithEvents picSandV As System.Windows.Forms.PictureBox

End Class
