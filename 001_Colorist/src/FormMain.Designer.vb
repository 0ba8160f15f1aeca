<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormMain))
        Me.grpPallet = New System.Windows.Forms.GroupBox()
        Me.btnReverse = New System.Windows.Forms.Button()
        Me.btnComplementary = New System.Windows.Forms.Button()
        Me.nudNearRange = New System.Windows.Forms.NumericUpDown()
        Me.btnMatching = New System.Windows.Forms.Button()
        Me.pltAlpha = New PalletElement()
        Me.btnEditDialog = New System.Windows.Forms.Button()
        Me.pltRed = New PalletElement()
        Me.picSampleBox = New System.Windows.Forms.PictureBox()
        Me.cmsBackColor = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmBlack = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmWhite = New System.Windows.Forms.ToolStripMenuItem()
        Me.tssBackColor = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmPallet = New System.Windows.Forms.ToolStripMenuItem()
        Me.pltGreen = New PalletElement()
        Me.tsStatus1 = New System.Windows.Forms.ToolStrip()
        Me.tssbCode = New System.Windows.Forms.ToolStripSplitButton()
        Me.tsmNameOnly = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmNamePlus = New System.Windows.Forms.ToolStripMenuItem()
        Me.tssbHtml = New System.Windows.Forms.ToolStripSplitButton()
        Me.tsmNatural = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmLower = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmUpper = New System.Windows.Forms.ToolStripMenuItem()
        Me.tssbNumerical = New System.Windows.Forms.ToolStripSplitButton()
        Me.tsmInput = New System.Windows.Forms.ToolStripMenuItem()
        Me.tstInputARGB = New System.Windows.Forms.ToolStripTextBox()
        Me.tsmOK = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmBase2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmBase8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmBase10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmBase16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbSender = New System.Windows.Forms.ToolStripButton()
        Me.pltBlue = New PalletElement()
        Me.tsStatus2 = New System.Windows.Forms.ToolStrip()
        Me.tssbUser = New System.Windows.Forms.ToolStripSplitButton()
        Me.tsmEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.tslEditArea = New System.Windows.Forms.ToolStripLabel()
        Me.tstFormat = New System.Windows.Forms.ToolStripTextBox()
        Me.tsmClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.tssPreset = New System.Windows.Forms.ToolStripSeparator()
        Me.cmbDefinitionColor = New System.Windows.Forms.ComboBox()
        Me.flpColorCollection = New System.Windows.Forms.FlowLayoutPanel()
        Me.tabListIndex = New System.Windows.Forms.TabControl()
        Me.tabDefinition = New System.Windows.Forms.TabPage()
        Me.tabWeb = New System.Windows.Forms.TabPage()
        Me.cmbWebColor = New System.Windows.Forms.ComboBox()
        Me.tabSystem = New System.Windows.Forms.TabPage()
        Me.cmbSystemColor = New System.Windows.Forms.ComboBox()
        Me.tabMatchingResult = New System.Windows.Forms.TabPage()
        Me.lstMatchingResult = New System.Windows.Forms.ListBox()
        Me.lstMemo = New System.Windows.Forms.ListBox()
        Me.btnMemorize = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.cdlColorEditor = New System.Windows.Forms.ColorDialog()
        Me.splColorList = New System.Windows.Forms.SplitContainer()
        Me.grpMemo = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnDown = New System.Windows.Forms.Button()
        Me.btnUp = New System.Windows.Forms.Button()
        Me.lnkInformation = New System.Windows.Forms.LinkLabel()
        Me.ttpHint = New System.Windows.Forms.ToolTip(Me.components)
        Me.grpPallet.SuspendLayout()
        CType(Me.nudNearRange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSampleBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsBackColor.SuspendLayout()
        Me.tsStatus1.SuspendLayout()
        Me.tsStatus2.SuspendLayout()
        Me.tabListIndex.SuspendLayout()
        Me.tabDefinition.SuspendLayout()
        Me.tabWeb.SuspendLayout()
        Me.tabSystem.SuspendLayout()
        Me.tabMatchingResult.SuspendLayout()
        CType(Me.splColorList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splColorList.Panel1.SuspendLayout()
        Me.splColorList.Panel2.SuspendLayout()
        Me.splColorList.SuspendLayout()
        Me.grpMemo.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpPallet
        '
        Me.grpPallet.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpPallet.Controls.Add(Me.btnReverse)
        Me.grpPallet.Controls.Add(Me.btnComplementary)
        Me.grpPallet.Controls.Add(Me.nudNearRange)
        Me.grpPallet.Controls.Add(Me.btnMatching)
        Me.grpPallet.Controls.Add(Me.pltAlpha)
        Me.grpPallet.Controls.Add(Me.btnEditDialog)
        Me.grpPallet.Controls.Add(Me.pltRed)
        Me.grpPallet.Controls.Add(Me.picSampleBox)
        Me.grpPallet.Controls.Add(Me.pltGreen)
        Me.grpPallet.Controls.Add(Me.tsStatus1)
        Me.grpPallet.Controls.Add(Me.pltBlue)
        Me.grpPallet.Controls.Add(Me.tsStatus2)
        Me.grpPallet.Location = New System.Drawing.Point(188, 275)
        Me.grpPallet.Name = "grpPallet"
        Me.grpPallet.Size = New System.Drawing.Size(657, 216)
        Me.grpPallet.TabIndex = 2
        Me.grpPallet.TabStop = False
        Me.grpPallet.Text = "パレット"
        '
        'btnReverse
        '
        Me.btnReverse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReverse.Location = New System.Drawing.Point(600, 47)
        Me.btnReverse.Name = "btnReverse"
        Me.btnReverse.Size = New System.Drawing.Size(51, 23)
        Me.btnReverse.TabIndex = 5
        Me.btnReverse.Text = "反転色"
        Me.ttpHint.SetToolTip(Me.btnReverse, "反転色を作成します。")
        Me.btnReverse.UseVisualStyleBackColor = True
        '
        'btnComplementary
        '
        Me.btnComplementary.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnComplementary.Location = New System.Drawing.Point(600, 76)
        Me.btnComplementary.Name = "btnComplementary"
        Me.btnComplementary.Size = New System.Drawing.Size(51, 23)
        Me.btnComplementary.TabIndex = 6
        Me.btnComplementary.Text = "補色"
        Me.ttpHint.SetToolTip(Me.btnComplementary, "補色を作成します。")
        Me.btnComplementary.UseVisualStyleBackColor = True
        '
        'nudNearRange
        '
        Me.nudNearRange.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudNearRange.Location = New System.Drawing.Point(600, 139)
        Me.nudNearRange.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.nudNearRange.Name = "nudNearRange"
        Me.nudNearRange.Size = New System.Drawing.Size(51, 19)
        Me.nudNearRange.TabIndex = 8
        Me.nudNearRange.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ttpHint.SetToolTip(Me.nudNearRange, "色の近さを区分する境界値を指定します。")
        Me.nudNearRange.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'btnMatching
        '
        Me.btnMatching.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMatching.Location = New System.Drawing.Point(600, 105)
        Me.btnMatching.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.btnMatching.Name = "btnMatching"
        Me.btnMatching.Size = New System.Drawing.Size(51, 34)
        Me.btnMatching.TabIndex = 7
        Me.btnMatching.Tag = ""
        Me.btnMatching.Text = "近似色" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "照合"
        Me.ttpHint.SetToolTip(Me.btnMatching, "パレットと定義色を照合して、近い色を探します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "※A値（透明度）は、無視されます。")
        Me.btnMatching.UseVisualStyleBackColor = True
        '
        'pltAlpha
        '
        Me.pltAlpha.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pltAlpha.ARGB = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.pltAlpha.BackgroundColor = System.Drawing.Color.Black
        Me.pltAlpha.Location = New System.Drawing.Point(6, 18)
        Me.pltAlpha.MinimumSize = New System.Drawing.Size(338, 31)
        Me.pltAlpha.Name = "pltAlpha"
        Me.pltAlpha.Size = New System.Drawing.Size(545, 31)
        Me.pltAlpha.TabIndex = 0
        '
        'btnEditDialog
        '
        Me.btnEditDialog.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditDialog.Location = New System.Drawing.Point(600, 18)
        Me.btnEditDialog.Name = "btnEditDialog"
        Me.btnEditDialog.Size = New System.Drawing.Size(51, 23)
        Me.btnEditDialog.TabIndex = 4
        Me.btnEditDialog.Text = "編集"
        Me.ttpHint.SetToolTip(Me.btnEditDialog, "カラーダイアログで作成します。")
        Me.btnEditDialog.UseVisualStyleBackColor = True
        '
        'pltRed
        '
        Me.pltRed.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pltRed.ARGB = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.pltRed.BackgroundColor = System.Drawing.Color.Black
        Me.pltRed.Location = New System.Drawing.Point(6, 55)
        Me.pltRed.MinimumSize = New System.Drawing.Size(338, 31)
        Me.pltRed.Name = "pltRed"
        Me.pltRed.Part = PalletElement.PartNo.Red
        Me.pltRed.Size = New System.Drawing.Size(545, 31)
        Me.pltRed.TabIndex = 1
        '
        'picSampleBox
        '
        Me.picSampleBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picSampleBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picSampleBox.ContextMenuStrip = Me.cmsBackColor
        Me.picSampleBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picSampleBox.Location = New System.Drawing.Point(557, 18)
        Me.picSampleBox.Name = "picSampleBox"
        Me.picSampleBox.Size = New System.Drawing.Size(37, 142)
        Me.picSampleBox.TabIndex = 1
        Me.picSampleBox.TabStop = False
        '
        'cmsBackColor
        '
        Me.cmsBackColor.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmBlack, Me.tsmWhite, Me.tssBackColor, Me.tsmPallet})
        Me.cmsBackColor.Name = "cmsBackColor"
        Me.cmsBackColor.ShowImageMargin = False
        Me.cmsBackColor.Size = New System.Drawing.Size(84, 76)
        '
        'tsmBlack
        '
        Me.tsmBlack.Name = "tsmBlack"
        Me.tsmBlack.Size = New System.Drawing.Size(83, 22)
        Me.tsmBlack.Tag = "1"
        Me.tsmBlack.Text = "黒"
        Me.tsmBlack.ToolTipText = "背景を黒にする。"
        '
        'tsmWhite
        '
        Me.tsmWhite.Name = "tsmWhite"
        Me.tsmWhite.Size = New System.Drawing.Size(83, 22)
        Me.tsmWhite.Tag = "2"
        Me.tsmWhite.Text = "白"
        Me.tsmWhite.ToolTipText = "背景を白にする。"
        '
        'tssBackColor
        '
        Me.tssBackColor.Name = "tssBackColor"
        Me.tssBackColor.Size = New System.Drawing.Size(80, 6)
        '
        'tsmPallet
        '
        Me.tsmPallet.Name = "tsmPallet"
        Me.tsmPallet.Size = New System.Drawing.Size(83, 22)
        Me.tsmPallet.Tag = "3"
        Me.tsmPallet.Text = "パレット"
        Me.tsmPallet.ToolTipText = "背景をパレットの色にする。"
        '
        'pltGreen
        '
        Me.pltGreen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pltGreen.ARGB = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.pltGreen.BackgroundColor = System.Drawing.Color.Black
        Me.pltGreen.Location = New System.Drawing.Point(6, 92)
        Me.pltGreen.MinimumSize = New System.Drawing.Size(338, 31)
        Me.pltGreen.Name = "pltGreen"
        Me.pltGreen.Part = PalletElement.PartNo.Green
        Me.pltGreen.Size = New System.Drawing.Size(545, 31)
        Me.pltGreen.TabIndex = 2
        '
        'tsStatus1
        '
        Me.tsStatus1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tsStatus1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsStatus1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssbCode, Me.tssbHtml, Me.tssbNumerical, Me.tsbSender})
        Me.tsStatus1.Location = New System.Drawing.Point(3, 163)
        Me.tsStatus1.Name = "tsStatus1"
        Me.tsStatus1.Size = New System.Drawing.Size(651, 25)
        Me.tsStatus1.TabIndex = 9
        Me.tsStatus1.TabStop = True
        Me.tsStatus1.Text = "ToolStrip1"
        '
        'tssbCode
        '
        Me.tssbCode.AutoSize = False
        Me.tssbCode.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tssbCode.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmNameOnly, Me.tsmNamePlus})
        Me.tssbCode.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tssbCode.Image = CType(resources.GetObject("tssbCode.Image"), System.Drawing.Image)
        Me.tssbCode.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tssbCode.Name = "tssbCode"
        Me.tssbCode.Size = New System.Drawing.Size(230, 22)
        Me.tssbCode.Text = "tssbCode"
        Me.tssbCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tssbCode.ToolTipText = "プログラム内部での表現（名前またはARGB値）" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "※クリックでコピーできます。"
        '
        'tsmNameOnly
        '
        Me.tsmNameOnly.Name = "tsmNameOnly"
        Me.tsmNameOnly.Size = New System.Drawing.Size(130, 22)
        Me.tsmNameOnly.Text = "名前のみ"
        '
        'tsmNamePlus
        '
        Me.tsmNamePlus.Checked = True
        Me.tsmNamePlus.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmNamePlus.Name = "tsmNamePlus"
        Me.tsmNamePlus.Size = New System.Drawing.Size(130, 22)
        Me.tsmNamePlus.Text = "おまけ付き"
        Me.tsmNamePlus.ToolTipText = "名前の前にクラスや構造体名を付ける。"
        '
        'tssbHtml
        '
        Me.tssbHtml.AutoSize = False
        Me.tssbHtml.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tssbHtml.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmNatural, Me.tsmLower, Me.tsmUpper})
        Me.tssbHtml.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tssbHtml.Image = CType(resources.GetObject("tssbHtml.Image"), System.Drawing.Image)
        Me.tssbHtml.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tssbHtml.Name = "tssbHtml"
        Me.tssbHtml.Size = New System.Drawing.Size(150, 22)
        Me.tssbHtml.Text = "tssbHtml"
        Me.tssbHtml.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tssbHtml.ToolTipText = "HTMLでの表現" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "※クリックでコピーできます。"
        '
        'tsmNatural
        '
        Me.tsmNatural.Checked = True
        Me.tsmNatural.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmNatural.Name = "tsmNatural"
        Me.tsmNatural.Size = New System.Drawing.Size(106, 22)
        Me.tsmNatural.Text = "自然体"
        Me.tsmNatural.ToolTipText = "システムが返す値そのまま。"
        '
        'tsmLower
        '
        Me.tsmLower.Name = "tsmLower"
        Me.tsmLower.Size = New System.Drawing.Size(106, 22)
        Me.tsmLower.Text = "小文字"
        '
        'tsmUpper
        '
        Me.tsmUpper.Name = "tsmUpper"
        Me.tsmUpper.Size = New System.Drawing.Size(106, 22)
        Me.tsmUpper.Text = "大文字"
        '
        'tssbNumerical
        '
        Me.tssbNumerical.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tssbNumerical.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmInput, Me.ToolStripSeparator1, Me.tsmBase2, Me.tsmBase8, Me.tsmBase10, Me.tsmBase16})
        Me.tssbNumerical.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tssbNumerical.Image = CType(resources.GetObject("tssbNumerical.Image"), System.Drawing.Image)
        Me.tssbNumerical.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tssbNumerical.Name = "tssbNumerical"
        Me.tssbNumerical.Size = New System.Drawing.Size(99, 22)
        Me.tssbNumerical.Text = "tssbNumerical"
        Me.tssbNumerical.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tssbNumerical.ToolTipText = "ARGB値を数値で表記" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "※クリックでコピーできます。"
        '
        'tsmInput
        '
        Me.tsmInput.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tstInputARGB, Me.tsmOK})
        Me.tsmInput.Name = "tsmInput"
        Me.tsmInput.Size = New System.Drawing.Size(130, 22)
        Me.tsmInput.Text = "ARGB値入力"
        Me.tsmInput.ToolTipText = "ARGB値を直接入力できます。"
        '
        'tstInputARGB
        '
        Me.tstInputARGB.Name = "tstInputARGB"
        Me.tstInputARGB.Size = New System.Drawing.Size(100, 23)
        Me.tstInputARGB.ToolTipText = "表示の基数に従って入力してください。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[Enter]キーで" &
    "パレットに反映されます。"
        '
        'tsmOK
        '
        Me.tsmOK.Name = "tsmOK"
        Me.tsmOK.Size = New System.Drawing.Size(160, 22)
        Me.tsmOK.Text = "OK"
        Me.tsmOK.ToolTipText = "入力した値をパレットに再現します。"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(127, 6)
        '
        'tsmBase2
        '
        Me.tsmBase2.Name = "tsmBase2"
        Me.tsmBase2.Size = New System.Drawing.Size(130, 22)
        Me.tsmBase2.Text = "2進数"
        '
        'tsmBase8
        '
        Me.tsmBase8.Name = "tsmBase8"
        Me.tsmBase8.Size = New System.Drawing.Size(130, 22)
        Me.tsmBase8.Text = "8進数"
        '
        'tsmBase10
        '
        Me.tsmBase10.Name = "tsmBase10"
        Me.tsmBase10.Size = New System.Drawing.Size(130, 22)
        Me.tsmBase10.Text = "10進数"
        '
        'tsmBase16
        '
        Me.tsmBase16.Checked = True
        Me.tsmBase16.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmBase16.Name = "tsmBase16"
        Me.tsmBase16.Size = New System.Drawing.Size(130, 22)
        Me.tsmBase16.Text = "16進数"
        '
        'tsbSender
        '
        Me.tsbSender.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbSender.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbSender.Image = CType(resources.GetObject("tsbSender.Image"), System.Drawing.Image)
        Me.tsbSender.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSender.Name = "tsbSender"
        Me.tsbSender.Size = New System.Drawing.Size(35, 22)
        Me.tsbSender.Text = "代筆"
        Me.tsbSender.ToolTipText = "外部アプリケーションへのRGB値送信機能を呼び出します。"
        '
        'pltBlue
        '
        Me.pltBlue.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pltBlue.ARGB = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.pltBlue.BackgroundColor = System.Drawing.Color.Black
        Me.pltBlue.Location = New System.Drawing.Point(6, 129)
        Me.pltBlue.MinimumSize = New System.Drawing.Size(338, 31)
        Me.pltBlue.Name = "pltBlue"
        Me.pltBlue.Part = PalletElement.PartNo.Blue
        Me.pltBlue.Size = New System.Drawing.Size(545, 31)
        Me.pltBlue.TabIndex = 3
        '
        'tsStatus2
        '
        Me.tsStatus2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tsStatus2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsStatus2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssbUser})
        Me.tsStatus2.Location = New System.Drawing.Point(3, 188)
        Me.tsStatus2.Name = "tsStatus2"
        Me.tsStatus2.Size = New System.Drawing.Size(651, 25)
        Me.tsStatus2.TabIndex = 10
        Me.tsStatus2.TabStop = True
        '
        'tssbUser
        '
        Me.tssbUser.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tssbUser.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmEdit, Me.tssPreset})
        Me.tssbUser.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tssbUser.Image = CType(resources.GetObject("tssbUser.Image"), System.Drawing.Image)
        Me.tssbUser.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tssbUser.Name = "tssbUser"
        Me.tssbUser.Size = New System.Drawing.Size(69, 22)
        Me.tssbUser.Text = "tssbUser"
        Me.tssbUser.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsmEdit
        '
        Me.tsmEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslEditArea, Me.tstFormat, Me.tsmClose})
        Me.tsmEdit.Name = "tsmEdit"
        Me.tsmEdit.Size = New System.Drawing.Size(118, 22)
        Me.tsmEdit.Text = "書式作成"
        Me.tsmEdit.ToolTipText = "書式を作成できます。"
        '
        'tslEditArea
        '
        Me.tslEditArea.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tslEditArea.ForeColor = System.Drawing.Color.DimGray
        Me.tslEditArea.Name = "tslEditArea"
        Me.tslEditArea.Size = New System.Drawing.Size(119, 12)
        Me.tslEditArea.Text = "String.Format(""～"")"
        Me.tslEditArea.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tslEditArea.ToolTipText = "下のテキストボックスで、表示に使う書式の確認と作成ができます。"
        '
        'tstFormat
        '
        Me.tstFormat.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tstFormat.Name = "tstFormat"
        Me.tstFormat.Size = New System.Drawing.Size(500, 19)
        Me.tstFormat.ToolTipText = "[String.Format]関数の書式を使用しています。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[Enter]キーで確定できます。"
        '
        'tsmClose
        '
        Me.tsmClose.Name = "tsmClose"
        Me.tsmClose.Size = New System.Drawing.Size(560, 22)
        Me.tsmClose.Text = "閉じる"
        Me.tsmClose.ToolTipText = "このメニューを閉じます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "閉じるときに、書式の確定作業を行います。"
        '
        'tssPreset
        '
        Me.tssPreset.Name = "tssPreset"
        Me.tssPreset.Size = New System.Drawing.Size(115, 6)
        '
        'cmbDefinitionColor
        '
        Me.cmbDefinitionColor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbDefinitionColor.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbDefinitionColor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.cmbDefinitionColor.FormattingEnabled = True
        Me.cmbDefinitionColor.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbDefinitionColor.IntegralHeight = False
        Me.cmbDefinitionColor.Location = New System.Drawing.Point(3, 3)
        Me.cmbDefinitionColor.Name = "cmbDefinitionColor"
        Me.cmbDefinitionColor.Size = New System.Drawing.Size(156, 301)
        Me.cmbDefinitionColor.TabIndex = 0
        '
        'flpColorCollection
        '
        Me.flpColorCollection.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.flpColorCollection.AutoScroll = True
        Me.flpColorCollection.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.flpColorCollection.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.flpColorCollection.Location = New System.Drawing.Point(188, 12)
        Me.flpColorCollection.Name = "flpColorCollection"
        Me.flpColorCollection.Size = New System.Drawing.Size(657, 257)
        Me.flpColorCollection.TabIndex = 1
        '
        'tabListIndex
        '
        Me.tabListIndex.Controls.Add(Me.tabDefinition)
        Me.tabListIndex.Controls.Add(Me.tabWeb)
        Me.tabListIndex.Controls.Add(Me.tabSystem)
        Me.tabListIndex.Controls.Add(Me.tabMatchingResult)
        Me.tabListIndex.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabListIndex.Location = New System.Drawing.Point(0, 0)
        Me.tabListIndex.Name = "tabListIndex"
        Me.tabListIndex.SelectedIndex = 0
        Me.tabListIndex.ShowToolTips = True
        Me.tabListIndex.Size = New System.Drawing.Size(170, 333)
        Me.tabListIndex.TabIndex = 0
        '
        'tabDefinition
        '
        Me.tabDefinition.Controls.Add(Me.cmbDefinitionColor)
        Me.tabDefinition.Location = New System.Drawing.Point(4, 22)
        Me.tabDefinition.Name = "tabDefinition"
        Me.tabDefinition.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDefinition.Size = New System.Drawing.Size(162, 307)
        Me.tabDefinition.TabIndex = 0
        Me.tabDefinition.Tag = ""
        Me.tabDefinition.Text = "定義"
        Me.tabDefinition.ToolTipText = "全ての定義色（KnownColor列挙体として定義されている色）を表示します。"
        Me.tabDefinition.UseVisualStyleBackColor = True
        '
        'tabWeb
        '
        Me.tabWeb.Controls.Add(Me.cmbWebColor)
        Me.tabWeb.Location = New System.Drawing.Point(4, 22)
        Me.tabWeb.Name = "tabWeb"
        Me.tabWeb.Padding = New System.Windows.Forms.Padding(3)
        Me.tabWeb.Size = New System.Drawing.Size(162, 307)
        Me.tabWeb.TabIndex = 1
        Me.tabWeb.Tag = ""
        Me.tabWeb.Text = "Web"
        Me.tabWeb.ToolTipText = "システム定義色（Color構造体のプロパティとして定義されている色）を表示します。"
        Me.tabWeb.UseVisualStyleBackColor = True
        '
        'cmbWebColor
        '
        Me.cmbWebColor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbWebColor.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbWebColor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.cmbWebColor.FormattingEnabled = True
        Me.cmbWebColor.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbWebColor.IntegralHeight = False
        Me.cmbWebColor.Location = New System.Drawing.Point(3, 3)
        Me.cmbWebColor.Name = "cmbWebColor"
        Me.cmbWebColor.Size = New System.Drawing.Size(156, 301)
        Me.cmbWebColor.TabIndex = 18
        '
        'tabSystem
        '
        Me.tabSystem.Controls.Add(Me.cmbSystemColor)
        Me.tabSystem.Location = New System.Drawing.Point(4, 22)
        Me.tabSystem.Name = "tabSystem"
        Me.tabSystem.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSystem.Size = New System.Drawing.Size(162, 307)
        Me.tabSystem.TabIndex = 2
        Me.tabSystem.Tag = ""
        Me.tabSystem.Text = "システム"
        Me.tabSystem.ToolTipText = "Windowsの表示要素の色（SystemColorsクラスのプロパティとして定義されている色）を表示します。"
        Me.tabSystem.UseVisualStyleBackColor = True
        '
        'cmbSystemColor
        '
        Me.cmbSystemColor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbSystemColor.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbSystemColor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.cmbSystemColor.FormattingEnabled = True
        Me.cmbSystemColor.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbSystemColor.IntegralHeight = False
        Me.cmbSystemColor.Location = New System.Drawing.Point(3, 3)
        Me.cmbSystemColor.Name = "cmbSystemColor"
        Me.cmbSystemColor.Size = New System.Drawing.Size(156, 301)
        Me.cmbSystemColor.TabIndex = 18
        '
        'tabMatchingResult
        '
        Me.tabMatchingResult.Controls.Add(Me.lstMatchingResult)
        Me.tabMatchingResult.Location = New System.Drawing.Point(4, 22)
        Me.tabMatchingResult.Name = "tabMatchingResult"
        Me.tabMatchingResult.Size = New System.Drawing.Size(162, 307)
        Me.tabMatchingResult.TabIndex = 3
        Me.tabMatchingResult.Text = "照合結果"
        Me.tabMatchingResult.ToolTipText = "照合結果を表示します。括弧内の数字は、近さ（四捨五入した値）を表します。"
        Me.tabMatchingResult.UseVisualStyleBackColor = True
        '
        'lstMatchingResult
        '
        Me.lstMatchingResult.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstMatchingResult.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.lstMatchingResult.FormattingEnabled = True
        Me.lstMatchingResult.IntegralHeight = False
        Me.lstMatchingResult.ItemHeight = 12
        Me.lstMatchingResult.Location = New System.Drawing.Point(0, 0)
        Me.lstMatchingResult.Name = "lstMatchingResult"
        Me.lstMatchingResult.Size = New System.Drawing.Size(162, 307)
        Me.lstMatchingResult.TabIndex = 0
        '
        'lstMemo
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.lstMemo, 2)
        Me.lstMemo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstMemo.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.lstMemo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lstMemo.FormattingEnabled = True
        Me.lstMemo.Location = New System.Drawing.Point(0, 0)
        Me.lstMemo.Margin = New System.Windows.Forms.Padding(0)
        Me.lstMemo.Name = "lstMemo"
        Me.TableLayoutPanel1.SetRowSpan(Me.lstMemo, 2)
        Me.lstMemo.Size = New System.Drawing.Size(140, 58)
        Me.lstMemo.TabIndex = 0
        '
        'btnMemorize
        '
        Me.btnMemorize.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnMemorize.Location = New System.Drawing.Point(0, 58)
        Me.btnMemorize.Margin = New System.Windows.Forms.Padding(0)
        Me.btnMemorize.Name = "btnMemorize"
        Me.btnMemorize.Size = New System.Drawing.Size(84, 24)
        Me.btnMemorize.TabIndex = 0
        Me.btnMemorize.Text = "記憶"
        Me.ttpHint.SetToolTip(Me.btnMemorize, "パレットの色を登録します。")
        Me.btnMemorize.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnDelete.Enabled = False
        Me.btnDelete.Location = New System.Drawing.Point(84, 58)
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(0)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(56, 24)
        Me.btnDelete.TabIndex = 1
        Me.btnDelete.Text = "削除"
        Me.ttpHint.SetToolTip(Me.btnDelete, "選択中の色を削除します。")
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'cdlColorEditor
        '
        Me.cdlColorEditor.FullOpen = True
        '
        'splColorList
        '
        Me.splColorList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.splColorList.Location = New System.Drawing.Point(12, 12)
        Me.splColorList.Name = "splColorList"
        Me.splColorList.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splColorList.Panel1
        '
        Me.splColorList.Panel1.Controls.Add(Me.tabListIndex)
        Me.splColorList.Panel1MinSize = 150
        '
        'splColorList.Panel2
        '
        Me.splColorList.Panel2.Controls.Add(Me.grpMemo)
        Me.splColorList.Panel2MinSize = 100
        Me.splColorList.Size = New System.Drawing.Size(170, 437)
        Me.splColorList.SplitterDistance = 333
        Me.splColorList.TabIndex = 0
        '
        'grpMemo
        '
        Me.grpMemo.Controls.Add(Me.TableLayoutPanel1)
        Me.grpMemo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpMemo.Location = New System.Drawing.Point(0, 0)
        Me.grpMemo.Name = "grpMemo"
        Me.grpMemo.Size = New System.Drawing.Size(170, 100)
        Me.grpMemo.TabIndex = 0
        Me.grpMemo.TabStop = False
        Me.grpMemo.Text = "覚え書き"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnDown, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btnDelete, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.btnMemorize, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lstMemo, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnUp, 2, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 15)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(164, 82)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'btnDown
        '
        Me.btnDown.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnDown.Enabled = False
        Me.btnDown.Location = New System.Drawing.Point(140, 29)
        Me.btnDown.Margin = New System.Windows.Forms.Padding(0)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(24, 29)
        Me.btnDown.TabIndex = 3
        Me.btnDown.Tag = "1"
        Me.btnDown.Text = "↓"
        Me.ttpHint.SetToolTip(Me.btnDown, "選択中の色を1つ下へ。")
        Me.btnDown.UseVisualStyleBackColor = True
        '
        'btnUp
        '
        Me.btnUp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnUp.Enabled = False
        Me.btnUp.Location = New System.Drawing.Point(140, 0)
        Me.btnUp.Margin = New System.Windows.Forms.Padding(0)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(24, 29)
        Me.btnUp.TabIndex = 2
        Me.btnUp.Tag = "-1"
        Me.btnUp.Text = "↑"
        Me.ttpHint.SetToolTip(Me.btnUp, "選択中の色を1つ上へ。")
        Me.btnUp.UseVisualStyleBackColor = True
        '
        'lnkInformation
        '
        Me.lnkInformation.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkInformation.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lnkInformation.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lnkInformation.DisabledLinkColor = System.Drawing.SystemColors.GrayText
        Me.lnkInformation.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lnkInformation.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lnkInformation.LinkColor = System.Drawing.Color.CornflowerBlue
        Me.lnkInformation.Location = New System.Drawing.Point(12, 452)
        Me.lnkInformation.Name = "lnkInformation"
        Me.lnkInformation.Size = New System.Drawing.Size(170, 39)
        Me.lnkInformation.TabIndex = 3
        Me.lnkInformation.TabStop = True
        Me.lnkInformation.Text = "lnkInformation"
        Me.lnkInformation.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FormMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(857, 503)
        Me.Controls.Add(Me.lnkInformation)
        Me.Controls.Add(Me.splColorList)
        Me.Controls.Add(Me.grpPallet)
        Me.Controls.Add(Me.flpColorCollection)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(682, 396)
        Me.Name = "FormMain"
        Me.Text = "FormMain"
        Me.grpPallet.ResumeLayout(False)
        Me.grpPallet.PerformLayout()
        CType(Me.nudNearRange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSampleBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsBackColor.ResumeLayout(False)
        Me.tsStatus1.ResumeLayout(False)
        Me.tsStatus1.PerformLayout()
        Me.tsStatus2.ResumeLayout(False)
        Me.tsStatus2.PerformLayout()
        Me.tabListIndex.ResumeLayout(False)
        Me.tabDefinition.ResumeLayout(False)
        Me.tabWeb.ResumeLayout(False)
        Me.tabSystem.ResumeLayout(False)
        Me.tabMatchingResult.ResumeLayout(False)
        Me.splColorList.Panel1.ResumeLayout(False)
        Me.splColorList.Panel2.ResumeLayout(False)
        CType(Me.splColorList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splColorList.ResumeLayout(False)
        Me.grpMemo.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpPallet As System.Windows.Forms.GroupBox
    Friend WithEvents cmbDefinitionColor As System.Windows.Forms.ComboBox
    Friend WithEvents flpColorCollection As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents tabListIndex As System.Windows.Forms.TabControl
    Friend WithEvents tabDefinition As System.Windows.Forms.TabPage
    Friend WithEvents tabWeb As System.Windows.Forms.TabPage
    Friend WithEvents tabSystem As System.Windows.Forms.TabPage
    Friend WithEvents cmbWebColor As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSystemColor As System.Windows.Forms.ComboBox
    Friend WithEvents tsStatus1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsStatus2 As System.Windows.Forms.ToolStrip
    Friend WithEvents picSampleBox As System.Windows.Forms.PictureBox
    Friend WithEvents tssbUser As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents tssPreset As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnMemorize As System.Windows.Forms.Button
    Friend WithEvents lstMemo As System.Windows.Forms.ListBox
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents cdlColorEditor As System.Windows.Forms.ColorDialog
    Friend WithEvents splColorList As System.Windows.Forms.SplitContainer
    Friend WithEvents grpMemo As System.Windows.Forms.GroupBox
    Friend WithEvents tssbHtml As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents tsmNatural As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmLower As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmUpper As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pltAlpha As PalletElement
    Friend WithEvents pltRed As PalletElement
    Friend WithEvents pltGreen As PalletElement
    Friend WithEvents pltBlue As PalletElement
    Friend WithEvents cmsBackColor As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmBlack As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmWhite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tssBackColor As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmPallet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tabMatchingResult As System.Windows.Forms.TabPage
    Friend WithEvents lstMatchingResult As System.Windows.Forms.ListBox
    Friend WithEvents tsmEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tslEditArea As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tstFormat As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents tsmClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lnkInformation As System.Windows.Forms.LinkLabel
    Friend WithEvents tssbCode As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents tsmNameOnly As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmNamePlus As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tssbNumerical As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents tsmBase2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmBase8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmBase10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmBase16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ttpHint As System.Windows.Forms.ToolTip
    Friend WithEvents nudNearRange As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnMatching As System.Windows.Forms.Button
    Friend WithEvents btnEditDialog As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnDown As System.Windows.Forms.Button
    Friend WithEvents btnUp As System.Windows.Forms.Button
    Friend WithEvents tsmInput As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tstInputARGB As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents tsmOK As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnComplementary As System.Windows.Forms.Button
    Friend WithEvents btnReverse As System.Windows.Forms.Button
    Friend WithEvents tsbSender As System.Windows.Forms.ToolStripButton

End Class
