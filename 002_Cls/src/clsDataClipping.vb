' Serializable holder for a screen's working state. It keeps the selected master row, the kinsen
' rows for one control code, the selected power-line row, and the side-panel inputs as strings.
' The indexed setters store either a copy of the whole table (index -1) or a one-row table, and
' DrKinsenMaster and DrPowerLine then read row 0. The DtKinsen setter refills one table in place
' by control code. ShallowCopy shares the tables between instances, while DeepCopy copies them.
Imports PLCMessage

<Serializable()> _
Public Class ClsDataClipping
    Implements ICloneable

#Region "緊線データベース連動"

    '緊線制御マスタテーブル
    ''' <summary>緊線データベース選択中の行情報</summary>
    Private _DtKinsenMaster As DataTable

    Public Property KentouTani() As Boolean

    '緊線データ制御コード一致分のDatatable
    ''' <summary>緊線マスタ中検討区間のすべての緊線データ</summary>
    Private _DtKinsen As DataTable

#End Region

#Region "緊線データベース情報 SidePanel"

    ''' <summary>温度範囲指定TempMin(℃)</summary>
    Private _TempMin As String

    ''' <summary>温度範囲指定TempMax(℃)</summary>
    Private _TempMax As String

    ''' <summary>温度範囲指定TempStep(℃)</summary>
    Private _TempStep As String

#End Region

#Region "電力線検索ContextMenu"

    '電力線データテーブルを選択にてインポートするテーブル
    ''' <summary>電力線データベース選択中の行情報</summary>
    Private _DtPowerLine As DataTable

#End Region

#Region "緊線条件SidePanel"

    ''' <summary>T-max(g/mm2)</summary>
    Private _Tmax As String

    ''' <summary>高温季温度(℃)</summary>
    Private _TempKouonki As String

    ''' <summary>高温季風速(kPa)</summary>
    Private _WindPreKouonki As String

    ''' <summary>低温季温度(℃)</summary>
    Private _TempTeionki As String

    ''' <summary>低温季風速(kPa)</summary>
    Private _WindPreTeionki As String

    ''' <summary>低温季着雪許容重量(cm/m)</summary>
    Private _SleetTeionki As String

    ''' <summary>中折れ対策</summary>
    Private _Chusyaku As String

#End Region

#Region "Clone"

    ''' <summary>
    ''' MemberwiseClone copies field references, so the clone points at the same DataTable objects.
    ''' </summary>
    Private Function Clone() As Object Implements ICloneable.Clone
        Return MemberwiseClone()
    End Function

    ''' <summary>
    ''' Both instances share tables, so a DtKinsen set on one clears and refills the table the other
    ''' also holds.
    ''' </summary>
    Public Function ShallowCopy() As ClsDataClipping
        Return DirectCast(Clone(), ClsDataClipping)
    End Function

    ''' <summary>
    ''' All three tables must already be set, or Copy on Nothing throws; the strings can be shared
    ''' because they are immutable.
    ''' </summary>
    Public Function DeepCopy() As ClsDataClipping
        Dim target As ClsDataClipping = DirectCast(Clone(), ClsDataClipping)
        target._DtKinsenMaster = Me._DtKinsenMaster.Copy()
        target._DtKinsen = Me._DtKinsen.Copy()
        target._DtPowerLine = Me._DtPowerLine.Copy()
        Return target
    End Function

#End Region

