' Debug editor that shows the main form's tower line table in a grid and lets the user append the
' rows as they were when the form opened, renumber all rows, and commit the table's changes on
' close. The constructor takes the live table and snapshots it. Load binds the live table to the
' grid. The add button imports the snapshot back into the live table, the renumber button rewrites
' the numbering columns, and the grid's row events keep the tower count label current.
Option Strict On
Option Explicit On 

Imports Gslsn08.Win.Forms
<System.Diagnostics.Conditional("DEBUG")> _
Partial Public Class FrmSelectLineEditDebug
    ''' <summary>
    ''' Snapshot taken once in the constructor, so later grid edits never change what the add button
    ''' appends.
    ''' </summary>
    Private ReadOnly _dtKinsenDataSource As DataTable
    ''' <summary>画面の線路データ</summary>
    Private _dtKinsenData As DataTable
    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        InitializeComponent()
        _dtKinsenData = FrmMain.IstFrmMain.InputValueData.DtKinsen
        ' DataTable.Copy duplicates both schema and rows, giving an independent table.
        _dtKinsenDataSource = _dtKinsenData.Copy
    End Sub

#Region "コントロールイベント"

    Private Sub FrmSelectLineEditDebug_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Accepts all pending edits so that every row state is Unchanged once the form closes.
        Me._dtKinsenData.AcceptChanges()
    End Sub

    ''' <summary>フォームロード</summary>
    ''' <remarks></remarks>
    Private Sub FrmSelectLineEditDebug_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Each column named below must exist in the bound table, because Columns(name) finds
        ' nothing for an unknown name.
        dgvLine.DataSource = Me._dtKinsenData
        Me.dgvLine.Columns("No").Width = 30
        Me.dgvLine.Columns("鉄塔番号").Width = 50
        Me.dgvLine.Columns("L1(ｍ)").Width = 33
        Me.dgvLine.Columns("L2(ｍ)").Width = 33
        Me.dgvLine.Columns("L3(ｍ)").Width = 33
        Me.dgvLine.Columns("L4(ｍ)").Width = 33
        Me.dgvLine.Columns("L5(ｍ)").Width = 33
        Me.dgvLine.Columns("L6(ｍ)").Width = 33
        Me.dgvLine.Columns("L7(ｍ)").Width = 33
        Me.dgvLine.Columns("e(ｍ)").Width = 30
        Me.dgvLine.Columns("B1(ｍ)").Width = 30
        Me.dgvLine.Columns("B2(ｍ)").Width = 30
        Me.dgvLine.Columns("B3(ｍ)").Width = 30
        Me.dgvLine.Columns("碍子0K_1T").Width = 20
        Me.dgvLine.Columns("θ(°)").Width = 25
        Me.dgvLine.Columns("θ(’)").Width = 25
        Me.dgvLine.Columns("カーブ").Width = 20
        Me.dgvLine.Columns("I1(kg)").Width = 45
        Me.dgvLine.Columns("I2(kg)").Width = 45
        Me.dgvLine.Columns("鉄塔～鉄塔").Width = 90
        Me.dgvLine.Columns("S(ｍ)").Width = 50
        Me.dgvLine.Columns("H(ｍ)").Width = 50
        Me.dgvLine.Columns("ControlCode").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
    End Sub

    ''' <summary>選択線路鉄塔の追加ボタンクリック</summary>
    ''' <remarks>追加だけ可能(修正含む)</remarks>
    Private Sub btnSelectLineAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectLineAdd.Click
        For intCt As Integer = 0 To _dtKinsenDataSource.Rows.Count - 1
            ' ImportRow appends a copy of each snapshot row, keeping its values, after the rows
            ' already in the table.
            Me._dtKinsenData.ImportRow(Me._dtKinsenDataSource.Rows(intCt))
            ' Only the first appended row takes H and S from the row just before it, which was the
            ' last row before the import; this needs at least one row to be there already.
            If intCt = 0 Then                       '★20090528 -
                Me._dtKinsenData.Rows(Me._dtKinsenData.Rows.Count - 1).Item("H(ｍ)") = _
                    Me._dtKinsenData.Rows(Me._dtKinsenData.Rows.Count - 2).Item("H(ｍ)")
                Me._dtKinsenData.Rows(Me._dtKinsenData.Rows.Count - 1).Item("S(ｍ)") = _
                    Me._dtKinsenData.Rows(Me._dtKinsenData.Rows.Count - 2).Item("S(ｍ)")
            End If                                                  '★20090528 -
        Next
        Me._dtKinsenData.AcceptChanges()
    End Sub

    ''' <summary>連番チェックボタンクリク</summary>
    ''' <remarks>行を追加もしくは入れなおした場合用</remarks>
    Private Sub btnTettouReName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTettouReName.Click
        ' Committing first removes rows marked deleted, so the indices below cover only rows that
        ' still exist.
        Me._dtKinsenData.AcceptChanges()
        For intCt As Integer = 0 To _dtKinsenData.Rows.Count - 1
            Me._dtKinsenData.Rows(intCt).Item("No") = intCt + 1
            ' Example: index 2 gets No 3 and tower number "000003".
            Me._dtKinsenData.Rows(intCt).Item("鉄塔番号") = (intCt + 1).ToString.PadLeft(6, "0"c)
            ' Row 0 has no previous tower, so its span value stays as it is; index 2 gets
            ' "000002～000003".
            If intCt <> 0 Then
                Me._dtKinsenData.Rows(intCt).Item("鉄塔～鉄塔") = _
                    intCt.ToString.PadLeft(6, "0"c) & "～" & (intCt + 1).ToString.PadLeft(6, "0"c)
            End If
        Next
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub dgvLine_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles dgvLine.RowsAdded
        ' The label counts rows in the bound table, not grid rows.
        Me.lblTettouCount.Text = "総鉄塔数:" & Me._dtKinsenData.Rows.Count.ToString & "基"
    End Sub

    Private Sub dgvLine_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles dgvLine.RowsRemoved
        Me.lblTettouCount.Text = "総鉄塔数:" & Me._dtKinsenData.Rows.Count.ToString & "基"
    End Sub

#End Region

End Class
