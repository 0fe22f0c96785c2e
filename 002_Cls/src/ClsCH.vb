' Holds the application's fixed names and values in one place: the data directory and the two
' Access file names, unit labels, the column names of the PowerLineData table and of the
' KinsenSekou query, ini key names, C.L.P setting names, a background colour and the CalcResult
' codes. ClsDB joins PLCDATA_DIR with a file name to build each database path and connection
' string. It builds the PowerLineData SELECT from the PL_DT_CN_* constants. PL_DT_CN_SYUBETSU_FULL
' is a column that GetPowerLineDt adds after the query, not one read from the file. The
' KINSEN1_/KINSEN2_ names match the AS aliases that GetKinsenDt writes out as literal text.
Imports System.Windows.Forms
Imports System.Drawing

''' <summary>
''' Has only constants, one shared colour and an enum, and its private constructor blocks
''' instantiation, so members are read as ClsCH.NAME. Renaming a PL_DT_CN_* value changes the SQL in
''' ClsDB and must still match a real column. A KINSEN1_/KINSEN2_ value, including its full-width
''' "ｍ", must also be changed in the literal aliases of GetKinsenDt and in the literal "碍子0K_1T"
''' used by ComboBoxLine. PLCDATA_DIR ends in "/", so ClsDB appends a file name directly.
''' </summary>
Public Class ClsCH

#Region "定数"

    ''' <summary>トライアル期間機能</summary>
    Public Const TRIAL_PERIOD As Boolean = False

    ''' <summary>PLCデータディレクトリ名</summary>
    Public Const PLCDATA_DIR As String = "C:/PLCData/"

    ''' <summary>電力線データファイル名</summary>
    Public Const POWERLINE_MDBNAME As String = "PowerLine.mdb"

    ''' <summary>緊線データファイル名</summary>
    Public Const KINSEN_MDBNAME As String = "KinsenSekou.mdb"

    ''' <summary>単位(SI単位系)</summary>
    Public Const TANI_SI As String = "SI単位系 [ kN ]"

    ''' <summary>単位(CGS単位系)</summary>
    Public Const TANI_CGS As String = "CGS単位系 [ kgf ]"

    ''' <summary>ST_PowerLineテーブル主キーテーブルカラム名</summary>
    Public Const PL_DT_CN_KEY As String = "Key"

    ''' <summary>ST_PowerLineテーブル使用頻度カラム名</summary>
    Public Const PL_DT_CN_NO As String = "No"

    ''' <summary>ST_PowerLineテーブル種別カラム名</summary>
    Public Const PL_DT_CN_SYUBETSU As String = "種別"

    ''' <summary>ST_PowerLineテーブルサイズカラム名</summary>
    Public Const PL_DT_CN_SIZE As String = "サイズ"

    ''' <summary>ST_PowerLineテーブル弾性係数_SIカラム名</summary>
    Public Const PL_DT_CN_DANSEIKEISUU_SI As String = "弾性係数_SI"

    ''' <summary>ST_PowerLineテーブル弾性係数_CGSカラム名</summary>
    Public Const PL_DT_CN_DANSEIKEISUU_CGS As String = "弾性係数_CGS"
    
    ''' <summary>ST_PowerLineテーブル線膨張係数カラム名</summary>
    Public Const PL_DT_CN_SENBOUTYOUKEISUU As String = "線膨張係数"
    
    ''' <summary>ST_PowerLineテーブル合計断面積カラム名</summary>
    Public Const PL_DT_CN_GOUKEIDANMENSEKI As String = "合計断面積"
    
    ''' <summary>ST_PowerLineテーブル直径カラム名</summary>
    Public Const PL_DT_CN_TYOKKEI As String = "直径"
    
    ''' <summary>ST_PowerLineテーブル重量カラム名</summary>
    Public Const PL_DT_CN_JYUURYOU As String = "重量"
    
    ''' <summary>ST_PowerLineテーブル張力_SIカラム名</summary>
    Public Const PL_DT_CN_TYORYOKU_SI As String = "張力_SI"
    
    ''' <summary>ST_PowerLineテーブル張力_CGSカラム名</summary>
    Public Const PL_DT_CN_TYORYOKU_CGS As String = "張力_CGS"
    
    ''' <summary>ST_PowerLineテーブル合成種別名カラム名</summary>
    Public Const PL_DT_CN_SYUBETSU_FULL As String = "合成種別名"

    ''' <summary>緊線データベース系路線名カラム名</summary>
    Public Const KINSEN_LINENAME As String = "LineName"

    ''' <summary>緊線データベース系制御コードカラム名</summary>
    Public Const KINSEN_CONTROLCODE As String = "ControlCode"

    ''' <summary>緊線データベース系主キーテーブルカラム名</summary>
    Public Const KINSEN_KEY As String = "Key"

    ''' <summary>緊線データベース系No(並び順)カラム名</summary>
    Public Const KINSEN_CN_NO As String = "No"

    ''' <summary>緊線データベース系テーブル1鉄塔カラム名</summary>
    Public Const KINSEN1_CN_TNO As String = "鉄塔番号"

    ''' <summary>緊線データベース系テーブルL1カラム名</summary>
    Public Const KINSEN1_CN_L1 As String = "L1(ｍ)"

    ''' <summary>緊線データベース系テーブルL2カラム名</summary>
    Public Const KINSEN1_CN_L2 As String = "L2(ｍ)"

    ''' <summary>緊線データベース系テーブルL3カラム名</summary>
    Public Const KINSEN1_CN_L3 As String = "L3(ｍ)"

    ''' <summary>緊線データベース系テーブルL4カラム名</summary>
    Public Const KINSEN1_CN_L4 As String = "L4(ｍ)"

    ''' <summary>緊線データベース系テーブルL5カラム名</summary>
    Public Const KINSEN1_CN_L5 As String = "L5(ｍ)"

    ''' <summary>緊線データベース系テーブルL6カラム名</summary>
    Public Const KINSEN1_CN_L6 As String = "L6(ｍ)"

    ''' <summary>緊線データベース系テーブルL7カラム名</summary>
    Public Const KINSEN1_CN_L7 As String = "L7(ｍ)"

    ''' <summary>緊線データベース系テーブルe(ｍ)カラム名</summary>
    Public Const KINSEN1_CN_HENSHIN As String = "e(ｍ)"

    ''' <summary>緊線データベース系テーブルB1(ｍ)カラム名</summary>
    Public Const KINSEN1_CN_B1 As String = "B1(ｍ)"

    ''' <summary>緊線データベース系テーブルB2(ｍ)カラム名</summary>
    Public Const KINSEN1_CN_B2 As String = "B2(ｍ)"

    ''' <summary>緊線データベース系テーブルB3(ｍ)カラム名</summary>
    Public Const KINSEN1_CN_B3 As String = "B3(ｍ)"

    ''' <summary>緊線データベース系テーブル碍子0K_1Tカラム名</summary>
    Public Const KINSEN1_CN_GAISHI As String = "碍子0K_1T"

    ''' <summary>緊線データベース系テーブルカーブカラム名</summary>
    Public Const KINSEN1_CN_CURVE As String = "カーブ"

    ''' <summary>緊線データベース系テーブルShita1カラム名</summary>
    Public Const KINSEN1_CN_SHITA1 As String = "θ(°)"

    ''' <summary>緊線データベース系テーブルShita2カラム名</summary>
    Public Const KINSEN1_CN_SHITA2 As String = "θ(’)"

    ''' <summary>緊線データベース系テーブルI1カラム名</summary>
    Public Const KINSEN1_CN_I1 As String = "I1(kg)"

    ''' <summary>緊線データベース系テーブルI2カラム名</summary>
    Public Const KINSEN1_CN_I2 As String = "I2(kg)"

    ''' <summary>緊線データベース系テーブル鉄塔～鉄塔カラム名</summary>
    Public Const KINSEN2_CN_NONO As String = "鉄塔～鉄塔"

    ''' <summary>緊線データベース系テーブルＨ(ｍ)カラム名</summary>
    Public Const KINSEN2_CN_H As String = "H(ｍ)"

    ''' <summary>緊線データベース系テーブルＳ(ｍ)カラム名</summary>
    Public Const KINSEN2_CN_S As String = "S(ｍ)"

    ''' <summary>iniファイル name:単位断面積長さ当り重量 δ</summary>
    Public Const INI_DEL1 As String = "単位断面積長さ当り重量 δ"

    ''' <summary>iniファイル name:単位断面積当り張力 f1</summary>
    Public Const INI_F1 As String = "単位断面積当り張力 f1"

    ''' <summary>iniファイル name:弾性係数 E</summary>
    Public Const INI_E1 As String = "弾性係数 E"

    ''' <summary>iniファイル name:線膨張係数 α</summary>
    Public Const INI_AL1 As String = "線膨張係数 α"

    ''' <summary>iniファイル name:初期設定負荷係数(高温季) qh</summary>
    Public Const INI_QH As String = "初期設定負荷係数(高温季) qh"

    ''' <summary>iniファイル name:初期設定負荷係数(低温季) ql</summary>
    Public Const INI_QL As String = "初期設定負荷係数(低温季) ql"

    ''' <summary>iniファイル name:計算状態負荷係数 qk</summary>
    Public Const INI_QK As String = "計算状態負荷係数 qk"

    ''' <summary>iniファイル name:臨界径間 SC</summary>
    Public Const INI_SC As String = "臨界径間 SC"

    ''' <summary>iniファイル name:臨界温度(高温季) tC1</summary>
    Public Const INI_TC1 As String = "臨界温度(高温季) tC1"

    ''' <summary>iniファイル name:臨界温度(低温季) tC2</summary>
    Public Const INI_TC2 As String = "臨界温度(低温季) tC2"

    ''' <summary>iniファイル name:臨界張力(高温季) TC1</summary>
    Public Const INI_TEC1 As String = "臨界張力(高温季) TC1"

    ''' <summary>iniファイル name:臨界張力(低温季) TC2</summary>
    Public Const INI_TEC2 As String = "臨界張力(低温季) TC2"

    ''' <summary>iniファイル name:W1</summary>
    Public Const INI_W1 As String = "W1"

    ''' <summary>iniファイル name:W2</summary>
    Public Const INI_W2 As String = "W2"

    ''' <summary>iniファイル name:W3</summary>
    Public Const INI_W3 As String = "W3"

    ''' <summary>iniファイル name:W4</summary>
    Public Const INI_W4 As String = "W4"

    ''' <summary>iniファイル name:W5</summary>
    Public Const INI_W5 As String = "W5"

    ''' <summary>C.L.P等価径間 設定名 #Clpプロパティ.等価径間</summary>
    Public Const CLP_TOUKAKEIKAN As String = "等価径間"

    ''' <summary>C.L.Pクリッピングオフセット鉄塔 設定名 #Clpプロパティ.クリッピングオフセット鉄塔</summary>
    Public Const CLP_CLIPPINGOFFSET_TNO As String = "クリッピングオフセット鉄塔"

    ''' <summary>(再描画用) 背景色 #再描画#</summary>
    Public Shared ReadOnly readOnlyColor As Color = Color.FromArgb(255, 251, 223)

#End Region

#Region "Enum"

    ''' <summary>計算結果返却用Enum</summary>
    Enum CalcResult

        ''' <summary>終了</summary>
        Complete = 0

        ''' <summary>Not a Number Exception</summary>
        NaNException = 5

        ''' <summary>無限ループへの突入</summary>
        InfinityLoopException = 10

    End Enum

#End Region

    ''' <summary>外部公開不要のため外部利用不可</summary>
    Private Sub New()

    End Sub

End Class
