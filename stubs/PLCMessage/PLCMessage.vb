' Stand-in for the maker's message library PLCMessage: a small working replacement written for this
' project from its callers.

Imports Gslsn08.Win.Forms

Namespace PLCMessage

    ''' <summary>プログラム共通のメッセージ</summary>
    Public Class Share

        ''' <summary>プログラム終了の確認</summary>
        Public Shared Function MSG_ProgramExit() As DialogResult
            Return MessageBoxCust.Show("プログラムを終了します。よろしいですか？", "終了確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        End Function

        ''' <summary>入力単位系の切替えの確認</summary>
        Public Shared Function MSG_TaniChanging(ByVal unitText As String) As DialogResult
            Return MessageBoxCust.Show("入力単位系を「" & unitText & "」に切り替えます。" & Environment.NewLine &
                                       "入力済みの最大使用張力及び風圧はクリアされます。よろしいですか？",
                                       "単位系の切替え", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        End Function

        ''' <summary>全入力クリアの確認</summary>
        Public Shared Function MSG_AllInputClear() As DialogResult
            Return MessageBoxCust.Show("入力内容をすべてクリアします。よろしいですか？", "入力クリア", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        End Function

        ''' <summary>ファイルが無い時のバックアップからの復元の確認</summary>
        Public Shared Function MSG_FileRestore(ByVal filePath As String) As DialogResult
            Return MessageBoxCust.Show("ファイル「" & filePath & "」が見つかりません。" & Environment.NewLine &
                                       "バックアップから復元しますか？",
                                       "ファイルの復元", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        End Function

        ''' <summary>前提となる項目が未入力</summary>
        Public Shared Function MSG_PreconditionNoInput(ByVal fieldName As String) As DialogResult
            Return MessageBoxCust.Show("先に「" & fieldName & "」を入力してください。", "未入力", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Function

        ''' <summary>必須項目が未入力</summary>
        Public Shared Function MSG_NoInput(ByVal fieldName As String) As DialogResult
            Return MessageBoxCust.Show("「" & fieldName & "」が入力されていません。", "未入力", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Function

        ''' <summary>ファイル保存の完了</summary>
        Public Shared Function MSG_FileSaveOK(ByVal fileName As String) As DialogResult
            Return MessageBoxCust.Show("ファイル「" & fileName & "」に保存しました。", "保存完了", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Function

        ''' <summary>ファイル保存の失敗</summary>
        Public Shared Function MSG_FileSaveNotOK() As DialogResult
            Return MessageBoxCust.Show("ファイルの保存に失敗しました。", "保存失敗", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Function

        ''' <summary>ファイル破損の可能性</summary>
        Public Shared Function MSG_DamageFileOpen() As DialogResult
            Return MessageBoxCust.Show("ファイルの読み込みに失敗しました。" & Environment.NewLine & "ファイルが破損している可能性があります。",
                                       "読込み失敗", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Function

        ''' <summary>ファイルの種類が違う</summary>
        Public Shared Function MSG_FileOpenNotType(ByVal kind As String) As DialogResult
            Return MessageBoxCust.Show("このファイルは「" & kind & "」のファイルではありません。", "読込み失敗", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Function

        ''' <summary>ファイル読込みの失敗</summary>
        Public Shared Function MSG_FileOpenNotOK() As DialogResult
            Return MessageBoxCust.Show("ファイルの読み込みに失敗しました。", "読込み失敗", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Function

        ''' <summary>電力線データが未登録</summary>
        Public Shared Function MSG_PowerLineDataNotFound() As DialogResult
            Return MessageBoxCust.Show("電力線データが1件もありません。" & Environment.NewLine & "電力線データメンテナンスで電力線データの追加を行ってください。",
                                       "電力線データの未登録", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Function

        ''' <summary>データベースへのアクセス失敗</summary>
        Public Shared Function MSG_DBAccessMiss() As DialogResult
            Return MessageBoxCust.Show("データベースへのアクセスに失敗しました。", "データベースエラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Function

    End Class

    ''' <summary>帳票のメッセージ</summary>
    Public Class Report

        ''' <summary>帳票保存の失敗</summary>
        Public Shared Function MSG_SaveMiss() As DialogResult
            Return MessageBoxCust.Show("帳票の保存に失敗しました。", "保存失敗", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Function

        ''' <summary>帳票保存の完了</summary>
        Public Shared Function MSG_SaveComplete(ByVal fileName As String) As DialogResult
            Return MessageBoxCust.Show("帳票を「" & fileName & "」に保存しました。", "保存完了", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Function

    End Class

End Namespace