#Region "緊線データベース連動"

    ''' <summary>緊線データベース上で選択された行のDataRowを取得・設定します。</summary>
    ''' <example>緊線データベース上からの値卸し処理</example>
    ''' <code>
    ''' 'KinsenSekou.mdb内テーブルMasterを読み込む
    ''' If ClsDB.ReadMasterTable(Me.LBX_Masters) = False Then
    '''    Exit Sub
    '''  End If
    '''  'マスター行を対象にクラスに代入
    '''  clsDtClip.DtKinsenMaster(Me.LBX_Masters.SelectedIndex) = CType(Me.LBX_Masters.DataSource, DataTable)
    '''
    '''  'データグリッドビューに指定の緊線データを置く
    '''  Me.Grd_Kinsen.DataSource = _clsDtClip.DtKinsen()
    '''</code>
    ''' <para>緊線データベース上からの値を返却する処理</para>
    ''' <code>
    '''      'コントロールコードを対象に読み込み
    '''      _clsDtClip.DtKinsen(_clsDtClip.DrKinsenMaster(ClsCH.KINSEN_CONTROLCODE).ToString()) = _
    '''          clsDbKinsen.GetKinsenDt(_clsDtClip.DrKinsenMaster(ClsCH.KINSEN_CONTROLCODE).ToString())
    '''
    '''      If _clsDtClip.DtKinsen Is Nothing Then
    '''        'エラーメッセージ付のNothing返却のケース有り
    '''        Me.changeVar = False
    '''        Exit Function
    '''      ElseIf _clsDtClip.DtKinsen.Rows.Count <> 0 Then
    '''        Return Nothing
    '''      End If
    ''' </code>
    ''' <code>コード解説<b>
    ''' 緊線画面から商用、補助緊線データベースボタン押下時の
    ''' KinsenDataMainteにて緊線データベースで選択した行情報を取得した後
    ''' KinsenDataMainteクラスを廃棄後にもそのデータを保持する為の処理
    ''' 値の取得はDrで行う
    ''' </b></code>
    ''' <value>DataTable</value>
    Default Public WriteOnly Property DtKinsenMaster(ByVal selectIndex As Integer) As DataTable
        Set(ByVal value As DataTable)


            '選択された行のテーブルを返却
            If selectIndex = -1 Then

                '全行を返却
                _DtKinsenMaster = value.Copy()

            Else
                ' Clone copies the schema only and ImportRow adds the one chosen row: index 2 of a
                ' 5-row table gives a one-row table. Indexes below -1 or past the end throw. As
                ' the default property, obj(i) = table sets it.
                Dim retDtValue As DataTable = value.Clone()
                retDtValue.ImportRow(value.Rows(selectIndex))

                _DtKinsenMaster = retDtValue

            End If

        End Set

    End Property

    ''' <summary>DtKinsenMasterの第0要素を取得します。</summary>
    Public ReadOnly Property DrKinsenMaster() As DataRow
        Get
            ' Needs DtKinsenMaster set first with at least one row; after a -1 set, row 0 is the
            ' first of all rows.
            Return _DtKinsenMaster.Rows(0)
        End Get
    End Property

    ''' <summary>
    ''' value must have ControlCode and No columns; GetKinsenDt includes ControlCode only when
    ''' called with Nothing.
    ''' </summary>
    Public WriteOnly Property DtKinsen(ByVal ctrlCode As String) As DataTable
        Set(ByVal value As DataTable)

            Dim dr As DataRow() = _
                    value.Select("ControlCode = '" & ctrlCode & "'", "[No] ASC")

            ' The first set fixes the schema. Later sets clear and refill the same object, and
            ' ImportRow fills only the columns that schema has.
            If _DtKinsen Is Nothing Then
                _DtKinsen = value.Clone()
            Else
                _DtKinsen.Clear()
            End If

            For i As Integer = 0 To dr.Length - 1
                _DtKinsen.ImportRow(dr(i))
            Next

        End Set
    End Property

    ''' <summary>緊線マスタ中検討区間のすべての緊線データ</summary>
    ''' <remarks>
    ''' <para>解説</para>
    ''' KinsenSekou.mdbのKinsenSekouテーブルデータをフィルタリングし読み込み。
    ''' <para>使用目的</para>
    ''' DtKinsenは緊線画面の緊線データグリッド、及びDtPowerLineの値を読み込み設定する
    ''' 緊線データグリッドビューデータソース。ぺージ切り替えの為緊線クラスのインスタンス情報の
    ''' 受け渡しが必用な為クラス化する
    ''' </remarks>
    ''' <example>解説
    ''' 緊線データテーブルの値をフィルタリングし取得後そのまま本クラスこの変数へ反映
    ''' 'つまり、常に情報を保持している為</example>
    ''' <code>
    ''' Me.Grd_Kinsen.DataSource = _clsDtClip.DtKinsen()
    ''' </code>
    ''' <para>値設定処理</para>
    ''' <code>
    '''      If _clsDtClip.DrKinsenMaster(ClsCH.KINSEN_CONTROLCODE).ToString() = "" Then
    '''        Return Nothing
    '''      End If
    '''      'コントロールコードを対象に読み込み(mdb読み込み)
    '''      _clsDtClip.DtKinsen(_clsDtClip.DrKinsenMaster(ClsCH.KINSEN_CONTROLCODE).ToString()) = _
    '''          clsDbKinsen.GetKinsenDt(_clsDtClip.DrKinsenMaster(ClsCH.KINSEN_CONTROLCODE).ToString())
    ''' </code>
    ''' <para>値取得処理</para>
    ''' <code>
    '''          '読み込んだデータを格納
    '''          _clsDtClip.DtKinsen = CType(ClsDB.DtKinsen.Copy(), DataTable)
    ''' </code>
    ''' <value>
    ''' KinsenSekuのKinsenSekuテーブルからData切り抜き指定ControlCodeのデータを返す
    ''' Newでインスタンスの作成、または明示的に設定する場合にNothingは行わない
    ''' 単にClearメンバでデータクリアを行う必用有り
    ''' </value>
    Public ReadOnly Property DtKinsen() As DataTable
        Get
            ' Returns the stored table itself, so a grid bound to it sees each later refill.
            Return _DtKinsen
        End Get
    End Property

    ''' <summary>KinsenSekou.mdbのKinsenSekouテーブルデータをフィルタリングし読み込み。
    ''' DtKinsenは緊線画面の緊線データグリッド、及びDtPowerLineの値を読み込み設定する
    ''' 緊線データグリッドビューデータソースの為、クラスに情報を持たせる目的で使用するため
    ''' DtKinsenをPublicのSetにアクセスするのはフラグが立っている場合のみ明示的なException
    ''' に変更、ユニットテストにて対応する
    ''' </summary>
    ''' <value>値設定(DataTable)</value>
    <Diagnostics.Conditional("DEBUG")> Public Sub DtKinsenResetting(ByVal dt As DataTable)
        ' Marked Conditional("DEBUG"): in other builds the compiler drops every call; it stores
        ' the reference without copying.
        _DtKinsen = dt
    End Sub

