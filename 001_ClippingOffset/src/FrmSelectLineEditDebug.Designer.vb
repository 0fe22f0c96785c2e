<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSelectLineEditDebug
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
        Me.dgvLine = New Gslsn08.Win.Forms.DataGridView_Cust
        Me.btnSelectLineAdd = New System.Windows.Forms.Button
        Me.btnTettouReName = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.lblTettouCount = New System.Windows.Forms.Label
        CType(Me.dgvLine, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvLine
        '
        Me.dgvLine.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvLine.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvLine.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.dgvLine.Location = New System.Drawing.Point(0, 0)
        Me.dgvLine.Name = "dgvLine"
        Me.dgvLine.RowTemplate.Height = 21
        Me.dgvLine.ShowRowNumber = True
        Me.dgvLine.Size = New System.Drawing.Size(1124, 239)
        Me.dgvLine.TabIndex = 0
        '
        'btnSelectLineAdd
        '
        Me.btnSelectLineAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSelectLineAdd.Location = New System.Drawing.Point(8, 247)
        Me.btnSelectLineAdd.Name = "btnSelectLineAdd"
        Me.btnSelectLineAdd.Size = New System.Drawing.Size(120, 23)
        Me.btnSelectLineAdd.TabIndex = 1
        Me.btnSelectLineAdd.Text = "選択線路鉄塔の追加"
        Me.btnSelectLineAdd.UseVisualStyleBackColor = True
        '
        'btnTettouReName
        '
        Me.btnTettouReName.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnTettouReName.Location = New System.Drawing.Point(136, 247)
        Me.btnTettouReName.Name = "btnTettouReName"
        Me.btnTettouReName.Size = New System.Drawing.Size(120, 23)
        Me.btnTettouReName.TabIndex = 2
        Me.btnTettouReName.Text = "線路番号連番振替"
        Me.btnTettouReName.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(1024, 247)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(91, 23)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "完　　了"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'lblTettouCount
        '
        Me.lblTettouCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTettouCount.AutoSize = True
        Me.lblTettouCount.Location = New System.Drawing.Point(320, 256)
        Me.lblTettouCount.Name = "lblTettouCount"
        Me.lblTettouCount.Size = New System.Drawing.Size(83, 12)
        Me.lblTettouCount.TabIndex = 4
        Me.lblTettouCount.Text = "総鉄塔数：@@@"
        '
        'FrmSelectLineEditDebug
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1124, 277)
        Me.Controls.Add(Me.lblTettouCount)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnTettouReName)
        Me.Controls.Add(Me.btnSelectLineAdd)
        Me.Controls.Add(Me.dgvLine)
        Me.Name = "FrmSelectLineEditDebug"
        Me.Text = "線路編集【Debug用】"
        CType(Me.dgvLine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgvLine As Gslsn08.Win.Forms.DataGridView_Cust
    Friend WithEvents btnSelectLineAdd As System.Windows.Forms.Button
    Friend WithEvents btnTettouReName As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblTettouCount As System.Windows.Forms.Label
End Class
