''' <summary>
''' Longitudinal-profile subreport that ARptMain puts into sRptJyuudan: one row per tower of the
''' selected line, with its span (鉄塔～鉄塔, S and H) and whether it is a tension or a suspension
''' tower.
''' </summary>
Partial Public Class ARptJyuudan
    Inherits DataDynamics.ActiveReports.ActiveReport3

#Region "メンバー"
    Private _fetchCount As Integer = 0
    Private _dtKinsen As DataTable
#End Region

#Region "コンストラクタ"
    Public Sub New()
        MyBase.New()

        'この呼び出しは、Active Reports デザイナで必要です。
        InitializeComponent()
        _dtKinsen = FrmMain.IstFrmMain.InputValueData.DtKinsen
    End Sub
#End Region

#Region "ActiveReport イベント"
    Private Sub ARptJyuudan_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport3.FetchEventArgs) Handles MyBase.FetchData

        ' Returning without setting EOF to False ends the report after the last tower.
        If (_fetchCount < _dtKinsen.Rows.Count) Then
            eArgs.EOF = False
        Else
            Return
        End If

        Dim dr As DataRow = _dtKinsen.Rows(_fetchCount)
        txtTettouNo.Text = "No." & dr("鉄塔番号").ToString
        txtNoToNo.Text = dr("鉄塔～鉄塔").ToString
        txtS.Text = dr("S(ｍ)").ToString
        txtH.Text = Gslsn08.Sys.MathSn.StringSignPlus(dr("H(ｍ)").ToString)
        '碍子 1:耐張 0:懸垂
        If dr("碍子0K_1T").ToString.Contains("1") Then
            txtGaishi.Text = "耐張"
        Else
            txtGaishi.Text = "懸垂"
        End If

        _fetchCount += 1
    End Sub
#End Region

End Class