#End Region

#Region "緊線データベース情報 SidePanel"

    ''' <summary>温度範囲指定TempMin(℃)</summary>
    ''' <remarks>TB_Min</remarks>
    Public Property TempMin() As String
        Get
            ' Kept as raw text from the side panel; no parsing or range check is done here.
            Return _TempMin
        End Get
        Set(ByVal Value As String)
            _TempMin = Value
        End Set
    End Property

    ''' <summary>温度範囲指定TempMax(℃)</summary>
    ''' <remarks>TB_Max</remarks>
    Public Property TempMax() As String
        Get
            Return _TempMax
        End Get
        Set(ByVal Value As String)
            _TempMax = Value
        End Set
    End Property

    ''' <summary>温度範囲指定TempStep(℃)</summary>
    ''' <remarks>TB_Step</remarks>
    Public Property TempStep() As String
        Get
            Return _TempStep
        End Get
        Set(ByVal Value As String)
            _TempStep = Value
        End Set
    End Property

#End Region

#Region "電力線検索ContextMenu"

    ''' <summary>電力線データベースの行情報を取得</summary>
    ''' <remarks>
    ''' <para>解説</para>
    ''' C:/PLCData/PowerLine.mdbデータベースから選択した行情報を
    ''' 取得する為のプロパティを取得・保持する。
    ''' </remarks>
    ''' <param name="selectIndex">PowerLine.mdb内PowerLineテーブルに対するrowIndex</param>
    ''' <example>
    ''' <code>
    ''' 引き上げ処理
    ''' Me.CLIP_dtClass.DtPowerLine(-1) = CType(Me.Grd_PowerLine.DataSource, DataTable)
    ''' </code>
    ''' </example>
    ''' <exception cref="ArgumentOutOfRangeException">領域外設定例外</exception>
    Public WriteOnly Property DtPowerLine(ByVal selectIndex As Integer) As DataTable
        Set(ByVal value As DataTable)

            '選択された行のテーブルを返却

            If selectIndex = -1 Then

                '全行を返却
                _DtPowerLine = value.Copy()

            Else
                ' Same rule as DtKinsenMaster: -1 stores a copy of all rows, and any other index
                ' stores a one-row table with that row.
                Dim retDtValue As DataTable = value.Clone()
                retDtValue.ImportRow(value.Rows(selectIndex))

                _DtPowerLine = retDtValue

            End If

        End Set
    End Property

    ''' <summary>電力線マスタ.第0要素を取得します。</summary>
    Public ReadOnly Property DrPowerLine() As DataRow
        Get
            ' Needs DtPowerLine set first with at least one row.
            Return _DtPowerLine.Rows(0)
        End Get
    End Property

#End Region

#Region "緊線条件SidePanel"

    ''' <summary>T-max(g/mm2)</summary>
    ''' <remarks></remarks>
    Public Property Tmax() As String
        Get
            ' Stored as text, as with the other condition properties; callers parse it.
            Return _Tmax
        End Get
        Set(ByVal Value As String)
            _Tmax = Value
        End Set
    End Property

    ''' <summary>高温季温度(℃)</summary>
    ''' <remarks></remarks>
    Public Property TempKouonki() As String
        Get
            Return _TempKouonki
        End Get
        Set(ByVal Value As String)
            _TempKouonki = Value
        End Set
    End Property

    ''' <summary>高温季風速(kPa)</summary>
    ''' <remarks></remarks>
    Public Property WindPreKouonki() As String
        Get
            Return _WindPreKouonki
        End Get
        Set(ByVal Value As String)
            _WindPreKouonki = Value
        End Set
    End Property

    ''' <summary>低温季温度(℃)</summary>
    ''' <remarks></remarks>
    Public Property TempTeionki() As String
        Get
            Return _TempTeionki
        End Get
        Set(ByVal Value As String)
            _TempTeionki = Value
        End Set
    End Property

    ''' <summary>低温季風速(kPa)</summary>
    ''' <remarks></remarks>
    Public Property WindPreTeionki() As String
        Get
            Return _WindPreTeionki
        End Get
        Set(ByVal Value As String)
            _WindPreTeionki = Value
        End Set
    End Property

    ''' <summary>低温季着雪許容重量(cm/m)</summary>
    ''' <remarks></remarks>
    Public Property SleetTeionki() As String
        Get
            Return _SleetTeionki
        End Get
        Set(ByVal Value As String)
            _SleetTeionki = Value
        End Set
    End Property

    ''' <summary>中折れ対策</summary>
    ''' <remarks></remarks>
    Public Property Chusyaku() As String
        Get
            Return _Chusyaku
        End Get
        Set(ByVal Value As String)
            _Chusyaku = Value
        End Set
    End Property

#End Region

End Class
