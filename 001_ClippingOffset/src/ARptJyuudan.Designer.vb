<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ARptJyuudan
    Inherits DataDynamics.ActiveReports.ActiveReport3

    'ActiveReport 実装クラスをクリーンアップするのに、 Dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Friend WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Friend WithEvents TextBox1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox2 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox3 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox4 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox5 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTettouNo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtNoToNo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtS As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtH As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtGaishi As DataDynamics.ActiveReports.TextBox

#Region "デザイナで設定するコントロール定義"
    'メモ: 以下のプロシージャは ActiveReports デザイナで必要です。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.TextBox1 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox2 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox3 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox4 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox5 = New DataDynamics.ActiveReports.TextBox
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.txtTettouNo = New DataDynamics.ActiveReports.TextBox
        Me.txtNoToNo = New DataDynamics.ActiveReports.TextBox
        Me.txtS = New DataDynamics.ActiveReports.TextBox
        Me.txtH = New DataDynamics.ActiveReports.TextBox
        Me.txtGaishi = New DataDynamics.ActiveReports.TextBox
        '
        'GroupHeader1
        '
        Me.TextBox1.Left = 0.0!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Text = "鉄塔"
        Me.TextBox1.Top = 0.0!
        Me.TextBox2.Left = 1.2!
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Text = "鉄塔～鉄塔"
        Me.TextBox2.Top = 0.0!
        Me.TextBox3.Left = 3.0!
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Text = "S[m]"
        Me.TextBox3.Top = 0.0!
        Me.TextBox4.Left = 4.0!
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Text = "H[m]"
        Me.TextBox4.Top = 0.0!
        Me.TextBox5.Left = 5.0!
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Text = "碍子"
        Me.TextBox5.Top = 0.0!
        Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.TextBox1, Me.TextBox2, Me.TextBox3, Me.TextBox4, Me.TextBox5})
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'Detail
        '
        Me.txtTettouNo.Left = 0.0!
        Me.txtTettouNo.Name = "txtTettouNo"
        Me.txtTettouNo.Text = ""
        Me.txtTettouNo.Top = 0.0!
        Me.txtNoToNo.Left = 1.2!
        Me.txtNoToNo.Name = "txtNoToNo"
        Me.txtNoToNo.Text = ""
        Me.txtNoToNo.Top = 0.0!
        Me.txtS.Left = 3.0!
        Me.txtS.Name = "txtS"
        Me.txtS.Text = ""
        Me.txtS.Top = 0.0!
        Me.txtH.Left = 4.0!
        Me.txtH.Name = "txtH"
        Me.txtH.Text = ""
        Me.txtH.Top = 0.0!
        Me.txtGaishi.Left = 5.0!
        Me.txtGaishi.Name = "txtGaishi"
        Me.txtGaishi.Text = ""
        Me.txtGaishi.Top = 0.0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtTettouNo, Me.txtNoToNo, Me.txtS, Me.txtH, Me.txtGaishi})
        Me.Detail.Name = "Detail"
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)

    End Sub

#End Region

End Class
