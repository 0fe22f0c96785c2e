''' <summary>
''' Shared application-wide values: a load-exit flag, an icon and a bitmap taken from resources, a
''' font factory, and a helper that rewrites numeric TextBox text in plain Double form.
''' </summary>
Public Class ClsMy

    Public Shared Property AppLoadExit As Boolean = False

    ' スタートアップ(Gprint03.vb)からのデータ受け渡し用(アプリケーション情報)
    Public Shared Property MyIcon As Icon = My.Resources.Icon
    Public Shared Property MyVerGif As Bitmap = My.Resources.Ver_GIF

    '文鎮中央のフォントプロパティ   #Calc
    Public Shared ReadOnly Property BekijyouFont() As Font
        Get
            ' Returns a new Font on each read; the caller owns it and should dispose it.
            Return New Font("ＭＳ ゴシック", 6, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        End Get
    End Property

    Private Sub New()

    End Sub

    ''' <summary>ＴｅｘｔＢｏｘコントロールにフォーマットが掛かって表示されないように対応するメソッド</summary>
    ''' <remarks>
    ''' 有効桁数が変わるとリセットされる
    ''' <example>実行処理</example>
    ''' <code>
    ''' Me.TB_Tensou_1Code.Text = OraRtnCData.RITUXNO
    ''' 'フォーマットにかからないよう処理
    ''' ClsMy.NotFormatString(Me.TB_Tensou_1Code)
    ''' </code>
    ''' </remarks>
    Public Shared Sub NotFormatString(ByVal ctrl As Control)
        ' "1.50" becomes "1.5". Empty, non-numeric or read-only text is left unchanged.
        ' Double.ToString uses the current culture.
        Dim wkNum As Double
        'コントロールタイプ判定
        If TypeOf ctrl Is TextBox Then
            If String.IsNullOrEmpty(ctrl.Text) = True Then
            ElseIf Double.TryParse(ctrl.Text, wkNum) = False Then
                'なにもしない
            ElseIf CType(ctrl, TextBox).ReadOnly = False Then
                'ReadOnly プロパティは True のとき、フォーマットを行わない。
                ctrl.Text = wkNum.ToString
            End If

        End If
    End Sub

End Class
