' Reads the two Access files under C:/PLCData/ through the Jet OLE DB provider and caches each
' result in a shared DataTable, handing callers copies. Before a read, MdbExistent checks that the
' file exists and, with the user's consent, restores it from ./backup/. GetPowerLineDt and
' GetKinsenDt fill their caches through GetDtFromMdb and post-process the rows. The master table
' is loaded by ReadMasterTable, which also binds a ListBox, or by GetKinsenMasterDt. DtMaster can
' be read only after one of these two has succeeded, because _DtMaster starts as Nothing.
Imports System.Windows.Forms
Imports System.Text
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.IO
Imports Gslsn08.Win.Forms
Imports PLCMessage

''' <summary>
''' Private constructor and shared members only; all state lives in the three shared tables.
''' </summary>
Public Class ClsDB

#Region "定数"

    'C:\PLCData\~.mdb
    Private Shared ReadOnly _CnKinsenName As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & KinsenSekouMdbPath
    ''' <summary>
    ''' Both connection strings are built once, when the class is first used, e.g.
    ''' "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=C:/PLCData/PowerLine.mdb". The Jet 4.0
    ''' provider opens .mdb files, not .accdb.
    ''' </summary>
    Private Shared ReadOnly _CnPowerLineName As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & PowerLineMdbPath

#End Region

#Region "_Dt"

    ''' <summary>
    ''' Stays Nothing until ReadMasterTable or GetKinsenMasterDt fills it, unlike the two tables
    ''' below that start empty.
    ''' </summary>
    Private Shared _DtMaster As DataTable
    ''' <summary>
    ''' Filled in place by GetDtFromMdb. Clear removes rows but keeps columns, so columns from
    ''' earlier queries remain on later reads.
    ''' </summary>
    Private Shared _DtKinsen As DataTable = New DataTable()
    Private Shared _DtPowerLine As DataTable = New DataTable()

#End Region

#Region "静的プロパティ"

    ''' <summary>C:/PLCData/</summary>
    Public Shared ReadOnly Property PLCDataDirPath As String
        Get
            Return ClsCH.PLCDATA_DIR
        End Get
    End Property

    ''' <summary>PowerLine.mdb</summary>
    Public Shared ReadOnly Property PowerLineMdbName As String
        Get
            Return ClsCH.POWERLINE_MDBNAME
        End Get
    End Property

    ''' <summary>C:/PLCData/PowerLine.mdb</summary>
    Public Shared ReadOnly Property PowerLineMdbPath() As String
        Get
            Return ClsCH.PLCDATA_DIR & ClsCH.POWERLINE_MDBNAME
        End Get
    End Property

    ''' <summary>DB内テーブルPowerLineDataの値</summary>
    Public Shared ReadOnly Property DtPowerLine As DataTable
        Get

            ' Returns a copy so callers cannot alter the cache; before the first GetPowerLineDt it
            ' is a table with no columns.
            Return _DtPowerLine.Copy()

        End Get
    End Property

    ''' <summary>KinsenSekou.mdb</summary>
    Public Shared ReadOnly Property KinsenSekouMdbName As String
        Get
            Return ClsCH.KINSEN_MDBNAME
        End Get
    End Property

    ''' <summary>C:/PLCData/KinsenSekou.mdb</summary>
    Public Shared ReadOnly Property KinsenSekouMdbPath() As String
        Get
            Return ClsCH.PLCDATA_DIR & ClsCH.KINSEN_MDBNAME
        End Get
    End Property

    Public Shared ReadOnly Property DtKinsen As DataTable
        Get

            Return _DtKinsen.Copy()

        End Get
    End Property

    Public Shared ReadOnly Property DtMaster As DataTable
        Get
            ' Throws NullReferenceException if no master load has succeeded yet.
            Return _DtMaster.Copy()
        End Get
    End Property

#End Region

