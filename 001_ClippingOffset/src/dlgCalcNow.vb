''' <summary>
''' Busy dialog that stays on top and is centred on the form passed to its constructor, and that
''' swallows the key presses it receives. A shared field always points to the most recently built
''' instance and is cleared when that instance is disposed.
''' </summary>
Public Class dlgCalcNow

    'インスタンス変数
    Private Shared _IstDlgCalcNow As dlgCalcNow
    Private _IstFrmOwner As System.Windows.Forms.Form

    Public Sub New(ByVal owner As System.Windows.Forms.Form)

        ' この呼び出しは、Windows フォーム デザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        _IstFrmOwner = owner

        ' The latest instance is exposed through IstDialogCalcNow until it is disposed.
        _IstDlgCalcNow = Me
        Me.TopMost = True


    End Sub

    Public Shared ReadOnly Property IstDialogCalcNow() As dlgCalcNow
        Get
            Return _IstDlgCalcNow
        End Get
    End Property


    Private Sub dlgCalcNow_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        _IstDlgCalcNow = Nothing

    End Sub

    Private Sub dlgCalcNow_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Setting Handled and SuppressKeyPress drops every key that reaches this handler.
        e.Handled = True
        e.SuppressKeyPress = True
    End Sub
    Private Sub dlgCalcNow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Setting()
    End Sub

    Private Sub Setting()

        Me.StartPosition = FormStartPosition.Manual

        'Locationプロパティを設定
        Me.Location = New System.Drawing.Point( _
          _IstFrmOwner.Location.X + (_IstFrmOwner.Width - Me.Width) \ 2, _
          _IstFrmOwner.Location.Y + (_IstFrmOwner.Height - Me.Height) \ 2 _
        )
    End Sub
End Class
