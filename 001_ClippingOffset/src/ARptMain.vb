' Builds the report's header sections from input values, calculation results and the power-line
' row, all taken from the main form's shared instances in the constructor. ReportStart fills four
' sections in a fixed order and advances the wait dialog's counter after each, then attaches the
' two subreports. Most fields are templates from the designer whose "@", "@1", "@2" or "@@@"
' markers are swapped for values or unit text. The print-unit flag `IsPrintTani` decides kN versus
' kgf wording everywhere, and in one section it also decides whether values are converted.
Partial Public Class ARptMain
    Inherits DataDynamics.ActiveReports.ActiveReport3

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        ' The form's input data and calculation data, and the wait dialog instance, must already
        ' exist when the report is constructed, since every view method reads these cached
        ' references.
        _istFrmMain = FrmMain.IstFrmMain
        _inputData = _istFrmMain.InputValueData
        _calcData = _istFrmMain.IstCalcData
        _istDlgWait = dlgWait.IstDialogWait

    End Sub

    Private Sub ARptMain_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart

        ' Four matches the four NowCount steps below, one per header section.
        _istDlgWait.MaxJyoutaiCount = 4

        'システム日時
        txtTime.Text = Gslsn08.Sys.ConvertSn.DateTimeJpn()

        '注釈
        txtChusyaku.Text = _inputData.Chusyaku

        ' Each section sets its status text, fills its fields, then reports its step number, so
        ' the counter runs 1 to 4 in this order.
        If _istDlgWait IsNot Nothing Then _istDlgWait.FreeText = "選択電力線情報の生成"
        Call PowerLineView()
        If _istDlgWait IsNot Nothing Then _istDlgWait.NowCount(1)


        If _istDlgWait IsNot Nothing Then _istDlgWait.FreeText = "設計条件の生成"
        Call SekkeiJyoukenView()
        If _istDlgWait IsNot Nothing Then _istDlgWait.NowCount(2)

        If _istDlgWait IsNot Nothing Then _istDlgWait.FreeText = "架線条件の生成"
        Call GasenJyoukenView()
        If _istDlgWait IsNot Nothing Then _istDlgWait.NowCount(3)

        If _istDlgWait IsNot Nothing Then _istDlgWait.FreeText = "初期計算結果の生成"
        Call InitialCalcResultView()
        If _istDlgWait IsNot Nothing Then _istDlgWait.NowCount(4)

        '明細部
        Me.sRptJyuudan.Report = New ARptJyuudan

        '地塗テーブルの作成
        Me.sRptChidoTensionCalcResult.Report = New ARptChidoTension

    End Sub


    ''' <summary>
    ''' Column names must match the DataRow exactly; a missing column makes DataRow.Item throw and
    ''' stops the report.
    ''' </summary>
    Private Sub PowerLineView()

        Dim strSenboutyou As String
        Dim vPowerLine As DataRow = _inputData.DrPowerLine
        Dim blnPrintTani As Boolean = _istFrmMain.IsPrintTani

        '種別
        Me.txtPlSyubetsu.Text = vPowerLine.Item("種別").ToString
        'サイズ
        Me.txtPlSize.Text = vPowerLine.Item("サイズ").ToString

        '単位によって文字／数字形式を変えるよ
        If blnPrintTani = True Then
            '弾性係数(SI)
            Me.txtPlDanseikeisuu.Text = vPowerLine.Item("弾性係数_SI").ToString
            '弾性係数単位表示基数
            Me.txtPlDanseikeisuuTani.Text = Me.txtPlDanseikeisuuTani.Text.Replace("@@@", " kN")
            ' In SI the raw value replaces the whole text and is right-aligned, and the exponent
            ' label is hidden because no scaling applies.
            Me.txtPlDanseikeisuu.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
            '弾性係数単位表示基数
            Me.lblPlDanseikeisuuBekijyou.Visible = False

        Else
            '弾性係数(CGS)小数単位変換(10のマイナス3乗)
            Dim strDanseikeisuu As String

            ' The CGS value is scaled down by 1000 and placed into the template's "@"; for example
            ' 6300 becomes 6.30 with format "0.00". Convert.ToDecimal throws if the column is not
            ' numeric.
            strDanseikeisuu = (Convert.ToDouble(Convert.ToDecimal(vPowerLine.Item("弾性係数_CGS"))) * 0.001).ToString("0.00")
            ' Only the "@" marker is replaced, so the scale text around it in the template stays.
            ' " kN" above has a leading space so it is three characters wide, the same as "kgf".
            Me.txtPlDanseikeisuu.Text = Me.txtPlDanseikeisuu.Text.Replace("@", strDanseikeisuu)
            '弾性係数単位表示基数
            Me.txtPlDanseikeisuuTani.Text = Me.txtPlDanseikeisuuTani.Text.Replace("@@@", "kgf")
        End If

        '線膨張係数を小数点単位に変換(10のマイナス6乗)
        strSenboutyou = (Convert.ToDouble(Convert.ToDecimal(vPowerLine.Item("線膨張係数"))) / 0.000001).ToString("0.00")

        'まず先に単位係数 10 のマイナス 6 乗を線膨張係数 (@) 変数に代入します
        Me.txtPlSenBoutyouKeisuu.Text = Me.txtPlSenBoutyouKeisuu.Text.Replace("@", strSenboutyou)

        '全断面積
        Me.txtPlDanmenseki.Text = vPowerLine.Item("合計断面積").ToString
        '直径
        Me.txtPlChokkei.Text = vPowerLine.Item("直径").ToString
        '単位重量
        Me.txtPlTaniWeight.Text = vPowerLine.Item("重量").ToString

        '破断荷重：table: PowerLine 
        If blnPrintTani = True Then
            'SI単位 
            '抗張力
            Me.txtPlTension.Text = vPowerLine.Item("張力_SI").ToString
            '単位
            Me.txtPlTensionTani.Text = Me.txtPlTensionTani.Text.Replace("@", "kN")
        Else
            'CGS単位
            '抗張力
            Me.txtPlTension.Text = vPowerLine.Item("張力_CGS").ToString
            '単位
            Me.txtPlTensionTani.Text = Me.txtPlTensionTani.Text.Replace("@", "kgf")
        End If


    End Sub

    ''' <summary>
    ''' Tmax and the two wind pressures are converted only when the input-unit flag KentouTani and
    ''' the print flag differ; when they agree, the entered strings are printed unchanged.
    ''' </summary>
    Private Sub SekkeiJyoukenView()

        '単位
        Dim blnPrintTani As Boolean = _istFrmMain.IsPrintTani

        '数値
        Dim strTmax As String = _inputData.Tmax
        Dim strWindPreKouonki As String = _inputData.WindPreKouonki
        Dim strWindPreTeionki As String = _inputData.WindPreTeionki

        ' Example: KentouTani True with print False uses TaniTrans_Type.Mama and shows a whole
        ' number ("0"), while KentouTani False with print True uses Sy8Try and shows two decimals
        ' ("0.00").
        If _inputData.KentouTani = True Then
            'フォーム入力値 CGS: True
            '単位変換の表示 SI: True
            If blnPrintTani = False Then 'SI 表示

                'Unit Trans
                strTmax = Gslsn08.Sys.ConvertSn.TaniTrans(Convert.ToDecimal(strTmax), Gslsn08.Sys.ConvertSn.TaniTrans_Type.Mama).ToString("0")
                strWindPreKouonki = Gslsn08.Sys.ConvertSn.TaniTrans(Convert.ToDecimal(strWindPreKouonki), Gslsn08.Sys.ConvertSn.TaniTrans_Type.Mama).ToString("0")
                strWindPreTeionki = Gslsn08.Sys.ConvertSn.TaniTrans(Convert.ToDecimal(strWindPreTeionki), Gslsn08.Sys.ConvertSn.TaniTrans_Type.Mama).ToString("0")

            End If
        Else
            'フォーム入力値 CGS: False
            '単位変換の表示 SI: False
            If blnPrintTani = True Then 'True表示

                'Unit Trans
                strTmax = Gslsn08.Sys.ConvertSn.TaniTrans(Convert.ToDecimal(strTmax), Gslsn08.Sys.ConvertSn.TaniTrans_Type.Sy8Try).ToString("0.00")
                strWindPreKouonki = Gslsn08.Sys.ConvertSn.TaniTrans(Convert.ToDecimal(strWindPreKouonki), Gslsn08.Sys.ConvertSn.TaniTrans_Type.Sy8Try).ToString("0.00")
                strWindPreTeionki = Gslsn08.Sys.ConvertSn.TaniTrans(Convert.ToDecimal(strWindPreTeionki), Gslsn08.Sys.ConvertSn.TaniTrans_Type.Sy8Try).ToString("0.00")

            End If
        End If

        'Tmax
        Me.txtTmax.Text = strTmax

        ' The unit suffix depends only on the print flag, not on whether a conversion happened.
        If blnPrintTani = True Then
            '単位表示
            Me.txtTmaxTani.Text = Me.txtTmaxTani.Text.Replace("@", "kN")
        Else
            '単位表示
            Me.txtTmaxTani.Text = Me.txtTmaxTani.Text.Replace("@", "kgf")
        End If



        ' Temperatures pass through StringSignPlus, while the wind-pressure values are printed as
        ' plain strings.
        Me.txtTempKouonki.Text = Gslsn08.Sys.MathSn.StringSignPlus(_inputData.TempKouonki)
        Me.txtWindPreKouonki.Text = strWindPreKouonki

        If blnPrintTani = True Then
            '単位表示
            Me.txtWindPreKouonkiTani.Text = Me.txtWindPreKouonkiTani.Text.Replace("@", "kN")
        Else
            '単位表示
            Me.txtWindPreKouonkiTani.Text = Me.txtWindPreKouonkiTani.Text.Replace("@", "kgf")
        End If


        Me.txtTempTeionki.Text = Gslsn08.Sys.MathSn.StringSignPlus(_inputData.TempTeionki)
        Me.txtWindPreTeionki.Text = strWindPreTeionki

        If blnPrintTani = True Then
            '単位表示
            Me.txtWindPreTeionkiTani.Text = Me.txtWindPreTeionkiTani.Text.Replace("@", "kN")
        Else
            '単位表示
            Me.txtWindPreTeionkiTani.Text = Me.txtWindPreTeionkiTani.Text.Replace("@", "kgf")
        End If


        ' The sleet value is printed as entered, without unit conversion.
        Me.txtSleetTeionki.Text = _inputData.SleetTeionki

    End Sub

    ''' <summary>
    ''' The min and max temperatures get the same StringSignPlus treatment as the design
    ''' temperatures; the step value is printed as is.
    ''' </summary>
    Private Sub GasenJyoukenView()

        Me.txtTempMin.Text = Gslsn08.Sys.MathSn.StringSignPlus(_inputData.TempMin)
        Me.txtTempMax.Text = Gslsn08.Sys.MathSn.StringSignPlus(_inputData.TempMax)
        Me.txtTempStep.Text = _inputData.TempStep

    End Sub

    ''' <summary>
    ''' Reads the initial-calculation row and prints its values as strings; only the unit text
    ''' varies with the print flag.
    ''' </summary>
    Private Sub InitialCalcResultView()
        Dim vInitialData As DataRow
        Dim blnPrintTani As Boolean = _istFrmMain.IsPrintTani
        ' Column names here include the symbol after a space, such as "臨界径間 SC", and must match
        ' the row exactly.
        vInitialData = _calcData.DrInitialCalcData

        '単位重量
        Me.txtDelta.Text = Me.txtDelta.Text.Replace("@", vInitialData("単位断面積長さ当り重量 δ").ToString)

        '単位断面積当たり張力:f1
        If blnPrintTani = True Then
            '単位表示
            Me.txtF1.Text = Me.txtF1.Text.Replace("@1", vInitialData("単位断面積当り張力 f1").ToString).Replace("@2", "kN")
        Else
            '単位表示
            Me.txtF1.Text = Me.txtF1.Text.Replace("@1", vInitialData("単位断面積当り張力 f1").ToString).Replace("@2", "kgf")
        End If

        '初期設定負荷係数(高温季):qh
        Me.txtQh.Text = vInitialData("初期設定負荷係数(高温季) qh").ToString

        '初期設定負荷係数(低温季):ql
        Me.txtQl.Text = vInitialData("初期設定負荷係数(低温季) ql").ToString

        '計算状態負荷係数:qk
        Me.txtQk.Text = vInitialData("計算状態負荷係数 qk").ToString

        '臨界径間:ｓｃ
        Me.txtSc.Text = vInitialData("臨界径間 SC").ToString

        '臨界温度(高温季)：tc1
        Me.txtRinkaiTempKouonki.Text = Gslsn08.Sys.MathSn.StringSignPlus(vInitialData("臨界温度(高温季) tC1").ToString)
        '臨界温度(低温季)：tc2
        Me.txtRinkaiTempTeionki.Text = Gslsn08.Sys.MathSn.StringSignPlus(vInitialData("臨界温度(低温季) tC2").ToString)

        '臨界張力(高温季)：TC1
        Me.txtRinkaiTensionKouonki.Text = vInitialData("臨界張力(高温季) TC1").ToString
        ' Unlike the templated fields, these unit labels are overwritten outright; " [ kN]" and "
        ' [kgf]" are both six characters, so the column width stays the same.
        If blnPrintTani = True Then
            '単位（SI）
            Me.txtRinkaiTensionKouonkiTani.Text = " [ kN]"
        Else
            '単位（CGS)
            Me.txtRinkaiTensionKouonkiTani.Text = " [kgf]"
        End If

        '臨界張力(低温季)：TC2
        Me.txtRinkaiTensionTeionki.Text = vInitialData("臨界張力(低温季) TC2").ToString
        ' The same fixed-width unit label is used for the low-temperature critical tension.
        If blnPrintTani = True Then
            '単位（SI）
            Me.txtRinkaiTensionTeionkiTani.Text = " [ kN]"
        Else
            '単位（CGS)
            Me.txtRinkaiTensionTeionkiTani.Text = " [kgf]"
        End If

    End Sub

End Class