#Region "Method"

    ''' <summary>DirPathにFileName.ファイルが存在する事を確認する</summary>
    ''' <param name="DirPath">ディレクトリパス</param>
    ''' <param name="FileName">検索するファイル名</param>
    ''' <param name="ErrorMsg">ファイルが存在しない場合に出力するエラーメッセージ</param>
    ''' <param name="ErrorMsgTitle">エラーメッセージウィンドウのタイトル</param>
    ''' <returns>True:ファイルが存在(または作成済)した
    ''' <para>False:ファイルが存在せず尚かつ作成されなかった</para></returns>
    Public Shared Function MdbExistent(ByVal DirPath As String, ByVal FileName As String _
            , ByVal ErrorMsg As String, ByVal ErrorMsgTitle As String) As Boolean

        ' Joins the path with exactly one separator: "C:/PLCData/" and "C:/PLCData" both give
        ' "C:/PLCData/PowerLine.mdb".
        Dim FilePath As String
        If DirPath.EndsWith("/") Then
            FilePath = DirPath & FileName
        Else
            FilePath = DirPath & "/" & FileName
        End If

        'ファイルがパスにない場合
        If File.Exists(FilePath) = False Then
            ' Asks the user through Share.MSG_FileRestore. No stops with False and Yes tries a
            ' restore; any other result skips both and reaches Return True.
            Dim dr As DialogResult = Share.MSG_FileRestore(FilePath)
            If dr = DialogResult.No Then
                '「いいえ」なら処理中止
                Return False
            ElseIf dr = DialogResult.Yes Then

                'はいの場合=>ファイルをコピーする
                Dim backupFilePath As String = "./backup/" & FileName

                ' "./backup/" is resolved against the process's current directory, not against
                ' DirPath.
                If File.Exists(backupFilePath) = False Then
                    'backupファイルがない場合
                    MessageBoxCust.Show(ErrorMsg, ErrorMsgTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                Else
                    ' Creates PLCDataDirPath (a no-op if it exists) before copying. The copy goes
                    ' to FilePath, so the two match only when callers pass that directory, as
                    ' every caller here does.
                    Directory.CreateDirectory(ClsDB.PLCDataDirPath)
                    File.Copy(backupFilePath, FilePath)
                End If

            End If
        End If

        ' True means the file was already there or was just copied from backup.
        Return True
    End Function
    ''' <summary>DirPathにFileName.ファイルが存在する事を確認する</summary>
    ''' <param name="DirPath">ディレクトリパス</param>
    ''' <param name="FileName">検索するファイル名</param>
    ''' <paramref name="DirPath">"C:/PLCData/"</paramref>
    Public Shared Sub MdbExistent(ByVal DirPath As String, ByVal FileName As String)

        ' Restores without asking. File.Copy throws if the backup is missing or if the target
        ' already exists, because it does not overwrite.
        Dim FilePath As String

        If DirPath.EndsWith("/") Then
            FilePath = DirPath & FileName
        Else
            FilePath = DirPath & "/" & FileName
        End If

        'backupファイルを復元
        Dim backupFilePath As String = "./backup/" & FileName

        Directory.CreateDirectory(ClsDB.PLCDataDirPath)
        File.Copy(backupFilePath, FilePath)
    End Sub

    ''' <summary>DBへの接続、DataTableへ値のコピーを行う処理。</summary>
    ''' <remarks>
    ''' <example>引数取得処理例</example>
    ''' <code>
    '''  Dim sql As New StringBuilder
    '''  sql.AppendLine(" SELECT")
    '''
    '''  Dim resultTable As New DataTable
    '''
    '''  If ClsDB.GetDtFromMdb(KinsenSekouMdbPath, resultTable , sql.ToString) = False Then
    '''    'べーす(KinsenSekou.mdb,.accdb)がない場合、テーブルがないか読み込めない場合の処理
    '''    'フォーム,ユーザーコントロール,クラスなら"Return"、モジュールなら"End Sub"
    '''  End If</code></remarks>
    Private Shared Function GetDtFromMdb( _
                            ByVal cnName As String, ByRef dt As DataTable, _
                            ByVal sql As String, Optional ByVal blnMsg As Boolean = True) As Boolean

        'データベース読み込み
        Dim cn As New OleDb.OleDbConnection
        ' The connection is never opened here; DataAdapter.Fill opens a closed connection itself
        ' and closes it again.
        Dim cm As OleDb.OleDbCommand
        cn.ConnectionString = cnName
        cm = cn.CreateCommand
        Dim da As New OleDb.OleDbDataAdapter(cm)

        Try
            cm.CommandText = sql
            ' Clears old rows so two reads into the same cached table do not stack; if Fill then
            ' fails, the caller's table is left empty and False is returned.
            dt.Clear()

            da.Fill(dt)

        Catch ex As Exception

            'dbmasterへのアクセス失敗
            If blnMsg = True Then
                Share.MSG_DBAccessMiss()
            End If


            ' Any exception is swallowed here. blnMsg only decides whether a message is shown, and
            ' the Finally block still runs before False is returned.
            Return False

        Finally
            'DB接続の開放
            cn.Close()
            cn.Dispose()
            da.Dispose()
        End Try

        Return True

    End Function

    Private Sub New()

    End Sub

