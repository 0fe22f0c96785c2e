' Wraps the Edit-menu and Help actions and opens the two data-maintenance dialogs. Each dialog
' method takes a form, shows it modally and disposes it afterwards, so callers pass a new form on
' each call.
Imports System.Windows.Forms

Public Class ClsMsp

    Private Sub New()

    End Sub

    ''' <summary>バージョン情報ダイアログの呼び出し</summary>
    Public Shared Sub VersionInformation()

        ' AbxVerInf is shown modally; any exception it raises is ignored and the form is disposed.
        Dim verInf As New AbxVerInf

        Try
            verInf.ShowDialog()
        Catch ex As Exception

        Finally
            verInf.Dispose()
        End Try

    End Sub

    ''' <summary>編集メニューでの貼り付け処理</summary>
    ''' <param name="frm">フォーム</param>
    Public Shared Sub Paste(ByVal frm As Form)

        ' Paste, Copy and Cut act only when the active control is a TextBox; any other control, or
        ' none, is ignored.
        If TypeOf frm.ActiveControl Is TextBox Then
            CType(frm.ActiveControl, TextBox).Paste()
        End If

    End Sub

    ''' <summary>編集メニューでのコピー処理</summary>
    ''' <param name="frm">フォーム</param>
    Public Shared Sub Copy(ByVal frm As Form)

        If TypeOf frm.ActiveControl Is TextBox Then
            CType(frm.ActiveControl, TextBox).Copy()
        End If

    End Sub

    ''' <summary>編集メニューでの切り取り処理</summary>
    ''' <param name="frm">フォーム</param>
    Public Shared Sub Cut(ByVal frm As Form)

        If TypeOf frm.ActiveControl Is TextBox Then
            CType(frm.ActiveControl, TextBox).Cut()
        End If

    End Sub

    ''' <summary>緊線データメインテの呼び出し</summary>
    ''' <param name="frm">緊線データメインテ</param>
    Public Shared Function KinsenDataMainte(ByVal frm As Form) As DialogResult

        ' Disposes the passed form in all cases, so the caller must not reuse it. On an exception
        ' the message is shown and the function returns DialogResult.None.
        Try

            ' If ShowDialog throws, the error is shown and the function returns its default value,
            ' DialogResult.None.
            KinsenDataMainte = frm.ShowDialog()
            Exit Function

        Catch ex As Exception
            Gslsn08.Win.Forms.MessageBoxCust.Show(ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            frm.Dispose()
        End Try

    End Function

    ''' <summary>電力線データメインテの呼び出し</summary>
    ''' <param name="frm">電力線データメインテ</param>
    Public Shared Function PowerLineDataMainte(ByVal frm As Form) As DialogResult

        Dim errMsg As String = "バックアップファイルが存在しない為復元できませんでした。"
        Dim errMsgTitle As String = "復元失敗"

        '電力線データベースファイル(.mdb)が存在するか確認
        If ClsDB.MdbExistent(ClsCH.PLCDATA_DIR, ClsCH.POWERLINE_MDBNAME, errMsg, errMsgTitle) = False Then
            frm.Dispose()
            Return DialogResult.No
        End If

        Try

            PowerLineDataMainte = frm.ShowDialog()
            ' Exit Function returns the assigned value, and the Finally block disposes the form
            ' first.
            Exit Function

        Catch ex As Exception
            Gslsn08.Win.Forms.MessageBoxCust.Show(ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            frm.Dispose()
        End Try

    End Function

End Class
