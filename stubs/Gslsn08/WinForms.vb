' Stand-in for the maker's common library Gslsn08 (namespace Gslsn08.Win.Forms): a small working
' replacement written for this project from its callers.

Namespace Gslsn08.Win.Forms

    ''' <summary>TextBox with a display name, a memo and an input restriction.</summary>
    Public Class TextBox_Cust
        Inherits TextBox

        ''' <summary>入力制限の種類</summary>
        Public Enum Inputregulation_Type
            ''' <summary>制限なし</summary>
            Alles
            ''' <summary>数字と小数点1つ</summary>
            Number_Plus
            ''' <summary>数字、小数点1つと先頭のマイナス</summary>
            Number_Minus
            ''' <summary>数字のみ</summary>
            Number_Only
        End Enum

        ''' <summary>メッセージで使う項目名。空でなければ必須入力項目として扱われます。</summary>
        Public Property Name2 As String

        ''' <summary>メモ</summary>
        Public Property Memo As String

        ''' <summary>文字列リスト（このプロジェクトでは未使用）</summary>
        Public Property StringList As String

        ''' <summary>キー入力の制限</summary>
        Public Property InputValueRegulation As Inputregulation_Type = Inputregulation_Type.Alles

        ''' <summary>
        ''' Sort key for the tab order across nested containers: the TabIndex of each container from
        ''' the form down to this box, each zero-padded to 4 digits and joined with ".".
        ''' </summary>
        Public ReadOnly Property TabOrder As String
            Get
                Dim parts As New List(Of String)
                Dim ctrl As Control = Me
                While ctrl IsNot Nothing AndAlso Not TypeOf ctrl Is Form
                    parts.Insert(0, ctrl.TabIndex.ToString("0000"))
                    ctrl = ctrl.Parent
                End While
                Return String.Join(".", parts)
            End Get
        End Property

        ''' <summary>Refuses a typed character when the resulting text would not match the restriction.</summary>
        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            If Not Char.IsControl(e.KeyChar) AndAlso InputValueRegulation <> Inputregulation_Type.Alles Then
                Dim newText As String = Text.Remove(SelectionStart, SelectionLength).Insert(SelectionStart, e.KeyChar)
                Dim pattern As String = "^[0-9]*$"
                If InputValueRegulation = Inputregulation_Type.Number_Plus Then pattern = "^[0-9]*\.?[0-9]*$"
                If InputValueRegulation = Inputregulation_Type.Number_Minus Then pattern = "^-?[0-9]*\.?[0-9]*$"
                e.Handled = Not System.Text.RegularExpressions.Regex.IsMatch(newText, pattern)
            End If
            MyBase.OnKeyPress(e)
        End Sub

    End Class

    ''' <summary>ComboBox with a display name, a memo and extra value members.</summary>
    Public Class ComboBox_Cust
        Inherits ComboBox

        ''' <summary>メッセージで使う項目名</summary>
        Public Property Name2 As String
        ''' <summary>メモ</summary>
        Public Property Memo As String
        ''' <summary>追加の値メンバー</summary>
        Public Property ValueMember2 As String
        ''' <summary>追加の値メンバー</summary>
        Public Property ValueMember3 As String
        ''' <summary>追加の値メンバー</summary>
        Public Property ValueMember4 As String
        ''' <summary>追加の値メンバー</summary>
        Public Property ValueMember5 As String

    End Class

    ''' <summary>DataGridView that can show row numbers in the row headers.</summary>
    Public Class DataGridView_Cust
        Inherits DataGridView

        ''' <summary>True で行ヘッダーに行番号（1から）を表示します。</summary>
        Public Property ShowRowNumber As Boolean

        Protected Overrides Sub OnRowPostPaint(ByVal e As DataGridViewRowPostPaintEventArgs)
            MyBase.OnRowPostPaint(e)
            If ShowRowNumber AndAlso RowHeadersVisible Then
                Dim rect As New Rectangle(e.RowBounds.Left, e.RowBounds.Top, RowHeadersWidth, e.RowBounds.Height)
                TextRenderer.DrawText(e.Graphics, (e.RowIndex + 1).ToString(), RowHeadersDefaultCellStyle.Font, rect,
                                      RowHeadersDefaultCellStyle.ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.Right)
            End If
        End Sub

    End Class

    ''' <summary>Message boxes of the common library.</summary>
    Public Class MessageBoxCust

        Public Shared Function Show(ByVal text As String) As DialogResult
            Return MessageBox.Show(text)
        End Function

        Public Shared Function Show(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons,
                                    ByVal icon As MessageBoxIcon) As DialogResult
            Return MessageBox.Show(text, caption, buttons, icon)
        End Function

        Public Shared Function Show(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons,
                                    ByVal icon As MessageBoxIcon, ByVal defaultButton As MessageBoxDefaultButton) As DialogResult
            Return MessageBox.Show(text, caption, buttons, icon, defaultButton)
        End Function

    End Class

    ''' <summary>Error message boxes that also show the exception.</summary>
    Public Class MessageBoxError

        ''' <summary>エラーメッセージの応答</summary>
        Public Enum DialogResultMsg
            OK
            Cancel
        End Enum

        ''' <summary>Shows the error and lets the application go on (e.ExitApplication = False).</summary>
        Public Shared Sub Show(ByVal title As String, ByVal message As String,
                               ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs)
            Show(title, message, e, False)
        End Sub

        ''' <summary>Shows the error; exitApplication True ends the application.</summary>
        Public Shared Sub Show(ByVal title As String, ByVal message As String,
                               ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs,
                               ByVal exitApplication As Boolean)
            MessageBoxCust.Show(message & Environment.NewLine & Environment.NewLine & e.Exception.ToString(),
                                title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.ExitApplication = exitApplication
        End Sub

        ''' <summary>Shows the error with OK (end the application) and Cancel (close the screen).</summary>
        Public Shared Function Show(ByVal title As String, ByVal message As String, ByVal ex As Exception) As DialogResultMsg
            Dim text As String = message & Environment.NewLine & Environment.NewLine & ex.ToString() & Environment.NewLine & Environment.NewLine &
                                 "OK:アプリケーションを終了します / キャンセル:画面を閉じます"
            If MessageBoxCust.Show(text, title, MessageBoxButtons.OKCancel, MessageBoxIcon.Error) = DialogResult.OK Then
                Return DialogResultMsg.OK
            End If
            Return DialogResultMsg.Cancel
        End Function

    End Class

End Namespace
