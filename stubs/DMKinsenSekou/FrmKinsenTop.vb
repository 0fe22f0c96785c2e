' Stand-in for the maker's stringing-data maintenance program DMKinsenSekou (緊線施工データ
' メンテナンス): a small replacement written for this project from its callers.

Namespace DMKinsenSekou

    ''' <summary>
    ''' Dialog standing in for the stringing-data maintenance: 「はい」 (btnYes) returns Yes, meaning
    ''' the data was changed; 「いいえ」 (btnNo) returns No.
    ''' </summary>
    Public Class FrmKinsenTop
        Inherits Form

        Public Sub New()
            Dim lblMessage As New Label()
            lblMessage.Name = "lblMessage"
            lblMessage.Location = New Point(12, 12)
            lblMessage.Size = New Size(396, 60)
            lblMessage.Text = "緊線施工データメンテナンスの代替画面です。" & Environment.NewLine &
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

            Me.Text = "緊線施工データメンテナンス"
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
