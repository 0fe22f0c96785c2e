' Stand-in for the maker's common library Gslsn08 (namespace Gslsn08.Sys): a small working
' replacement written for this project from its callers.

Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary

Namespace Gslsn08.Sys

    ''' <summary>数値の丸めと符号付け</summary>
    Public Class MathSn

        ''' <summary>Rounds half away from zero to the given number of decimals.</summary>
        ''' <param name="unusedFlag">Not used; callers pass False.</param>
        ''' <param name="unusedText">Not used; callers pass "".</param>
        Public Shared Function MyRound(ByVal value As Decimal, ByVal digits As Integer,
                                       ByVal unusedFlag As Boolean, ByVal unusedText As String) As Decimal
            Return Math.Round(value, digits, MidpointRounding.AwayFromZero)
        End Function

        ''' <summary>Truncates toward zero to the given number of decimals.</summary>
        ''' <param name="unusedFlag">Not used; callers pass False.</param>
        ''' <param name="unusedText">Not used; callers pass "".</param>
        Public Shared Function MyRoundDown(ByVal value As Decimal, ByVal digits As Integer,
                                           ByVal unusedFlag As Boolean, ByVal unusedText As String) As Decimal
            Dim factor As Decimal = CDec(10 ^ digits)
            Return Decimal.Truncate(value * factor) / factor
        End Function

        ''' <summary>Puts "+" before a positive number; anything else is returned unchanged.</summary>
        Public Shared Function StringSignPlus(ByVal text As String) As String
            Dim value As Decimal
            If Decimal.TryParse(text, value) AndAlso value > 0 AndAlso Not text.TrimStart().StartsWith("+") Then
                Return "+" & text
            End If
            Return text
        End Function

    End Class

    ''' <summary>単位変換と日付の文字列化</summary>
    Public Class ConvertSn

        ''' <summary>1 kgf = 9.80665 N = 0.00980665 kN</summary>
        Private Const KN_PER_KGF As Decimal = 0.00980665D

        ''' <summary>単位変換の種類</summary>
        Public Enum TaniTrans_Type
            ''' <summary>kgf → kN</summary>
            KGFtoKN
            ''' <summary>kN → kgf</summary>
            KNtoKGF
            ''' <summary>kgf → kN（重量）</summary>
            Cgs_Si_Weight
            ''' <summary>kN → kgf（張力）</summary>
            Si_Cgs_Tension
            ''' <summary>kN → kgf（帳票）</summary>
            Mama
            ''' <summary>kgf → kN（帳票）</summary>
            Sy8Try
        End Enum

        ''' <summary>Converts between kgf and kN without rounding.</summary>
        Public Shared Function TaniTrans(ByVal value As Decimal, ByVal type As TaniTrans_Type) As Decimal
            Select Case type
                Case TaniTrans_Type.KGFtoKN, TaniTrans_Type.Cgs_Si_Weight, TaniTrans_Type.Sy8Try
                    Return value * KN_PER_KGF
                Case Else
                    Return value / KN_PER_KGF
            End Select
        End Function

        ''' <summary>現在日時の日本語表記（例: 2026年12月15日 20時05分）</summary>
        Public Shared Function DateTimeJpn() As String
            Return DateTime.Now.ToString("yyyy年MM月dd日 HH時mm分", Globalization.CultureInfo.InvariantCulture)
        End Function

    End Class

    ''' <summary>入力値のチェック</summary>
    Public Class Check

        ''' <summary>
        ''' Refuses a value that is not a number or lies outside min..max (inclusive): shows a message and
        ''' clears the box. Empty text is left alone; a min or max that is not a number is unbounded.
        ''' </summary>
        ''' <param name="focusOnError">True: focus the box after refusing the value.</param>
        ''' <param name="showMessage">True: show the message box.</param>
        Public Shared Sub CheckValueScope(ByVal textbox As TextBox, ByVal min As String, ByVal max As String,
                                          ByVal focusOnError As Boolean, ByVal showMessage As Boolean)
            If String.IsNullOrEmpty(textbox.Text) Then Return

            Dim value, minValue, maxValue As Decimal
            Dim hasMin As Boolean = Decimal.TryParse(min, minValue)
            Dim hasMax As Boolean = Decimal.TryParse(max, maxValue)
            Dim fieldName As String = "入力値"
            If TypeOf textbox Is Gslsn08.Win.Forms.TextBox_Cust AndAlso
               Not String.IsNullOrEmpty(CType(textbox, Gslsn08.Win.Forms.TextBox_Cust).Name2) Then
                fieldName = CType(textbox, Gslsn08.Win.Forms.TextBox_Cust).Name2
            End If

            Dim msg As String
            If Not Decimal.TryParse(textbox.Text, value) Then
                msg = "「" & fieldName & "」には数値を入力してください。"
            ElseIf (hasMin AndAlso value < minValue) OrElse (hasMax AndAlso value > maxValue) Then
                msg = "「" & fieldName & "」の入力可能範囲は " & If(hasMin, min, "") & "～" & If(hasMax, max, "") & " です。"
            Else
                Return
            End If

            textbox.Clear()
            If showMessage Then Gslsn08.Win.Forms.MessageBoxCust.Show(msg, "入力範囲エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If focusOnError Then textbox.Focus()
        End Sub

    End Class

    ''' <summary>オブジェクトのファイル保存・読込み</summary>
    Public Class FIOsn

        ''' <summary>保存・読込みの結果</summary>
        Public Enum FileSOResult
            Success
            NotSuccess
            Cancel
        End Enum

        ''' <summary>Shows the dialog and writes obj to the chosen file with a BinaryFormatter.</summary>
        Public Shared Function SaveToBinaryFile(ByVal obj As Object, ByVal sfd As SaveFileDialog) As FileSOResult
            If sfd.ShowDialog() <> DialogResult.OK Then Return FileSOResult.Cancel
            Return If(SaveToBinaryFile(obj, sfd.FileName), FileSOResult.Success, FileSOResult.NotSuccess)
        End Function

        ''' <summary>Writes obj to path with a BinaryFormatter; False on failure.</summary>
        Public Shared Function SaveToBinaryFile(ByVal obj As Object, ByVal path As String) As Boolean
            Try
                Using fs As New FileStream(path, FileMode.Create, FileAccess.Write)
                    Dim formatter As New BinaryFormatter()
                    formatter.Serialize(fs, obj)
                End Using
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>Shows the dialog and reads obj back from the chosen file with a BinaryFormatter.</summary>
        Public Shared Function OpenFromBinaryFile(ByVal ofd As OpenFileDialog, ByRef obj As Object) As FileSOResult
            If ofd.ShowDialog() <> DialogResult.OK Then Return FileSOResult.Cancel
            Try
                Using fs As New FileStream(ofd.FileName, FileMode.Open, FileAccess.Read)
                    Dim formatter As New BinaryFormatter()
                    obj = formatter.Deserialize(fs)
                End Using
                Return FileSOResult.Success
            Catch ex As Exception
                Return FileSOResult.NotSuccess
            End Try
        End Function

    End Class

    ''' <summary>フォーム上のコントロール操作</summary>
    Public Class FormControl

        ''' <summary>Every TextBox_Cust and ComboBox_Cust on the form, nested containers included.</summary>
        Public Shared Function GetAllTxtCmbCustControls(ByVal form As Form) As List(Of Control)
            Dim result As New List(Of Control)
            AddTxtCmbCustControls(form, result)
            Return result
        End Function

        Private Shared Sub AddTxtCmbCustControls(ByVal parent As Control, ByVal result As List(Of Control))
            For Each ctrl As Control In parent.Controls
                If TypeOf ctrl Is Gslsn08.Win.Forms.TextBox_Cust OrElse TypeOf ctrl Is Gslsn08.Win.Forms.ComboBox_Cust Then
                    result.Add(ctrl)
                End If
                AddTxtCmbCustControls(ctrl, result)
            Next
        End Sub

        ''' <summary>Sizes the form to the working area of the screen it is on.</summary>
        Public Shared Sub ChangeFormSize(ByVal form As Form)
            form.Size = Screen.FromControl(form).WorkingArea.Size
        End Sub

    End Class

End Namespace
