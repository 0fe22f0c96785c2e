<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ARptMain

    Inherits DataDynamics.ActiveReports.ActiveReport3

    '--- <<< 20130228 START >>> Topボタンで最初に戻る
    Private _istFrmMain As FrmMain
    '--- <<< 20130228 STOP >>> Topボタンで最初に戻る
    Private _inputData As Cls.ClsDataClipping
    ''' <summary>
    ''' These fields sit outside the designer region, so they are untouched when the designer
    ''' rewrites that region. Values kept here survive changes to the layout.
    ''' </summary>
    Private _calcData As Cls.ClsCalc
    Private _istDlgWait As dlgWait


#Region " Windows フォーム デザイナによって生成されたコード "

    ''' <summary>
    ''' Only the base report's disposal runs here. None of the fields declared in this class are
    ''' disposed by this override, so the objects they refer to are not released through this
    ''' report.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'メモ: 以下のプロシージャは ActiveReports デザイナで必要です。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.txtMainTitle = New DataDynamics.ActiveReports.TextBox
        Me.txtTime = New DataDynamics.ActiveReports.TextBox
        Me.TextBox136 = New DataDynamics.ActiveReports.TextBox
        Me.txtChusyaku = New DataDynamics.ActiveReports.TextBox
        Me.Line1 = New DataDynamics.ActiveReports.Line
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.TextBox1 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox15 = New DataDynamics.ActiveReports.TextBox
        Me.txtPlSyubetsu = New DataDynamics.ActiveReports.TextBox
        Me.TextBox23 = New DataDynamics.ActiveReports.TextBox
        Me.txtPlSize = New DataDynamics.ActiveReports.TextBox
        Me.TextBox2 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox16 = New DataDynamics.ActiveReports.TextBox
        Me.txtPlDanseikeisuu = New DataDynamics.ActiveReports.TextBox
        Me.lblPlDanseikeisuuBekijyou = New DataDynamics.ActiveReports.Label
        Me.txtPlDanseikeisuuTani = New DataDynamics.ActiveReports.TextBox
        Me.TextBox17 = New DataDynamics.ActiveReports.TextBox
        Me.txtPlSenBoutyouKeisuu = New DataDynamics.ActiveReports.TextBox
        Me.lblPlSenBoutyouKeisuuBekijyou = New DataDynamics.ActiveReports.Label
        Me.TextBox4 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox18 = New DataDynamics.ActiveReports.TextBox
        Me.txtPlDanmenseki = New DataDynamics.ActiveReports.TextBox
        Me.TextBox5 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox19 = New DataDynamics.ActiveReports.TextBox
        Me.txtPlChokkei = New DataDynamics.ActiveReports.TextBox
        Me.TextBox6 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox20 = New DataDynamics.ActiveReports.TextBox
        Me.txtPlTaniWeight = New DataDynamics.ActiveReports.TextBox
        Me.TextBox7 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox21 = New DataDynamics.ActiveReports.TextBox
        Me.txtPlTension = New DataDynamics.ActiveReports.TextBox
        Me.txtPlTensionTani = New DataDynamics.ActiveReports.TextBox
        Me.Line2 = New DataDynamics.ActiveReports.Line
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.TextBox3 = New DataDynamics.ActiveReports.TextBox
        Me.txtTmax = New DataDynamics.ActiveReports.TextBox
        Me.txtTmaxTani = New DataDynamics.ActiveReports.TextBox
        Me.TextBox13 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox8 = New DataDynamics.ActiveReports.TextBox
        Me.txtTempKouonki = New DataDynamics.ActiveReports.TextBox
        Me.TextBox31 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox9 = New DataDynamics.ActiveReports.TextBox
        Me.txtWindPreKouonki = New DataDynamics.ActiveReports.TextBox
        Me.txtWindPreKouonkiTani = New DataDynamics.ActiveReports.TextBox
        Me.TextBox14 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox10 = New DataDynamics.ActiveReports.TextBox
        Me.txtTempTeionki = New DataDynamics.ActiveReports.TextBox
        Me.TextBox33 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox11 = New DataDynamics.ActiveReports.TextBox
        Me.txtWindPreTeionki = New DataDynamics.ActiveReports.TextBox
        Me.txtWindPreTeionkiTani = New DataDynamics.ActiveReports.TextBox
        Me.TextBox22 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox12 = New DataDynamics.ActiveReports.TextBox
        Me.txtSleetTeionki = New DataDynamics.ActiveReports.TextBox
        Me.TextBox35 = New DataDynamics.ActiveReports.TextBox
        Me.Line3 = New DataDynamics.ActiveReports.Line
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.TextBox39 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox36 = New DataDynamics.ActiveReports.TextBox
        Me.txtTempMin = New DataDynamics.ActiveReports.TextBox
        Me.TextBox44 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox37 = New DataDynamics.ActiveReports.TextBox
        Me.txtTempMax = New DataDynamics.ActiveReports.TextBox
        Me.TextBox45 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox38 = New DataDynamics.ActiveReports.TextBox
        Me.txtTempStep = New DataDynamics.ActiveReports.TextBox
        Me.TextBox46 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox40 = New DataDynamics.ActiveReports.TextBox
        Me.Line4 = New DataDynamics.ActiveReports.Line
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.TextBox48 = New DataDynamics.ActiveReports.TextBox
        Me.txtDelta = New DataDynamics.ActiveReports.TextBox
        Me.TextBox25 = New DataDynamics.ActiveReports.TextBox
        Me.txtF1 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox27 = New DataDynamics.ActiveReports.TextBox
        Me.txtQh = New DataDynamics.ActiveReports.TextBox
        Me.TextBox28 = New DataDynamics.ActiveReports.TextBox
        Me.txtQl = New DataDynamics.ActiveReports.TextBox
        Me.TextBox29 = New DataDynamics.ActiveReports.TextBox
        Me.txtQk = New DataDynamics.ActiveReports.TextBox
        Me.TextBox30 = New DataDynamics.ActiveReports.TextBox
        Me.txtSc = New DataDynamics.ActiveReports.TextBox
        Me.TextBox24 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox26 = New DataDynamics.ActiveReports.TextBox
        Me.txtRinkaiTempKouonki = New DataDynamics.ActiveReports.TextBox
        Me.TextBox32 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox52 = New DataDynamics.ActiveReports.TextBox
        Me.txtRinkaiTensionKouonki = New DataDynamics.ActiveReports.TextBox
        Me.txtRinkaiTensionKouonkiTani = New DataDynamics.ActiveReports.TextBox
        Me.TextBox41 = New DataDynamics.ActiveReports.TextBox
        Me.txtRinkaiTempTeionki = New DataDynamics.ActiveReports.TextBox
        Me.TextBox42 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox53 = New DataDynamics.ActiveReports.TextBox
        Me.txtRinkaiTensionTeionki = New DataDynamics.ActiveReports.TextBox
        Me.txtRinkaiTensionTeionkiTani = New DataDynamics.ActiveReports.TextBox
        Me.Line5 = New DataDynamics.ActiveReports.Line
        Me.TextBox49 = New DataDynamics.ActiveReports.TextBox
        Me.sRptJyuudan = New DataDynamics.ActiveReports.SubReport
        Me.Line6 = New DataDynamics.ActiveReports.Line
        Me.TextBox50 = New DataDynamics.ActiveReports.TextBox
        Me.sRptChidoTensionCalcResult = New DataDynamics.ActiveReports.SubReport
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.TextBox57 = New DataDynamics.ActiveReports.TextBox
        Me.txtPageNo = New DataDynamics.ActiveReports.TextBox
        Me.txtPageNoAll = New DataDynamics.ActiveReports.TextBox
        '
        'PageHeader
        '
        Me.txtMainTitle.Left = 0.0!
        Me.txtMainTitle.Name = "txtMainTitle"
        Me.txtMainTitle.Text = "クリッピングオフセット計算書"
        Me.txtMainTitle.Top = 0.0!
        Me.txtTime.Left = 3.0!
        Me.txtTime.Name = "txtTime"
        Me.txtTime.Text = ""
        Me.txtTime.Top = 0.0!
        Me.TextBox136.Left = 0.0!
        Me.TextBox136.Name = "TextBox136"
        Me.TextBox136.Text = "注釈："
        Me.TextBox136.Top = 0.2!
        Me.txtChusyaku.Left = 0.8!
        Me.txtChusyaku.Name = "txtChusyaku"
        Me.txtChusyaku.Text = ""
        Me.txtChusyaku.Top = 0.2!
        Me.Line1.Left = 0.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.4!
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtMainTitle, Me.txtTime, Me.TextBox136, Me.txtChusyaku, Me.Line1})
        Me.PageHeader.Name = "PageHeader"
        '
        'Detail
        '
        Me.TextBox1.Left = 0.0!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Text = "1. 選択電力線"
        Me.TextBox1.Top = 0.0!
        Me.TextBox15.Left = 0.0!
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Text = "種別"
        Me.TextBox15.Top = 0.2!
        Me.txtPlSyubetsu.Left = 0.6!
        Me.txtPlSyubetsu.Name = "txtPlSyubetsu"
        Me.txtPlSyubetsu.Text = ""
        Me.txtPlSyubetsu.Top = 0.2!
        Me.TextBox23.Left = 1.8!
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Text = "サイズ"
        Me.TextBox23.Top = 0.2!
        Me.txtPlSize.Left = 2.6!
        Me.txtPlSize.Name = "txtPlSize"
        Me.txtPlSize.Text = ""
        Me.txtPlSize.Top = 0.2!
        Me.TextBox2.Left = 3.8!
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Text = "[mm²]"
        Me.TextBox2.Top = 0.2!
        Me.TextBox16.Left = 0.0!
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Text = "弾性係数 E"
        Me.TextBox16.Top = 0.4!
        Me.txtPlDanseikeisuu.Left = 1.2!
        Me.txtPlDanseikeisuu.Name = "txtPlDanseikeisuu"
        Me.txtPlDanseikeisuu.Text = "@"
        Me.txtPlDanseikeisuu.Top = 0.4!
        Me.lblPlDanseikeisuuBekijyou.Left = 1.5!
        Me.lblPlDanseikeisuuBekijyou.Name = "lblPlDanseikeisuuBekijyou"
        Me.lblPlDanseikeisuuBekijyou.Text = "×10³"
        Me.lblPlDanseikeisuuBekijyou.Top = 0.4!
        Me.txtPlDanseikeisuuTani.Left = 2.1!
        Me.txtPlDanseikeisuuTani.Name = "txtPlDanseikeisuuTani"
        Me.txtPlDanseikeisuuTani.Text = "[@@@/mm²]"
        Me.txtPlDanseikeisuuTani.Top = 0.4!
        Me.TextBox17.Left = 0.0!
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Text = "線膨張係数 α"
        Me.TextBox17.Top = 0.6!
        Me.txtPlSenBoutyouKeisuu.Left = 1.4!
        Me.txtPlSenBoutyouKeisuu.Name = "txtPlSenBoutyouKeisuu"
        Me.txtPlSenBoutyouKeisuu.Text = "@"
        Me.txtPlSenBoutyouKeisuu.Top = 0.6!
        Me.lblPlSenBoutyouKeisuuBekijyou.Left = 1.7!
        Me.lblPlSenBoutyouKeisuuBekijyou.Name = "lblPlSenBoutyouKeisuuBekijyou"
        Me.lblPlSenBoutyouKeisuuBekijyou.Text = "×10⁻⁶"
        Me.lblPlSenBoutyouKeisuuBekijyou.Top = 0.6!
        Me.TextBox4.Left = 2.6!
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Text = "[1/℃]"
        Me.TextBox4.Top = 0.6!
        Me.TextBox18.Left = 0.0!
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Text = "合計断面積 A"
        Me.TextBox18.Top = 0.8!
        Me.txtPlDanmenseki.Left = 1.4!
        Me.txtPlDanmenseki.Name = "txtPlDanmenseki"
        Me.txtPlDanmenseki.Text = ""
        Me.txtPlDanmenseki.Top = 0.8!
        Me.TextBox5.Left = 2.6!
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Text = "[mm²]"
        Me.TextBox5.Top = 0.8!
        Me.TextBox19.Left = 0.0!
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Text = "直径 d"
        Me.TextBox19.Top = 1.0!
        Me.txtPlChokkei.Left = 0.8!
        Me.txtPlChokkei.Name = "txtPlChokkei"
        Me.txtPlChokkei.Text = ""
        Me.txtPlChokkei.Top = 1.0!
        Me.TextBox6.Left = 2.0!
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Text = "[mm]"
        Me.TextBox6.Top = 1.0!
        Me.TextBox20.Left = 0.0!
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Text = "単位重量 w"
        Me.TextBox20.Top = 1.2!
        Me.txtPlTaniWeight.Left = 1.2!
        Me.txtPlTaniWeight.Name = "txtPlTaniWeight"
        Me.txtPlTaniWeight.Text = ""
        Me.txtPlTaniWeight.Top = 1.2!
        Me.TextBox7.Left = 2.4!
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Text = "[kg/m]"
        Me.TextBox7.Top = 1.2!
        Me.TextBox21.Left = 0.0!
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Text = "引張荷重 TS"
        Me.TextBox21.Top = 1.4!
        Me.txtPlTension.Left = 1.3!
        Me.txtPlTension.Name = "txtPlTension"
        Me.txtPlTension.Text = ""
        Me.txtPlTension.Top = 1.4!
        Me.txtPlTensionTani.Left = 2.5!
        Me.txtPlTensionTani.Name = "txtPlTensionTani"
        Me.txtPlTensionTani.Text = "[@]"
        Me.txtPlTensionTani.Top = 1.4!
        Me.Line2.Left = 0.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 1.6!
        Me.Label2.Left = 0.0!
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "2. 設計条件"
        Me.Label2.Top = 1.8!
        Me.TextBox3.Left = 0.0!
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Text = "最大使用張力 Tmax"
        Me.TextBox3.Top = 2.0!
        Me.txtTmax.Left = 1.9!
        Me.txtTmax.Name = "txtTmax"
        Me.txtTmax.Text = ""
        Me.txtTmax.Top = 2.0!
        Me.txtTmaxTani.Left = 3.1!
        Me.txtTmaxTani.Name = "txtTmaxTani"
        Me.txtTmaxTani.Text = "[@]"
        Me.txtTmaxTani.Top = 2.0!
        Me.TextBox13.Left = 0.0!
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Text = "高温季"
        Me.TextBox13.Top = 2.2!
        Me.TextBox8.Left = 0.8!
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Text = "温度"
        Me.TextBox8.Top = 2.2!
        Me.txtTempKouonki.Left = 1.4!
        Me.txtTempKouonki.Name = "txtTempKouonki"
        Me.txtTempKouonki.Text = ""
        Me.txtTempKouonki.Top = 2.2!
        Me.TextBox31.Left = 2.6!
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Text = "[℃]"
        Me.TextBox31.Top = 2.2!
        Me.TextBox9.Left = 3.2!
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Text = "風圧"
        Me.TextBox9.Top = 2.2!
        Me.txtWindPreKouonki.Left = 3.8!
        Me.txtWindPreKouonki.Name = "txtWindPreKouonki"
        Me.txtWindPreKouonki.Text = ""
        Me.txtWindPreKouonki.Top = 2.2!
        Me.txtWindPreKouonkiTani.Left = 5.0!
        Me.txtWindPreKouonkiTani.Name = "txtWindPreKouonkiTani"
        Me.txtWindPreKouonkiTani.Text = "[@/m²]"
        Me.txtWindPreKouonkiTani.Top = 2.2!
        Me.TextBox14.Left = 0.0!
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Text = "低温季"
        Me.TextBox14.Top = 2.4!
        Me.TextBox10.Left = 0.8!
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Text = "温度"
        Me.TextBox10.Top = 2.4!
        Me.txtTempTeionki.Left = 1.4!
        Me.txtTempTeionki.Name = "txtTempTeionki"
        Me.txtTempTeionki.Text = ""
        Me.txtTempTeionki.Top = 2.4!
        Me.TextBox33.Left = 2.6!
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Text = "[℃]"
        Me.TextBox33.Top = 2.4!
        Me.TextBox11.Left = 3.2!
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Text = "風圧"
        Me.TextBox11.Top = 2.4!
        Me.txtWindPreTeionki.Left = 3.8!
        Me.txtWindPreTeionki.Name = "txtWindPreTeionki"
        Me.txtWindPreTeionki.Text = ""
        Me.txtWindPreTeionki.Top = 2.4!
        Me.txtWindPreTeionkiTani.Left = 5.0!
        Me.txtWindPreTeionkiTani.Name = "txtWindPreTeionkiTani"
        Me.txtWindPreTeionkiTani.Text = "[@/m²]"
        Me.txtWindPreTeionkiTani.Top = 2.4!
        Me.TextBox22.Left = 0.0!
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Text = "低温季"
        Me.TextBox22.Top = 2.6!
        Me.TextBox12.Left = 0.8!
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Text = "着氷雪厚"
        Me.TextBox12.Top = 2.6!
        Me.txtSleetTeionki.Left = 1.8!
        Me.txtSleetTeionki.Name = "txtSleetTeionki"
        Me.txtSleetTeionki.Text = ""
        Me.txtSleetTeionki.Top = 2.6!
        Me.TextBox35.Left = 3.0!
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Text = "[mm]"
        Me.TextBox35.Top = 2.6!
        Me.Line3.Left = 0.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 2.8!
        Me.Label3.Left = 0.0!
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "3. 架線条件"
        Me.Label3.Top = 3.0!
        Me.TextBox39.Left = 0.0!
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Text = "設定温度"
        Me.TextBox39.Top = 3.2!
        Me.TextBox36.Left = 1.0!
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Text = "最小"
        Me.TextBox36.Top = 3.2!
        Me.txtTempMin.Left = 1.6!
        Me.txtTempMin.Name = "txtTempMin"
        Me.txtTempMin.Text = ""
        Me.txtTempMin.Top = 3.2!
        Me.TextBox44.Left = 2.8!
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Text = "[℃]"
        Me.TextBox44.Top = 3.2!
        Me.TextBox37.Left = 3.4!
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Text = "最大"
        Me.TextBox37.Top = 3.2!
        Me.txtTempMax.Left = 4.0!
        Me.txtTempMax.Name = "txtTempMax"
        Me.txtTempMax.Text = ""
        Me.txtTempMax.Top = 3.2!
        Me.TextBox45.Left = 5.2!
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Text = "[℃]"
        Me.TextBox45.Top = 3.2!
        Me.TextBox38.Left = 5.8!
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Text = "STEP"
        Me.TextBox38.Top = 3.2!
        Me.txtTempStep.Left = 6.4!
        Me.txtTempStep.Name = "txtTempStep"
        Me.txtTempStep.Text = ""
        Me.txtTempStep.Top = 3.2!
        Me.TextBox46.Left = 7.6!
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.Text = "[℃]"
        Me.TextBox46.Top = 3.2!
        Me.TextBox40.Left = 0.0!
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Text = "(設定温度は最小から STEP 毎に最大まで)"
        Me.TextBox40.Top = 3.4!
        Me.Line4.Left = 0.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 3.6!
        Me.Label4.Left = 0.0!
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "4. 初期計算結果"
        Me.Label4.Top = 3.8!
        Me.TextBox48.Left = 0.0!
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.Text = "単位断面積長さ当り重量 δ"
        Me.TextBox48.Top = 4.0!
        Me.txtDelta.Left = 2.6!
        Me.txtDelta.Name = "txtDelta"
        Me.txtDelta.Text = "@ [kg/m/mm²]"
        Me.txtDelta.Top = 4.0!
        Me.TextBox25.Left = 0.0!
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Text = "単位断面積当り張力 f1"
        Me.TextBox25.Top = 4.2!
        Me.txtF1.Left = 2.3!
        Me.txtF1.Name = "txtF1"
        Me.txtF1.Text = "@1 [@2/mm²]"
        Me.txtF1.Top = 4.2!
        Me.TextBox27.Left = 0.0!
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Text = "初期設定負荷係数(高温季) qh"
        Me.TextBox27.Top = 4.4!
        Me.txtQh.Left = 2.9!
        Me.txtQh.Name = "txtQh"
        Me.txtQh.Text = ""
        Me.txtQh.Top = 4.4!
        Me.TextBox28.Left = 4.1!
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Text = "初期設定負荷係数(低温季) ql"
        Me.TextBox28.Top = 4.4!
        Me.txtQl.Left = 7.0!
        Me.txtQl.Name = "txtQl"
        Me.txtQl.Text = ""
        Me.txtQl.Top = 4.4!
        Me.TextBox29.Left = 0.0!
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Text = "計算状態負荷係数 qk"
        Me.TextBox29.Top = 4.6!
        Me.txtQk.Left = 2.1!
        Me.txtQk.Name = "txtQk"
        Me.txtQk.Text = ""
        Me.txtQk.Top = 4.6!
        Me.TextBox30.Left = 0.0!
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Text = "臨界径間 Sc"
        Me.TextBox30.Top = 4.8!
        Me.txtSc.Left = 1.3!
        Me.txtSc.Name = "txtSc"
        Me.txtSc.Text = ""
        Me.txtSc.Top = 4.8!
        Me.TextBox24.Left = 2.5!
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Text = "[m]"
        Me.TextBox24.Top = 4.8!
        Me.TextBox26.Left = 0.0!
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Text = "臨界温度(高温季) tc1"
        Me.TextBox26.Top = 5.0!
        Me.txtRinkaiTempKouonki.Left = 2.2!
        Me.txtRinkaiTempKouonki.Name = "txtRinkaiTempKouonki"
        Me.txtRinkaiTempKouonki.Text = ""
        Me.txtRinkaiTempKouonki.Top = 5.0!
        Me.TextBox32.Left = 3.4!
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Text = "[℃]"
        Me.TextBox32.Top = 5.0!
        Me.TextBox52.Left = 4.0!
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.Text = "臨界張力(高温季) Tc1"
        Me.TextBox52.Top = 5.0!
        Me.txtRinkaiTensionKouonki.Left = 6.2!
        Me.txtRinkaiTensionKouonki.Name = "txtRinkaiTensionKouonki"
        Me.txtRinkaiTensionKouonki.Text = ""
        Me.txtRinkaiTensionKouonki.Top = 5.0!
        Me.txtRinkaiTensionKouonkiTani.Left = 7.4!
        Me.txtRinkaiTensionKouonkiTani.Name = "txtRinkaiTensionKouonkiTani"
        Me.txtRinkaiTensionKouonkiTani.Text = ""
        Me.txtRinkaiTensionKouonkiTani.Top = 5.0!
        Me.TextBox41.Left = 0.0!
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Text = "臨界温度(低温季) tc2"
        Me.TextBox41.Top = 5.2!
        Me.txtRinkaiTempTeionki.Left = 2.2!
        Me.txtRinkaiTempTeionki.Name = "txtRinkaiTempTeionki"
        Me.txtRinkaiTempTeionki.Text = ""
        Me.txtRinkaiTempTeionki.Top = 5.2!
        Me.TextBox42.Left = 3.4!
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Text = "[℃]"
        Me.TextBox42.Top = 5.2!
        Me.TextBox53.Left = 4.0!
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.Text = "臨界張力(低温季) Tc2"
        Me.TextBox53.Top = 5.2!
        Me.txtRinkaiTensionTeionki.Left = 6.2!
        Me.txtRinkaiTensionTeionki.Name = "txtRinkaiTensionTeionki"
        Me.txtRinkaiTensionTeionki.Text = ""
        Me.txtRinkaiTensionTeionki.Top = 5.2!
        Me.txtRinkaiTensionTeionkiTani.Left = 7.4!
        Me.txtRinkaiTensionTeionkiTani.Name = "txtRinkaiTensionTeionkiTani"
        Me.txtRinkaiTensionTeionkiTani.Text = ""
        Me.txtRinkaiTensionTeionkiTani.Top = 5.2!
        Me.Line5.Left = 0.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 5.4!
        Me.TextBox49.Left = 0.0!
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Text = "5. 径間データ"
        Me.TextBox49.Top = 5.6!
        Me.sRptJyuudan.Left = 0.0!
        Me.sRptJyuudan.Name = "sRptJyuudan"
        Me.sRptJyuudan.Top = 6.0!
        Me.Line6.Left = 0.0!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 6.2!
        Me.TextBox50.Left = 0.0!
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Text = "6. 計算結果"
        Me.TextBox50.Top = 6.4!
        Me.sRptChidoTensionCalcResult.Left = 0.0!
        Me.sRptChidoTensionCalcResult.Name = "sRptChidoTensionCalcResult"
        Me.sRptChidoTensionCalcResult.Top = 6.6!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.TextBox1, Me.TextBox15, Me.txtPlSyubetsu, Me.TextBox23, Me.txtPlSize, Me.TextBox2, Me.TextBox16, Me.txtPlDanseikeisuu, Me.lblPlDanseikeisuuBekijyou, Me.txtPlDanseikeisuuTani, Me.TextBox17, Me.txtPlSenBoutyouKeisuu, Me.lblPlSenBoutyouKeisuuBekijyou, Me.TextBox4, Me.TextBox18, Me.txtPlDanmenseki, Me.TextBox5, Me.TextBox19, Me.txtPlChokkei, Me.TextBox6, Me.TextBox20, Me.txtPlTaniWeight, Me.TextBox7, Me.TextBox21, Me.txtPlTension, Me.txtPlTensionTani, Me.Line2, Me.Label2, Me.TextBox3, Me.txtTmax, Me.txtTmaxTani, Me.TextBox13, Me.TextBox8, Me.txtTempKouonki, Me.TextBox31, Me.TextBox9, Me.txtWindPreKouonki, Me.txtWindPreKouonkiTani, Me.TextBox14, Me.TextBox10, Me.txtTempTeionki, Me.TextBox33, Me.TextBox11, Me.txtWindPreTeionki, Me.txtWindPreTeionkiTani, Me.TextBox22, Me.TextBox12, Me.txtSleetTeionki, Me.TextBox35, Me.Line3, Me.Label3, Me.TextBox39, Me.TextBox36, Me.txtTempMin, Me.TextBox44, Me.TextBox37, Me.txtTempMax, Me.TextBox45, Me.TextBox38, Me.txtTempStep, Me.TextBox46, Me.TextBox40, Me.Line4, Me.Label4, Me.TextBox48, Me.txtDelta, Me.TextBox25, Me.txtF1, Me.TextBox27, Me.txtQh, Me.TextBox28, Me.txtQl, Me.TextBox29, Me.txtQk, Me.TextBox30, Me.txtSc, Me.TextBox24, Me.TextBox26, Me.txtRinkaiTempKouonki, Me.TextBox32, Me.TextBox52, Me.txtRinkaiTensionKouonki, Me.txtRinkaiTensionKouonkiTani, Me.TextBox41, Me.txtRinkaiTempTeionki, Me.TextBox42, Me.TextBox53, Me.txtRinkaiTensionTeionki, Me.txtRinkaiTensionTeionkiTani, Me.Line5, Me.TextBox49, Me.sRptJyuudan, Me.Line6, Me.TextBox50, Me.sRptChidoTensionCalcResult})
        Me.Detail.Name = "Detail"
        '
        'PageFooter
        '
        Me.TextBox57.Left = 0.0!
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.Text = "クリッピングオフセット計算"
        Me.TextBox57.Top = 0.0!
        Me.txtPageNo.Left = 2.8!
        Me.txtPageNo.Name = "txtPageNo"
        Me.txtPageNo.Text = ""
        Me.txtPageNo.Top = 0.0!
        Me.txtPageNoAll.Left = 4.0!
        Me.txtPageNoAll.Name = "txtPageNoAll"
        Me.txtPageNoAll.Text = ""
        Me.txtPageNoAll.Top = 0.0!
        Me.PageFooter.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.TextBox57, Me.txtPageNo, Me.txtPageNoAll})
        Me.PageFooter.Name = "PageFooter"
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)

    End Sub


    ''' <summary>
    ''' The three sections are Private, so Handles clauses for their events can only live in this
    ''' class. The controls below are Friend, so other code in the same assembly can reach them.
    ''' </summary>
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    ''' <summary>
    ''' Every control is declared WithEvents, so a Handles clause in any other part of this partial
    ''' class may depend on its exact name. Renaming or removing one here means changing those
    ''' clauses and every other reference too, or the build fails.
    ''' </summary>
    Friend WithEvents txtMainTitle As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTime As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Line1 As DataDynamics.ActiveReports.Line
    Friend WithEvents txtPageNoAll As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPageNo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox136 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtChusyaku As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox15 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox16 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox17 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox18 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox19 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox20 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox21 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPlSyubetsu As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox23 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPlSize As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPlDanseikeisuu As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPlSenBoutyouKeisuu As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPlDanmenseki As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPlChokkei As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPlTaniWeight As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPlTension As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblPlSenBoutyouKeisuuBekijyou As DataDynamics.ActiveReports.Label
    Friend WithEvents TextBox1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Line2 As DataDynamics.ActiveReports.Line
    Friend WithEvents lblPlDanseikeisuuBekijyou As DataDynamics.ActiveReports.Label
    Friend WithEvents TextBox2 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPlDanseikeisuuTani As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox4 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox5 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox6 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox7 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPlTensionTani As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label2 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label3 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label4 As DataDynamics.ActiveReports.Label
    Friend WithEvents TextBox3 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox8 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox9 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox10 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox11 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox12 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox13 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox14 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox22 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTmax As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTempKouonki As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtWindPreKouonki As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTempTeionki As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtWindPreTeionki As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtSleetTeionki As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTmaxTani As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox31 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtWindPreKouonkiTani As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox33 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtWindPreTeionkiTani As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox35 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox36 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox37 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox38 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox39 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox40 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTempMin As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTempMax As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTempStep As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox44 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox45 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox46 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Line3 As DataDynamics.ActiveReports.Line
    Friend WithEvents TextBox47 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Line4 As DataDynamics.ActiveReports.Line
    Friend WithEvents TextBox48 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDelta As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox25 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtF1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox27 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox28 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox29 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox30 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtQh As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtQk As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox24 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtQl As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox26 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox32 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox34 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox41 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox42 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox43 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtSc As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtRinkaiTempKouonki As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtRinkaiTensionKouonki As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox52 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox53 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtRinkaiTensionKouonkiTani As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox55 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox56 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtRinkaiTempTeionki As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtRinkaiTensionTeionki As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox59 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtRinkaiTensionTeionkiTani As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Line5 As DataDynamics.ActiveReports.Line
    ''' <summary>
    ''' These two sub-report slots carry the longitudinal profile and the sag-tension results that
    ''' the printed report shows beneath the main figures.
    ''' </summary>
    Friend WithEvents sRptJyuudan As DataDynamics.ActiveReports.SubReport
    Friend WithEvents sRptChidoTensionCalcResult As DataDynamics.ActiveReports.SubReport
    Friend WithEvents TextBox49 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox50 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox51 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox54 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox57 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox58 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Line6 As DataDynamics.ActiveReports.Line

#End Region

End Class
