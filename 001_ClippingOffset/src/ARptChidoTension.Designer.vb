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

#Region "デザイナで設定するコントロール定義"
    'メモ: 以下のプロシージャは ActiveReports デザイナで必要です。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.TextBox47 = New DataDynamics.ActiveReports.TextBox
        Me.txtHeader1 = New DataDynamics.ActiveReports.TextBox
        Me.txtHeader2 = New DataDynamics.ActiveReports.TextBox
        Me.Line4 = New DataDynamics.ActiveReports.Line
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.TextBox1 = New DataDynamics.ActiveReports.TextBox
        Me.txtKeikanNo = New DataDynamics.ActiveReports.TextBox
        Me.txtS = New DataDynamics.ActiveReports.TextBox
        Me.txtH = New DataDynamics.ActiveReports.TextBox
        Me.txtSr = New DataDynamics.ActiveReports.TextBox
        Me.ClippingTopNumberText = New DataDynamics.ActiveReports.TextBox
        Me.TextBox6 = New DataDynamics.ActiveReports.TextBox
        Me.txtTemp01 = New DataDynamics.ActiveReports.TextBox
        Me.txtTemp02 = New DataDynamics.ActiveReports.TextBox
        Me.txtTemp03 = New DataDynamics.ActiveReports.TextBox
        Me.txtTemp04 = New DataDynamics.ActiveReports.TextBox
        Me.txtTemp05 = New DataDynamics.ActiveReports.TextBox
        Me.txtTemp06 = New DataDynamics.ActiveReports.TextBox
        Me.txtTemp07 = New DataDynamics.ActiveReports.TextBox
        Me.txtTemp08 = New DataDynamics.ActiveReports.TextBox
        Me.txtTemp09 = New DataDynamics.ActiveReports.TextBox
        Me.txtTemp10 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox14 = New DataDynamics.ActiveReports.TextBox
        Me.txtD01 = New DataDynamics.ActiveReports.TextBox
        Me.txtD02 = New DataDynamics.ActiveReports.TextBox
        Me.txtD03 = New DataDynamics.ActiveReports.TextBox
        Me.txtD04 = New DataDynamics.ActiveReports.TextBox
        Me.txtD05 = New DataDynamics.ActiveReports.TextBox
        Me.txtD06 = New DataDynamics.ActiveReports.TextBox
        Me.txtD07 = New DataDynamics.ActiveReports.TextBox
        Me.txtD08 = New DataDynamics.ActiveReports.TextBox
        Me.txtD09 = New DataDynamics.ActiveReports.TextBox
        Me.txtD10 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox25 = New DataDynamics.ActiveReports.TextBox
        Me.txtT01 = New DataDynamics.ActiveReports.TextBox
        Me.txtT02 = New DataDynamics.ActiveReports.TextBox
        Me.txtT03 = New DataDynamics.ActiveReports.TextBox
        Me.txtT04 = New DataDynamics.ActiveReports.TextBox
        Me.txtT05 = New DataDynamics.ActiveReports.TextBox
        Me.txtT06 = New DataDynamics.ActiveReports.TextBox
        Me.txtT07 = New DataDynamics.ActiveReports.TextBox
        Me.txtT08 = New DataDynamics.ActiveReports.TextBox
        Me.txtT09 = New DataDynamics.ActiveReports.TextBox
        Me.txtT10 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox36 = New DataDynamics.ActiveReports.TextBox
        Me.txtDk01 = New DataDynamics.ActiveReports.TextBox
        Me.txtDk02 = New DataDynamics.ActiveReports.TextBox
        Me.txtDk03 = New DataDynamics.ActiveReports.TextBox
        Me.txtDk04 = New DataDynamics.ActiveReports.TextBox
        Me.txtDk05 = New DataDynamics.ActiveReports.TextBox
        Me.txtDk06 = New DataDynamics.ActiveReports.TextBox
        Me.txtDk07 = New DataDynamics.ActiveReports.TextBox
        Me.txtDk08 = New DataDynamics.ActiveReports.TextBox
        Me.txtDk09 = New DataDynamics.ActiveReports.TextBox
        Me.txtDk10 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox48 = New DataDynamics.ActiveReports.TextBox
        Me.txtTk01 = New DataDynamics.ActiveReports.TextBox
        Me.txtTk02 = New DataDynamics.ActiveReports.TextBox
        Me.txtTk03 = New DataDynamics.ActiveReports.TextBox
        Me.txtTk04 = New DataDynamics.ActiveReports.TextBox
        Me.txtTk05 = New DataDynamics.ActiveReports.TextBox
        Me.txtTk06 = New DataDynamics.ActiveReports.TextBox
        Me.txtTk07 = New DataDynamics.ActiveReports.TextBox
        Me.txtTk08 = New DataDynamics.ActiveReports.TextBox
        Me.txtTk09 = New DataDynamics.ActiveReports.TextBox
        Me.txtTk10 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox59 = New DataDynamics.ActiveReports.TextBox
        Me.txtClp01 = New DataDynamics.ActiveReports.TextBox
        Me.txtClp02 = New DataDynamics.ActiveReports.TextBox
        Me.txtClp03 = New DataDynamics.ActiveReports.TextBox
        Me.txtClp04 = New DataDynamics.ActiveReports.TextBox
        Me.txtClp05 = New DataDynamics.ActiveReports.TextBox
        Me.txtClp06 = New DataDynamics.ActiveReports.TextBox
        Me.txtClp07 = New DataDynamics.ActiveReports.TextBox
        Me.txtClp08 = New DataDynamics.ActiveReports.TextBox
        Me.txtClp09 = New DataDynamics.ActiveReports.TextBox
        Me.txtClp10 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox2 = New DataDynamics.ActiveReports.TextBox
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        '
        'GroupHeader1
        '
        Me.TextBox47.Left = 0.0!
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.Text = "弛度・張力・クリッピングオフセット計算結果"
        Me.TextBox47.Top = 0.0!
        Me.txtHeader1.Left = 0.0!
        Me.txtHeader1.Name = "txtHeader1"
        Me.txtHeader1.Text = "D：架線弛度[m]　T：架線張力[@@@]　Dk：緊線弛度[m]　Tk：緊線張力[@@@]"
        Me.txtHeader1.Top = 0.2!
        Me.txtHeader2.Left = 0.0!
        Me.txtHeader2.Name = "txtHeader2"
        Me.txtHeader2.Text = "CLP：クリッピングオフセット[m]　SR：等価径間"
        Me.txtHeader2.Top = 0.4!
        Me.Line4.Left = 0.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.6!
        Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.TextBox47, Me.txtHeader1, Me.txtHeader2, Me.Line4})
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'Detail
        '
        Me.TextBox1.Left = 0.0!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Text = "径間"
        Me.TextBox1.Top = 0.0!
        Me.txtKeikanNo.Left = 0.6!
        Me.txtKeikanNo.Name = "txtKeikanNo"
        Me.txtKeikanNo.Text = ""
        Me.txtKeikanNo.Top = 0.0!
        Me.txtS.Left = 1.8!
        Me.txtS.Name = "txtS"
        Me.txtS.Text = ""
        Me.txtS.Top = 0.0!
        Me.txtH.Left = 3.0!
        Me.txtH.Name = "txtH"
        Me.txtH.Text = ""
        Me.txtH.Top = 0.0!
        Me.txtSr.Left = 4.2!
        Me.txtSr.Name = "txtSr"
        Me.txtSr.Text = ""
        Me.txtSr.Top = 0.0!
        Me.ClippingTopNumberText.Left = 5.4!
        Me.ClippingTopNumberText.Name = "ClippingTopNumberText"
        Me.ClippingTopNumberText.Text = ""
        Me.ClippingTopNumberText.Top = 0.0!
        Me.TextBox6.Left = 0.0!
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Text = "温度[℃]"
        Me.TextBox6.Top = 0.2!
        Me.txtTemp01.Left = 1.2!
        Me.txtTemp01.Name = "txtTemp01"
        Me.txtTemp01.Text = ""
        Me.txtTemp01.Top = 0.2!
        Me.txtTemp02.Left = 2.1!
        Me.txtTemp02.Name = "txtTemp02"
        Me.txtTemp02.Text = ""
        Me.txtTemp02.Top = 0.2!
        Me.txtTemp03.Left = 3.0!
        Me.txtTemp03.Name = "txtTemp03"
        Me.txtTemp03.Text = ""
        Me.txtTemp03.Top = 0.2!
        Me.txtTemp04.Left = 3.9!
        Me.txtTemp04.Name = "txtTemp04"
        Me.txtTemp04.Text = ""
        Me.txtTemp04.Top = 0.2!
        Me.txtTemp05.Left = 4.8!
        Me.txtTemp05.Name = "txtTemp05"
        Me.txtTemp05.Text = ""
        Me.txtTemp05.Top = 0.2!
        Me.txtTemp06.Left = 5.7!
        Me.txtTemp06.Name = "txtTemp06"
        Me.txtTemp06.Text = ""
        Me.txtTemp06.Top = 0.2!
        Me.txtTemp07.Left = 6.6!
        Me.txtTemp07.Name = "txtTemp07"
        Me.txtTemp07.Text = ""
        Me.txtTemp07.Top = 0.2!
        Me.txtTemp08.Left = 7.5!
        Me.txtTemp08.Name = "txtTemp08"
        Me.txtTemp08.Text = ""
        Me.txtTemp08.Top = 0.2!
        Me.txtTemp09.Left = 8.4!
        Me.txtTemp09.Name = "txtTemp09"
        Me.txtTemp09.Text = ""
        Me.txtTemp09.Top = 0.2!
        Me.txtTemp10.Left = 9.3!
        Me.txtTemp10.Name = "txtTemp10"
        Me.txtTemp10.Text = ""
        Me.txtTemp10.Top = 0.2!
        Me.TextBox14.Left = 0.0!
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Text = "D"
        Me.TextBox14.Top = 0.4!
        Me.txtD01.Left = 1.2!
        Me.txtD01.Name = "txtD01"
        Me.txtD01.Text = ""
        Me.txtD01.Top = 0.4!
        Me.txtD02.Left = 2.1!
        Me.txtD02.Name = "txtD02"
        Me.txtD02.Text = ""
        Me.txtD02.Top = 0.4!
        Me.txtD03.Left = 3.0!
        Me.txtD03.Name = "txtD03"
        Me.txtD03.Text = ""
        Me.txtD03.Top = 0.4!
        Me.txtD04.Left = 3.9!
        Me.txtD04.Name = "txtD04"
        Me.txtD04.Text = ""
        Me.txtD04.Top = 0.4!
        Me.txtD05.Left = 4.8!
        Me.txtD05.Name = "txtD05"
        Me.txtD05.Text = ""
        Me.txtD05.Top = 0.4!
        Me.txtD06.Left = 5.7!
        Me.txtD06.Name = "txtD06"
        Me.txtD06.Text = ""
        Me.txtD06.Top = 0.4!
        Me.txtD07.Left = 6.6!
        Me.txtD07.Name = "txtD07"
        Me.txtD07.Text = ""
        Me.txtD07.Top = 0.4!
        Me.txtD08.Left = 7.5!
        Me.txtD08.Name = "txtD08"
        Me.txtD08.Text = ""
        Me.txtD08.Top = 0.4!
        Me.txtD09.Left = 8.4!
        Me.txtD09.Name = "txtD09"
        Me.txtD09.Text = ""
        Me.txtD09.Top = 0.4!
        Me.txtD10.Left = 9.3!
        Me.txtD10.Name = "txtD10"
        Me.txtD10.Text = ""
        Me.txtD10.Top = 0.4!
        Me.TextBox25.Left = 0.0!
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Text = "T"
        Me.TextBox25.Top = 0.6!
        Me.txtT01.Left = 1.2!
        Me.txtT01.Name = "txtT01"
        Me.txtT01.Text = ""
        Me.txtT01.Top = 0.6!
        Me.txtT02.Left = 2.1!
        Me.txtT02.Name = "txtT02"
        Me.txtT02.Text = ""
        Me.txtT02.Top = 0.6!
        Me.txtT03.Left = 3.0!
        Me.txtT03.Name = "txtT03"
        Me.txtT03.Text = ""
        Me.txtT03.Top = 0.6!
        Me.txtT04.Left = 3.9!
        Me.txtT04.Name = "txtT04"
        Me.txtT04.Text = ""
        Me.txtT04.Top = 0.6!
        Me.txtT05.Left = 4.8!
        Me.txtT05.Name = "txtT05"
        Me.txtT05.Text = ""
        Me.txtT05.Top = 0.6!
        Me.txtT06.Left = 5.7!
        Me.txtT06.Name = "txtT06"
        Me.txtT06.Text = ""
        Me.txtT06.Top = 0.6!
        Me.txtT07.Left = 6.6!
        Me.txtT07.Name = "txtT07"
        Me.txtT07.Text = ""
        Me.txtT07.Top = 0.6!
        Me.txtT08.Left = 7.5!
        Me.txtT08.Name = "txtT08"
        Me.txtT08.Text = ""
        Me.txtT08.Top = 0.6!
        Me.txtT09.Left = 8.4!
        Me.txtT09.Name = "txtT09"
        Me.txtT09.Text = ""
        Me.txtT09.Top = 0.6!
        Me.txtT10.Left = 9.3!
        Me.txtT10.Name = "txtT10"
        Me.txtT10.Text = ""
        Me.txtT10.Top = 0.6!
        Me.TextBox36.Left = 0.0!
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Text = "Dk"
        Me.TextBox36.Top = 0.8!
        Me.txtDk01.Left = 1.2!
        Me.txtDk01.Name = "txtDk01"
        Me.txtDk01.Text = ""
        Me.txtDk01.Top = 0.8!
        Me.txtDk02.Left = 2.1!
        Me.txtDk02.Name = "txtDk02"
        Me.txtDk02.Text = ""
        Me.txtDk02.Top = 0.8!
        Me.txtDk03.Left = 3.0!
        Me.txtDk03.Name = "txtDk03"
        Me.txtDk03.Text = ""
        Me.txtDk03.Top = 0.8!
        Me.txtDk04.Left = 3.9!
        Me.txtDk04.Name = "txtDk04"
        Me.txtDk04.Text = ""
        Me.txtDk04.Top = 0.8!
        Me.txtDk05.Left = 4.8!
        Me.txtDk05.Name = "txtDk05"
        Me.txtDk05.Text = ""
        Me.txtDk05.Top = 0.8!
        Me.txtDk06.Left = 5.7!
        Me.txtDk06.Name = "txtDk06"
        Me.txtDk06.Text = ""
        Me.txtDk06.Top = 0.8!
        Me.txtDk07.Left = 6.6!
        Me.txtDk07.Name = "txtDk07"
        Me.txtDk07.Text = ""
        Me.txtDk07.Top = 0.8!
        Me.txtDk08.Left = 7.5!
        Me.txtDk08.Name = "txtDk08"
        Me.txtDk08.Text = ""
        Me.txtDk08.Top = 0.8!
        Me.txtDk09.Left = 8.4!
        Me.txtDk09.Name = "txtDk09"
        Me.txtDk09.Text = ""
        Me.txtDk09.Top = 0.8!
        Me.txtDk10.Left = 9.3!
        Me.txtDk10.Name = "txtDk10"
        Me.txtDk10.Text = ""
        Me.txtDk10.Top = 0.8!
        Me.TextBox48.Left = 0.0!
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.Text = "Tk"
        Me.TextBox48.Top = 1.0!
        Me.txtTk01.Left = 1.2!
        Me.txtTk01.Name = "txtTk01"
        Me.txtTk01.Text = ""
        Me.txtTk01.Top = 1.0!
        Me.txtTk02.Left = 2.1!
        Me.txtTk02.Name = "txtTk02"
        Me.txtTk02.Text = ""
        Me.txtTk02.Top = 1.0!
        Me.txtTk03.Left = 3.0!
        Me.txtTk03.Name = "txtTk03"
        Me.txtTk03.Text = ""
        Me.txtTk03.Top = 1.0!
        Me.txtTk04.Left = 3.9!
        Me.txtTk04.Name = "txtTk04"
        Me.txtTk04.Text = ""
        Me.txtTk04.Top = 1.0!
        Me.txtTk05.Left = 4.8!
        Me.txtTk05.Name = "txtTk05"
        Me.txtTk05.Text = ""
        Me.txtTk05.Top = 1.0!
        Me.txtTk06.Left = 5.7!
        Me.txtTk06.Name = "txtTk06"
        Me.txtTk06.Text = ""
        Me.txtTk06.Top = 1.0!
        Me.txtTk07.Left = 6.6!
        Me.txtTk07.Name = "txtTk07"
        Me.txtTk07.Text = ""
        Me.txtTk07.Top = 1.0!
        Me.txtTk08.Left = 7.5!
        Me.txtTk08.Name = "txtTk08"
        Me.txtTk08.Text = ""
        Me.txtTk08.Top = 1.0!
        Me.txtTk09.Left = 8.4!
        Me.txtTk09.Name = "txtTk09"
        Me.txtTk09.Text = ""
        Me.txtTk09.Top = 1.0!
        Me.txtTk10.Left = 9.3!
        Me.txtTk10.Name = "txtTk10"
        Me.txtTk10.Text = ""
        Me.txtTk10.Top = 1.0!
        Me.TextBox59.Left = 0.0!
        Me.TextBox59.Name = "TextBox59"
        Me.TextBox59.Text = "CLP"
        Me.TextBox59.Top = 1.2!
        Me.txtClp01.Left = 1.2!
        Me.txtClp01.Name = "txtClp01"
        Me.txtClp01.Text = ""
        Me.txtClp01.Top = 1.2!
        Me.txtClp02.Left = 2.1!
        Me.txtClp02.Name = "txtClp02"
        Me.txtClp02.Text = ""
        Me.txtClp02.Top = 1.2!
        Me.txtClp03.Left = 3.0!
        Me.txtClp03.Name = "txtClp03"
        Me.txtClp03.Text = ""
        Me.txtClp03.Top = 1.2!
        Me.txtClp04.Left = 3.9!
        Me.txtClp04.Name = "txtClp04"
        Me.txtClp04.Text = ""
        Me.txtClp04.Top = 1.2!
        Me.txtClp05.Left = 4.8!
        Me.txtClp05.Name = "txtClp05"
        Me.txtClp05.Text = ""
        Me.txtClp05.Top = 1.2!
        Me.txtClp06.Left = 5.7!
        Me.txtClp06.Name = "txtClp06"
        Me.txtClp06.Text = ""
        Me.txtClp06.Top = 1.2!
        Me.txtClp07.Left = 6.6!
        Me.txtClp07.Name = "txtClp07"
        Me.txtClp07.Text = ""
        Me.txtClp07.Top = 1.2!
        Me.txtClp08.Left = 7.5!
        Me.txtClp08.Name = "txtClp08"
        Me.txtClp08.Text = ""
        Me.txtClp08.Top = 1.2!
        Me.txtClp09.Left = 8.4!
        Me.txtClp09.Name = "txtClp09"
        Me.txtClp09.Text = ""
        Me.txtClp09.Top = 1.2!
        Me.txtClp10.Left = 9.3!
        Me.txtClp10.Name = "txtClp10"
        Me.txtClp10.Text = ""
        Me.txtClp10.Top = 1.2!
        Me.TextBox2.Left = 0.0!
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Text = ""
        Me.TextBox2.Top = 1.4!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.TextBox1, Me.txtKeikanNo, Me.txtS, Me.txtH, Me.txtSr, Me.ClippingTopNumberText, Me.TextBox6, Me.txtTemp01, Me.txtTemp02, Me.txtTemp03, Me.txtTemp04, Me.txtTemp05, Me.txtTemp06, Me.txtTemp07, Me.txtTemp08, Me.txtTemp09, Me.txtTemp10, Me.TextBox14, Me.txtD01, Me.txtD02, Me.txtD03, Me.txtD04, Me.txtD05, Me.txtD06, Me.txtD07, Me.txtD08, Me.txtD09, Me.txtD10, Me.TextBox25, Me.txtT01, Me.txtT02, Me.txtT03, Me.txtT04, Me.txtT05, Me.txtT06, Me.txtT07, Me.txtT08, Me.txtT09, Me.txtT10, Me.TextBox36, Me.txtDk01, Me.txtDk02, Me.txtDk03, Me.txtDk04, Me.txtDk05, Me.txtDk06, Me.txtDk07, Me.txtDk08, Me.txtDk09, Me.txtDk10, Me.TextBox48, Me.txtTk01, Me.txtTk02, Me.txtTk03, Me.txtTk04, Me.txtTk05, Me.txtTk06, Me.txtTk07, Me.txtTk08, Me.txtTk09, Me.txtTk10, Me.TextBox59, Me.txtClp01, Me.txtClp02, Me.txtClp03, Me.txtClp04, Me.txtClp05, Me.txtClp06, Me.txtClp07, Me.txtClp08, Me.txtClp09, Me.txtClp10, Me.TextBox2})
        Me.Detail.Name = "Detail"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Name = "GroupFooter1"
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)

    End Sub

#End Region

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
