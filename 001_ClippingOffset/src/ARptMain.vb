<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ARptMain

    Inherits DataDynamics.ActiveReports.ActiveReport3

    '--- <<< 20130228 START >>> Topボタンで最初に戻る
    Private _istFrmMain As FrmMain
    '--- <<< 20130228 STOP >>> Topボタンで最初に戻る
    Private _inputData As Cls.ClsDataClipping
    ''' <summary>
    ''' These fields sit outside the designer region, so they are untouched when the designer
    ''' rewrites that region. Values kept here survive changes to the layout.
    ''' </summary>
    Private _calcData As Cls.ClsCalc
    Private _istDlgWait As dlgWait


#Region " Windows フォーム デザイナによって生成されたコード "

    ''' <summary>
    ''' Only the base report's disposal runs here. None of the fields declared in this class are
    ''' disposed by this override, so the objects they refer to are not released through this
    ''' report.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' The three sections are Private, so Handles clauses for their events can only live in this
    ''' class. The controls below are Friend, so other code in the same assembly can reach them.
    ''' </summary>
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    ''' <summary>
    ''' Every control is declared WithEvents, so a Handles clause in any other part of this partial
    ''' class may depend on its exact name. Renaming or removing one here means changing those
    ''' clauses and every other reference too, or the build fails.
    ''' </summary>
    Friend WithEvents txtMainTitle As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTime As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Line1 As DataDynamics.ActiveReports.Line
    Friend WithEvents txtPageNoAll As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPageNo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox136 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtChusyaku As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox15 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox16 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox17 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox18 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox19 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox20 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox21 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPlSyubetsu As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox23 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPlSize As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPlDanseikeisuu As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPlSenBoutyouKeisuu As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPlDanmenseki As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPlChokkei As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPlTaniWeight As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPlTension As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblPlSenBoutyouKeisuuBekijyou As DataDynamics.ActiveReports.Label
    Friend WithEvents TextBox1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Line2 As DataDynamics.ActiveReports.Line
    Friend WithEvents lblPlDanseikeisuuBekijyou As DataDynamics.ActiveReports.Label
    Friend WithEvents TextBox2 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPlDanseikeisuuTani As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox4 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox5 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox6 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox7 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPlTensionTani As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label2 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label3 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label4 As DataDynamics.ActiveReports.Label
    Friend WithEvents TextBox3 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox8 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox9 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox10 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox11 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox12 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox13 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox14 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox22 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTmax As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTempKouonki As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtWindPreKouonki As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTempTeionki As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtWindPreTeionki As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtSleetTeionki As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTmaxTani As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox31 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtWindPreKouonkiTani As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox33 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtWindPreTeionkiTani As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox35 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox36 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox37 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox38 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox39 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox40 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTempMin As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTempMax As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTempStep As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox44 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox45 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox46 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Line3 As DataDynamics.ActiveReports.Line
    Friend WithEvents TextBox47 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Line4 As DataDynamics.ActiveReports.Line
    Friend WithEvents TextBox48 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDelta As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox25 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtF1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox27 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox28 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox29 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox30 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtQh As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtQk As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox24 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtQl As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox26 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox32 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox34 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox41 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox42 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox43 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtSc As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtRinkaiTempKouonki As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtRinkaiTensionKouonki As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox52 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox53 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtRinkaiTensionKouonkiTani As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox55 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox56 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtRinkaiTempTeionki As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtRinkaiTensionTeionki As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox59 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtRinkaiTensionTeionkiTani As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Line5 As DataDynamics.ActiveReports.Line
    ''' <summary>
    ''' These two sub-report slots carry the longitudinal profile and the sag-tension results that
    ''' the printed report shows beneath the main figures.
    ''' </summary>
    Friend WithEvents sRptJyuudan As DataDynamics.ActiveReports.SubReport
    Friend WithEvents sRptChidoTensionCalcResult As DataDynamics.ActiveReports.SubReport
    Friend WithEvents TextBox49 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox50 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox51 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox54 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox57 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox58 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Line6 As DataDynamics.ActiveReports.Line

#End Region

End Class
