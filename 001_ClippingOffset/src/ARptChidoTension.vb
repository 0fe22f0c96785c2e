<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ARptChidoTension
    Inherits DataDynamics.ActiveReports.ActiveReport3

    'ActiveReport 実装クラスをクリーンアップするのに、 Dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The override only forwards to the base class, so nothing this class holds is released
        ' here. That includes the wait dialog and the six data tables. Anything added later that
        ' needs disposing must be released before this call.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Detail is Private while the other sections and text boxes are Friend, so only code inside
    ''' this class can reach the detail section. WithEvents lets Handles clauses bind to each
    ''' control's events.
    ''' </summary>
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Friend WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Friend WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Friend WithEvents TextBox47 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Line4 As DataDynamics.ActiveReports.Line
    Friend WithEvents txtHeader2 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtHeader1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtKeikanNo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtS As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtH As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtSr As DataDynamics.ActiveReports.TextBox
    Friend WithEvents ClippingTopNumberText As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox6 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox2 As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' The temperature boxes run from 01 to 10, and each series below (txtD, txtT, txtDk, txtTk,
    ''' txtClp) uses the same suffixes. When adding or removing a column, change every series
    ''' together so the suffixes stay matched.
    ''' </summary>
    Friend WithEvents txtTemp01 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTemp02 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTemp03 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTemp04 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTemp05 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTemp06 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTemp07 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTemp08 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTemp09 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTemp10 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox14 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtD01 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtD02 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtD03 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtD04 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtD05 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtD06 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtD07 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtD08 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtD09 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtD10 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox25 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtT01 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtT02 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtT03 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtT04 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtT05 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtT06 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtT07 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtT08 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtT09 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtT10 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox36 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDk01 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDk02 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDk03 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDk04 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDk05 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDk06 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDk07 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDk08 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDk09 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDk10 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox48 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTk01 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTk02 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTk03 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTk04 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTk05 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTk06 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTk07 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTk08 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTk09 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTk10 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox59 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtClp01 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtClp02 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtClp03 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtClp04 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtClp05 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtClp06 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtClp07 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtClp08 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtClp09 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtClp10 As DataDynamics.ActiveReports.TextBox

#Region "変数定義"

    ''' <summary>
    ''' This is Nothing until assigned, so code that shows or closes the dialog must check for that
    ''' first.
    ''' </summary>
    Private _istDlgWait As dlgWait

    Private _calcData As Cls.ClsCalc

    ''' <summary>
    ''' These six tables are reference fields that start as Nothing. They must be assigned before
    ''' any code reads rows from them, or that code throws a NullReferenceException.
    ''' </summary>
    Private _dtKeikanData As DataTable
    Private _dtGasenChido As DataTable
    Private _dtGasenTension As DataTable
    Private _dtKinsenChido As DataTable
    Private _dtKinsenTension As DataTable
    Private _dtClippingOffset As DataTable

    'データセットの件数
    Private _tempCount As Integer

    'DB取得データ件数（ページカウント判定用）

#End Region

End Class
