<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCalculator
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
        Me.gpbTaniTrans = New System.Windows.Forms.GroupBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnConvert = New System.Windows.Forms.Button
        Me.lblAfterTani = New System.Windows.Forms.Label
        Me.lblBeforeTani = New System.Windows.Forms.Label
        Me.txtAfterValue = New Gslsn08.Win.Forms.TextBox_Cust
        Me.txtBeforeValue = New Gslsn08.Win.Forms.TextBox_Cust
        Me.cmbConvertType = New Gslsn08.Win.Forms.ComboBox_Cust
        Dim lblBeforeValue As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim lblAfterValue As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim lblConvertType As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Me.gpbTaniTrans.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblBeforeValue
        '
        lblBeforeValue.AutoSize = True
        lblBeforeValue.Location = New System.Drawing.Point(24, 48)
        lblBeforeValue.Name = "lblBeforeValue"
        lblBeforeValue.Size = New System.Drawing.Size(77, 12)
        lblBeforeValue.TabIndex = 2
        lblBeforeValue.Text = "変換前の値："
        '
        'lblAfterValue
        '
        lblAfterValue.AutoSize = True
        lblAfterValue.Location = New System.Drawing.Point(24, 72)
        lblAfterValue.Name = "lblAfterValue"
        lblAfterValue.Size = New System.Drawing.Size(77, 12)
        lblAfterValue.TabIndex = 4
        lblAfterValue.Text = "変換後の値："
        '
        'lblConvertType
        '
        lblConvertType.AutoSize = True
        lblConvertType.Location = New System.Drawing.Point(24, 24)
        lblConvertType.Name = "lblConvertType"
        lblConvertType.Size = New System.Drawing.Size(77, 12)
        lblConvertType.TabIndex = 2
        lblConvertType.Text = "変換タイプ："
        '
        'gpbTaniTrans
        '
        Me.gpbTaniTrans.Controls.Add(Me.btnClose)
        Me.gpbTaniTrans.Controls.Add(Me.btnConvert)
        Me.gpbTaniTrans.Controls.Add(Me.lblAfterTani)
        Me.gpbTaniTrans.Controls.Add(Me.lblBeforeTani)
        Me.gpbTaniTrans.Controls.Add(Me.txtAfterValue)
        Me.gpbTaniTrans.Controls.Add(lblAfterValue)
        Me.gpbTaniTrans.Controls.Add(Me.txtBeforeValue)
        Me.gpbTaniTrans.Controls.Add(lblConvertType)
        Me.gpbTaniTrans.Controls.Add(lblBeforeValue)
        Me.gpbTaniTrans.Controls.Add(Me.cmbConvertType)
        Me.gpbTaniTrans.Location = New System.Drawing.Point(8, 8)
        Me.gpbTaniTrans.Name = "gpbTaniTrans"
        Me.gpbTaniTrans.Size = New System.Drawing.Size(368, 128)
        Me.gpbTaniTrans.TabIndex = 0
        Me.gpbTaniTrans.TabStop = False
        Me.gpbTaniTrans.Text = "単位変換"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(200, 96)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 8
        Me.btnClose.Text = "閉じる"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnConvert
        '
        Me.btnConvert.Location = New System.Drawing.Point(280, 96)
        Me.btnConvert.Name = "btnConvert"
        Me.btnConvert.Size = New System.Drawing.Size(75, 23)
        Me.btnConvert.TabIndex = 7
        Me.btnConvert.Text = "変　換"
        Me.btnConvert.UseVisualStyleBackColor = True
        '
        'lblAfterTani
        '
        Me.lblAfterTani.AutoSize = True
        Me.lblAfterTani.Location = New System.Drawing.Point(304, 72)
        Me.lblAfterTani.Name = "lblAfterTani"
        Me.lblAfterTani.Size = New System.Drawing.Size(23, 12)
        Me.lblAfterTani.TabIndex = 6
        Me.lblAfterTani.Text = "[@]"
        '
        'lblBeforeTani
        '
        Me.lblBeforeTani.AutoSize = True
        Me.lblBeforeTani.Location = New System.Drawing.Point(304, 48)
        Me.lblBeforeTani.Name = "lblBeforeTani"
        Me.lblBeforeTani.Size = New System.Drawing.Size(23, 12)
        Me.lblBeforeTani.TabIndex = 6
        Me.lblBeforeTani.Text = "[@]"
        '
        'txtAfterValue
        '
        Me.txtAfterValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.txtAfterValue.Location = New System.Drawing.Point(104, 69)
        Me.txtAfterValue.Memo = Nothing
        Me.txtAfterValue.Name = "txtAfterValue"
        Me.txtAfterValue.Name2 = Nothing
        Me.txtAfterValue.ReadOnly = True
        Me.txtAfterValue.Size = New System.Drawing.Size(192, 19)
        Me.txtAfterValue.StringList = Nothing
        Me.txtAfterValue.TabIndex = 5
        Me.txtAfterValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBeforeValue
        '
        Me.txtBeforeValue.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBeforeValue.InputValueRegulation = Gslsn08.Win.Forms.TextBox_Cust.Inputregulation_Type.Alles
        Me.txtBeforeValue.Location = New System.Drawing.Point(104, 45)
        Me.txtBeforeValue.MaxLength = 20
        Me.txtBeforeValue.Memo = Nothing
        Me.txtBeforeValue.Name = "txtBeforeValue"
        Me.txtBeforeValue.Name2 = Nothing
        Me.txtBeforeValue.Size = New System.Drawing.Size(192, 19)
        Me.txtBeforeValue.StringList = Nothing
        Me.txtBeforeValue.TabIndex = 3
        Me.txtBeforeValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbConvertType
        '
        Me.cmbConvertType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbConvertType.FormattingEnabled = True
        Me.cmbConvertType.Location = New System.Drawing.Point(104, 20)
        Me.cmbConvertType.Memo = Nothing
        Me.cmbConvertType.Name = "cmbConvertType"
        Me.cmbConvertType.Name2 = Nothing
        Me.cmbConvertType.Size = New System.Drawing.Size(189, 20)
        Me.cmbConvertType.TabIndex = 1
        Me.cmbConvertType.ValueMember2 = Nothing
        Me.cmbConvertType.ValueMember3 = Nothing
        Me.cmbConvertType.ValueMember4 = Nothing
        Me.cmbConvertType.ValueMember5 = Nothing
        '
        'FrmCalculator
        '
        Me.AcceptButton = Me.btnConvert
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(383, 143)
        Me.Controls.Add(Me.gpbTaniTrans)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmCalculator"
        Me.ShowInTaskbar = False
        Me.Text = "単位変換電卓"
        Me.gpbTaniTrans.ResumeLayout(False)
        Me.gpbTaniTrans.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gpbTaniTrans As System.Windows.Forms.GroupBox
    Friend WithEvents cmbConvertType As Gslsn08.Win.Forms.ComboBox_Cust
    Friend WithEvents lblAfterTani As System.Windows.Forms.Label
    Friend WithEvents lblBeforeTani As System.Windows.Forms.Label
    Friend WithEvents txtAfterValue As Gslsn08.Win.Forms.TextBox_Cust
    Friend WithEvents txtBeforeValue As Gslsn08.Win.Forms.TextBox_Cust
    Friend WithEvents btnConvert As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
