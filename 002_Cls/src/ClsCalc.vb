' Computes, for a chain of towers and a list of temperatures, the conductor tension and sag in two
' states and a per-span offset between them, and keeps the results as display DataTables. The
' constructor reads the tower and span rows, line constants, design loads and the temperature list
' from ClsDataClipping into fields. CalcStart then runs four stages in a fixed order, and each
' stage has a CGS or SI variant picked by the unit flag. The initial stage stores load factors and
' a critical span in _dtInitial, and the 架線 stage groups spans into sections and solves a cubic
' per temperature by bisection. The 緊線 stage bisects a starting tension until each section's line
' length matches its 架線 length, and the offset stage combines both tension arrays; span i lies
' between tower rows i and i+1, and its S, H and 碍子0K_1T are read from row i+1.
Imports Gslsn08.Sys

''' <summary>
''' The fields below are filled by the constructor and then by each CalcStart stage in turn. Later
''' stages read the arrays and tables that earlier stages leave here, so the stages cannot be
''' reordered.
''' </summary>
Public Class ClsCalc

#Region " メンバ変数宣言 "

    'クリッピングデータ
    Private _inputData As ClsDataClipping

    '初期計算結果
    Private _dtInitial As DataTable

    '架線弛度計算結果
    Private _gasenChido(,) As Double

    '架線張力計算結果
    Private _gasenTension(,) As Double

    '緊線弛度計算結果
    Private _kinsenChido(,) As Double

    '緊線張力計算結果
    Private _kinsenTension(,) As Double

    '単位区分
    Private _tani As Boolean

    '径間データ配列
    Private _dtKinsen As DataTable

    '鉄塔カウント
    Private _tettouCount As Integer

    '径間カウント
    Private _keikanCount As Integer

    '計算温度リスト
    Private _tempMin As Integer
    Private _tempMax As Integer
    Private _tempStep As Integer
    ''' <summary>
    ''' Expanded temperature list built from the range above. Its length sets the number of columns
    ''' in every result table, and its values become the column headers.
    ''' </summary>
    Private _tempView() As Integer

    '弾性係数
    Private _powerLineDanseikeisuuCgs, _powerLineDanseikeisuuSi As Decimal
    '線膨張係数
    Private _powerLineSenBouchouKeisuu As Decimal
    '合計断面積
    Private _powerLineAllDanmenseki As Decimal
    '直径
    Private _powerLineChokkei As Decimal
    '重量
    Private _powerLineWeightCgs, _powerLineWeightSi As Decimal
    '最大使用張力
    Private _tMaxCgs, _tMaxSi As Decimal
    '架渉時高温季温度
    Private _tempKouonki As Integer
    '架渉時高温季風圧荷重
    Private _windPreKouonkiCgs, _windPreKouonkiSi As Decimal
    '架渉時低温季温度
    Private _tempTeionki As Decimal
    '架渉時低温季風圧荷重
    Private _windPreTeionkiCgs, _windPreTeionkiSi As Decimal
    '支渉時氷雪厚
    Private _sleetTeionki As Decimal

    '初期計算結果DataTable
    Private _DtInitialCalcData As DataTable
    '架線弛度DataTable
    Private _DtGasenChidoCalcData As DataTable
    '架線張力DataTable
    Private _DtGasenTensionCalcData As DataTable
    '計算用配列
    Private _Psw() As Integer
    ''' <summary>
    ''' _Sr holds the equivalent span per span index, one value shared by every span of a section.
    ''' _Psw is 1 for a span that forms a section on its own and 0 otherwise. Both are set by the 架線
    ''' stage and read only by DtKeikanData.
    ''' </summary>
    Private _Sr() As Double

    '緊線弛度DataTable
    Private _DtKinsenChidoCalcData As DataTable
    '緊線張力DataTable
    Private _DtKinsenTensionCalcData As DataTable
    'クリッピングオフセット計算結果DataTable
    Private _DtClippingOffsetCalcData As DataTable

#End Region

#Region " プロパティ "
    ''' <summary>初期計算結果</summary>
    Public ReadOnly Property DrInitialCalcData() As DataRow
        Get
            ' Available only after CalcStart has built the table, and it holds the rounded
            ' display strings.
            Return _DtInitialCalcData.Rows(0)
        End Get
    End Property

    ''' <summary>架線弛度DataTable</summary>
    Public ReadOnly Property DtGasenChidoCalcData() As DataTable
        Get
            ' Nothing until CalcStart has run the 架線 stage. Cells are sag text rounded to two
            ' places, one row per span and one column per temperature.
            Return _DtGasenChidoCalcData
        End Get
    End Property

    ''' <summary>架線張力DataTable</summary>
    Public ReadOnly Property DtGasenTensionCalcData() As DataTable
        Get
            ' Tension text, rounded to one place in CGS and to three places in SI.
            Return _DtGasenTensionCalcData
        End Get
    End Property

    ''' <summary>径間データ</summary>
    Public ReadOnly Property DtKeikanData() As DataTable
        Get

            ' Built from _Sr and _Psw, which the 架線 stage sets, so this is valid only after
            ' CalcStart.
            Dim dt As New DataTable("【径間データ】")
            ' Every column is String, so the cells hold display text, including the "―"
            ' placeholders written below.
            dt.Columns.Add("鉄塔～鉄塔", GetType(String))
            dt.Columns.Add("S(ｍ)", GetType(String))
            dt.Columns.Add("H(ｍ)", GetType(String))
            dt.Columns.Add("等価径間", GetType(String))
            dt.Columns.Add("クリッピングオフセット鉄塔", GetType(String))

            '径間データDataTableを作成
            For i As Integer = 0 To _keikanCount - 1
                ' The label turns a 鉄塔～鉄塔 value such as "3～4" into "No.3 ～ No.4". H goes through
                ' MathSn.StringSignPlus, and the equivalent span is rounded to a whole number.
                dt.Rows.Add("No." & _dtKinsen.Rows(i + 1).Item("鉄塔～鉄塔").ToString.Replace("～", " ～ No."), _
                                  _dtKinsen.Rows(i + 1).Item("S(ｍ)"), _
                                  MathSn.StringSignPlus(_dtKinsen.Rows(i + 1).Item("H(ｍ)").ToString), _
                                  _Sr(i).ToString("0"), _
                                  _dtKinsen.Rows(i + 1).Item("鉄塔番号"))

                '計算途中項目非表示処理
                If _Psw(i) = 1 Then
                    dt.Rows(i).Item("等価径間") = "―"
                    dt.Rows(i).Item("クリッピングオフセット鉄塔") = "―"
                ElseIf _dtKinsen.Rows(i + 1).Item("碍子0K_1T").ToString.Contains("1") Then
                    dt.Rows(i).Item("クリッピングオフセット鉄塔") = "―"
                End If
            Next

            ' A new table is built on every read, so callers get a separate copy each time.
            Return dt

        End Get
    End Property

    ''' <summary>緊線弛度DataTable</summary>
    Public ReadOnly Property DtKinsenChidoCalcData() As DataTable
        Get
            ' One row per span. For a one-span section the cells are copied unchanged from the 架線
            ' sag table.
            Return _DtKinsenChidoCalcData
        End Get
    End Property

    ''' <summary>緊線張力DataTable</summary>
    Public ReadOnly Property DtKinsenTensionCalcData() As DataTable
        Get
            Return _DtKinsenTensionCalcData
        End Get
    End Property

    ''' <summary>クリッピングオフセット計算結果DataTable</summary>
    Public ReadOnly Property DtClippingOffsetCalcData() As DataTable
        Get
            ' Set only when the 緊線 stage completes, because CalcStart returns before the offset
            ' stage on any other result.
            Return _DtClippingOffsetCalcData
        End Get
    End Property
#End Region

#Region " コンストラクタ "

    ''' <summary>
    ''' calcTani True runs every stage in SI and False runs it in CGS. This flag is separate from
    ''' the input's KentouTani, which only says which unit Tmax and the wind pressures were entered
    ''' in.
    ''' </summary>
    Public Sub New(ByVal InputData As ClsDataClipping, ByVal calcTani As Boolean)

        ' データ収集
        _inputData = InputData

        ' 単位区分
        _tani = calcTani

        '必要な入力データを収集
        InputDataCollect()

    End Sub

