<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PalletElement
    Inherits System.Windows.Forms.UserControl

    'ユーザー コントロールがコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.lblPartName = New System.Windows.Forms.Label()
        Me.trkAdjust = New System.Windows.Forms.TrackBar()
        Me.PicSampleBar = New System.Windows.Forms.PictureBox()
        Me.nudValue = New System.Windows.Forms.NumericUpDown()
        CType(Me.trkAdjust, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSampleBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudValue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblPartName
        '
        Me.lblPartName.AutoSize = True
        Me.lblPartName.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPartName.Location = New System.Drawing.Point(0, 0)
        Me.lblPartName.Margin = New System.Windows.Forms.Padding(0)
        Me.lblPartName.Name = "lblPartName"
        Me.lblPartName.Size = New System.Drawing.Size(12, 12)
        Me.lblPartName.TabIndex = 1
        Me.lblPartName.Text = "X"
        '
        'trkAdjust
        '
        Me.trkAdjust.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.trkAdjust.AutoSize = False
        Me.trkAdjust.LargeChange = 16
        Me.trkAdjust.Location = New System.Drawing.Point(12, 0)
        Me.trkAdjust.Margin = New System.Windows.Forms.Padding(0)
        Me.trkAdjust.Maximum = 255
        Me.trkAdjust.Name = "trkAdjust"
        Me.trkAdjust.Size = New System.Drawing.Size(282, 31)
        Me.trkAdjust.SmallChange = 8
        Me.trkAdjust.TabIndex = 2
        Me.trkAdjust.TabStop = False
        Me.trkAdjust.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'PicSampleBar
        '
        Me.PicSampleBar.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PicSampleBar.Cursor = System.Windows.Forms.Cursors.UpArrow
        Me.PicSampleBar.Location = New System.Drawing.Point(25, 23)
        Me.PicSampleBar.Margin = New System.Windows.Forms.Padding(0)
        Me.PicSampleBar.Name = "PicSampleBar"
        Me.PicSampleBar.Size = New System.Drawing.Size(256, 8)
        Me.PicSampleBar.TabIndex = 7
        Me.PicSampleBar.TabStop = False
        '
        'nudValue
        '
        Me.nudValue.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.nudValue.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudValue.Hexadecimal = True
        Me.nudValue.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudValue.Location = New System.Drawing.Point(294, 6)
        Me.nudValue.Margin = New System.Windows.Forms.Padding(0)
        Me.nudValue.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudValue.Name = "nudValue"
        Me.nudValue.Size = New System.Drawing.Size(44, 19)
        Me.nudValue.TabIndex = 8
        Me.nudValue.Tag = "1"
        Me.nudValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PalletElement
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.nudValue)
        Me.Controls.Add(Me.PicSampleBar)
        Me.Controls.Add(Me.trkAdjust)
        Me.Controls.Add(Me.lblPartName)
        Me.MinimumSize = New System.Drawing.Size(338, 31)
        Me.Name = "PalletElement"
        Me.Size = New System.Drawing.Size(338, 31)
        CType(Me.trkAdjust, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSampleBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudValue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblPartName As System.Windows.Forms.Label
    Friend WithEvents trkAdjust As System.Windows.Forms.TrackBar
    Friend WithEvents PicSampleBar As System.Windows.Forms.PictureBox
    Friend WithEvents nudValue As System.Windows.Forms.NumericUpDown

End Class
