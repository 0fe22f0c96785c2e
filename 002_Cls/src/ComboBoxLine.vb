''' <summary>
''' Combo box that marks which master lines can be calculated. LineState counts each line's rows and
''' checks their 碍子0K_1T flags. OnDrawItem then draws the calculable lines in black and the rest in
''' red. Until LineState has run, items are drawn the normal way.
''' </summary>
Public Class ComboBoxLine
    Inherits Gslsn08.Win.Forms.ComboBox_Cust

    ''' <summary>
    ''' Parallel arrays with one entry per master row, in master row order, and set together by
    ''' LineState.
    ''' </summary>
    Private _TettouCount As Integer()
    Private _calcContinue As Boolean()
    ''' <summary>選択可能な行には true それ以外の行には false が設定された配列を返却します。</summary>
    Public Function LineState(ByVal dtKinsenMaster As DataTable, ByVal dtKinsenAll As DataTable) As Boolean()
        ' A master table with no rows gives arrays of length 0.
        Dim tettouCount(dtKinsenMaster.Rows.Count - 1) As Integer
        Dim blnBack(dtKinsenMaster.Rows.Count - 1) As Boolean
        Dim blnFront(dtKinsenMaster.Rows.Count - 1) As Boolean
        Dim retBln(dtKinsenMaster.Rows.Count - 1) As Boolean

        Dim dv As New DataView(dtKinsenAll)

        'テーブルリスト
        '明細テーブルの読み込み
        For i As Integer = 0 To tettouCount.Length - 1
            ' Selects the detail rows of the master row's ControlCode, in the DataView's order.
            dv.RowFilter = "ControlCode = '" & dtKinsenMaster.Rows(i)("ControlCode").ToString & "'"

            tettouCount(i) = dv.Count
            blnBack(i) = False
            blnFront(i) = False
            retBln(i) = False

            'カウント数(緊線データ数)だけループ処理
            For x As Integer = 0 To dv.Count - 1
                '選択中のコード
                If x = 0 Then
                    ' The first row sets front and any later row sets back; Contains matches any
                    ' text with a "1", so "10" counts too.
                    If dv(x)("碍子0K_1T").ToString.Contains("1") = True Then
                        blnFront(i) = True
                    End If
                ElseIf x > 0 AndAlso blnBack(i) = False Then
                    If dv(x)("碍子0K_1T").ToString.Contains("1") = True Then
                        blnBack(i) = True
                    End If
                End If

                ' Example: flags "1", "0", "1" give front at x=0 and back at x=2 with a count of
                ' 3, so True. A single row is never True.
                If tettouCount(i) > 1 AndAlso blnFront(i) = True AndAlso blnBack(i) = True Then
                    retBln(i) = True
                End If
            Next
        Next

        Me._calcContinue = retBln

        'テーブルリスト
        _TettouCount = tettouCount

        Return retBln

    End Function

    '洗練されたコード  
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    Protected Overrides Sub OnDrawItem(ByVal e As System.Windows.Forms.DrawItemEventArgs)
        Dim str As String
        Dim strSize As SizeF
        Dim brushColor As Color
        Dim itemStartX As Single

        ' Runs only when owner drawing is enabled; before LineState there is no state to colour
        ' by.
        If _TettouCount Is Nothing Then
            MyBase.OnDrawItem(e)
            Exit Sub
        End If

        '描画するアイテムがある場合 
        If e.Index <> -1 Then

            If Me.DataSource Is Nothing Then
                'アイテムの文字列を取得 
                str = Me.Items(e.Index).ToString()
                'アイテムの文字列を描画する大きさを計測 
                strSize = e.Graphics.MeasureString(str, e.Font)
            ElseIf TypeOf Me.DataSource Is DataTable Then
                'アイテムの文字列を取得 
                Dim dt As DataTable = CType(Me.DataSource, DataTable)
                ' Item i is taken as row i of the DataTable, so the display text follows the
                ' table's row order.
                str = dt.Rows(e.Index)(Me.DisplayMember).ToString
                '描画する大きさを計測 
                strSize = e.Graphics.MeasureString(str, e.Font)
            End If

            '描画される色を決定 
            If _calcContinue(e.Index) = True Then
                brushColor = Color.Black
            Else
                brushColor = Color.Red
            End If

            Dim backBrush As New SolidBrush(brushColor)
            Try
                'アイテムの背景を描画 
                e.DrawBackground()

                '項目の文字列を描画 
                If Me.DataSource Is Nothing Then
                    ' itemStartX is never assigned, so text starts at X = 0, level with the top of
                    ' the item bounds.
                    e.Graphics.DrawString( _
                        Me.Items(e.Index).ToString(), _
                        e.Font, _
                        backBrush, _
                        itemStartX, _
                        e.Bounds.Y)
                ElseIf TypeOf Me.DataSource Is DataTable Then
                    '項目の文字列を描画 
                    e.Graphics.DrawString(CType(Me.DataSource, DataTable).Rows(e.Index)(Me.DisplayMember).ToString, _
                        e.Font, backBrush, itemStartX, e.Bounds.Y)
                End If
                'フォーカスの四角形を描画 
                e.DrawFocusRectangle()
            Finally
                ' The brush is disposed even when a draw call throws.
                If Not backBrush Is Nothing Then
                    backBrush.Dispose()
                End If
            End Try
        End If
    End Sub

End Class
