' Stand-in for the maker's power-line-data maintenance program DMPowerLine (電力線データメンテナンス):
' a small replacement written for this project from its callers.

Namespace DMPowerLine

    ''' <summary>
    ''' Dialog standing in for the power-line-data maintenance: 「はい」 (btnYes) returns Yes, meaning
    ''' the data was changed; 「いいえ」 (btnNo) returns No.
    ''' </summary>
    Public Class FrmPowerLineDataMainte
        Inherits Form

        Public Sub New()
            Dim lblMessage As New Label()
            lblMessage.Name = "lblMessage"
            lblMessage.Location = New Point(12, 12)
            lblMessage.Size = New Size(396, 60)
            lblMessage.Text = "電力線データメンテナンスの代替画面です。" & Environment.NewLine &
                              "データを変更した場合は「はい」を押してください。"

            Dim btnYes As New Button()
            btnYes.Name = "btnYes"
            btnYes.Text = "はい"
            btnYes.Location = New Point(240, 86)
            btnYes.Size = New Size(80, 26)
            btnYes.DialogResult = DialogResult.Yes

            Dim btnNo As New Button()
            btnNo.Name = "btnNo"
            btnNo.Text = "いいえ"
            btnNo.Location = New Point(328, 86)
            btnNo.Size = New Size(80, 26)
            btnNo.DialogResult = DialogResult.No

            Me.Text = "電力線データメンテナンス"
            Me.ClientSize = New Size(420, 124)
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.ShowInTaskbar = False
            Me.StartPosition = FormStartPosition.CenterParent
            Me.Controls.AddRange(New Control() {lblMessage, btnYes, btnNo})
            Me.AcceptButton = btnYes
            Me.CancelButton = btnNo
        End Sub

    End Class

End Namespace
