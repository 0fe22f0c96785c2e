<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMain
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Label1 As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label
        Dim Label4 As System.Windows.Forms.Label
        Dim Label5 As System.Windows.Forms.Label
        Dim Label8 As System.Windows.Forms.Label
        Dim Label6 As System.Windows.Forms.Label
        Dim Label10 As System.Windows.Forms.Label
        Dim Label9 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
        Me.msp = New System.Windows.Forms.MenuStrip
        Me.tsmFile = New System.Windows.Forms.ToolStripMenuItem
        Me.tspPreDataImport = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.tspPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.tspExit = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.tspAllClear = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tspCut = New System.Windows.Forms.ToolStripMenuItem
        Me.tspCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.tspPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmTool = New System.Windows.Forms.ToolStripMenuItem
        Me.tspTaniTrans = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.tspKinsenMainte = New System.Windows.Forms.ToolStripMenuItem
        Me.tspPowerLineMainte = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.tspSaveSetting = New System.Windows.Forms.ToolStripMenuItem
        Me.tspAutoSaveSetting = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.tspVerInfo = New System.Windows.Forms.ToolStripMenuItem
        Me.gpbK01Tani = New System.Windows.Forms.GroupBox
        Me.rdoCgs = New System.Windows.Forms.RadioButton
        Me.rdoSi = New System.Windows.Forms.RadioButton
        Me.gpbMessage = New System.Windows.Forms.GroupBox
        Me.rtxtHelp = New System.Windows.Forms.RichTextBox
        Me.gpbLine = New System.Windows.Forms.GroupBox
        Me.cmbLineSelect = New Cls.ComboBoxLine
        Me.gpbGasenJyouken = New System.Windows.Forms.GroupBox
        Me.txtTempStep = New Gslsn08.Win.Forms.TextBox_Cust
        Me.txtTempMax = New Gslsn08.Win.Forms.TextBox_Cust
        Me.txtTempMin = New Gslsn08.Win.Forms.TextBox_Cust
        Me.gpbSekkeiJyouken = New System.Windows.Forms.GroupBox
        Me.btnDebug2 = New System.Windows.Forms.Button
        Me.btnDebug1 = New System.Windows.Forms.Button
        Me.txtChusyaku = New Gslsn08.Win.Forms.TextBox_Cust
        Me.txtWindPreTeionki = New Gslsn08.Win.Forms.TextBox_Cust
        Me.txtWindPreKouonki = New Gslsn08.Win.Forms.TextBox_Cust
        Me.txtSleet = New Gslsn08.Win.Forms.TextBox_Cust
        Me.txtTempTeionki = New Gslsn08.Win.Forms.TextBox_Cust
        Me.txtTempKouonki = New Gslsn08.Win.Forms.TextBox_Cust
        Me.lblWindPreKouonkiTani = New System.Windows.Forms.Label
        Me.lblWindPreTeionkiTani = New System.Windows.Forms.Label
        Me.lblTmaxTani = New System.Windows.Forms.Label
        Me.txtTmax = New Gslsn08.Win.Forms.TextBox_Cust
        Me.cmbPowerLine = New Gslsn08.Win.Forms.ComboBox_Cust
        Me.gpbExit = New System.Windows.Forms.GroupBox
        Me.btnExit = New System.Windows.Forms.Button
        Me.gpbFile = New System.Windows.Forms.GroupBox
        Me.btnPreDataImport = New System.Windows.Forms.Button
        Me.gpbPrint = New System.Windows.Forms.GroupBox
        Me.btnPrint = New System.Windows.Forms.Button
        Me.rdoPrintCgs = New System.Windows.Forms.RadioButton
        Me.rdoPrintSi = New System.Windows.Forms.RadioButton
        Me.tspTaniCalc = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Label1 = New System.Windows.Forms.Label
        Label2 = New System.Windows.Forms.Label
        Label4 = New System.Windows.Forms.Label
        Label5 = New System.Windows.Forms.Label
        Label8 = New System.Windows.Forms.Label
        Label6 = New System.Windows.Forms.Label
        Label10 = New System.Windows.Forms.Label
        Label9 = New System.Windows.Forms.Label
        Me.msp.SuspendLayout()
        Me.gpbK01Tani.SuspendLayout()
        Me.gpbMessage.SuspendLayout()
        Me.gpbLine.SuspendLayout()
        Me.gpbGasenJyouken.SuspendLayout()
        Me.gpbSekkeiJyouken.SuspendLayout()
        Me.gpbExit.SuspendLayout()
        Me.gpbFile.SuspendLayout()
        Me.gpbPrint.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Label1.AutoSize = True
        Label1.Location = New System.Drawing.Point(16, 26)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(41, 12)
        Label1.TabIndex = 0
        Label1.Text = "線路名"
        '
        'Label2
        '
        Label2.AutoSize = True
        Label2.Location = New System.Drawing.Point(16, 24)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(623, 12)
        Label2.TabIndex = 0
        Label2.Text = "最小設定温度 ：           [℃]  ---------->  最大設定温度 ：           [℃]      STEP ：           [℃]"
        '
        'Label4
        '
        Label4.AutoSize = True
        Label4.Location = New System.Drawing.Point(16, 24)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(389, 12)
        Label4.TabIndex = 0
        Label4.Text = "電力線 -------------------------------------------------------->"
        '
        'Label5
        '
        Label5.AutoSize = True
        Label5.Location = New System.Drawing.Point(16, 56)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(389, 12)
        Label5.TabIndex = 0
        Label5.Text = "最大使用張力(Tmax) -------------------------------------------->"
        '
        'Label8
        '
        Label8.AutoSize = True
        Label8.Location = New System.Drawing.Point(472, 120)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(155, 12)
        Label8.TabIndex = 4
        Label8.Text = "スリート ：          [mm]"
        '
        'Label6
        '
        Label6.AutoSize = True
        Label6.Location = New System.Drawing.Point(16, 160)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(59, 12)
        Label6.TabIndex = 4
        Label6.Text = "注　釈 ："
        '
        'Label10
        '
        Label10.AutoSize = True
        Label10.Location = New System.Drawing.Point(16, 120)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(323, 12)
        Label10.TabIndex = 4
        Label10.Text = "低温季 ----------> 温度 ：          [℃]      風圧 ："
        '
        'Label9
        '
        Label9.AutoSize = True
        Label9.Location = New System.Drawing.Point(16, 88)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(323, 12)
        Label9.TabIndex = 4
        Label9.Text = "高温季 ----------> 温度 ：          [℃]      風圧 ："
        '
        'msp
        '
        Me.msp.AutoSize = False
        Me.msp.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.msp.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.msp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmFile, Me.tsmEdit, Me.tsmTool, Me.tsmHelp})
        Me.msp.Location = New System.Drawing.Point(0, 0)
        Me.msp.Name = "msp"
        Me.msp.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.msp.Size = New System.Drawing.Size(674, 20)
        Me.msp.TabIndex = 5
        Me.msp.Text = "MenuStrip1"
        '
        'tsmFile
        '
        Me.tsmFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tspPreDataImport, Me.ToolStripSeparator2, Me.tspPrint, Me.ToolStripSeparator3, Me.tspExit})
        Me.tsmFile.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tsmFile.Name = "tsmFile"
        Me.tsmFile.Size = New System.Drawing.Size(66, 16)
        Me.tsmFile.Text = "ファイル(&F)"
        '
        'tspPreDataImport
        '
        Me.tspPreDataImport.Name = "tspPreDataImport"
        Me.tspPreDataImport.Size = New System.Drawing.Size(191, 22)
        Me.tspPreDataImport.Text = "前回入力データの読込み"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(188, 6)
        '
        'tspPrint
        '
        Me.tspPrint.Name = "tspPrint"
        Me.tspPrint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.tspPrint.Size = New System.Drawing.Size(191, 22)
        Me.tspPrint.Text = "印刷(&P)"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(188, 6)
        '
        'tspExit
        '
        Me.tspExit.Name = "tspExit"
        Me.tspExit.Size = New System.Drawing.Size(191, 22)
        Me.tspExit.Text = "終了(&X)"
        '
        'tsmEdit
        '
        Me.tsmEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tspAllClear, Me.ToolStripSeparator1, Me.tspCut, Me.tspCopy, Me.tspPaste})
        Me.tsmEdit.Name = "tsmEdit"
        Me.tsmEdit.Size = New System.Drawing.Size(56, 16)
        Me.tsmEdit.Text = "編集(&E)"
        '
        'tspAllClear
        '
        Me.tspAllClear.Name = "tspAllClear"
        Me.tspAllClear.Size = New System.Drawing.Size(171, 22)
        Me.tspAllClear.Text = "全ての入力値のクリア"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(168, 6)
        '
        'tspCut
        '
        Me.tspCut.Image = CType(resources.GetObject("tspCut.Image"), System.Drawing.Image)
        Me.tspCut.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tspCut.Name = "tspCut"
        Me.tspCut.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.tspCut.Size = New System.Drawing.Size(171, 22)
        Me.tspCut.Text = "切り取り"
        '
        'tspCopy
        '
        Me.tspCopy.Image = CType(resources.GetObject("tspCopy.Image"), System.Drawing.Image)
        Me.tspCopy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tspCopy.Name = "tspCopy"
        Me.tspCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.tspCopy.Size = New System.Drawing.Size(171, 22)
        Me.tspCopy.Text = "コピー"
        '
        'tspPaste
        '
        Me.tspPaste.Image = CType(resources.GetObject("tspPaste.Image"), System.Drawing.Image)
        Me.tspPaste.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tspPaste.Name = "tspPaste"
        Me.tspPaste.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.tspPaste.Size = New System.Drawing.Size(171, 22)
        Me.tspPaste.Text = "貼り付け"
        '
        'tsmTool
        '
        Me.tsmTool.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tspTaniTrans, Me.ToolStripSeparator5, Me.tspTaniCalc, Me.ToolStripSeparator6, Me.tspKinsenMainte, Me.tspPowerLineMainte, Me.ToolStripSeparator4, Me.tspSaveSetting, Me.tspAutoSaveSetting})
        Me.tsmTool.Name = "tsmTool"
        Me.tsmTool.Size = New System.Drawing.Size(61, 16)
        Me.tsmTool.Text = "ツール(&T)"
        '
        'tspTaniTrans
        '
        Me.tspTaniTrans.Name = "tspTaniTrans"
        Me.tspTaniTrans.Size = New System.Drawing.Size(200, 22)
        Me.tspTaniTrans.Text = "CGS単位系 [ kgf ]に変更"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(197, 6)
        '
        'tspKinsenMainte
        '
        Me.tspKinsenMainte.Name = "tspKinsenMainte"
        Me.tspKinsenMainte.Size = New System.Drawing.Size(200, 22)
        Me.tspKinsenMainte.Text = "緊線施工データメンテナンス"
        '
        'tspPowerLineMainte
        '
        Me.tspPowerLineMainte.Name = "tspPowerLineMainte"
        Me.tspPowerLineMainte.Size = New System.Drawing.Size(200, 22)
        Me.tspPowerLineMainte.Text = "電力線データメンテナンス"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(197, 6)
        '
        'tspSaveSetting
        '
        Me.tspSaveSetting.Name = "tspSaveSetting"
        Me.tspSaveSetting.Size = New System.Drawing.Size(200, 22)
        Me.tspSaveSetting.Text = "設定の保存"
        '
        'tspAutoSaveSetting
        '
        Me.tspAutoSaveSetting.Checked = True
        Me.tspAutoSaveSetting.CheckOnClick = True
        Me.tspAutoSaveSetting.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tspAutoSaveSetting.Name = "tspAutoSaveSetting"
        Me.tspAutoSaveSetting.Size = New System.Drawing.Size(200, 22)
        Me.tspAutoSaveSetting.Text = "設定の自動保存"
        '
        'tsmHelp
        '
        Me.tsmHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tspVerInfo})
        Me.tsmHelp.Name = "tsmHelp"
        Me.tsmHelp.Size = New System.Drawing.Size(62, 16)
        Me.tsmHelp.Text = "ヘルプ(&H)"
        '
        'tspVerInfo
        '
        Me.tspVerInfo.Name = "tspVerInfo"
        Me.tspVerInfo.Size = New System.Drawing.Size(161, 22)
        Me.tspVerInfo.Text = "バージョン情報(&A)..."
        '
        'gpbK01Tani
        '
        Me.gpbK01Tani.Controls.Add(Me.rdoCgs)
        Me.gpbK01Tani.Controls.Add(Me.rdoSi)
        Me.gpbK01Tani.Location = New System.Drawing.Point(8, 32)
        Me.gpbK01Tani.Name = "gpbK01Tani"
        Me.gpbK01Tani.Size = New System.Drawing.Size(296, 48)
        Me.gpbK01Tani.TabIndex = 0
        Me.gpbK01Tani.TabStop = False
        Me.gpbK01Tani.Text = "入力単位の切替"
        '
        'rdoCgs
        '
        Me.rdoCgs.AutoSize = True
        Me.rdoCgs.ForeColor = System.Drawing.Color.Blue
        Me.rdoCgs.Location = New System.Drawing.Point(152, 21)
        Me.rdoCgs.Name = "rdoCgs"
        Me.rdoCgs.Size = New System.Drawing.Size(125, 16)
        Me.rdoCgs.TabIndex = 1
        Me.rdoCgs.Text = "CGS単位系 [ kgf ]"
        Me.rdoCgs.UseVisualStyleBackColor = True
        '
        'rdoSi
        '
        Me.rdoSi.AutoSize = True
        Me.rdoSi.ForeColor = System.Drawing.Color.Blue
        Me.rdoSi.Location = New System.Drawing.Point(16, 21)
        Me.rdoSi.Name = "rdoSi"
        Me.rdoSi.Size = New System.Drawing.Size(113, 16)
        Me.rdoSi.TabIndex = 0
        Me.rdoSi.Text = "SI単位系 [ kN ]"
        Me.rdoSi.UseVisualStyleBackColor = True
        '
        'gpbMessage
        '
        Me.gpbMessage.Controls.Add(Me.rtxtHelp)
        Me.gpbMessage.Location = New System.Drawing.Point(312, 32)
        Me.gpbMessage.Name = "gpbMessage"
        Me.gpbMessage.Size = New System.Drawing.Size(352, 136)
        Me.gpbMessage.TabIndex = 18
        Me.gpbMessage.TabStop = False
        Me.gpbMessage.Text = "メッセージ"
        '
        'rtxtHelp
        '
        Me.rtxtHelp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rtxtHelp.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.rtxtHelp.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rtxtHelp.ForeColor = System.Drawing.Color.Black
        Me.rtxtHelp.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.rtxtHelp.Location = New System.Drawing.Point(8, 16)
        Me.rtxtHelp.Name = "rtxtHelp"
        Me.rtxtHelp.ReadOnly = True
        Me.rtxtHelp.Size = New System.Drawing.Size(336, 112)
        Me.rtxtHelp.TabIndex = 59
        Me.rtxtHelp.TabStop = False
        Me.rtxtHelp.Text = ""
        '
        'gpbLine
        '
        Me.gpbLine.Controls.Add(Me.cmbLineSelect)
        Me.gpbLine.Controls.Add(Label1)
        Me.gpbLine.Location = New System.Drawing.Point(8, 88)
        Me.gpbLine.Name = "gpbLine"
        Me.gpbLine.Size = New System.Drawing.Size(296, 80)
        Me.gpbLine.TabIndex = 1
        Me.gpbLine.TabStop = False
        Me.gpbLine.Text = "緊線施工データの選択"
        '
        'cmbLineSelect
        '
        Me.cmbLineSelect.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbLineSelect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLineSelect.FormattingEnabled = True
        Me.cmbLineSelect.Location = New System.Drawing.Point(16, 48)
        Me.cmbLineSelect.MaxDropDownItems = 15
        Me.cmbLineSelect.Memo = Nothing
        Me.cmbLineSelect.Name = "cmbLineSelect"
        Me.cmbLineSelect.Name2 = "線路名"
        Me.cmbLineSelect.Size = New System.Drawing.Size(272, 20)
        Me.cmbLineSelect.TabIndex = 0
        Me.cmbLineSelect.ValueMember2 = Nothing
        Me.cmbLineSelect.ValueMember3 = Nothing
        Me.cmbLineSelect.ValueMember4 = Nothing
        Me.cmbLineSelect.ValueMember5 = Nothing
        '
        'gpbGasenJyouken
        '
        Me.gpbGasenJyouken.Controls.Add(Me.txtTempStep)
        Me.gpbGasenJyouken.Controls.Add(Me.txtTempMax)
        Me.gpbGasenJyouken.Controls.Add(Me.txtTempMin)
        Me.gpbGasenJyouken.Controls.Add(Label2)
        Me.gpbGasenJyouken.Location = New System.Drawing.Point(8, 176)
        Me.gpbGasenJyouken.Name = "gpbGasenJyouken"
        Me.gpbGasenJyouken.Size = New System.Drawing.Size(656, 56)
        Me.gpbGasenJyouken.TabIndex = 2
        Me.gpbGasenJyouken.TabStop = False
        Me.gpbGasenJyouken.Text = "架線条件"
        '
        'txtTempStep
        '
        Me.txtTempStep.Location = New System.Drawing.Point(552, 21)
        Me.txtTempStep.MaxLength = 3
        Me.txtTempStep.Memo = Nothing
        Me.txtTempStep.Name = "txtTempStep"
        Me.txtTempStep.Name2 = "温度STEP"
        Me.txtTempStep.Size = New System.Drawing.Size(56, 19)
        Me.txtTempStep.StringList = Nothing
        Me.txtTempStep.TabIndex = 2
        Me.txtTempStep.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTempMax
        '
        Me.txtTempMax.Location = New System.Drawing.Point(384, 21)
        Me.txtTempMax.MaxLength = 3
        Me.txtTempMax.Memo = Nothing
        Me.txtTempMax.Name = "txtTempMax"
        Me.txtTempMax.Name2 = "最大設定温度"
        Me.txtTempMax.Size = New System.Drawing.Size(56, 19)
        Me.txtTempMax.StringList = Nothing
        Me.txtTempMax.TabIndex = 1
        Me.txtTempMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTempMin
        '
        Me.txtTempMin.Location = New System.Drawing.Point(112, 21)
        Me.txtTempMin.MaxLength = 3
        Me.txtTempMin.Memo = Nothing
        Me.txtTempMin.Name = "txtTempMin"
        Me.txtTempMin.Name2 = "最小設定温度"
        Me.txtTempMin.Size = New System.Drawing.Size(56, 19)
        Me.txtTempMin.StringList = Nothing
        Me.txtTempMin.TabIndex = 0
        Me.txtTempMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'gpbSekkeiJyouken
        '
        Me.gpbSekkeiJyouken.Controls.Add(Me.btnDebug2)
        Me.gpbSekkeiJyouken.Controls.Add(Me.btnDebug1)
        Me.gpbSekkeiJyouken.Controls.Add(Me.txtChusyaku)
        Me.gpbSekkeiJyouken.Controls.Add(Me.txtWindPreTeionki)
        Me.gpbSekkeiJyouken.Controls.Add(Me.txtWindPreKouonki)
        Me.gpbSekkeiJyouken.Controls.Add(Me.txtSleet)
        Me.gpbSekkeiJyouken.Controls.Add(Me.txtTempTeionki)
        Me.gpbSekkeiJyouken.Controls.Add(Me.txtTempKouonki)
        Me.gpbSekkeiJyouken.Controls.Add(Label6)
        Me.gpbSekkeiJyouken.Controls.Add(Label8)
        Me.gpbSekkeiJyouken.Controls.Add(Label10)
        Me.gpbSekkeiJyouken.Controls.Add(Label9)
        Me.gpbSekkeiJyouken.Controls.Add(Me.lblWindPreKouonkiTani)
        Me.gpbSekkeiJyouken.Controls.Add(Me.lblWindPreTeionkiTani)
        Me.gpbSekkeiJyouken.Controls.Add(Me.lblTmaxTani)
        Me.gpbSekkeiJyouken.Controls.Add(Me.txtTmax)
        Me.gpbSekkeiJyouken.Controls.Add(Me.cmbPowerLine)
        Me.gpbSekkeiJyouken.Controls.Add(Label5)
        Me.gpbSekkeiJyouken.Controls.Add(Label4)
        Me.gpbSekkeiJyouken.Location = New System.Drawing.Point(8, 240)
        Me.gpbSekkeiJyouken.Name = "gpbSekkeiJyouken"
        Me.gpbSekkeiJyouken.Size = New System.Drawing.Size(656, 192)
        Me.gpbSekkeiJyouken.TabIndex = 3
        Me.gpbSekkeiJyouken.TabStop = False
        Me.gpbSekkeiJyouken.Text = "設計条件"
        '
        'btnDebug2
        '
        Me.btnDebug2.Location = New System.Drawing.Point(536, 80)
        Me.btnDebug2.Name = "btnDebug2"
        Me.btnDebug2.Size = New System.Drawing.Size(112, 23)
        Me.btnDebug2.TabIndex = 8
        Me.btnDebug2.Text = "テスト用[Debug2]"
        Me.btnDebug2.UseVisualStyleBackColor = True
        Me.btnDebug2.Visible = False
        '
        'btnDebug1
        '
        Me.btnDebug1.Location = New System.Drawing.Point(536, 56)
        Me.btnDebug1.Name = "btnDebug1"
        Me.btnDebug1.Size = New System.Drawing.Size(112, 23)
        Me.btnDebug1.TabIndex = 8
        Me.btnDebug1.Text = "テスト用[Debug1]"
        Me.btnDebug1.UseVisualStyleBackColor = True
        Me.btnDebug1.Visible = False
        '
        'txtChusyaku
        '
        Me.txtChusyaku.Location = New System.Drawing.Point(78, 157)
        Me.txtChusyaku.MaxLength = 30
        Me.txtChusyaku.Memo = Nothing
        Me.txtChusyaku.Name = "txtChusyaku"
        Me.txtChusyaku.Name2 = ""
        Me.txtChusyaku.Size = New System.Drawing.Size(400, 19)
        Me.txtChusyaku.StringList = Nothing
        Me.txtChusyaku.TabIndex = 7
        '
        'txtWindPreTeionki
        '
        Me.txtWindPreTeionki.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtWindPreTeionki.InputValueRegulation = Gslsn08.Win.Forms.TextBox_Cust.Inputregulation_Type.Number_Plus
        Me.txtWindPreTeionki.Location = New System.Drawing.Point(336, 117)
        Me.txtWindPreTeionki.MaxLength = 4
        Me.txtWindPreTeionki.Memo = Nothing
        Me.txtWindPreTeionki.Name = "txtWindPreTeionki"
        Me.txtWindPreTeionki.Name2 = "低温季風圧"
        Me.txtWindPreTeionki.Size = New System.Drawing.Size(56, 19)
        Me.txtWindPreTeionki.StringList = Nothing
        Me.txtWindPreTeionki.TabIndex = 5
        Me.txtWindPreTeionki.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtWindPreKouonki
        '
        Me.txtWindPreKouonki.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtWindPreKouonki.InputValueRegulation = Gslsn08.Win.Forms.TextBox_Cust.Inputregulation_Type.Number_Plus
        Me.txtWindPreKouonki.Location = New System.Drawing.Point(336, 85)
        Me.txtWindPreKouonki.MaxLength = 4
        Me.txtWindPreKouonki.Memo = Nothing
        Me.txtWindPreKouonki.Name = "txtWindPreKouonki"
        Me.txtWindPreKouonki.Name2 = "高温季風圧"
        Me.txtWindPreKouonki.Size = New System.Drawing.Size(56, 19)
        Me.txtWindPreKouonki.StringList = Nothing
        Me.txtWindPreKouonki.TabIndex = 3
        Me.txtWindPreKouonki.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSleet
        '
        Me.txtSleet.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSleet.InputValueRegulation = Gslsn08.Win.Forms.TextBox_Cust.Inputregulation_Type.Number_Only
        Me.txtSleet.Location = New System.Drawing.Point(544, 117)
        Me.txtSleet.MaxLength = 2
        Me.txtSleet.Memo = Nothing
        Me.txtSleet.Name = "txtSleet"
        Me.txtSleet.Name2 = "スリート"
        Me.txtSleet.Size = New System.Drawing.Size(56, 19)
        Me.txtSleet.StringList = Nothing
        Me.txtSleet.TabIndex = 6
        Me.txtSleet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTempTeionki
        '
        Me.txtTempTeionki.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTempTeionki.InputValueRegulation = Gslsn08.Win.Forms.TextBox_Cust.Inputregulation_Type.Number_Minus
        Me.txtTempTeionki.Location = New System.Drawing.Point(176, 117)
        Me.txtTempTeionki.MaxLength = 3
        Me.txtTempTeionki.Memo = Nothing
        Me.txtTempTeionki.Name = "txtTempTeionki"
        Me.txtTempTeionki.Name2 = "低温季温度"
        Me.txtTempTeionki.Size = New System.Drawing.Size(56, 19)
        Me.txtTempTeionki.StringList = Nothing
        Me.txtTempTeionki.TabIndex = 4
        Me.txtTempTeionki.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTempKouonki
        '
        Me.txtTempKouonki.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTempKouonki.InputValueRegulation = Gslsn08.Win.Forms.TextBox_Cust.Inputregulation_Type.Number_Minus
        Me.txtTempKouonki.Location = New System.Drawing.Point(176, 85)
        Me.txtTempKouonki.MaxLength = 3
        Me.txtTempKouonki.Memo = Nothing
        Me.txtTempKouonki.Name = "txtTempKouonki"
        Me.txtTempKouonki.Name2 = "高温季温度"
        Me.txtTempKouonki.Size = New System.Drawing.Size(56, 19)
        Me.txtTempKouonki.StringList = Nothing
        Me.txtTempKouonki.TabIndex = 2
        Me.txtTempKouonki.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblWindPreKouonkiTani
        '
        Me.lblWindPreKouonkiTani.AutoSize = True
        Me.lblWindPreKouonkiTani.Location = New System.Drawing.Point(392, 88)
        Me.lblWindPreKouonkiTani.Name = "lblWindPreKouonkiTani"
        Me.lblWindPreKouonkiTani.Size = New System.Drawing.Size(47, 12)
        Me.lblWindPreKouonkiTani.TabIndex = 3
        Me.lblWindPreKouonkiTani.Text = "[@1/m²]"
        '
        'lblWindPreTeionkiTani
        '
        Me.lblWindPreTeionkiTani.AutoSize = True
        Me.lblWindPreTeionkiTani.Location = New System.Drawing.Point(392, 120)
        Me.lblWindPreTeionkiTani.Name = "lblWindPreTeionkiTani"
        Me.lblWindPreTeionkiTani.Size = New System.Drawing.Size(47, 12)
        Me.lblWindPreTeionkiTani.TabIndex = 3
        Me.lblWindPreTeionkiTani.Text = "[@1/m²]"
        '
        'lblTmaxTani
        '
        Me.lblTmaxTani.AutoSize = True
        Me.lblTmaxTani.Location = New System.Drawing.Point(488, 56)
        Me.lblTmaxTani.Name = "lblTmaxTani"
        Me.lblTmaxTani.Size = New System.Drawing.Size(29, 12)
        Me.lblTmaxTani.TabIndex = 3
        Me.lblTmaxTani.Text = "[@1]"
        '
        'txtTmax
        '
        Me.txtTmax.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTmax.InputValueRegulation = Gslsn08.Win.Forms.TextBox_Cust.Inputregulation_Type.Number_Plus
        Me.txtTmax.Location = New System.Drawing.Point(408, 53)
        Me.txtTmax.MaxLength = 5
        Me.txtTmax.Memo = Nothing
        Me.txtTmax.Name = "txtTmax"
        Me.txtTmax.Name2 = "最大使用張力"
        Me.txtTmax.Size = New System.Drawing.Size(72, 19)
        Me.txtTmax.StringList = Nothing
        Me.txtTmax.TabIndex = 1
        Me.txtTmax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbPowerLine
        '
        Me.cmbPowerLine.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPowerLine.FormattingEnabled = True
        Me.cmbPowerLine.Location = New System.Drawing.Point(408, 20)
        Me.cmbPowerLine.MaxDropDownItems = 10
        Me.cmbPowerLine.Memo = Nothing
        Me.cmbPowerLine.Name = "cmbPowerLine"
        Me.cmbPowerLine.Name2 = "電力線"
        Me.cmbPowerLine.Size = New System.Drawing.Size(232, 20)
        Me.cmbPowerLine.TabIndex = 0
        Me.cmbPowerLine.ValueMember2 = Nothing
        Me.cmbPowerLine.ValueMember3 = Nothing
        Me.cmbPowerLine.ValueMember4 = Nothing
        Me.cmbPowerLine.ValueMember5 = Nothing
        '
        'gpbExit
        '
        Me.gpbExit.Controls.Add(Me.btnExit)
        Me.gpbExit.Location = New System.Drawing.Point(544, 440)
        Me.gpbExit.Name = "gpbExit"
        Me.gpbExit.Size = New System.Drawing.Size(120, 44)
        Me.gpbExit.TabIndex = 6
        Me.gpbExit.TabStop = False
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(24, 16)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 23)
        Me.btnExit.TabIndex = 0
        Me.btnExit.Text = "終　了"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'gpbFile
        '
        Me.gpbFile.Controls.Add(Me.btnPreDataImport)
        Me.gpbFile.Location = New System.Drawing.Point(416, 440)
        Me.gpbFile.Name = "gpbFile"
        Me.gpbFile.Size = New System.Drawing.Size(120, 44)
        Me.gpbFile.TabIndex = 5
        Me.gpbFile.TabStop = False
        Me.gpbFile.Text = "前回入力データ"
        '
        'btnPreDataImport
        '
        Me.btnPreDataImport.Location = New System.Drawing.Point(24, 16)
        Me.btnPreDataImport.Name = "btnPreDataImport"
        Me.btnPreDataImport.Size = New System.Drawing.Size(75, 23)
        Me.btnPreDataImport.TabIndex = 1
        Me.btnPreDataImport.Text = "読込み"
        Me.btnPreDataImport.UseVisualStyleBackColor = True
        '
        'gpbPrint
        '
        Me.gpbPrint.Controls.Add(Me.btnPrint)
        Me.gpbPrint.Controls.Add(Me.rdoPrintCgs)
        Me.gpbPrint.Controls.Add(Me.rdoPrintSi)
        Me.gpbPrint.Location = New System.Drawing.Point(8, 440)
        Me.gpbPrint.Name = "gpbPrint"
        Me.gpbPrint.Size = New System.Drawing.Size(400, 44)
        Me.gpbPrint.TabIndex = 4
        Me.gpbPrint.TabStop = False
        Me.gpbPrint.Text = "印刷単位の切替"
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(312, 16)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 23)
        Me.btnPrint.TabIndex = 2
        Me.btnPrint.Text = "印　刷"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'rdoPrintCgs
        '
        Me.rdoPrintCgs.AutoSize = True
        Me.rdoPrintCgs.ForeColor = System.Drawing.Color.Blue
        Me.rdoPrintCgs.Location = New System.Drawing.Point(160, 18)
        Me.rdoPrintCgs.Name = "rdoPrintCgs"
        Me.rdoPrintCgs.Size = New System.Drawing.Size(125, 16)
        Me.rdoPrintCgs.TabIndex = 1
        Me.rdoPrintCgs.TabStop = True
        Me.rdoPrintCgs.Text = "CGS単位系 [ kgf ]"
        Me.rdoPrintCgs.UseVisualStyleBackColor = True
        '
        'rdoPrintSi
        '
        Me.rdoPrintSi.AutoSize = True
        Me.rdoPrintSi.ForeColor = System.Drawing.Color.Blue
        Me.rdoPrintSi.Location = New System.Drawing.Point(16, 18)
        Me.rdoPrintSi.Name = "rdoPrintSi"
        Me.rdoPrintSi.Size = New System.Drawing.Size(113, 16)
        Me.rdoPrintSi.TabIndex = 0
        Me.rdoPrintSi.TabStop = True
        Me.rdoPrintSi.Text = "SI単位系 [ kN ]"
        Me.rdoPrintSi.UseVisualStyleBackColor = True
        '
        'tspTaniCalc
        '
        Me.tspTaniCalc.Name = "tspTaniCalc"
        Me.tspTaniCalc.Size = New System.Drawing.Size(200, 22)
        Me.tspTaniCalc.Text = "単位変換電卓"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(197, 6)
        '
        'FrmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(674, 492)
        Me.Controls.Add(Me.gpbExit)
        Me.Controls.Add(Me.gpbFile)
        Me.Controls.Add(Me.gpbPrint)
        Me.Controls.Add(Me.gpbSekkeiJyouken)
        Me.Controls.Add(Me.gpbGasenJyouken)
        Me.Controls.Add(Me.gpbLine)
        Me.Controls.Add(Me.gpbMessage)
        Me.Controls.Add(Me.gpbK01Tani)
        Me.Controls.Add(Me.msp)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "FrmMain"
        Me.Text = "クリッピングオフセット計算(条件入力)"
        Me.msp.ResumeLayout(False)
        Me.msp.PerformLayout()
        Me.gpbK01Tani.ResumeLayout(False)
        Me.gpbK01Tani.PerformLayout()
        Me.gpbMessage.ResumeLayout(False)
        Me.gpbLine.ResumeLayout(False)
        Me.gpbLine.PerformLayout()
        Me.gpbGasenJyouken.ResumeLayout(False)
        Me.gpbGasenJyouken.PerformLayout()
        Me.gpbSekkeiJyouken.ResumeLayout(False)
        Me.gpbSekkeiJyouken.PerformLayout()
        Me.gpbExit.ResumeLayout(False)
        Me.gpbFile.ResumeLayout(False)
        Me.gpbPrint.ResumeLayout(False)
        Me.gpbPrint.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents msp As System.Windows.Forms.MenuStrip
    Private WithEvents tsmFile As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents tspExit As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents tsmEdit As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents tspAllClear As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents tspCut As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents tspCopy As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents tspPaste As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents tsmTool As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents tspPowerLineMainte As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents tspSaveSetting As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents tspAutoSaveSetting As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents tsmHelp As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents tspVerInfo As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents gpbK01Tani As System.Windows.Forms.GroupBox
    Private WithEvents rdoCgs As System.Windows.Forms.RadioButton
    Private WithEvents rdoSi As System.Windows.Forms.RadioButton
    Private WithEvents gpbMessage As System.Windows.Forms.GroupBox
    Private WithEvents rtxtHelp As System.Windows.Forms.RichTextBox
    Private WithEvents gpbExit As System.Windows.Forms.GroupBox
    Private WithEvents btnExit As System.Windows.Forms.Button
    Private WithEvents gpbFile As System.Windows.Forms.GroupBox
    Private WithEvents gpbPrint As System.Windows.Forms.GroupBox
    Private WithEvents btnPrint As System.Windows.Forms.Button
    Private WithEvents rdoPrintCgs As System.Windows.Forms.RadioButton
    Private WithEvents rdoPrintSi As System.Windows.Forms.RadioButton
    Private WithEvents btnPreDataImport As System.Windows.Forms.Button
    Private WithEvents tspPrint As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents tspTaniTrans As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents gpbLine As System.Windows.Forms.GroupBox
    Private WithEvents cmbLineSelect As Cls.ComboBoxLine
    Private WithEvents gpbGasenJyouken As System.Windows.Forms.GroupBox
    Private WithEvents txtTempStep As Gslsn08.Win.Forms.TextBox_Cust
    Private WithEvents txtTempMax As Gslsn08.Win.Forms.TextBox_Cust
    Private WithEvents txtTempMin As Gslsn08.Win.Forms.TextBox_Cust
    Private WithEvents gpbSekkeiJyouken As System.Windows.Forms.GroupBox
    Private WithEvents cmbPowerLine As Gslsn08.Win.Forms.ComboBox_Cust
    Private WithEvents lblTmaxTani As System.Windows.Forms.Label
    Private WithEvents txtTmax As Gslsn08.Win.Forms.TextBox_Cust
    Private WithEvents txtChusyaku As Gslsn08.Win.Forms.TextBox_Cust
    Private WithEvents txtWindPreTeionki As Gslsn08.Win.Forms.TextBox_Cust
    Private WithEvents txtWindPreKouonki As Gslsn08.Win.Forms.TextBox_Cust
    Private WithEvents txtSleet As Gslsn08.Win.Forms.TextBox_Cust
    Private WithEvents txtTempTeionki As Gslsn08.Win.Forms.TextBox_Cust
    Private WithEvents txtTempKouonki As Gslsn08.Win.Forms.TextBox_Cust
    Private WithEvents lblWindPreKouonkiTani As System.Windows.Forms.Label
    Private WithEvents lblWindPreTeionkiTani As System.Windows.Forms.Label
    Private WithEvents btnDebug1 As System.Windows.Forms.Button
    Private WithEvents tspKinsenMainte As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents btnDebug2 As System.Windows.Forms.Button
    Private WithEvents tspPreDataImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tspTaniCalc As System.Windows.Forms.ToolStripMenuItem
End Class
