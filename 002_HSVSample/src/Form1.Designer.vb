<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.nudHue = New System.Windows.Forms.NumericUpDown()
        Me.nudSaturation = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.nudValue = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.nudRed = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.nudGreen = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.nudBlue = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.picSample = New System.Windows.Forms.PictureBox()
        Me.chkAlpha = New System.Windows.Forms.CheckBox()
        Me.btnToClipboard = New System.Windows.Forms.Button()
        Me.btnFromClipboard = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkHex = New System.Windows.Forms.CheckBox()
        Me.lnkDocument = New System.Windows.Forms.LinkLabel()
        Me.hsvColorPicker = New HSV_Sample.HsvColorSpace()
        CType(Me.nudHue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSaturation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudGreen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudBlue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSample, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(218, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(13, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "&H"
        '
        'nudHue
        '
        Me.nudHue.DecimalPlaces = 2
        Me.nudHue.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudHue.Location = New System.Drawing.Point(237, 41)
        Me.nudHue.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.nudHue.Maximum = New Decimal(New Integer() {360, 0, 0, 0})
        Me.nudHue.Name = "nudHue"
        Me.nudHue.Size = New System.Drawing.Size(70, 19)
        Me.nudHue.TabIndex = 2
        Me.nudHue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudSaturation
        '
        Me.nudSaturation.DecimalPlaces = 2
        Me.nudSaturation.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudSaturation.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudSaturation.Location = New System.Drawing.Point(237, 60)
        Me.nudSaturation.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.nudSaturation.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudSaturation.Name = "nudSaturation"
        Me.nudSaturation.Size = New System.Drawing.Size(70, 19)
        Me.nudSaturation.TabIndex = 4
        Me.nudSaturation.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(218, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(12, 12)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "&S"
        '
        'nudValue
        '
        Me.nudValue.DecimalPlaces = 2
        Me.nudValue.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudValue.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudValue.Location = New System.Drawing.Point(237, 79)
        Me.nudValue.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.nudValue.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudValue.Name = "nudValue"
        Me.nudValue.Size = New System.Drawing.Size(70, 19)
        Me.nudValue.TabIndex = 6
        Me.nudValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(218, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(13, 12)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "&V"
        '
        'nudRed
        '
        Me.nudRed.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudRed.Hexadecimal = True
        Me.nudRed.Location = New System.Drawing.Point(237, 184)
        Me.nudRed.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.nudRed.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudRed.Name = "nudRed"
        Me.nudRed.Size = New System.Drawing.Size(70, 19)
        Me.nudRed.TabIndex = 8
        Me.nudRed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(218, 186)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(13, 12)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "&R"
        '
        'nudGreen
        '
        Me.nudGreen.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudGreen.Hexadecimal = True
        Me.nudGreen.Location = New System.Drawing.Point(237, 203)
        Me.nudGreen.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.nudGreen.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudGreen.Name = "nudGreen"
        Me.nudGreen.Size = New System.Drawing.Size(70, 19)
        Me.nudGreen.TabIndex = 10
        Me.nudGreen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(218, 205)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(13, 12)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "&G"
        '
        'nudBlue
        '
        Me.nudBlue.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudBlue.Hexadecimal = True
        Me.nudBlue.Location = New System.Drawing.Point(237, 222)
        Me.nudBlue.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.nudBlue.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudBlue.Name = "nudBlue"
        Me.nudBlue.Size = New System.Drawing.Size(70, 19)
        Me.nudBlue.TabIndex = 12
        Me.nudBlue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(218, 224)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(13, 12)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "&B"
        '
        'picSample
        '
        Me.picSample.BackColor = System.Drawing.Color.Black
        Me.picSample.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSample.Location = New System.Drawing.Point(218, 104)
        Me.picSample.Name = "picSample"
        Me.picSample.Size = New System.Drawing.Size(89, 57)
        Me.picSample.TabIndex = 14
        Me.picSample.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picSample, "現在選択されている色。")
        '
        'chkAlpha
        '
        Me.chkAlpha.AutoSize = True
        Me.chkAlpha.Checked = True
        Me.chkAlpha.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAlpha.Location = New System.Drawing.Point(12, 251)
        Me.chkAlpha.Name = "chkAlpha"
        Me.chkAlpha.Size = New System.Drawing.Size(76, 16)
        Me.chkAlpha.TabIndex = 15
        Me.chkAlpha.TabStop = False
        Me.chkAlpha.Text = "透明度(&A)"
        Me.ToolTip1.SetToolTip(Me.chkAlpha, "RGB値の頭に、A値（透明度）を付ける。")
        Me.chkAlpha.UseVisualStyleBackColor = True
        '
        'btnToClipboard
        '
        Me.btnToClipboard.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnToClipboard.Location = New System.Drawing.Point(94, 247)
        Me.btnToClipboard.Name = "btnToClipboard"
        Me.btnToClipboard.Size = New System.Drawing.Size(213, 23)
        Me.btnToClipboard.TabIndex = 14
        Me.btnToClipboard.Tag = ""
        Me.btnToClipboard.Text = "↓クリップボードへ（FF000000）↓"
        Me.ToolTip1.SetToolTip(Me.btnToClipboard, "現在のARGB値を、クリップボードへコピーする。")
        Me.btnToClipboard.UseVisualStyleBackColor = True
        '
        'btnFromClipboard
        '
        Me.btnFromClipboard.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnFromClipboard.Location = New System.Drawing.Point(94, 12)
        Me.btnFromClipboard.Name = "btnFromClipboard"
        Me.btnFromClipboard.Size = New System.Drawing.Size(213, 23)
        Me.btnFromClipboard.TabIndex = 0
        Me.btnFromClipboard.Text = "↓クリップボードから（ARGB16進数）↓"
        Me.ToolTip1.SetToolTip(Me.btnFromClipboard, "クリップボードから、ARGB値を取り込む。")
        Me.btnFromClipboard.UseVisualStyleBackColor = True
        '
        'chkHex
        '
        Me.chkHex.AutoSize = True
        Me.chkHex.Checked = True
        Me.chkHex.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkHex.Location = New System.Drawing.Point(231, 167)
        Me.chkHex.Name = "chkHex"
        Me.chkHex.Size = New System.Drawing.Size(76, 16)
        Me.chkHex.TabIndex = 13
        Me.chkHex.TabStop = False
        Me.chkHex.Text = "16進数(&B)"
        Me.ToolTip1.SetToolTip(Me.chkHex, "基数を切り替える。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "チェック無し・・・10進数" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "チェック有り・・・16進数")
        Me.chkHex.UseVisualStyleBackColor = True
        '
        'lnkDocument
        '
        Me.lnkDocument.AutoSize = True
        Me.lnkDocument.Location = New System.Drawing.Point(10, 17)
        Me.lnkDocument.Name = "lnkDocument"
        Me.lnkDocument.Size = New System.Drawing.Size(17, 12)
        Me.lnkDocument.TabIndex = 18
        Me.lnkDocument.TabStop = True
        Me.lnkDocument.Text = "？"
        '
        'hsvColorPicker
        '
        Me.hsvColorPicker.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.hsvColorPicker.ForeColor = System.Drawing.SystemColors.Info
        Me.hsvColorPicker.Location = New System.Drawing.Point(12, 41)
        Me.hsvColorPicker.MinimumSize = New System.Drawing.Size(150, 150)
        Me.hsvColorPicker.Name = "hsvColorPicker"
        Me.hsvColorPicker.Size = New System.Drawing.Size(200, 200)
        Me.hsvColorPicker.TabIndex = 16
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(319, 279)
        Me.Controls.Add(Me.lnkDocument)
        Me.Controls.Add(Me.chkHex)
        Me.Controls.Add(Me.btnFromClipboard)
        Me.Controls.Add(Me.btnToClipboard)
        Me.Controls.Add(Me.chkAlpha)
        Me.Controls.Add(Me.hsvColorPicker)
        Me.Controls.Add(Me.picSample)
        Me.Controls.Add(Me.nudBlue)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.nudGreen)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.nudRed)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.nudValue)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.nudSaturation)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.nudHue)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.Text = "HSV飛行士"
        CType(Me.nudHue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSaturation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudGreen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudBlue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSample, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nudHue As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSaturation As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nudValue As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents nudRed As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents nudGreen As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents nudBlue As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents picSample As System.Windows.Forms.PictureBox
    Friend WithEvents hsvColorPicker As HSV_Sample.HsvColorSpace
    Friend WithEvents chkAlpha As System.Windows.Forms.CheckBox
    Friend WithEvents btnToClipboard As System.Windows.Forms.Button
    Friend WithEvents btnFromClipboard As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents chkHex As System.Windows.Forms.CheckBox
    Friend WithEvents lnkDocument As System.Windows.Forms.LinkLabel

End Class
