''' <summary>
''' Shows a small always-on-top progress window over an owner form while long work runs on the UI
''' thread. Each constructor records the owner and stores the new instance in a shared field,
''' reachable through IstDialogWait until the form is disposed. MaxJyoutaiCount sets the progress
''' bar range, and NowCount then reports each step. NowCount pumps pending messages so the window
''' repaints between steps. The dialog centres itself over the owner when it loads, and it swallows
''' key presses.
''' </summary>
Public Class dlgWait

    '* * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * *
    '* メンバー変数
    '* * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * *
    Private _IstFrmOwner As Windows.Forms.Form  '呼出し元

    ''' <summary>
    ''' Holds the most recently constructed instance, because every constructor overwrites it; it is
    ''' set back to Nothing once that form is disposed.
    ''' </summary>
    Private Shared _IstDlgWait As dlgWait

    Private _maxJyoutaiCount As Integer

    '* * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * *
    '* コンストラクタ
    '* * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * *
    Public Sub New(ByVal owner As Windows.Forms.Form)

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        _IstFrmOwner = owner
        _IstDlgWait = Me
        Me.TopMost = True

    End Sub

    '* * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * *
    '* コンストラクタ２
    '* * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * *
    Public Sub New(ByVal owner As Windows.Forms.Form, ByVal maxCount As Integer)

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        _IstFrmOwner = owner
        _IstDlgWait = Me
        ' Goes through the property rather than the field so that the progress bar range is set as
        ' well.
        Me.MaxJyoutaiCount = maxCount
        Me.TopMost = True
    End Sub

    '* * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * *
    '* 自分自身のインスタンス
    '* * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * *
    Public Shared ReadOnly Property IstDialogWait() As dlgWait
        Get
            Return _IstDlgWait
        End Get
    End Property


    '* * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * *
    '* 処理数
    '* * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * *
    Public Property MaxJyoutaiCount() As Integer
        Get
            Return _maxJyoutaiCount
        End Get
        Set(ByVal value As Integer)
            ' For example, a value of 25 gives a bar spanning 1 to 25, so NowCount(1) shows the
            ' empty starting state.
            _maxJyoutaiCount = value

            '最大処理数
            ProgressBar1.Value = 1
            ProgressBar1.Minimum = 1
            ProgressBar1.Maximum = _maxJyoutaiCount
        End Set
    End Property

    '* * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * *
    '* 自由入力テキスト
    '* * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * *
    Public Property FreeText() As String
        Get
            Return lblFree.Text
        End Get
        Set(ByVal value As String)
            lblFree.Text = value
        End Set
    End Property

    '* * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * *
    '* 現カウント
    '* * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * *
    Public Sub NowCount(ByVal count As Integer)
        ' For example, count 7 with a maximum of 25 shows "007 / 025"; values above 999 simply
        ' show more digits.
        lblCount.Text = String.Format("{0:000}", count) & " / " & String.Format("{0:000}", _maxJyoutaiCount)
        ' The count must lie within the bar's Minimum..Maximum range, otherwise ProgressBar raises
        ' ArgumentOutOfRangeException.
        ProgressBar1.Value = count

        ' Lets pending paint and input messages run, so the label and bar redraw while the caller
        ' keeps the UI thread busy; event handlers can re-enter here.
        System.Windows.Forms.Application.DoEvents()
    End Sub

    '* * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * *
    '* 終了処理
    '* * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * *
    Public Sub CloseDlg()
        ' A form opened with Show is disposed when it is closed, which triggers the Disposed
        ' handler below.
        Me.Close()
    End Sub

    Private Sub dlgWait_Disposed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        ' After this, IstDialogWait returns Nothing, so callers must check it before use.
        _IstDlgWait = Nothing
    End Sub

    Private Sub dlgWait_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Marks key presses on the form as handled and stops their KeyPress event.
        e.Handled = True
        e.SuppressKeyPress = True
    End Sub

    Private Sub dlgWait_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Requires a non-null owner; for example, an owner at (100,50) sized 800x600 and a 300x120
        ' dialog place the dialog at (350,290) using integer division.
        Call Setting()
    End Sub

    '* * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * *
    '* フォームの設定
    '* * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * * *
    Private Sub Setting()
        'スタートポイントを手動に
        Me.StartPosition = Windows.Forms.FormStartPosition.Manual
        '位置をセット
        Me.Location = _
            New Point(_IstFrmOwner.Location.X + (_IstFrmOwner.Width - Me.Width) \ 2, _
                      _IstFrmOwner.Location.Y + (_IstFrmOwner.Height - Me.Height) \ 2)
    End Sub

    Private Sub dlgWait_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Move
        ' Pumps messages while the window is moved, so it keeps repainting.
        Application.DoEvents()
    End Sub

End Class
