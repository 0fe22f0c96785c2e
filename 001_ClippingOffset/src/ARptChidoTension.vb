' Builds a span-by-span report of sag, tension and clipping-offset results. The constructor takes
' the computed tables from the main form's calculation data. It sets the force unit in the header,
' and overwrites every span without a clipping offset number with dash placeholders. ReportStart
' sizes the wait dialog to the number of span rows. Each FetchData call then binds the span row at
' _fetchCount into the detail text boxes, updates progress and advances the counter, until all
' span rows are used.
Partial Public Class ARptChidoTension
    Inherits DataDynamics.ActiveReports.ActiveReport3

#Region "コントロール"
#End Region

#Region "メンバー"
    ''' <summary>
    ''' Index of the next span row to bind, shared by all the tables. It also serves as the progress
    ''' count.
    ''' </summary>
    Private _fetchCount As Integer = 0
#End Region


#Region "コンストラクタ"
    Public Sub New()
        MyBase.New()

        'この呼び出しは、Active Reports デザイナで必要です。
        InitializeComponent()
        _calcData = FrmMain.IstFrmMain.IstCalcData
        _dtKeikanData = _calcData.DtKeikanData
        _dtGasenChido = _calcData.DtGasenChidoCalcData
        _dtGasenTension = _calcData.DtGasenTensionCalcData
        _dtKinsenChido = _calcData.DtKinsenChidoCalcData
        _dtKinsenTension = _calcData.DtKinsenTensionCalcData
        _dtClippingOffset = _calcData.DtClippingOffsetCalcData
        ' Last column index of the conductor sag table. FetchData loops from 0 to this value, so
        ' 10 columns fill boxes suffixed 01 to 10, and the other tables need at least as many
        ' columns.
        _tempCount = _dtGasenChido.Columns.Count - 1

        'KN,Kgfを設定
        If FrmMain.IstFrmMain.IsPrintTani Then
            txtHeader1.Text = txtHeader1.Text.Replace("@@@", "kN")
        Else
            txtHeader1.Text = txtHeader1.Text.Replace("@@@", "kgf")
        End If

        ' ダイアログインスタンス生成
        _istDlgWait = dlgWait.IstDialogWait

        ' Row positions line up across the tables, so clearing row index here affects the same
        ' span in every table.
        For index As Integer = 0 To _dtClippingOffset.Rows.Count - 1 Step 1
            Dim Idx As Integer

            'クリッピングオフセットNo.に値が存在しない場合
            If String.IsNullOrEmpty(_dtClippingOffset.Rows(index)(0).ToString()) Then
                ' The clipping-offset table's column count also bounds the writes to the
                ' earth-wire tables.
                For Idx = 0 To _dtClippingOffset.Columns.Count - 1
                    _dtKinsenTension.Rows(index)(Idx) = "――"
                    _dtKinsenChido.Rows(index)(Idx) = "――"
                    _dtClippingOffset.Rows(index)(Idx) = "――"
                Next
                ' 等価径間　null対応
                _dtKeikanData.Rows(index)("等価径間") = "―"
                _dtKeikanData.Rows(index)("クリッピングオフセット鉄塔") = "―"
            End If
        Next

    End Sub

#End Region

#Region "ActiveReport イベント"
    Private Sub ARptChidoTension_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart

        'タイトル設定
        If _istDlgWait IsNot Nothing Then
            _istDlgWait.FreeText = "弛度張力計算結果の生成"
            ' Matches the FetchData range, so NowCount(_fetchCount + 1) reaches this maximum on
            ' the last span.
            _istDlgWait.MaxJyoutaiCount = _dtKeikanData.Rows.Count
        End If

    End Sub


    Private Sub ARptChidoTension_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport3.FetchEventArgs) Handles MyBase.FetchData

        Dim tempNum As String

        ' Once every span row is bound, returning without setting EOF to False lets the report
        ' stop fetching.
        If (_fetchCount < _dtKeikanData.Rows.Count) Then
            eArgs.EOF = False
        Else
            Return
        End If

        'Detail Bind
        txtKeikanNo.Text = _dtKeikanData.Rows(_fetchCount)("鉄塔～鉄塔").ToString 'KeikanNo
        txtS.Text = "S = " & _dtKeikanData.Rows(_fetchCount)("S(ｍ)").ToString & "[m]" 'S
        txtH.Text = "H = " & _dtKeikanData.Rows(_fetchCount)("H(ｍ)").ToString & "[m]" 'H
        txtSr.Text = "SR = " & _dtKeikanData.Rows(_fetchCount)("等価径間").ToString & "[m]" 'SR
        If _dtKeikanData.Rows(_fetchCount)("クリッピングオフセット鉄塔").ToString = "―" Then
            ClippingTopNumberText.Text = "CLP：―" 'CLPキャプション & CLPNo
        Else
            ClippingTopNumberText.Text = "CLP：No." & _dtKeikanData.Rows(_fetchCount)("クリッピングオフセット鉄塔").ToString 'CLPキャプション & CLPNo
        End If

        For Idx2 As Integer = 0 To _tempCount Step 1

            ' Pads to two digits, so Idx2 = 0 gives "01" and finds controls such as txtTemp01 and
            ' txtD01.
            tempNum = String.Format("{0:00}", Idx2 + 1)

            'No Loop: 温度
            CType(Detail.Controls("txtTemp" & tempNum), DataDynamics.ActiveReports.TextBox).Text = _dtGasenChido.Columns(Idx2).Caption '温度
            CType(Detail.Controls("txtD" & tempNum), DataDynamics.ActiveReports.TextBox).Text = _dtGasenChido.Rows(_fetchCount)(Idx2).ToString 'D
            CType(Detail.Controls("txtT" & tempNum), DataDynamics.ActiveReports.TextBox).Text = _dtGasenTension.Rows(_fetchCount)(Idx2).ToString 'T
            CType(Detail.Controls("txtDk" & tempNum), DataDynamics.ActiveReports.TextBox).Text = _dtKinsenChido.Rows(_fetchCount)(Idx2).ToString 'dk
            CType(Detail.Controls("txtTk" & tempNum), DataDynamics.ActiveReports.TextBox).Text = _dtKinsenTension.Rows(_fetchCount)(Idx2).ToString 'Tk

            ' Spans marked with the single dash show a placeholder; other spans pass their value
            ' through MathSn.StringSignPlus.
            If _dtKeikanData.Rows(_fetchCount)("クリッピングオフセット鉄塔").ToString = "―" Then
                CType(Detail.Controls("txtClp" & tempNum), DataDynamics.ActiveReports.TextBox).Text = "――"
            Else
                'クリッピングオフセットの符号を付けて設定
                CType(Detail.Controls("txtClp" & tempNum), DataDynamics.ActiveReports.TextBox).Text = Gslsn08.Sys.MathSn.StringSignPlus(_dtClippingOffset.Rows(_fetchCount)(Idx2).ToString) 'Clp 
            End If

        Next Idx2

        If _istDlgWait IsNot Nothing Then
            _istDlgWait.NowCount(_fetchCount + 1)
        End If

        ' Incremented last, so progress above and the binding both use the current row.
        _fetchCount += 1
    End Sub
#End Region


End Class
