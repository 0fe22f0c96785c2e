' Stand-in for the maker's hardware-key licence check gshsck: a small replacement written for this
' project from its callers. It never finds a key, so it always refuses.

Namespace gshsck

    ''' <summary>
    ''' Licence check form. No key is ever found: when shown it says so and closes itself after
    ''' 2 seconds, so the application's startup timer sees a disposed form and ends the program.
    ''' </summary>
    Public Class FrmHsck
        Inherits Form

        Private Shared _istFrmHaspCheck As FrmHsck
        Private _closeTimer As System.Windows.Forms.Timer

        ''' <summary>The last instance created; never cleared.</summary>
        Public Shared ReadOnly Property IstFrmHaspCheck As FrmHsck
            Get
                Return _istFrmHaspCheck
            End Get
        End Property

        ''' <param name="guid">GUID of the calling program (not used: there is no key to match).</param>
        Public Sub New(ByVal guid As String)
            Dim lblMessage As New Label()
            lblMessage.Name = "lblMessage"
            lblMessage.Dock = DockStyle.Fill
            lblMessage.TextAlign = ContentAlignment.MiddleCenter
            lblMessage.Text = "ライセンスキーが見つかりませんでした。" & Environment.NewLine & "プログラムを終了します。"

            Me.Text = "ライセンス確認"
            Me.ClientSize = New Size(360, 100)
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.Controls.Add(lblMessage)

            _istFrmHaspCheck = Me
        End Sub

        Protected Overrides Sub OnShown(ByVal e As EventArgs)
            MyBase.OnShown(e)
            _closeTimer = New System.Windows.Forms.Timer()
            _closeTimer.Interval = 2000
            AddHandler _closeTimer.Tick, AddressOf CloseTimer_Tick
            _closeTimer.Start()
        End Sub

        ' Dispose, not Close: under Mono a form that a modal dialog has disabled ignores Close.
        Private Sub CloseTimer_Tick(ByVal sender As Object, ByVal e As EventArgs)
            _closeTimer.Stop()
            _closeTimer.Dispose()
            Me.Dispose()
        End Sub

    End Class

End Namespace