#Region "読み込み"

    ''' <summary>PowerLineテーブルを読み込む</summary>
    Public Shared Function GetPowerLineDt() As DataTable

        ' Returns Nothing when the file is missing and not restored, or when the query fails, with
        ' no database error message in that case.
        Dim errMsg As String = "バックアップファイルが存在しない為復元できませんでした。"
        Dim errMsgTitle As String = "復元の失敗"

        'ファイル確認
        If MdbExistent(PLCDataDirPath, PowerLineMdbName, errMsg, errMsgTitle) = False Then
            Return Nothing
        End If

        Dim sql As String = ""

        'Noは扱わない
        sql = "SELECT "
        ' Produces "SELECT Key, 種別, サイズ, 弾性係数_SI, ... 張力_CGS FROM PowerLineData ORDER BY 種別, サイズ";
        ' the No column is left out.
        sql &= ClsCH.PL_DT_CN_KEY & ", " & ClsCH.PL_DT_CN_SYUBETSU & ", " & ClsCH.PL_DT_CN_SIZE & ", " & _
                ClsCH.PL_DT_CN_DANSEIKEISUU_SI & ", " & ClsCH.PL_DT_CN_DANSEIKEISUU_CGS & ", "
        sql &= ClsCH.PL_DT_CN_SENBOUTYOUKEISUU & ", " & ClsCH.PL_DT_CN_GOUKEIDANMENSEKI & ", " & ClsCH.PL_DT_CN_TYOKKEI & ", " & _
                ClsCH.PL_DT_CN_JYUURYOU & ", "
        sql &= ClsCH.PL_DT_CN_TYORYOKU_SI & ", " & ClsCH.PL_DT_CN_TYORYOKU_CGS
        sql &= " FROM PowerLineData ORDER BY " & ClsCH.PL_DT_CN_SYUBETSU & ", " & ClsCH.PL_DT_CN_SIZE

        'メッセージボックス表示なし
        If GetDtFromMdb(_CnPowerLineName, _DtPowerLine, sql, False) = False Then
            Return Nothing
        End If

        ' The cached table keeps its columns between calls, so this column is added on the first
        ' call only.
        If _DtPowerLine.Columns(ClsCH.PL_DT_CN_SYUBETSU_FULL) Is Nothing Then
            _DtPowerLine.Columns.Add(ClsCH.PL_DT_CN_SYUBETSU_FULL, GetType(String))
        End If

        ' Row numbers follow the ORDER BY. Row 0 with 種別 "A" and サイズ "160" gets "[1]：A 160[mm²]".
        ' Each call refills the table from the file, so the scaling below is applied once per
        ' read, not compounded. A null value in either scaled column makes CDec throw, and that
        ' exception leaves this method.
        For i As Integer = 0 To _DtPowerLine.Rows.Count - 1
            '種別+サイズの文字列
            _DtPowerLine.Rows(i)(ClsCH.PL_DT_CN_SYUBETSU_FULL) = _
                    "[" & (i + 1).ToString() & "]：" & _
                    _DtPowerLine.Rows(i)(ClsCH.PL_DT_CN_SYUBETSU).ToString() & " " & _
                    _DtPowerLine.Rows(i)(ClsCH.PL_DT_CN_SIZE).ToString() & "[mm²]"

            '       CGSとSIについて、引っ張り応力の単位差の調整用
            '       ※ CGSにおける弾性係数はSIと単位が違う為調整している
            'CGS単位に弾性係数 × 1,000
            _DtPowerLine.Rows(i)(ClsCH.PL_DT_CN_DANSEIKEISUU_CGS) = _
                    String.Format("{0:0}", CDec(_DtPowerLine.Rows(i)(ClsCH.PL_DT_CN_DANSEIKEISUU_CGS)) * 1000.0)

            '線膨張係数をmm単位に変換
            _DtPowerLine.Rows(i)(ClsCH.PL_DT_CN_SENBOUTYOUKEISUU) = _
                    CDec(_DtPowerLine.Rows(i)(ClsCH.PL_DT_CN_SENBOUTYOUKEISUU)) / 1000000.0
        Next

        '使用するテーブル名称設定
        _DtPowerLine.TableName = "電力線"

        ' Scaled values: CGS modulus 8.2 becomes "8200" (formatted with no decimals), and
        ' expansion 19.3 becomes 0.0000193.
        Return _DtPowerLine.Copy()

    End Function

#Region "緊線マスタ"

    ''' <summary>KinsenSekou.mdb/accdbのMasterテーブルを読み込む</summary>
    ''' <returns>緊線データベース制御マスター</returns>
    ''' <remarks></remarks>
    Public Shared Function ReadMasterTable(ByVal lbx As ListBox) As Boolean

        'データベース読み込み
        Dim cn As New OleDb.OleDbConnection
        ' Skips the MdbExistent check; a missing file surfaces as the connection error message
        ' below.
        Dim cm As OleDb.OleDbCommand
        cn.ConnectionString = _CnKinsenName
        cm = cn.CreateCommand
        Dim da As New OleDb.OleDbDataAdapter(cm)

        Dim sql As String = "SELECT " & ClsCH.KINSEN_LINENAME & ", " & ClsCH.KINSEN_CONTROLCODE & " FROM Master"

        '出力するデータテーブル
        Using dt As New DataTable("KinsenMaster")

            Try
                cm.CommandText = sql

                ' The Using table is disposed at the end, so the field keeps a Copy, and that copy
                ' is what the ListBox binds to.
                da.Fill(dt)
                'DB反映
                _DtMaster = dt.Copy()

                ' The ListBox is bound to the shared field itself. A later master load replaces
                ' the field, but the ListBox keeps the older table.
                lbx.DataSource = _DtMaster
                ' The literals match ClsCH.KINSEN_LINENAME and KINSEN_CONTROLCODE.
                lbx.DisplayMember = "LineName"
                lbx.ValueMember = "ControlCode"

            Catch ex As Exception

                'dbmasterへのアクセス失敗
                MessageBoxCust.Show(KinsenSekouMdbName & "へのアクセスに失敗しました。", "Connection Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Returns False after the message, and the Finally block still closes the
                ' connection.
                Return False

            Finally
                'DB接続の開放
                cn.Close()
                cn.Dispose()
                da.Dispose()
            End Try
        End Using

        Return True

    End Function

    ''' <summary>KinsenSekou.mdb(アクセスDBは未対応)のMasterテーブルを読み込む</summary>
    ''' <returns>緊線データベース制御マスター</returns>
    Public Shared Function GetKinsenMasterDt() As DataTable

        'データベース読み込み
        Dim cn As New OleDb.OleDbConnection
        Dim cm As OleDb.OleDbCommand
        cn.ConnectionString = _CnKinsenName
        cm = cn.CreateCommand
        Dim da As New OleDb.OleDbDataAdapter(cm)

        Dim sql As String = "SELECT " & ClsCH.KINSEN_LINENAME & ", " & ClsCH.KINSEN_CONTROLCODE & " FROM Master"

        '出力するデータテーブル
        Using dt As New DataTable("KinsenMaster")

            Try
                cm.CommandText = sql
                da.Fill(dt)
                'DB反映
                _DtMaster = dt.Copy()
            Catch ex As Exception
                'dbmasterへのアクセス失敗
                MessageBoxCust.Show(KinsenSekouMdbName & "へのアクセスに失敗しました。", "Connection Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Same query as ReadMasterTable without any binding; on failure it shows the
                ' message and returns Nothing.
                Return Nothing
            Finally
                'DB接続の開放
                cn.Close()
                cn.Dispose()
                da.Dispose()
            End Try

            ' Copies before the Using block disposes the local table, and callers get a copy, not
            ' the cached field.
            Return _DtMaster.Copy()
        End Using

    End Function

#End Region

    ''' <summary>KinsenSekou.mdbのKinsenSekouテーブルを読み込む</summary>
    ''' <param name="ctrlCode">緊線データベース制御コード</param>
    ''' <remarks>
    ''' ctrlCodeがNothingの場合KinsenSekou.mdb内の全データを返す。
    ''' 例
    ''' ClsDB.GetKinsenDt(Nothing)
    ''' 緊線制御コードで指定
    ''' 例 LS184が指定条件の場合
    ''' ClsDB.GetKinsenDt("LS184")
    ''' </remarks>
    Public Shared Function GetKinsenDt(ByVal ctrlCode As String) As DataTable

        Dim errMsg As String = "バックアップファイルが存在しない為復元できませんでした。"
        Dim errMsgTitle As String = "復元の失敗"

        'ファイル確認
        If MdbExistent(PLCDataDirPath, KinsenSekouMdbName, errMsg, errMsgTitle) = False Then
            Return Nothing
        End If

        ' The aliases match the KINSEN1_/KINSEN2_ constants in ClsCH.
        Dim sql As String = ""

        sql = "SELECT"
        sql &= " KinsenSekou.No AS [No],"
        sql &= " KinsenSekou.TettouNo AS [鉄塔番号],"
        sql &= " KinsenSekou.L1 AS [L1(ｍ)],"
        sql &= " KinsenSekou.L2 AS [L2(ｍ)],"
        sql &= " KinsenSekou.L3 AS [L3(ｍ)],"
        sql &= " KinsenSekou.L4 AS [L4(ｍ)],"
        sql &= " KinsenSekou.L5 AS [L5(ｍ)],"
        sql &= " KinsenSekou.L6 AS [L6(ｍ)],"
        sql &= " KinsenSekou.L7 AS [L7(ｍ)],"
        sql &= " KinsenSekou.e AS [e(ｍ)],"
        sql &= " KinsenSekou.B1 AS [B1(ｍ)],"
        sql &= " KinsenSekou.B2 AS [B2(ｍ)],"
        sql &= " KinsenSekou.B3 AS [B3(ｍ)],"
        sql &= " KinsenSekou.gaishi AS [碍子0K_1T],"
        sql &= " KinsenSekou.Shita1 AS [θ(°)],"
        sql &= " KinsenSekou.Shita2 AS [θ(’)],"
        sql &= " KinsenSekou.curve AS [カーブ],"
        sql &= " KinsenSekou.I1 AS [I1(kg)],"
        sql &= " KinsenSekou.I2 AS [I2(kg)],"
        sql &= " KinsenSekou.NoToNo AS [鉄塔～鉄塔],"
        sql &= " KinsenSekou.S AS [S(ｍ)],"
        sql &= " KinsenSekou.H AS [H(ｍ)]"

        ' ControlCode is selected only when reading all rows; with a code filter every row would
        ' hold the same value.
        If ctrlCode Is Nothing Then
            sql &= ", KinsenSekou.ControlCode AS [ControlCode]"
        End If

        sql &= " FROM KinsenSekou"

        If ctrlCode IsNot Nothing Then
            ' Doubling quotes keeps the literal intact: code A'B becomes WHERE ControlCode =
            ' 'A''B'.
            sql &= " WHERE ControlCode = '" & ctrlCode.Replace("'", "''") & "'"
        End If
        sql &= " ORDER BY [No]"

        'メッセージボックス表示なし
        If GetDtFromMdb(_CnKinsenName, _DtKinsen, sql, False) = False Then
            Return Nothing
        End If

        '取得したデータの先頭行のHデータを削除
        If _DtKinsen.Rows.Count = 0 Then
            '0行の場合処理を行わない
        Else
            ' After ORDER BY [No], row 0 is the lowest No; only that row's H(ｍ) is set to an empty
            ' string, and an empty result is left alone.
            _DtKinsen.Rows(0)("H(ｍ)") = ""
        End If

        ' Returns a copy, so the edit above stays in the cache as well.
        Return _DtKinsen.Copy()

    End Function

#End Region

#End Region

End Class