#End Region

    ''' <summary>
    ''' Reads DtKinsen, the temperature range and the line and load values into fields. Each value
    ''' is read from the input object only here, so CalcStart works on the scalar values as they
    ''' were at construction.
    ''' </summary>
    Private Sub InputDataCollect()

        ' 必要なデータを収集
        With _inputData

            '径間数
            _dtKinsen = .DtKinsen
            ' One row per tower, so the span count is one less: 5 rows give 4 spans. Every
            ' per-span array and result table is sized by _keikanCount.
            _tettouCount = _dtKinsen.Rows.Count
            _keikanCount = _dtKinsen.Rows.Count - 1

            '温度計算
            _tempMin = CType(.TempMin, Integer)
            _tempMax = CType(.TempMax, Integer)
            _tempStep = CType(.TempStep, Integer)
            'ステップ間隔から温度数を割り出す
            Dim tempCount As Integer = (_tempMax - _tempMin) \ _tempStep + 1
            ' Integer division drops a partial last step. For example, min -10, max 35 and step 10
            ' give (45 \ 10) + 1 = 5 temperatures, -10 to 30, so 35 is never reached. A step of 0
            ' throws DivideByZeroException at the division.
            ReDim _tempView(tempCount - 1)

            For i As Integer = 0 To tempCount - 1
                If i = 0 Then
                    _tempView(i) = _tempMin
                Else
                    _tempView(i) = _tempView(i - 1) + _tempStep
                End If
            Next

            '電線データ
            _powerLineDanseikeisuuCgs = Convert.ToDecimal(.DrPowerLine("弾性係数_CGS"))
            _powerLineDanseikeisuuSi = Convert.ToDecimal(.DrPowerLine("弾性係数_SI"))
            _powerLineSenBouchouKeisuu = Convert.ToDecimal(.DrPowerLine("線膨張係数"))
            _powerLineAllDanmenseki = Convert.ToDecimal(.DrPowerLine("合計断面積"))
            _powerLineChokkei = Convert.ToDecimal(.DrPowerLine("直径"))
            _powerLineWeightCgs = Convert.ToDecimal(.DrPowerLine("重量"))
            ' The SI weight is always derived from the CGS weight, so the line weight is taken
            ' from the input in CGS only.
            _powerLineWeightSi = ConvertSn.TaniTrans(_powerLineWeightCgs, ConvertSn.TaniTrans_Type.Cgs_Si_Weight)

            '最大使用張力
            If _inputData.KentouTani Then
                _tMaxSi = Convert.ToDecimal(.Tmax)
                _tMaxCgs = ConvertSn.TaniTrans(_tMaxSi, ConvertSn.TaniTrans_Type.Si_Cgs_Tension)
                _windPreKouonkiSi = Convert.ToDecimal(.WindPreKouonki)
                _windPreKouonkiCgs = ConvertSn.TaniTrans(_windPreKouonkiSi, ConvertSn.TaniTrans_Type.Si_Cgs_Tension)
                _windPreTeionkiSi = Convert.ToDecimal(.WindPreTeionki)
                _windPreTeionkiCgs = ConvertSn.TaniTrans(_windPreTeionkiSi, ConvertSn.TaniTrans_Type.Si_Cgs_Tension)
            Else
                _tMaxCgs = Convert.ToDecimal(.Tmax)
                _tMaxSi = ConvertSn.TaniTrans(_tMaxCgs, ConvertSn.TaniTrans_Type.Cgs_Si_Weight)
                _windPreKouonkiCgs = Convert.ToDecimal(.WindPreKouonki)
                _windPreKouonkiSi = ConvertSn.TaniTrans(_windPreKouonkiCgs, ConvertSn.TaniTrans_Type.Cgs_Si_Weight)
                _windPreTeionkiCgs = Convert.ToDecimal(.WindPreTeionki)
                _windPreTeionkiSi = ConvertSn.TaniTrans(_windPreTeionkiCgs, ConvertSn.TaniTrans_Type.Cgs_Si_Weight)
            End If

            ' Convert.ToInt32 turns these values into whole numbers before they are stored, even
            ' though _tempTeionki and _sleetTeionki are Decimal fields.
            _tempKouonki = Convert.ToInt32(.TempKouonki)
            _tempTeionki = Convert.ToInt32(.TempTeionki)
            _sleetTeionki = Convert.ToInt32(.SleetTeionki)

        End With

    End Sub

    ''' <summary>
    ''' Each stage reads what the previous one stored. The 架線 stage reads _dtInitial, the 緊線 stage
    ''' reads _gasenTension, _gasenChido and the 架線 tables, and the offset stage reads both tension
    ''' arrays. Any 緊線 result other than Complete is returned at once, which leaves the 緊線 and
    ''' offset fields from any earlier call in place.
    ''' </summary>
    Public Function CalcStart() As ClsCH.CalcResult

        '初期計算結果
        Dim dtInitial As DataTable
        Dim retCalcresult As ClsCH.CalcResult
        Dim strTani As String = ""

        '単位区分チェック
        If _tani Then
            strTani = "【SI単位】"
        Else
            strTani = "【CGS単位】"
        End If

        '**********************************************************
        '*  初期計算
        '*　計算結果をDataTable化する。
        '**********************************************************
        dtInitial = New DataTable("初期計算結果" & strTani)
        ' The table passed in gets rounded display text. A schema copy of it in _dtInitial
        ' receives the unrounded numbers for later stages. The column order must match the
        ' 15-value row arrays built in CalcInitialCGS and CalcInitialSI.
        dtInitial.Columns.Add("単位断面積長さ当り重量 δ", GetType(String))
        dtInitial.Columns.Add("単位断面積当り張力 f1", GetType(String))
        dtInitial.Columns.Add("初期設定負荷係数(高温季) qh", GetType(String))
        dtInitial.Columns.Add("初期設定負荷係数(低温季) ql", GetType(String))
        dtInitial.Columns.Add("計算状態負荷係数 qk", GetType(String))
        dtInitial.Columns.Add("臨界径間 SC", GetType(String))
        dtInitial.Columns.Add("臨界温度(高温季) tC1", GetType(String))
        dtInitial.Columns.Add("臨界温度(低温季) tC2", GetType(String))
        dtInitial.Columns.Add("臨界張力(高温季) TC1", GetType(String))
        dtInitial.Columns.Add("臨界張力(低温季) TC2", GetType(String))
        ' W1 to W5 receive, in order, the values named windPre, windSleet, sleet, q2 and q3 in the
        ' initial calculation.
        dtInitial.Columns.Add("W1", GetType(String))
        dtInitial.Columns.Add("W2", GetType(String))
        dtInitial.Columns.Add("W3", GetType(String))
        dtInitial.Columns.Add("W4", GetType(String))
        dtInitial.Columns.Add("W5", GetType(String))

        ' The unit choice is made again for every stage with the same flag, so CGS and SI values
        ' are never mixed within one run.
        If _tani Then
            CalcInitialSI(dtInitial)
        Else
            CalcInitialCGS(dtInitial)
        End If

        '初期計算結果をデータ保持
        _DtInitialCalcData = dtInitial

        '**********************************************************
        '*  架線弛度/張力計算
        '*　全温度における値をDataTable化し、行追加する。
        '**********************************************************
        If _tani Then
            CalcGasenTensionChidoSI()
        Else
            CalcGasenTensionChidoCGS()
        End If

        '**********************************************************
        '*  緊線弛度/緊線張力計算
        '*　緊線の数だけ繰り返し
        '**********************************************************
        If _tani Then
            retCalcresult = CalcKinsenTensionChidoSI()
        Else
            retCalcresult = CalcKinsenTensionChidoCGS()
        End If
        ' In the shown code the 緊線 stage returns Complete, NaNException or InfinityLoopException.
        If retCalcresult <> ClsCH.CalcResult.Complete Then
            Return retCalcresult
        End If


        'クリッピングオフセット計算結果
        CalcClippingOffset()

    End Function


#Region "初期計算"
    ''' <summary>
    ''' 初期計算(CGS単位)
    ''' </summary>
    ''' <param name="dt">DataTable</param>
    ''' <remarks></remarks>
    Private Sub CalcInitialCGS(ByVal dt As DataTable)

        Dim deltaCgs As Double       ' δ    単位断面積長さ当り重量(CGS単位系)
        Dim f1Cgs As Double          ' f1   最大使用張力時の単位断面積当り張力(CGS単位系)
        Dim windPreCgs As Double     ' ω    風圧荷重
        Dim windSleetCgs As Double   ' 　　 風圧荷重(低温季)
        Dim sleetCgs As Double       ' 　　 雨雪荷重(CGS単位系)
        Dim kWt As Integer
        Dim kSl As Integer
        Dim q1 As Double             ' 負荷係数q1
        Dim q2 As Double             ' 負荷係数q2
        Dim q3 As Double             ' 負荷係数q3
        Dim qh As Double             ' 初期設定負荷係数(高温季)
        Dim ql As Double             ' 初期設定負荷係数(低温季)
        Dim qk As Double             ' 負荷係数qk
        Dim Sc As Double             ' Sc　 臨界径間
        Dim tc1 As Double            ' tc1　高温季の臨界温度
        Dim tc2 As Double            ' tc2　低温季の臨界温度
        Dim tensionC1 As Double      ' Tc1　高温季の臨界張力
        Dim tensionC2 As Double      ' Tc2　低温季の臨界張力


        'CGSでの初期計算
        'δ　単位断面積長さ当り重量 (kg/m/mm2)
        deltaCgs = Convert.ToDouble(_powerLineWeightCgs / _powerLineAllDanmenseki)

        'f1　単位断面積当り張力 (kg/mm2)
        '最大使用張力を合計断面積で除した値
        f1Cgs = Convert.ToDouble(_tMaxCgs / _powerLineAllDanmenseki)

        'ω 風圧荷重 (kg/m)
        '高温時風圧荷重
        windPreCgs = CType(_windPreKouonkiCgs * _powerLineChokkei * 0.001D, Double)

        '低温季の風圧荷重 (kg/m)
        windSleetCgs = CType(_windPreTeionkiCgs * (_powerLineChokkei + 2 * _sleetTeionki) * 0.001D, Double)
        '支渉時の雨雪荷重 (kg/m)
        sleetCgs = CType(2.827433388230813914614D * _sleetTeionki * (_powerLineChokkei + _sleetTeionki) * 0.001D, Double)

        '負荷係数qk
        kWt = 0
        ' With kWt and kSl both 0, q1 = 0.0625 × 0 = 0, q2 = 0 and q3 = 0. The qk formula then
        ' reduces to sqrt(W²)/W = 1 for any line data.
        kSl = 0

        '初期設定負荷係数(高温季) qh, (低温季) ql　(CGS)
        q1 = 0.0625 * Math.Pow(kWt, 2)
        q2 = q1 * (_powerLineChokkei + 2 * kSl) * 0.001
        q3 = 2.827433388230813914614D * kSl * (_powerLineChokkei + kSl) * 0.001
        ' qh combines the weight and the summer wind load at right angles and divides by the bare
        ' weight. ql first adds the sleet load to the weight and then combines it with the winter
        ' wind load. Example: weight 1.0 and wind 0.75 give qh = sqrt(1 + 0.5625) = 1.25.
        qh = Math.Sqrt(Math.Pow(_powerLineWeightCgs, 2) + Math.Pow(windPreCgs, 2)) / _powerLineWeightCgs
        ql = Math.Sqrt(Math.Pow((_powerLineWeightCgs + sleetCgs), 2) + Math.Pow(windSleetCgs, 2)) / _powerLineWeightCgs

        '計算状態負荷係数qk
        qk = Math.Sqrt(Math.Pow((_powerLineWeightCgs + q3), 2) + Math.Pow(q2, 2)) / _powerLineWeightCgs

        ' A critical span exists only when ql is smaller than qh. In that case Sc = f1/δ ×
        ' sqrt(24·α·(tKouonki − tTeionki)/(qh² − ql²)), with α the linear expansion coefficient.
        ' Otherwise Sc is 0, which the 架線 stage treats as "use the winter reference state for
        ' every span".
        If ql < qh Then
            Sc = f1Cgs / deltaCgs * Math.Sqrt((24 * _powerLineSenBouchouKeisuu * (_tempKouonki - _tempTeionki)) / (qh ^ 2 - ql ^ 2))
        Else
            Sc = 0
        End If

        '高温季の臨界温度
        tc1 = _tempKouonki + f1Cgs * (1 - 1 / qh) / _powerLineSenBouchouKeisuu / _powerLineDanseikeisuuCgs
        '高温季の臨界張力
        tensionC1 = _tMaxCgs / qh

        '低温季の臨界温度
        tc2 = _tempTeionki + f1Cgs * (1 - 1 / ql) / _powerLineSenBouchouKeisuu / _powerLineDanseikeisuuCgs
        '低温季の臨界張力
        tensionC2 = _tMaxCgs / ql

        ' The display row is rounded: δ to three places, f1 and the factors to four, and the
        ' tensions to whole units. W1 to W5 are added as raw doubles, and the String columns
        ' convert them to text.
        dt.Rows.Add(New Object() {deltaCgs.ToString("0.000"), f1Cgs.ToString("0.0000"), qh.ToString("0.0000"), ql.ToString("0.0000"), qk.ToString("0.0000"), Sc.ToString("0.0"), tc1.ToString("0.0"), tc2.ToString("0.0"), tensionC1.ToString("0"), tensionC2.ToString("0"), windPreCgs, windSleetCgs, sleetCgs, q2, q3})

        ' Clone copies only the schema, so _dtInitial starts empty and then receives the same 15
        ' values unrounded. The 架線 stage reads δ, f1, qh, ql, qk and Sc back from it with CDec.
        _dtInitial = dt.Clone

        _dtInitial.Rows.Add(New Object() {deltaCgs, f1Cgs, qh, ql, qk, Sc, tc1, tc2, tensionC1, tensionC2, windPreCgs, windSleetCgs, sleetCgs, q2, q3})

    End Sub

    ''' <summary>
    ''' 初期計算(SI単位)
    ''' </summary>
    ''' <param name="dt">DataTable</param>
    ''' <remarks></remarks>
    Private Sub CalcInitialSI(ByVal dt As DataTable)

        ' deltaCgs stays in CGS on the SI path too. The SI Sc below and the SI 架線 stage each
        ' convert it with TaniTrans where they need it.
        Dim deltaCgs As Double       ' δ    単位断面積長さ当り重量(CGS単位系)
        Dim f1Si As Double           ' f1   最大使用張力時の単位断面積当り張力
        Dim windPreSi As Double      ' ω    風圧荷重
        Dim windSleetSi As Double    ' 　　 風圧荷重(低温季)
        Dim sleetSi As Double        ' 　　 雨雪荷重
        Dim kWt As Integer
        Dim kSl As Integer
        Dim q1 As Double             ' 負荷係数q1
        Dim q2 As Double             ' 負荷係数q2
        Dim q3 As Double             ' 負荷係数q3
        Dim qh As Double             ' 初期設定負荷係数(高温季)
        Dim ql As Double             ' 初期設定負荷係数(低温季)
        Dim qk As Double             ' 負荷係数qk
        Dim Sc As Double             ' Sc　 臨界径間
        Dim tc1 As Double            ' tc1　高温季の臨界温度
        Dim tc2 As Double            ' tc2　低温季の臨界温度
        Dim tensionC1 As Double      ' Tc1　高温季の臨界張力
        Dim tensionC2 As Double      ' Tc2　低温季の臨界張力


        'SIでの初期計算
        'δ　単位断面積長さ当り重量 (kg/m/mm2)
        deltaCgs = Convert.ToDouble(_powerLineWeightCgs / _powerLineAllDanmenseki)

        'f1　単位断面積当り張力
        '最大使用張力を合計断面積で除した値
        f1Si = Convert.ToDouble(_tMaxSi / _powerLineAllDanmenseki)

        'ω 風圧荷重
        '高温時風圧荷重
        windPreSi = CType(_windPreKouonkiSi * _powerLineChokkei * 0.001D, Double)

        '低温季の風圧荷重
        windSleetSi = CType(_windPreTeionkiSi * (_powerLineChokkei + 2 * _sleetTeionki) * 0.001D, Double)
        '支渉時の雨雪荷重
        sleetSi = ConvertSn.TaniTrans(2.827433388230813914614D * _sleetTeionki * (_powerLineChokkei + _sleetTeionki) * 0.001D, ConvertSn.TaniTrans_Type.Cgs_Si_Weight)

        '負荷係数qk
        kWt = 0
        kSl = 0

        '初期設定負荷係数(高温季) qh, (低温季) ql　(SI)
        q1 = 0.0625 * Math.Pow(kWt, 2)
        q2 = q1 * (_powerLineChokkei + 2 * kSl) * 0.001
        q3 = 2.827433388230813914614D * kSl * (_powerLineChokkei + kSl) * 0.001
        qh = Math.Sqrt(Math.Pow(_powerLineWeightSi, 2) + Math.Pow(windPreSi, 2)) / _powerLineWeightSi
        ql = Math.Sqrt(Math.Pow((_powerLineWeightSi + sleetSi), 2) + Math.Pow(windSleetSi, 2)) / _powerLineWeightSi

        '計算状態負荷係数qk
        qk = Math.Sqrt(Math.Pow((_powerLineWeightSi + q3), 2) + Math.Pow(q2, 2)) / _powerLineWeightSi

        ' Same critical-span rule as in CGS, but δ is converted to SI first so that f1Si/δ divides
        ' values in matching units.
        If ql < qh Then
            Sc = f1Si / Convert.ToDouble(ConvertSn.TaniTrans(Convert.ToDecimal(deltaCgs), ConvertSn.TaniTrans_Type.Cgs_Si_Weight)) * Math.Sqrt((24 * _powerLineSenBouchouKeisuu * (_tempKouonki - _tempTeionki)) / (qh ^ 2 - ql ^ 2))
        Else
            Sc = 0
        End If

        '高温季の臨界温度
        tc1 = _tempKouonki + f1Si * (1 - 1 / qh) / _powerLineSenBouchouKeisuu / _powerLineDanseikeisuuSi
        '高温季の臨界張力
        tensionC1 = _tMaxSi / qh

        '低温季の臨界温度
        tc2 = _tempTeionki + f1Si * (1 - 1 / ql) / _powerLineSenBouchouKeisuu / _powerLineDanseikeisuuSi
        '低温季の臨界張力
        tensionC2 = _tMaxSi / ql

        ' In SI, f1 is shown to six places and the tensions to two. In CGS these are four places
        ' and whole units.
        dt.Rows.Add(New Object() {deltaCgs.ToString("0.000"), f1Si.ToString("0.000000"), qh.ToString("0.0000"), ql.ToString("0.0000"), qk.ToString("0.0000"), Sc.ToString("0.0"), tc1.ToString("0.0"), tc2.ToString("0.0"), tensionC1.ToString("0.00"), tensionC2.ToString("0.00"), windPreSi, windSleetSi, sleetSi, q2, q3})

        _dtInitial = dt.Clone

        _dtInitial.Rows.Add(New Object() {deltaCgs, f1Si, qh, ql, qk, Sc, tc1, tc2, tensionC1, tensionC2, windPreSi, windSleetSi, sleetSi, q2, q3})

    End Sub
#End Region


#Region "架線弛度/張力計算"

    ''' <summary>
    ''' Groups the spans into sections. For each section and temperature it solves the state
    ''' equation for the unit tension x, then turns x into tension and sag for every span of that
    ''' section. Numbers go to _gasenTension and _gasenChido and text goes to the two display
    ''' tables, while _Psw and _Sr are kept for DtKeikanData.
    ''' </summary>
    Private Sub CalcGasenTensionChidoCGS()

        Dim Gasen_chido(,) As Double     'The chido of Gasen
        Dim Gasen_tension(,) As Double   'The tension of Gasen

        Dim Delta As Decimal
        Dim f1 As Decimal
        Dim f2 As Double
        Dim f3 As Double
        Dim Psw() As Integer
        Dim Qk As Decimal
        Dim Ql As Decimal
        Dim Qh As Decimal
        Dim Sc As Decimal
        Dim Sr() As Double
        Dim Sr_Sum As Double         'the summation of Sigma(S)
        Dim Sr_Sum2 As Double        'the summation of Sigma(S^3)
        Dim Last_EQTI_span As Integer
        Dim Tension_Site() As Double
        Dim e As Integer             'the last index of temperature
        Dim xa As Double
        Dim xb As Double


        'SetInitialComputingData and datatable
        Dim i_cnt As Integer
        Dim e_cnt As Integer
        Dim dtChido_gasen As DataTable
        Dim dtTension_gasen As DataTable


        ' Last_EQTI_span is the index of the last span of the current section and i_cnt is the
        ' index of its first span. Both start at span 0.
        Last_EQTI_span = 0
        i_cnt = 0
        Sr_Sum = 0
        Sr_Sum2 = 0
        ' Sr and Psw are per-span arrays. Psw cells default to 0, and only single-span sections
        ' set them to 1.
        ReDim Sr(_keikanCount - 1) 'let the number of i be same as number of span-1
        e = _tempView.Length - 1
        ReDim Tension_Site(e)
        ReDim Gasen_tension(_keikanCount - 1, e)
        ReDim Gasen_chido(_keikanCount - 1, e)
        ReDim Psw(_keikanCount - 1)


        ' These values come from the unrounded copy built by CalcInitialCGS, so the initial stage
        ' must have run first.
        Delta = CDec(_dtInitial.Rows(0).Item("単位断面積長さ当り重量 δ"))
        f1 = CDec(_dtInitial.Rows(0).Item("単位断面積当り張力 f1"))
        Qh = CDec(_dtInitial.Rows(0).Item("初期設定負荷係数(高温季) qh"))
        Ql = CDec(_dtInitial.Rows(0).Item("初期設定負荷係数(低温季) ql"))
        Qk = CDec(_dtInitial.Rows(0).Item("計算状態負荷係数 qk"))
        Sc = CDec(_dtInitial.Rows(0).Item("臨界径間 SC"))

        'Add Columns
        '初期計算データテーブル作成
        dtChido_gasen = New DataTable("架線弛度【CGS単位】")
        dtTension_gasen = New DataTable("架線張力【CGS単位】")

        '列名を追加
        For e_cnt = 0 To e
            ' The column headers are the signed temperatures. Every result table uses the same
            ' headers, so cells line up by temperature index.
            dtChido_gasen.Columns.Add(MathSn.StringSignPlus(_tempView(e_cnt).ToString), GetType(String))
            dtTension_gasen.Columns.Add(MathSn.StringSignPlus(_tempView(e_cnt).ToString), GetType(String))
        Next

        '新規行を追加 ⇒ 計算途中でも設定する必要あり。
        For row_cnt As Integer = 0 To _keikanCount - 1
            ' All rows are created up front because sections write cells into rows by span index.
            dtChido_gasen.Rows.Add()
            dtTension_gasen.Rows.Add()
        Next

        ' Loop of the EQI
        While Last_EQTI_span + 1 <= _tettouCount - 1

            ' Each pass of the outer loop handles one section. The sums restart here and the pass
            ' ends with Last_EQTI_span on that section's final span.
            Sr_Sum = 0
            Sr_Sum2 = 0

            ' the point at which the site of the EQTI include
            While _dtKinsen.Rows(Last_EQTI_span + 1).Item("碍子0K_1T").ToString.Contains("0")

                ' The final span is never added inside this loop. Leaving here lets the lines
                ' after the loop add it exactly once and keeps the row index in range.
                If Last_EQTI_span + 1 = _dtKinsen.Rows.Count - 1 Then
                    Exit While
                End If

                ' Accumulates ΣS and ΣS³ for spans whose row contains "0". The span that ends the
                ' section is added after the loop. Example: spans 0, 1 and 2 marked "0", "0" and
                ' "1" form one section covering spans 0 to 2.
                Sr_Sum = Sr_Sum + CType(_dtKinsen.Rows(Last_EQTI_span + 1).Item("S(ｍ)"), Decimal)
                Sr_Sum2 = Sr_Sum2 + Math.Pow(CType(_dtKinsen.Rows(Last_EQTI_span + 1).Item("S(ｍ)"), Decimal), 3)

                Last_EQTI_span = Last_EQTI_span + 1
            End While

            ' Called while start not new EQTI
            If Last_EQTI_span = i_cnt Then
                ' No span was passed over, so this section has a single span, and Psw marks it.
                Psw(Last_EQTI_span) = 1
            End If

            Sr_Sum = Sr_Sum + CType(_dtKinsen.Rows(Last_EQTI_span + 1).Item("S(ｍ)"), Decimal)
            Sr_Sum2 = Sr_Sum2 + Math.Pow(CType(_dtKinsen.Rows(Last_EQTI_span + 1).Item("S(ｍ)"), Decimal), 3)


            ' equal sloper
            For x As Integer = i_cnt To Last_EQTI_span
                ' Every span of the section shares the equivalent span sqrt(ΣS³/ΣS). Example:
                ' spans of 200 and 300 give sqrt(35,000,000/500) = sqrt(70,000) ≈ 264.6.
                Sr(x) = Math.Sqrt(Sr_Sum2 / Sr_Sum)
            Next

            For e_cnt = 0 To e

                ' When Sc = 0, or the equivalent span is not longer than Sc, the winter state (ql,
                ' _tempTeionki) is the reference. A span longer than Sc uses the summer state (qh,
                ' _tempKouonki). f2 is then the x² coefficient of the state equation at
                ' temperature _tempView(e_cnt).
                If Sc = 0 Then

                    f2 = f1 - (Ql * Delta) ^ 2 * Sr(Last_EQTI_span) ^ 2 * _powerLineDanseikeisuuCgs / (24.0# * f1 ^ 2)
                    f2 = -(f2 - _powerLineSenBouchouKeisuu * (_tempView(e_cnt) - _tempTeionki) * _powerLineDanseikeisuuCgs)

                ElseIf Sr(Last_EQTI_span) > Sc Then
                    f2 = f1 - (Qh * Delta) ^ 2 * Sr(Last_EQTI_span) ^ 2 * _powerLineDanseikeisuuCgs / (24.0# * f1 ^ 2)
                    f2 = -(f2 - _powerLineSenBouchouKeisuu * (_tempView(e_cnt) - _tempKouonki) * _powerLineDanseikeisuuCgs)
                Else
                    f2 = f1 - (Ql * Delta) ^ 2 * Sr(Last_EQTI_span) ^ 2 * _powerLineDanseikeisuuCgs / (24.0# * f1 ^ 2)
                    f2 = -(f2 - _powerLineSenBouchouKeisuu * (_tempView(e_cnt) - _tempTeionki) * _powerLineDanseikeisuuCgs)
                End If

                ' f3 is the constant term with load factor 1, so Fnc(x) = x³ + f2·x² − f3. Its
                ' positive root is the unit tension at this temperature.
                f3 = (1 * Delta) ^ 2 * Sr(Last_EQTI_span) ^ 2 * _powerLineDanseikeisuuCgs / 24.0#

                '算出式の境界
                xa = 0
                ' Fnc(0) = −f3 is not positive, so stepping x by 1 until Fnc turns positive yields
                ' a bracket [xa − 1, xa] with a sign change. Example: if Fnc(7) ≤ 0 and Fnc(8) >
                ' 0, the bisection below starts on [7, 8].
                xb = Fnc(xa, f2, f3)

                While Not (xb > 0)
                    xa = xa + 1
                    xb = Fnc(xa, f2, f3)
                End While

                '開始値設定
                Dim x3 As Double
                Dim x4 As Double

                'beginning Value
                x3 = xa - 1
                x4 = xa

                '予備開始値設定
                Dim xc3 As Double
                Dim xc4 As Double
                Dim xc44 As Double
                Dim xc34 As Double

' Bisection: each pass halves the bracket and keeps the half whose ends differ in sign. It ends
' when an end is an exact root, or when the midpoint or its value repeats the previous pass, which
' happens once the interval reaches the limit of Double precision.
ensyu:
                xc3 = Fnc(x3, f2, f3)
                xc4 = Fnc(x4, f2, f3)
                xc34 = x3
                xc44 = xc3
                If x3 >= x4 Then GoTo ensyu
ensyu50:
                If Math.Sign(xc3) = Math.Sign(xc4) Then GoTo ensyu

                'Given that f(xc3)=0
                If xc3 = 0 Then
                    ' A zero at either end is already the root, so no halving is needed.
                    xa = x3
                    GoTo ensyu100
                End If

                'Given that f(xc4)=0
                If xc4 = 0 Then
                    xa = x4
                    GoTo ensyu100
                End If

                xa = (x3 + x4) / 2
                xb = Fnc(xa, f2, f3)

                'Given that f(xc)=0
                If xa = xc34 Then GoTo ensyu100
                If xb = xc44 Then GoTo ensyu100

                'Create loop if f(xc4)*f(xc)<0
                If Math.Sign(xb) = Math.Sign(xc3) Then
                    ' The midpoint replaces whichever end has the same sign, so the other end
                    ' keeps the opposite sign and the root stays inside the bracket.
                    x3 = xa
                    xc3 = xb
                End If
                'Create loop if f(xc3)*f(xc)<0
                If Math.Sign(xb) = Math.Sign(xc4) Then
                    x4 = xa
                    xc4 = xb
                End If
                xc34 = xa
                xc44 = xb
                GoTo ensyu50
ensyu100:

                'Restore the value of tension ***********
                Tension_Site(e_cnt) = xa

            Next

            ' All spans of a section share one unit tension per temperature, so their tensions are
            ' equal. Sag still uses each span's own S from row span_cnt + 1.
            For span_cnt As Integer = i_cnt To Last_EQTI_span

                For e_cnt = 0 To e

                    '架線張力計算式得
                    Gasen_tension(span_cnt, e_cnt) = Tension_Site(e_cnt) * _powerLineAllDanmenseki
                    ' x is a tension per unit cross-section, so multiplying it by the total
                    ' cross-section gives the line tension.
                    dtTension_gasen.Rows(span_cnt).Item(e_cnt) = Gasen_tension(span_cnt, e_cnt).ToString("0.0")

                    '架線弛度計算式得
                    Gasen_chido(span_cnt, e_cnt) = (Delta * Qk * (CDec(_dtKinsen.Rows(span_cnt + 1).Item("S(ｍ)"))) ^ 2) / (8.0# * Tension_Site(e_cnt))
                    ' Sag = δ·qk·S²/(8x). Example: δ 0.003, qk 1, S 300 and x 10 give 0.003 ×
                    ' 90,000/80 = 3.375, stored as "3.38".
                    dtChido_gasen.Rows(span_cnt).Item(e_cnt) = Gasen_chido(span_cnt, e_cnt).ToString("0.00")     '計算結果は小数点第二位までを取得する
                Next

            Next

            'set the next start
            i_cnt = Last_EQTI_span + 1
            ' Together with i_cnt = Last_EQTI_span + 1, this starts the next section at the span
            ' after this one. The outer loop ends once that span lies past the last tower.
            Last_EQTI_span = Last_EQTI_span + 1

        End While

        ' The fields are assigned only after all sections finish, so the 緊線 and offset stages see
        ' a complete set.
        _gasenTension = Gasen_tension
        _gasenChido = Gasen_chido
        _DtGasenTensionCalcData = dtTension_gasen
        _DtGasenChidoCalcData = dtChido_gasen
        _Psw = Psw
        _Sr = Sr

    End Sub
    ''' <summary>
    ''' SI counterpart of CalcGasenTensionChidoCGS with the same section grouping and bisection.
    ''' Only δ, the elastic modulus and the tension display precision differ.
    ''' </summary>
    Private Sub CalcGasenTensionChidoSI()

        Dim Gasen_chido(,) As Double     'The chido of Gasen
        Dim Gasen_tension(,) As Double   'The tension of Gasen

        Dim Delta As Decimal
        Dim f1 As Decimal
        Dim f2 As Double
        Dim f3 As Double
        Dim Psw() As Integer
        Dim Qk As Decimal
        Dim Ql As Decimal
        Dim Qh As Decimal
        Dim Sc As Decimal
        Dim Sr() As Double
        Dim Sr_Sum As Double         'the summation of Sigma(S)
        Dim Sr_Sum2 As Double        'the summation of Sigma(S^3)
        Dim Last_EQTI_span As Integer
        Dim Tension_Site() As Double
        Dim e As Integer             'the last index of temperature
        Dim xa As Double
        Dim xb As Double


        'SetInitialComputingData and datatable
        Dim i_cnt As Integer
        Dim e_cnt As Integer
        Dim dtChido_gasen As DataTable
        Dim dtTension_gasen As DataTable


        Last_EQTI_span = 0
        i_cnt = 0
        Sr_Sum = 0
        Sr_Sum2 = 0
        ReDim Sr(_keikanCount - 1) 'let the number of i be same as number of span-1
        e = _tempView.Length - 1
        ReDim Tension_Site(e)
        ReDim Gasen_tension(_keikanCount - 1, e)
        ReDim Gasen_chido(_keikanCount - 1, e)
        ReDim Psw(_keikanCount - 1)


        ' The stored δ is in CGS even for an SI run, so it is converted here before it enters f2,
        ' f3 and the sag formula.
        Delta = ConvertSn.TaniTrans(CDec(_dtInitial.Rows(0).Item("単位断面積長さ当り重量 δ")), ConvertSn.TaniTrans_Type.Cgs_Si_Weight)
        f1 = CDec(_dtInitial.Rows(0).Item("単位断面積当り張力 f1"))
        Qh = CDec(_dtInitial.Rows(0).Item("初期設定負荷係数(高温季) qh"))
        Ql = CDec(_dtInitial.Rows(0).Item("初期設定負荷係数(低温季) ql"))
        Qk = CDec(_dtInitial.Rows(0).Item("計算状態負荷係数 qk"))
        Sc = CDec(_dtInitial.Rows(0).Item("臨界径間 SC"))

        'Add Columns
        '初期計算データテーブル作成
        dtChido_gasen = New DataTable("架線弛度【SI単位】")
        dtTension_gasen = New DataTable("架線張力【SI単位】")

        '列名を追加
        For e_cnt = 0 To e
            dtChido_gasen.Columns.Add(MathSn.StringSignPlus(_tempView(e_cnt).ToString), GetType(String))
            dtTension_gasen.Columns.Add(MathSn.StringSignPlus(_tempView(e_cnt).ToString), GetType(String))
        Next

        '新規行を追加 ⇒ 計算途中でも設定する必要あり。
        For row_cnt As Integer = 0 To _keikanCount - 1
            dtChido_gasen.Rows.Add()
            dtTension_gasen.Rows.Add()
        Next

        ' Loop of the EQI
        While Last_EQTI_span + 1 <= _tettouCount - 1

            Sr_Sum = 0
            Sr_Sum2 = 0

            ' the point at which the site of the EQTI include
            While _dtKinsen.Rows(Last_EQTI_span + 1).Item("碍子0K_1T").ToString.Contains("0")

                If Last_EQTI_span + 1 = _dtKinsen.Rows.Count - 1 Then
                    Exit While
                End If

                Sr_Sum = Sr_Sum + CType(_dtKinsen.Rows(Last_EQTI_span + 1).Item("S(ｍ)"), Decimal)
                Sr_Sum2 = Sr_Sum2 + Math.Pow(CType(_dtKinsen.Rows(Last_EQTI_span + 1).Item("S(ｍ)"), Decimal), 3)

                Last_EQTI_span = Last_EQTI_span + 1
            End While

            ' Called while start not new EQTI
            If Last_EQTI_span = i_cnt Then
                Psw(Last_EQTI_span) = 1
            End If

            Sr_Sum = Sr_Sum + CType(_dtKinsen.Rows(Last_EQTI_span + 1).Item("S(ｍ)"), Decimal)
            Sr_Sum2 = Sr_Sum2 + Math.Pow(CType(_dtKinsen.Rows(Last_EQTI_span + 1).Item("S(ｍ)"), Decimal), 3)


            ' equal sloper
            For x As Integer = i_cnt To Last_EQTI_span
                Sr(x) = Math.Sqrt(Sr_Sum2 / Sr_Sum)
            Next

            For e_cnt = 0 To e

                If Sc = 0 Then

                    f2 = f1 - (Ql * Delta) ^ 2 * Sr(Last_EQTI_span) ^ 2 * _powerLineDanseikeisuuSi / (24.0# * f1 ^ 2)
                    f2 = -(f2 - _powerLineSenBouchouKeisuu * (_tempView(e_cnt) - _tempTeionki) * _powerLineDanseikeisuuSi)

                ElseIf Sr(Last_EQTI_span) > Sc Then
                    f2 = f1 - (Qh * Delta) ^ 2 * Sr(Last_EQTI_span) ^ 2 * _powerLineDanseikeisuuSi / (24.0# * f1 ^ 2)
                    f2 = -(f2 - _powerLineSenBouchouKeisuu * (_tempView(e_cnt) - _tempKouonki) * _powerLineDanseikeisuuSi)
                Else
                    f2 = f1 - (Ql * Delta) ^ 2 * Sr(Last_EQTI_span) ^ 2 * _powerLineDanseikeisuuSi / (24.0# * f1 ^ 2)
                    f2 = -(f2 - _powerLineSenBouchouKeisuu * (_tempView(e_cnt) - _tempTeionki) * _powerLineDanseikeisuuSi)
                End If

                f3 = (1 * Delta) ^ 2 * Sr(Last_EQTI_span) ^ 2 * _powerLineDanseikeisuuSi / 24.0#

                '算出式の境界
                xa = 0
                xb = Fnc(xa, f2, f3)

                While Not (xb > 0)
                    xa = xa + 1
                    xb = Fnc(xa, f2, f3)
                End While

                '開始値設定
                Dim x3 As Double
                Dim x4 As Double

                'beginning Value
                x3 = xa - 1
                x4 = xa

                '予備開始値設定
                Dim xc3 As Double
                Dim xc4 As Double
                Dim xc44 As Double
                Dim xc34 As Double

ensyu:
                xc3 = Fnc(x3, f2, f3)
                xc4 = Fnc(x4, f2, f3)
                xc34 = x3
                xc44 = xc3
                If x3 >= x4 Then GoTo ensyu
ensyu50:
                If Math.Sign(xc3) = Math.Sign(xc4) Then GoTo ensyu

                'Given that f(xc3)=0
                If xc3 = 0 Then
                    xa = x3
                    GoTo ensyu100
                End If

                'Given that f(xc4)=0
                If xc4 = 0 Then
                    xa = x4
                    GoTo ensyu100
                End If

                xa = (x3 + x4) / 2
                xb = Fnc(xa, f2, f3)

                'Given that f(xc)=0
                If xa = xc34 Then GoTo ensyu100
                If xb = xc44 Then GoTo ensyu100

                'Create loop if f(xc4)*f(xc)<0
                If Math.Sign(xb) = Math.Sign(xc3) Then
                    x3 = xa
                    xc3 = xb
                End If
                'Create loop if f(xc3)*f(xc)<0
                If Math.Sign(xb) = Math.Sign(xc4) Then
                    x4 = xa
                    xc4 = xb
                End If
                xc34 = xa
                xc44 = xb
                GoTo ensyu50
ensyu100:

                '<<<here we will restore the value of tension>>> ***********
                Tension_Site(e_cnt) = xa

            Next

            For span_cnt As Integer = i_cnt To Last_EQTI_span

                For e_cnt = 0 To e

                    '架線張力計算式得
                    Gasen_tension(span_cnt, e_cnt) = Tension_Site(e_cnt) * _powerLineAllDanmenseki
                    ' SI tensions are shown to three places, against one place in CGS.
                    dtTension_gasen.Rows(span_cnt).Item(e_cnt) = Gasen_tension(span_cnt, e_cnt).ToString("0.000")

                    '架線弛度計算式得
                    Gasen_chido(span_cnt, e_cnt) = (Delta * Qk * (CDec(_dtKinsen.Rows(span_cnt + 1).Item("S(ｍ)"))) ^ 2) / (8.0# * Tension_Site(e_cnt))
                    dtChido_gasen.Rows(span_cnt).Item(e_cnt) = Gasen_chido(span_cnt, e_cnt).ToString("0.00")     '計算結果は小数点第二位までを取得する
                Next

            Next

            'set the next start
            i_cnt = Last_EQTI_span + 1
            Last_EQTI_span = Last_EQTI_span + 1

        End While

        _gasenTension = Gasen_tension
        _gasenChido = Gasen_chido
        _DtGasenTensionCalcData = dtTension_gasen
        _DtGasenChidoCalcData = dtChido_gasen
        _Psw = Psw
        _Sr = Sr

    End Sub
    ''' <summary>
    ''' The state-equation cubic in x. The 架線 stage passes its f2 as the second argument and its f3
    ''' as the third.
    ''' </summary>
    Private Function Fnc(ByVal x As Double, ByVal k3 As Double, ByVal m3 As Double) As Double

        Return x ^ 3 + k3 * x ^ 2 - m3

    End Function
#End Region

#Region "緊線弛度/緊線張力計算"

    ''' <summary>
    ''' For each temperature, walks the towers and closes a section at every tower after the first
    ''' whose 碍子0K_1T contains "1". A one-span section copies its 架線 values. A longer section is
    ''' solved by bisection on the tension at its first tower until the summed 緊線 length equals the
    ''' 架線 length to two decimals. The fields are written only after every temperature succeeds.
    ''' </summary>
    Private Function CalcKinsenTensionChidoCGS() As ClsCH.CalcResult

        Dim cnt As Integer
        Dim StartValue As Double
        Dim EndValue As Double
        Dim TensionHigh As Double
        Dim GasenLength As Double
        Dim e_count As Integer
        Dim GasenChidoValue As Double
        ' Tension at each tower of the section being solved, indexed by tower row.
        Dim RecuHS(_tettouCount - 1) As Double
        Dim KinsenLength As Double
        Dim i2_count As Integer

        Dim KinsenChido(,) As Double
        Dim KinsenTension(,) As Double

        Dim SuiheiTension As Double
        Dim KinsenChidoValue As Double

        cnt = 0
        GasenLength = 0
        GasenChidoValue = 0

        'Initialize KinsenLength
        KinsenLength = 0

        'Initialize KinsenChido and KinsenTension
        ReDim KinsenTension(_keikanCount - 1, _tempView.Length - 1)
        ReDim KinsenChido(_keikanCount - 1, _tempView.Length - 1)

        '初期計算データテーブル作成
        Dim dtChido_kinsen As New DataTable("緊線弛度【CGS単位】")
        Dim dtTension_kinsen As New DataTable("緊線張力【CGS単位】")

        '緊線弛度/緊線張力計算
        For e_count = 0 To _tempView.Length - 1

            '列名を追加
            dtChido_kinsen.Columns.Add(MathSn.StringSignPlus(_tempView(e_count).ToString), GetType(String))
            dtTension_kinsen.Columns.Add(MathSn.StringSignPlus(_tempView(e_count).ToString), GetType(String))

            ' cnt is the tower that starts the current section. It resets for each temperature
            ' because the sections are redone column by column.
            cnt = 0

            '鉄塔ループ
            For i_cnt As Integer = 0 To _tettouCount - 1

                '新規行を追加 ⇒ 計算途中でも設定する必要あり。
                If e_count = 0 AndAlso i_cnt <> _tettouCount - 2 Then
                    ' Rows are added only on the first temperature, one per tower except index
                    ' _tettouCount − 2, which gives _tettouCount − 1 rows. Example: 5 towers use
                    ' indices 0, 1, 2 and 4, giving 4 rows, one per span.
                    dtChido_kinsen.Rows.Add()
                    dtTension_kinsen.Rows.Add()
                End If

                ' Tower 0 never closes a section. A "1" on row i_cnt closes the spans cnt to i_cnt
                ' − 1.
                If (i_cnt <> 0) AndAlso _dtKinsen.Rows(i_cnt).Item("碍子0K_1T").ToString.Contains("1") Then

                    ' A single span needs no length matching, so its 架線 text and numbers are
                    ' copied unchanged for this temperature.
                    If (i_cnt - cnt) = 1 Then
                        dtChido_kinsen.Rows(i_cnt - 1).Item(e_count) = _DtGasenChidoCalcData.Rows(i_cnt - 1).Item(e_count)
                        KinsenChido(i_cnt - 1, e_count) = _gasenChido(i_cnt - 1, e_count)
                        dtTension_kinsen.Rows(i_cnt - 1).Item(e_count) = _DtGasenTensionCalcData.Rows(i_cnt - 1).Item(e_count)
                        KinsenTension(i_cnt - 1, e_count) = _gasenTension(i_cnt - 1, e_count)
                        cnt = i_cnt
                    Else

                        '計算ループ //
                        GasenLength = 0
                        For j As Integer = cnt To i_cnt - 1
                            GasenChidoValue = _gasenChido(j, e_count)
                            ' Line length per span uses S(1 + 8/3·(D/S)²) + H²/(2S). Example: S
                            ' 300, sag 6 and H 30 give 300 × (1 + 8/3 × 0.0004) + 900/600 = 300.32
                            ' + 1.5 = 301.82.
                            GasenLength += CDec(_dtKinsen.Rows(j + 1).Item("S(ｍ)")) * (1.0# + 8.0# * (GasenChidoValue / CDec(_dtKinsen.Rows(j + 1).Item("S(ｍ)"))) ^ 2 / 3.0#) + CDec(_dtKinsen.Rows(j + 1).Item("H(ｍ)")) ^ 2 / 2.0# / CDec(_dtKinsen.Rows(j + 1).Item("S(ｍ)"))
                        Next

                        '緊線の張力計算開始値
                        StartValue = 100
                        ' The search range runs from 100 to the CGS maximum tension. The first
                        ' guess lies halfway between 100 and Tmax − 10: Tmax 2000 gives 100 +
                        ' (2000 − 110)/2 = 1045.
                        EndValue = _tMaxCgs
                        TensionHigh = StartValue + (CType(_tMaxCgs, Double) - (StartValue + 10)) / 2

                        While True
                            ' The guess is the tension at the section's first tower. Each later
                            ' tower adds its row's H times the weight. CalcSuiheiTension then
                            ' turns each pair of end tensions into the horizontal tension of the
                            ' span between them, stored at index i2_count − 1.
                            RecuHS(cnt) = TensionHigh

                            For i2_count = cnt To i_cnt
                                If (i2_count <> cnt) Then
                                    RecuHS(i2_count) = RecuHS(i2_count - 1) + CDec(_dtKinsen.Rows(i2_count).Item("H(ｍ)")) * _powerLineWeightCgs

                                    '張力計算
                                    ' NaN means the quadratic in CalcSuiheiTension had no real
                                    ' root, and the stage stops with NaNException.
                                    SuiheiTension = CalcSuiheiTension(_powerLineWeightCgs, CDec(_dtKinsen.Rows(i2_count).Item("S(ｍ)")), RecuHS(i2_count - 1), RecuHS(i2_count))

                                    If Double.IsNaN(SuiheiTension) Then
                                        Return ClsCH.CalcResult.NaNException
                                    End If

                                    '緊線張力データテーブル作成
                                    KinsenTension(i2_count - 1, e_count) = SuiheiTension
                                    dtTension_kinsen.Rows(i2_count - 1).Item(e_count) = SuiheiTension.ToString("0.0")

                                End If
                            Next

                            '緊線弛度計算
                            KinsenLength = 0
                            For i3_count As Integer = cnt To i_cnt - 1
                                ' Sag comes from the horizontal tension as w·S²/(8T). The section
                                ' length is then summed with the same formula as the 架線 length, so
                                ' the two can be compared directly.
                                KinsenChido(i3_count, e_count) = _powerLineWeightCgs * Math.Pow(CDec(_dtKinsen.Rows(i3_count + 1).Item("S(ｍ)")), 2) / 8.0# / KinsenTension(i3_count, e_count)
                                '緊線弛度データテーブル作成
                                dtChido_kinsen.Rows(i3_count).Item(e_count) = KinsenChido(i3_count, e_count).ToString("0.00")

                                KinsenChidoValue = KinsenChido(i3_count, e_count)
                                KinsenLength += CDec(_dtKinsen.Rows(i3_count + 1).Item("S(ｍ)")) * (1.0# + 8.0# * (KinsenChidoValue / CDec(_dtKinsen.Rows(i3_count + 1).Item("S(ｍ)"))) ^ 2 / 3.0#) + CDec(_dtKinsen.Rows(i3_count + 1).Item("H(ｍ)")) ^ 2 / 2.0# / CDec(_dtKinsen.Rows(i3_count + 1).Item("S(ｍ)"))

                            Next

                            ' Both lengths are rounded by MyRound to two places before comparing,
                            ' so a match means they agree to that rounding, and the section is
                            ' closed at this tower.
                            If MathSn.MyRound(KinsenLength, 2, False, "") = MathSn.MyRound(GasenLength, 2, False, "") Then
                                cnt = i_cnt
                                Exit While
                            ElseIf MathSn.MyRound(KinsenLength, 2, False, "") < MathSn.MyRound(GasenLength, 2, False, "") Then
                                ' The 緊線 length is shorter, so the guess becomes the new upper
                                ' bound and moves halfway down toward StartValue.
                                EndValue = TensionHigh
                                TensionHigh -= (TensionHigh - StartValue) / 2

                                ' Once the halving step can no longer move the guess off the bound
                                ' in Double arithmetic, the stage returns InfinityLoopException
                                ' instead of looping forever.
                                If TensionHigh = StartValue Then
                                    Return ClsCH.CalcResult.InfinityLoopException
                                End If
                            ElseIf MathSn.MyRound(KinsenLength, 2, False, "") > MathSn.MyRound(GasenLength, 2, False, "") Then

                                ' The 緊線 length is longer, so the guess becomes the new lower
                                ' bound and moves halfway up toward EndValue.
                                StartValue = TensionHigh
                                TensionHigh += (EndValue - TensionHigh) / 2

                                If EndValue = TensionHigh Then
                                    Return ClsCH.CalcResult.InfinityLoopException
                                End If

                            End If
                        End While
                    End If
                End If
            Next

        Next

        ' Reached only when every section matched at every temperature. Any early return leaves
        ' the previous 緊線 fields unchanged.
        _kinsenTension = KinsenTension
        _kinsenChido = KinsenChido
        _DtKinsenTensionCalcData = dtTension_kinsen
        _DtKinsenChidoCalcData = dtChido_kinsen

        Return ClsCH.CalcResult.Complete

    End Function

    ''' <summary>
    ''' SI counterpart of CalcKinsenTensionChidoCGS. The search starts from 100 converted by
    ''' TaniTrans, ends at the SI Tmax, and shows tensions to three places.
    ''' </summary>
    Private Function CalcKinsenTensionChidoSI() As ClsCH.CalcResult

        Dim cnt As Integer
        Dim StartValue As Double
        Dim EndValue As Double
        Dim TensionHigh As Double
        Dim GasenLength As Double
        Dim e_count As Integer
        Dim GasenChidoValue As Double
        Dim RecuHS(_tettouCount - 1) As Double
        Dim KinsenLength As Double
        Dim i2_count As Integer

        Dim KinsenChido(,) As Double
        Dim KinsenTension(,) As Double

        Dim SuiheiTension As Double
        Dim KinsenChidoValue As Double

        cnt = 0
        GasenLength = 0
        GasenChidoValue = 0

        'Initialize KinsenLength
        KinsenLength = 0

        'Initialize KinsenChido and KinsenTension
        ReDim KinsenTension(_keikanCount - 1, _tempView.Length - 1)
        ReDim KinsenChido(_keikanCount - 1, _tempView.Length - 1)

        '初期計算データテーブル作成
        Dim dtChido_kinsen As New DataTable("緊線弛度【SI単位】")
        Dim dtTension_kinsen As New DataTable("緊線張力【SI単位】")

        '緊線弛度/緊線張力計算
        For e_count = 0 To _tempView.Length - 1

            '列名を追加
            dtChido_kinsen.Columns.Add(MathSn.StringSignPlus(_tempView(e_count).ToString), GetType(String))
            dtTension_kinsen.Columns.Add(MathSn.StringSignPlus(_tempView(e_count).ToString), GetType(String))

            cnt = 0

            '鉄塔ループ
            For i_cnt As Integer = 0 To _tettouCount - 1

                '新規行を追加 ⇒ 計算途中でも設定する必要あり。
                If e_count = 0 AndAlso i_cnt <> _tettouCount - 2 Then
                    dtChido_kinsen.Rows.Add()
                    dtTension_kinsen.Rows.Add()
                End If

                If (i_cnt <> 0) AndAlso _dtKinsen.Rows(i_cnt).Item("碍子0K_1T").ToString.Contains("1") Then

                    If (i_cnt - cnt) = 1 Then
                        dtChido_kinsen.Rows(i_cnt - 1).Item(e_count) = _DtGasenChidoCalcData.Rows(i_cnt - 1).Item(e_count)
                        KinsenChido(i_cnt - 1, e_count) = _gasenChido(i_cnt - 1, e_count)
                        dtTension_kinsen.Rows(i_cnt - 1).Item(e_count) = _DtGasenTensionCalcData.Rows(i_cnt - 1).Item(e_count)
                        KinsenTension(i_cnt - 1, e_count) = _gasenTension(i_cnt - 1, e_count)
                        cnt = i_cnt
                    Else

                        '計算ループ //
                        GasenLength = 0
                        For j As Integer = cnt To i_cnt - 1
                            GasenChidoValue = _gasenChido(j, e_count)
                            GasenLength += CDec(_dtKinsen.Rows(j + 1).Item("S(ｍ)")) * (1.0# + 8.0# * (GasenChidoValue / CDec(_dtKinsen.Rows(j + 1).Item("S(ｍ)"))) ^ 2 / 3.0#) + CDec(_dtKinsen.Rows(j + 1).Item("H(ｍ)")) ^ 2 / 2.0# / CDec(_dtKinsen.Rows(j + 1).Item("S(ｍ)"))
                        Next

                        '緊線の張力計算開始値
                        StartValue = ConvertSn.TaniTrans(New Decimal(100), ConvertSn.TaniTrans_Type.Cgs_Si_Weight)
                        EndValue = _tMaxSi
                        ' Same first-guess rule as in CGS, but both the 100 and the 10 are
                        ' converted with TaniTrans before use.
                        TensionHigh = StartValue + (CType(_tMaxSi, Double) - (StartValue + ConvertSn.TaniTrans(New Decimal(10), ConvertSn.TaniTrans_Type.Cgs_Si_Weight))) / 2

                        While True
                            RecuHS(cnt) = TensionHigh

                            For i2_count = cnt To i_cnt
                                If (i2_count <> cnt) Then
                                    RecuHS(i2_count) = RecuHS(i2_count - 1) + CDec(_dtKinsen.Rows(i2_count).Item("H(ｍ)")) * _powerLineWeightSi

                                    '張力計算
                                    SuiheiTension = CalcSuiheiTension(_powerLineWeightSi, CDec(_dtKinsen.Rows(i2_count).Item("S(ｍ)")), RecuHS(i2_count - 1), RecuHS(i2_count))

                                    ' Same NaN stop as the CGS variant.
                                    If Double.IsNaN(SuiheiTension) Then
                                        Return ClsCH.CalcResult.NaNException
                                    End If

                                    '緊線張力データテーブル作成
                                    KinsenTension(i2_count - 1, e_count) = SuiheiTension
                                    dtTension_kinsen.Rows(i2_count - 1).Item(e_count) = SuiheiTension.ToString("0.000")

                                End If
                            Next

                            '緊線弛度計算
                            KinsenLength = 0
                            For i3_count As Integer = cnt To i_cnt - 1
                                KinsenChido(i3_count, e_count) = _powerLineWeightSi * Math.Pow(CDec(_dtKinsen.Rows(i3_count + 1).Item("S(ｍ)")), 2) / 8.0# / KinsenTension(i3_count, e_count)
                                '緊線弛度データテーブル作成
                                dtChido_kinsen.Rows(i3_count).Item(e_count) = KinsenChido(i3_count, e_count).ToString("0.00")

                                KinsenChidoValue = KinsenChido(i3_count, e_count)
                                KinsenLength += CDec(_dtKinsen.Rows(i3_count + 1).Item("S(ｍ)")) * (1.0# + 8.0# * (KinsenChidoValue / CDec(_dtKinsen.Rows(i3_count + 1).Item("S(ｍ)"))) ^ 2 / 3.0#) + CDec(_dtKinsen.Rows(i3_count + 1).Item("H(ｍ)")) ^ 2 / 2.0# / CDec(_dtKinsen.Rows(i3_count + 1).Item("S(ｍ)"))

                            Next

                            If MathSn.MyRound(KinsenLength, 2, False, "") = MathSn.MyRound(GasenLength, 2, False, "") Then
                                cnt = i_cnt
                                Exit While
                            ElseIf MathSn.MyRound(KinsenLength, 2, False, "") < MathSn.MyRound(GasenLength, 2, False, "") Then
                                EndValue = TensionHigh
                                TensionHigh -= (TensionHigh - StartValue) / 2

                                If TensionHigh = StartValue Then
                                    Return ClsCH.CalcResult.InfinityLoopException
                                End If
                            ElseIf MathSn.MyRound(KinsenLength, 2, False, "") > MathSn.MyRound(GasenLength, 2, False, "") Then

                                StartValue = TensionHigh
                                TensionHigh += (EndValue - TensionHigh) / 2

                                If EndValue = TensionHigh Then
                                    Return ClsCH.CalcResult.InfinityLoopException
                                End If

                            End If
                        End While
                    End If
                End If
            Next

        Next

        _kinsenTension = KinsenTension
        _kinsenChido = KinsenChido
        _DtKinsenTensionCalcData = dtTension_kinsen
        _DtKinsenChidoCalcData = dtChido_kinsen

        Return ClsCH.CalcResult.Complete

    End Function

    ''' <summary>
    ''' Solves B·T² − c·T + d = 0 for the horizontal tension T of one span. The first argument is
    ''' the weight per length, the second is the span, and the last two are the tensions at its
    ''' ends. It returns the larger root, and a negative discriminant makes Math.Sqrt return NaN,
    ''' which the callers turn into NaNException.
    ''' </summary>
    Private Function CalcSuiheiTension(ByVal za As Double, ByVal zb As Double, ByVal zc As Double, ByVal zx As Double) As Double

        '水平張力計算

        Dim zy1 As Double
        Dim B As Double
        Dim c As Double
        Dim d As Double
        Dim h As Double
        Dim suihei1 As Double
        Dim suihei2 As Double

        ' Only the size of the difference between the end tensions enters B, so swapping the two
        ' end tensions gives the same result.
        zy1 = Math.Abs(zc - zx)
        B = zy1 ^ 2 / za ^ 4 / zb ^ 2
        B = B + 2.0# / za ^ 2

        c = (zc + zx) / za ^ 2
        d = zb ^ 2 / 4.0#

        h = Math.Pow(c, 2) - 4.0# * B * d
        ' An exactly zero discriminant gives one double root, which is returned directly.
        If h = 0.0# Then
            Return c / 2.0# / B
        End If

        suihei1 = (c + Math.Sqrt(Math.Pow(c, 2) - 4.0# * B * d)) / 2.0# / B
        suihei2 = (c - Math.Sqrt(Math.Pow(c, 2) - 4.0# * B * d)) / 2.0# / B

        ' B is positive for any nonzero weight, so suihei1 is the larger root whenever the square
        ' root is real. With NaN the comparison fails, and suihei2, also NaN, is returned.
        If suihei1 > suihei2 Then
            Return suihei1
        End If

        Return suihei2

    End Function

    ''' <summary>
    ''' クリッピングオフセット計算
    ''' </summary>
    ''' <remarks>緊線の直線計算後必ず計算する</remarks>
    Private Sub CalcClippingOffset()

        ' For each temperature and each multi-span section, accumulates w²S³/24·(1/Tk² − 1/Tg²)
        ' span by span from the section's first span, using the tensions left by the two earlier
        ' stages. Single-span sections get 0.
        Dim i_cnt As Integer
        Dim HT_RiSum As Double
        Dim i2_count As Integer
        Dim e_count As Integer
        Dim clipping(,) As Double
        Dim weight As Decimal
        Dim strTani As String
        Dim dtClipping_offset As DataTable

        ReDim clipping(_keikanCount - 1, _tempView.Length - 1)
        strTani = ""

        '単位区分チェック
        If _tani Then
            ' The weight matches the unit of the tension arrays, which earlier stages filled under
            ' the same _tani.
            weight = _powerLineWeightSi
            strTani = "【SI単位系】"

        Else
            weight = _powerLineWeightCgs
            strTani = "【CGS単位系】"

        End If

        'クリッピングオフセット計算結果DataTableの生成
        dtClipping_offset = New DataTable("クリッピングオフセット計算結果" & strTani)

        For e_count = 0 To _tempView.Length - 1

            dtClipping_offset.Columns.Add(MathSn.StringSignPlus(_tempView(e_count).ToString), GetType(String))
            i_cnt = 0
            HT_RiSum = 0
            For i2_count = 0 To _tettouCount - 1

                ' Same row rule as the 緊線 tables: one row per span, skipping tower index
                ' _tettouCount − 2.
                If e_count = 0 AndAlso i2_count <> _tettouCount - 2 Then
                    dtClipping_offset.Rows.Add()
                End If

                If i2_count <> 0 AndAlso _dtKinsen.Rows(i2_count).Item("碍子0K_1T").ToString.Contains("1") Then

                    If (i2_count - i_cnt) = 1 Then
                        ' A one-span section has its 緊線 values copied from 架線, so its offset is 0
                        ' and is written directly.
                        clipping(i2_count - 1, e_count) = 0#
                        dtClipping_offset.Rows(i2_count - 1).Item(e_count) = (0).ToString("0.00")
                        i_cnt = i2_count
                    Else
                        ' The running total restarts for each section, so offsets never carry
                        ' across a tower marked "1".
                        HT_RiSum = 0
                        For i3_count As Integer = i_cnt To i2_count - 1
                            ' Each span adds to the previous span's value, so an offset is
                            ' cumulative from the section start. Example: w 1, S 100, Tk 500 and
                            ' Tg 1000 give 1,000,000/24 × (1/250,000 − 1/1,000,000) = 41,666.67 ×
                            ' 0.000003 = 0.125.
                            clipping(i3_count, e_count) = HT_RiSum + weight ^ 2 * CDec(_dtKinsen.Rows(i3_count + 1).Item("S(ｍ)")) ^ 3 / 24.0# * ((1.0# / _kinsenTension(i3_count, e_count) ^ 2) - (1.0# / _gasenTension(i3_count, e_count) ^ 2))
                            dtClipping_offset.Rows(i3_count).Item(e_count) = clipping(i3_count, e_count).ToString("0.00")
                            HT_RiSum = clipping(i3_count, e_count)
                        Next
                        i_cnt = i2_count
                    End If
                End If
            Next
        Next

        ' Assigned only here, so the offset table exists only after a run in which the 緊線 stage
        ' completed.
        _DtClippingOffsetCalcData = dtClipping_offset
    End Sub

#End Region

End Class
