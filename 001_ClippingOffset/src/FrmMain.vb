Imports Cls
Imports Cls.ClsCH
Imports PLCMessage
Imports DMKinsenSekou
Imports DMPowerLine
Imports gshsck
Imports Gslsn08.Sys
Imports Gslsn08.Win.Forms

Public Class FrmMain

#Region "変数"

    ''' <summary>
    ''' Debug-only test tables read by btnDebug2_Click; the selection table is created lazily as an
    ''' empty clone of the all-rows table's schema on first use and only cleared on later clicks.
    ''' </summary>
    Private debug_dtKinsenMasterTest As DataTable

    Private debug_dtKinsenAllTest As DataTable

    Private debug_dtKinsenSelectTest As DataTable

    ''' <summary>
    ''' True only while FrmMain_Load runs; rdoTaniK01_Click passes Not _flagLoading as TaniTrans's
    ''' dialog flag, so a unit switch raised during loading skips the confirmation prompt.
    ''' </summary>
    Private _flagLoading As Boolean = False

    ''' <summary>
    ''' Line master, all tower rows and power-line rows, first taken from ClsDB in the constructor
    ''' and replaced by KinsenMainte or PowerLineMainte after a maintenance form returns Yes; the
    ''' combo boxes bind to them and InputDataCollect hands them to ClsDataClipping.
    ''' </summary>
    Private _dtKinsenMaster As DataTable

    Private _dtKinsenAll As DataTable

    Private _dtPowerLine As DataTable

    ''' <summary>
    ''' Filled by cmbLineSelect.LineState from the master and all-rows tables each time
    ''' CmbKinsenSettings rebuilds the line combo.
    ''' </summary>
    Private _lineState() As Boolean

    ''' <summary>
    ''' Set to the instance in the constructor, so the shared IstFrmMain property returns the most
    ''' recently constructed main form to other forms.
    ''' </summary>
    Private Shared _IstFrmMain As FrmMain

    ''' <summary>
    ''' Stays empty until OpenFile succeeds, then holds the full path of the .clp file that was
    ''' loaded.
    ''' </summary>
    Private _LoadFilePath As String = ""

    ''' <summary>
    ''' Snapshot of the inputs: rebuilt by every InputDataCollect or replaced by the object read in
    ''' OpenFile, and read by Save, CheckLine and CalcStart.
    ''' </summary>
    Private _InputValueData As ClsDataClipping

    ''' <summary>
    ''' Assigned by CalcStart after each calculation run, whether or not it completed.
    ''' </summary>
    Private _IstCalcData As ClsCalc

    Private ReadOnly _FormTitle As String

#End Region

#Region "プロパティ"

    ''' <summary>
    ''' Shared access point to the form instance stored by the constructor; Nothing until a FrmMain
    ''' has been constructed.
    ''' </summary>
    Public Shared ReadOnly Property IstFrmMain() As FrmMain
        Get
            Return _IstFrmMain
        End Get
    End Property

    Public ReadOnly Property LoadFilePath() As String
        Get
            Return _LoadFilePath
        End Get
    End Property

    Public ReadOnly Property InputValueData() As ClsDataClipping
        Get
            Return _InputValueData
        End Get
    End Property


    ''' <summary>
    ''' Exposes the ClsCalc of the last run, so other forms can reach the results through
    ''' IstFrmMain.IstCalcData.
    ''' </summary>
    Public ReadOnly Property IstCalcData() As ClsCalc
        Get
            Return _IstCalcData
        End Get
    End Property

    ''' <summary>
    ''' True when the SI (kN) input system is selected, False for CGS (kgf).
    ''' </summary>
    Public ReadOnly Property IsInputTani() As Boolean
        Get
            Return rdoSi.Checked
        End Get
    End Property

    ''' <summary>
    ''' Print unit choice; CalcStart passes this same radio state to ClsCalc.
    ''' </summary>
    Public ReadOnly Property IsPrintTani() As Boolean
        Get
            Return rdoPrintSi.Checked
        End Get
    End Property

    Private ReadOnly Property FormTitle() As String
        Get
            Return _FormTitle
        End Get
    End Property

#End Region

#Region "コンストラクタ"
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' The form cannot run unless a FrmHsck instance already exists; otherwise Opacity 0 keeps
        ' the form unseen while Environment.Exit ends the process with code 1 before any data is
        ' loaded.
        If FrmHsck.IstFrmHaspCheck Is Nothing Then
            Me.Opacity = 0
            System.Environment.Exit(1)
        End If

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        '作成した本フォームのインスタンスを格納
        _IstFrmMain = Me

        ' Applies the persisted unit system before the combos are filled; TaniSettings also clears
        ' the tension and wind-pressure boxes and sets the radio Tags that rdoTaniK01_Click relies
        ' on.
        TaniSettings(cfgClippingOffset.Default.InputTani)

        ' The tables must be assigned before CmbKinsenSettings and CmbPowerLineSettings, which
        ' bind the combos to these fields.
        _dtKinsenMaster = ClsDB.DtMaster
        _dtKinsenAll = ClsDB.DtKinsen
        _dtPowerLine = ClsDB.DtPowerLine

        CmbKinsenSettings()

        CmbPowerLineSettings()

    End Sub

#End Region

#Region "イベント"

    Private Sub FrmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        _flagLoading = True

        ' Restores the position written by FrmMain_FormClosing; on the very first run, before any
        ' close has set the flag, the form is centred instead.
        If My.Settings.FrmMainLocationSave Then
            Me.Location = My.Settings.FrmMainLocation
        Else
            Me.StartPosition = FormStartPosition.CenterScreen
        End If

        _flagLoading = False

    End Sub

    Private Sub FrmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' Only a close started by the user asks for confirmation and can be cancelled; every other
        ' close reason falls straight through to saving settings.
        Select Case (e.CloseReason)
            Case Windows.Forms.CloseReason.UserClosing
                Dim answer As DialogResult = Share.MSG_ProgramExit()

                If answer = Windows.Forms.DialogResult.No Then
                    e.Cancel = True
                    Exit Sub
                End If
            Case Else

        End Select

        ' When the form is minimized or maximized, RestoreBounds gives its normal-state position,
        ' so the next start is not placed at the maximized or minimized coordinates.
        My.Settings.FrmMainLocationSave = True
        My.Settings.FrmMainLocation = If(Me.WindowState = FormWindowState.Normal, Me.Location, Me.RestoreBounds.Location)

        My.Settings.Save()

        ' Calculation settings are written on exit only when auto-save is on; otherwise only the
        ' explicit save menu item in tspToolMenu_Click persists them.
        If My.Settings.AutoSave Then
            cfgClippingOffset.Default.Save()
        End If

    End Sub

    Private Sub FrmMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Lets the Enter key move focus between input controls through EnterFocus.
        EnterFocus(sender, e)

    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        Print()

    End Sub

    Private Sub btnPreDataImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreDataImport.Click

        OpenData()

    End Sub

    <Conditional("DEBUG")> _
    Private Sub btnDebug1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDebug1.Click

        ' Writes the current inputs to clipping.dat in the startup folder, the same file OpenData
        ' reads.
        SaveData()

    End Sub

    <Conditional("DEBUG")> _
    Private Sub btnDebug2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDebug2.Click

        DirectCast(sender, Button).Text = "DtSelect"

        ' Takes the ControlCode of the first master row and selects that line's rows ordered by
        ' [No]; doubling single quotes keeps a code containing an apostrophe a valid filter
        ' literal.
        Dim line As String = debug_dtKinsenMasterTest.Rows(0)("ControlCode").ToString
        Dim drs As DataRow() = debug_dtKinsenAllTest.Select("ControlCode = '" & line.Replace("'", "''") & "'", "[No] ASC")

        If debug_dtKinsenSelectTest Is Nothing Then
            debug_dtKinsenSelectTest = debug_dtKinsenAllTest.Clone
        Else
            debug_dtKinsenSelectTest.Clear()
        End If

        For i As Integer = 0 To drs.Length - 1
            debug_dtKinsenSelectTest.ImportRow(drs(i))
        Next

        ' Stop breaks into the debugger so the filled selection table can be inspected.
        Stop

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

        Me.Close()

    End Sub

    Private Sub btnPreDataImport_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreDataImport.Enter

        HelpPreDataImport()

    End Sub


    Private Sub btnPreDataImport_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreDataImport.MouseEnter

        HelpPreDataImport()

    End Sub

    Private Sub cmbLineSelect_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLineSelect.Enter

        Dim cmb As ComboBox = CType(sender, ComboBox)
        HelpLineSelect(cmb)

    End Sub

    Private Sub cmbPowerLine_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPowerLine.Enter

        Dim cmb As ComboBox = CType(sender, ComboBox)
        HelpSekkeiJyouken(cmb)

    End Sub

    ''' <summary>
    ''' Delete is swallowed here and every typed character is swallowed in the KeyPress handler
    ''' below, so both combos can only change through their drop-down lists.
    ''' </summary>
    Private Sub cmbPowerLine_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPowerLine.KeyDown, cmbLineSelect.KeyDown

        If e.KeyCode = Keys.Delete Then
            e.Handled = True
            Exit Sub
        End If

    End Sub

    Private Sub cmbPowerLine_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbPowerLine.KeyPress, cmbLineSelect.KeyPress

        e.Handled = True
        Exit Sub

    End Sub

    ''' <summary>
    ''' A radio's Tag is True while its system is the active one, as set by TaniSettings; clicking
    ''' the already-active system does nothing, and clicking the other calls TaniTrans, which
    ''' prompts unless the form is loading.
    ''' </summary>
    Private Sub rdoTaniK01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoSi.Click, rdoCgs.Click

        Dim rdo As RadioButton = CType(sender, RadioButton)

        If rdo Is rdoSi AndAlso Not Convert.ToBoolean(rdo.Tag) Then
            TaniTrans("SI単位系 [ kN ]", Not _flagLoading)
        ElseIf rdo Is rdoCgs AndAlso Not Convert.ToBoolean(rdo.Tag) Then
            TaniTrans("CGS単位系 [ kgf ]", Not _flagLoading)
        End If

    End Sub

    Private Sub rdoPrint_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoSi.Enter, rdoCgs.Enter, rdoPrintSi.Enter, rdoPrintCgs.Enter

        Dim rdo As RadioButton = CType(sender, RadioButton)
        HelpTani(rdo)

    End Sub

    Private Sub rdoPrint_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoSi.MouseEnter, rdoCgs.MouseEnter, rdoPrintSi.MouseEnter, rdoPrintCgs.MouseEnter

        Dim rdo As RadioButton = CType(sender, RadioButton)
        HelpTani(rdo)

    End Sub

    Private Sub txtTemp_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTempMin.Enter, txtTempMax.Enter, txtTempStep.Enter

        Dim txt As TextBox = CType(sender, TextBox)
        HelpKeisanJyouken(txt)

    End Sub

    Private Sub txtSekkeiJyouken_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles txtTmax.Enter, txtTempKouonki.Enter, txtWindPreKouonki.Enter, txtTempTeionki.Enter, txtWindPreTeionki.Enter, txtSleet.Enter, txtChusyaku.Enter

        Dim txt As TextBox = CType(sender, TextBox)
        HelpSekkeiJyouken(txt)

    End Sub

    ''' <summary>
    ''' Range checks and rounding run when focus leaves the box, not on each keystroke.
    ''' </summary>
    Private Sub txtTemp_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtTempMin.Leave, txtTempMax.Leave, txtTempStep.Leave

        Dim txt As TextBox = CType(sender, TextBox)
        CheckInputScopeGasenTemp(txt)

    End Sub

    ''' <summary>
    ''' txtChusyaku is not in this list, so the comment box gets no range check on leaving.
    ''' </summary>
    Private Sub txtSekkeiJyouken_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTmax.Leave, txtTempKouonki.Leave, txtWindPreKouonki.Leave, txtTempTeionki.Leave, txtWindPreTeionki.Leave, txtSleet.Leave

        Dim txt As TextBox = CType(sender, TextBox)
        CheckInputScope(txt)

    End Sub

    ''' <summary>
    ''' Each later box's allowed range depends on an earlier one: the maximum starts at the minimum,
    ''' the step range comes from both, and low-season temperature is capped by high-season
    ''' temperature. Editing the earlier box therefore clears the dependent ones. Any code that
    ''' fills these boxes must set them in dependency order.
    ''' </summary>
    Private Sub txtTemp_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtTempMin.TextChanged, txtTempMax.TextChanged, txtTempStep.TextChanged, txtTempKouonki.TextChanged, txtTempTeionki.TextChanged

        Dim txt As TextBox = CType(sender, TextBox)

        If txt.Equals(txtTempMin) Then

            txtTempMax.Clear()
            txtTempStep.Clear()

        ElseIf txt.Equals(txtTempMax) Then

            txtTempStep.Clear()

        ElseIf txt.Equals(txtTempStep) Then

        ElseIf txt.Equals(txtTempKouonki) Then

            txtTempTeionki.Clear()

        ElseIf txt.Equals(Me.txtTempTeionki) Then

        End If

    End Sub

    Private Sub tspFileMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tspPreDataImport.Click, tspPrint.Click, tspExit.Click

        Dim ts As ToolStripMenuItem = CType(sender, ToolStripMenuItem)

        ' The menu items run the same routines as the buttons, so the two stay in step.
        If ts.Equals(Me.tspPreDataImport) Then
            OpenData()
        ElseIf ts.Equals(Me.tspPrint) Then
            Print()
        ElseIf ts.Equals(Me.tspExit) Then
            Me.Close()
        End If

    End Sub

    Private Sub tspHensyuuMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tspAllClear.Click, tspCut.Click, tspCopy.Click, tspPaste.Click

        Dim ts As ToolStripMenuItem = CType(sender, ToolStripMenuItem)

        If ts.Equals(Me.tspAllClear) Then
            ' Asks for confirmation and also resets the combo boxes (cmbNotClear False), unlike
            ' loading data.
            ClearAllInput(True, False)
        ElseIf ts.Equals(Me.tspCut) Then
            ClsMsp.Cut(Me)
        ElseIf ts.Equals(Me.tspCopy) Then
            ClsMsp.Copy(Me)
        ElseIf ts.Equals(Me.tspPaste) Then
            ClsMsp.Paste(Me)
        End If

    End Sub

    Private Sub tspToolMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tspTaniTrans.Click, tspTaniCalc.Click, tspKinsenMainte.Click, tspPowerLineMainte.Click, tspSaveSetting.Click, tspAutoSaveSetting.Click

        Dim ts As ToolStripMenuItem = CType(sender, ToolStripMenuItem)

        If ts.Equals(Me.tspTaniTrans) Then
            ' tspTaniTrans text, set by TaniSettings, always names the opposite system, so this
            ' click performs a click on the other radio and goes through rdoTaniK01_Click and its
            ' confirmation.
            If tspTaniTrans.Text.Contains("SI単位系 [ kN ]") Then
                rdoSi.PerformClick()
            ElseIf tspTaniTrans.Text.Contains("CGS単位系 [ kgf ]") Then
                rdoCgs.PerformClick()
            End If
        ElseIf ts.Equals(Me.tspTaniCalc) Then
            ' Keeps a single calculator window: an open one is brought forward instead of creating
            ' another.
            For Each frm As Form In Application.OpenForms
                If TypeOf frm Is FrmCalculator Then
                    frm.Activate()
                    Exit Sub
                End If
            Next
            Dim ifm As New FrmCalculator(Me)
            ifm.Show(Me)
        ElseIf ts.Equals(tspPowerLineMainte) Then
            PowerLineMainte()
        ElseIf ts.Equals(tspKinsenMainte) Then
            KinsenMainte()
        ElseIf ts.Equals(tspSaveSetting) Then
            cfgClippingOffset.Default.Save()
        ElseIf ts.Equals(tspAutoSaveSetting) Then
            ' Stores the menu item's Checked state as read at the time of the click;
            ' FrmMain_FormClosing consults it.
            My.Settings.AutoSave = ts.Checked
        End If

    End Sub

    Private Sub tspVerInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tspVerInfo.Click

        Dim ts As ToolStripMenuItem = CType(sender, ToolStripMenuItem)

        If ts.Equals(Me.tspVerInfo) Then
            ClsMsp.VersionInformation()
        End If

    End Sub

#End Region

#Region "メソッド"

    ''' <summary>
    ''' Enter moves focus to the next control in tab order, wrapping and including nested controls;
    ''' Shift+Enter alone moves backwards, while any other modifier combination still moves forward.
    ''' </summary>
    Private Sub EnterFocus(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        If e.KeyCode = System.Windows.Forms.Keys.Enter Then

            Dim flag As Boolean = False

            If Me.ActiveControl Is Nothing Then

            ElseIf TypeOf Me.ActiveControl Is DataGridView_Cust OrElse TypeOf Me.ActiveControl Is DataGridViewComboBoxEditingControl Then
                flag = True
            End If

            If Not flag Then
                Me.SelectNextControl(Me.ActiveControl, Not e.Modifiers = Keys.Shift, True, True, True)
            End If
        End If

    End Sub

    ''' <summary>単位系切り替え処理</summary>
    Private Sub TaniTrans(ByVal msg As String, Optional ByVal dlg As Boolean = True)

        Dim answer As DialogResult = DialogResult.Yes

        If dlg Then
            answer = Share.MSG_TaniChanging(msg)
        End If

        If answer = Windows.Forms.DialogResult.Yes Then
            If msg = "SI単位系 [ kN ]" Then
                ' Only on Yes is the choice persisted in cfgClippingOffset and applied to the
                ' controls.
                cfgClippingOffset.Default.InputTani = True
                TaniSettings(True)
            ElseIf msg = "CGS単位系 [ kgf ]" Then
                cfgClippingOffset.Default.InputTani = False
                TaniSettings(False)
            End If
        ElseIf answer = Windows.Forms.DialogResult.No Then
            If msg = "SI単位系 [ kN ]" Then
                If Convert.ToBoolean(rdoSi.Tag) Then
                    Exit Sub
                Else
                    rdoCgs.PerformClick()
                    Exit Sub
                End If
            ElseIf msg = "CGS単位系 [ kgf ]" Then
                If Convert.ToBoolean(rdoCgs.Tag) Then
                    Exit Sub
                Else
                    rdoSi.PerformClick()
                    Exit Sub
                End If
            End If
        End If

        Exit Sub

    End Sub

    ''' <summary>単位系設定処理</summary>
    Private Sub TaniSettings(ByVal siTani As Boolean)

        ' Only the three unit-dependent boxes are cleared, since their ranges differ per system
        ' (for example 1.00–90.00 kN against 100–9000 kgf for tension); temperatures, sleet and
        ' the comment keep their values.
        txtTmax.Clear()
        txtWindPreKouonki.Clear()
        txtWindPreTeionki.Clear()

        Const KN As String = "[kN]"
        Const KNM2 As String = "[kN/m²]"
        Const KGF As String = "[kgf]"
        Const KGFM2 As String = "[kgf/m²]"

        If siTani Then

            tspTaniTrans.Text = "CGS単位系 [ kgf ]に切替"
            rdoSi.Checked = True
            rdoPrintSi.Checked = True

            ' The Tags record which system is active; rdoTaniK01_Click and the No branch of
            ' TaniTrans read them, because Checked has already changed by the time the click
            ' handler runs.
            rdoSi.Tag = True
            rdoCgs.Tag = False

            lblTmaxTani.Text = KN
            lblWindPreKouonkiTani.Text = KNM2
            lblWindPreTeionkiTani.Text = KNM2

        Else

            tspTaniTrans.Text = "SI単位系 [ kN ]に切替"
            rdoCgs.Checked = True
            rdoPrintCgs.Checked = True

            rdoSi.Tag = False
            rdoCgs.Tag = True

            lblTmaxTani.Text = KGF
            lblWindPreKouonkiTani.Text = KGFM2
            lblWindPreTeionkiTani.Text = KGFM2

        End If

        Exit Sub

    End Sub

    ''' <summary>緊線施工データコンボボックスの設定処理</summary>
    Private Sub CmbKinsenSettings()

        ' DisplayMember is set before binding; the master table is bound before LineState is
        ' called and assigned again afterwards.
        cmbLineSelect.DisplayMember = "LineName"
        cmbLineSelect.DataSource = _dtKinsenMaster
        Me._lineState = cmbLineSelect.LineState(_dtKinsenMaster, _dtKinsenAll)
        cmbLineSelect.DataSource = _dtKinsenMaster

    End Sub

    ''' <summary>電力線コンボボックスの設定処理</summary>
    Private Sub CmbPowerLineSettings()

        cmbPowerLine.DisplayMember = "合成種別名"
        cmbPowerLine.DataSource = _dtPowerLine

    End Sub

    ''' <summary>入力チェック処理</summary>
    ''' <param name="textbox">入力チェックの対象テキストボックス</param>
    Private Sub CheckInputScope(ByVal textbox As TextBox)

        Dim minV As String = "0"
        Dim maxV As String = "0"
        Dim minMaxR As Integer = 0
        Dim roundString As String = "0"

        If String.IsNullOrEmpty(textbox.Text) Then
            Exit Sub
        End If

        If textbox.Equals(Me.txtTmax) Then
            If rdoSi.Checked Then
                minV = "1.00"
                maxV = "90.00"
                minMaxR = 2
                roundString = "0.00"
            Else
                minV = "100"
                maxV = "9000"
                minMaxR = 0
                roundString = "0"
            End If
        ElseIf textbox.Equals(Me.txtTempKouonki) Then
            minV = "-50"
            maxV = "50"
            minMaxR = 0
            roundString = "0"
        ElseIf textbox.Equals(Me.txtWindPreKouonki) Then
            If rdoSi.Checked Then
                minV = "0.01"
                maxV = "2.00"
                minMaxR = 2
                roundString = "0.00"
            Else
                minV = "1"
                maxV = "200"
                minMaxR = 0
                roundString = "0"
            End If
        ElseIf textbox.Equals(Me.txtTempTeionki) Then
            ' Without a high-season temperature there is no upper bound, so the box is cleared and
            ' focus sent back; with no Exit Sub here, the shared tail below sees the empty text
            ' and returns.
            If Not String.IsNullOrEmpty(textbox.Text) AndAlso _
                  String.IsNullOrEmpty(Me.txtTempKouonki.Text) Then
                Share.MSG_PreconditionNoInput("高温季温度")
                textbox.Clear()
                Me.txtTempKouonki.Focus()
            Else
                minV = "-50"
                ' The low-season maximum is whatever text the high-season box holds, so low-season
                ' temperature can never exceed high-season temperature.
                maxV = Me.txtTempKouonki.Text
                minMaxR = 0
                roundString = "0"
            End If
        ElseIf textbox.Equals(Me.txtWindPreTeionki) Then
            If rdoSi.Checked Then
                minV = "0.01"
                maxV = "2.00"
                minMaxR = 2
                roundString = "0.00"
            Else
                minV = "1"
                maxV = "200"
                minMaxR = 0
                roundString = "0"
            End If
        ElseIf textbox.Equals(Me.txtSleet) Then
            minV = "0"
            maxV = "50"
            minMaxR = 0
            roundString = "0"
        End If

        Check.CheckValueScope(textbox, minV, maxV, False, True)
        If textbox.Text = "" Then
            Exit Sub
        End If
        textbox.Text = MathSn.MyRoundDown(Decimal.Parse(textbox.Text), minMaxR, False, "").ToString(roundString)

        Exit Sub

    End Sub

    ''' <summary>
    ''' Checks the three wire-temperature boxes. The minimum is -50 to 200, the maximum runs from
    ''' the minimum to 200, and the step range is derived from both. Each missing prerequisite
    ''' clears the step box and refocuses the first missing one: both boxes are checked first, then
    ''' the minimum, then the maximum.
    ''' </summary>
    Private Sub CheckInputScopeGasenTemp(ByVal textbox As TextBox)

        Dim minV As String = "0.000"
        Dim maxV As String = ""
        Dim minMaxR As Integer = 3
        Dim roundString As String = "0.000"

        If textbox.Equals(Me.txtTempMin) Then
            minV = "-50"
            maxV = "200"
            minMaxR = 0
            roundString = "0"
        ElseIf textbox.Equals(Me.txtTempMax) Then
            If Not String.IsNullOrEmpty(textbox.Text) AndAlso _
                  String.IsNullOrEmpty(Me.txtTempMin.Text) Then
                Share.MSG_PreconditionNoInput("最小設定温度")
                textbox.Clear()
                Me.txtTempMin.Focus()
                Exit Sub
            End If

            minV = Me.txtTempMin.Text
            maxV = "200"
            minMaxR = 0
            roundString = "0"
        ElseIf textbox.Equals(Me.txtTempStep) Then
            If Not String.IsNullOrEmpty(textbox.Text) AndAlso _
                 String.IsNullOrEmpty(Me.txtTempMin.Text) AndAlso _
                 String.IsNullOrEmpty(Me.txtTempMax.Text) Then
                Share.MSG_PreconditionNoInput("「最小」及び、「最大」設定温度")
                textbox.Clear()
                Me.txtTempMin.Focus()
                Exit Sub
            ElseIf Not String.IsNullOrEmpty(textbox.Text) AndAlso _
                  String.IsNullOrEmpty(Me.txtTempMin.Text) Then
                Share.MSG_PreconditionNoInput("最小設定温度")
                textbox.Clear()
                Me.txtTempMin.Focus()
                Exit Sub
            ElseIf Not String.IsNullOrEmpty(textbox.Text) AndAlso _
                String.IsNullOrEmpty(Me.txtTempMax.Text) Then
                Share.MSG_PreconditionNoInput("最大設定温度")
                textbox.Clear()
                Me.txtTempMax.Focus()
                Exit Sub
            ElseIf Not String.IsNullOrEmpty(textbox.Text) Then
                ' The step lower bound is (max − min)/10 + 1 passed through MyRoundDown to 0
                ' places, raised to 1 if it comes out 0; the upper bound is max − min + 1.
                ' Example: min 0, max 100 gives 11 to 101; min 20, max 25 gives 1.5, so 1 to 6.
                ' Convert.ToInt32 expects the integer text that the Leave rounding leaves in both
                ' boxes.
                Dim minValue As Decimal = MathSn.MyRoundDown(CDec(Convert.ToInt32(Me.txtTempMax.Text) - Convert.ToInt32(Me.txtTempMin.Text)) / 10 + 1, 0, False, "")
                Dim maxValue As Decimal = CDec(Convert.ToInt32(Me.txtTempMax.Text) - Convert.ToInt32(Me.txtTempMin.Text)) + 1
                If minValue = 0 Then
                    minValue = 1
                End If
                minV = minValue.ToString
                maxV = maxValue.ToString
                minMaxR = 0
                roundString = "0"
            End If
        End If

        Check.CheckValueScope(textbox, minV, maxV, False, True)
        If textbox.Text = "" Then
            Exit Sub
        End If
        textbox.Text = MathSn.MyRoundDown(Decimal.Parse(textbox.Text), minMaxR, False, "").ToString(roundString)

        Exit Sub

    End Sub

    ''' <summary>
    ''' Returns False and reports the first required text box left empty. A box counts as required
    ''' when it is enabled, visible, editable and has a Name2. Only TextBox_Cust controls are
    ''' examined, so combo boxes never count as missing. With autoFocus, the reported box also
    ''' receives focus.
    ''' </summary>
    Private Function CheckValueNothing(ByVal autoFocus As Boolean) As Boolean

        Using dt As New DataTable("未入力コントロール")

            ' TabIndex is stored as a String, so the DataView sorts tab orders as text; for
            ' example "10" comes before "9".
            dt.Columns.Add("TabIndex", GetType(String))
            dt.Columns.Add("ControlName", GetType(String))

            For Each ctrl As Control In FormControl.GetAllTxtCmbCustControls(Me)
                If TypeOf ctrl Is TextBox_Cust Then
                    Dim txt As TextBox_Cust = CType(ctrl, TextBox_Cust)
                    If String.IsNullOrEmpty(txt.Text) AndAlso _
                        txt.Enabled AndAlso _
                        txt.Visible AndAlso _
                        Not txt.ReadOnly AndAlso _
                        Not String.IsNullOrEmpty(txt.Name2) Then
                        dt.Rows.Add(txt.TabOrder, txt.Name)
                    End If
                End If
            Next

            If dt.Rows.Count > 0 Then
                Dim resDv As New DataView(dt)
                resDv.Sort = "TabIndex ASC"
                ' Controls.Find searches nested containers by name, and the first match is taken
                ' as the control to report.
                Dim foundCtrl As Control = Controls.Find(resDv(0)("ControlName").ToString, True)(0)

                If TypeOf foundCtrl Is TextBox_Cust Then
                    Dim txt As TextBox_Cust = CType(foundCtrl, TextBox_Cust)
                    If autoFocus Then
                        txt.Focus()
                    End If
                    Share.MSG_NoInput(txt.Name2)
                End If
                Return False
            End If

        End Using

        Return True

    End Function

    Private Sub SaveFile()

        ' Validation runs first, so no dialog appears while a required box is still empty.
        If Not CheckValueNothing(True) Then
            Exit Sub
        End If

        Using sfd As New SaveFileDialog()
            '拡張子を指定しないとき、自動的に付加されるようにする
            sfd.AddExtension = True
            '規定の拡張子を指定する
            sfd.DefaultExt = "clp"

            'デフォルトのファイル名を指定する
            sfd.FileName = "クリッピングオフセット計算(" & Date.Now.Date.ToString("yyyyMMdd") & ").clp"
            'ファイルの種類を指定する
            sfd.Filter = "クリッピングオフセット計算ファイル(*.clp)|*.clp"
            'ダイアログボックスのタイトルを指定する
            sfd.Title = "保存先のファイルを選択してください"
            'ダイアログボックスを閉じる前に現在のディレクトリを復元する
            sfd.RestoreDirectory = True
            '既に存在するファイルを上書きするときに確認する
            sfd.OverwritePrompt = True
            '存在しないパスが指定されたとき警告を表示する
            sfd.CheckPathExists = True

            ' Inputs are collected just before writing, so the file reflects the controls as they
            ' are when saving.
            InputDataCollect()

            ' The Select has no Case Else, so any result other than these two shows no message.
            Select Case FIOsn.SaveToBinaryFile(_InputValueData, sfd)
                Case FIOsn.FileSOResult.Success
                    Share.MSG_FileSaveOK(sfd.FileName)
                    Exit Sub
                Case FIOsn.FileSOResult.NotSuccess
                    Share.MSG_FileSaveNotOK()
                    Exit Sub
            End Select

        End Using

        Exit Sub

    End Sub

    Private Sub OpenFile()

        Using ofd As New OpenFileDialog()
            '[ファイルの種類]に表示される選択肢を指定する
            ofd.Filter = "クリッピングオフセット計算(*.clp)|*.clp"
            'タイトルを設定する
            ofd.Title = "開くファイルを選択してください"
            'ダイアログボックスを閉じる前に現在のディレクトリを復元する
            ofd.RestoreDirectory = True
            '存在しないファイルの名前が指定されたとき警告を表示する
            ofd.CheckFileExists = True
            '存在しないパスが指定されたとき警告を表示する
            ofd.CheckPathExists = True

            Dim o As Object = Nothing

            ' FIOsn.OpenFromBinaryFile shows the dialog and returns the read object through o;
            ' NotSuccess is reported as a damaged file.
            Select Case FIOsn.OpenFromBinaryFile(ofd, o)
                Case FIOsn.FileSOResult.NotSuccess
                    Share.MSG_DamageFileOpen()
                Case FIOsn.FileSOResult.Success
                    Try
                        ' If the object is not a ClsDataClipping, the cast throws and the catch
                        ' reports a wrong file type; the path and window title change only when
                        ' loading gets this far without an exception.
                        _InputValueData = DirectCast(o, ClsDataClipping)
                        OpenFileInput()

                        '後処理
                        _LoadFilePath = ofd.FileName

                        ' The title shows only the part after the last backslash, e.g. "a\b.clp"
                        ' shows "b.clp".
                        Dim startPos As Integer = ofd.FileName.LastIndexOf("\"c) + 1
                        Dim fileSubName As String = ofd.FileName.Substring(startPos)
                        Me.Text = FormTitle & "---【" & fileSubName & "】"
                    Catch ex As Exception
                        Share.MSG_FileOpenNotType("クリッピングオフセット計算")
                    End Try
            End Select
        End Using

        Exit Sub

    End Sub

    ''' <summary>
    ''' Restores a loaded ClsDataClipping into the controls. TaniTrans runs first without a prompt
    ''' because it clears the tension and wind-pressure boxes. The boxes are then set in dependency
    ''' order, since txtTemp_TextChanged clears later boxes when earlier ones change. Any exception
    ''' shows a failure message, and fields already set stay filled.
    ''' </summary>
    Private Sub OpenFileInput()

        '保存ファイルをコントロールに代入
        With Me._InputValueData

            Try
                Me.SuspendLayout()

                '入力値の全クリア
                ClearAllInput(False, False)

                '単位系の設定
                If .KentouTani Then
                    TaniTrans("SI単位系 [ kN ]", False)
                Else
                    TaniTrans("CGS単位系 [ kgf ]", False)
                End If

                '緊線情報のコンボボックス設定　及び　設定
                Me.cmbLineSelect.SelectedIndex = -1
                Dim drKinsen As DataRow = .DrKinsenMaster
                Me.cmbLineSelect.Text = "【" & drKinsen("LineName").ToString & "】"

                '計算条件-緊線情報
                Me.txtTempMin.Text = .TempMin
                Me.txtTempMax.Text = .TempMax
                Me.txtTempStep.Text = .TempStep

                '電力線情報のコンボボックス設定　及び　設定
                Me.cmbPowerLine.SelectedIndex = -1
                Dim drPowerLine As DataRow = .DrPowerLine
                Me.cmbPowerLine.Text = drPowerLine("種別").ToString & " " & _
                                       drPowerLine("サイズ").ToString & "[mm]"

                '計算条件-電力線情報
                Me.txtTmax.Text = .Tmax
                Me.txtTempKouonki.Text = .TempKouonki
                Me.txtWindPreKouonki.Text = .WindPreKouonki
                Me.txtTempTeionki.Text = .TempTeionki
                Me.txtWindPreTeionki.Text = .WindPreTeionki
                Me.txtSleet.Text = .SleetTeionki
                Me.txtChusyaku.Text = .Chusyaku

            Catch ex As Exception

                Share.MSG_FileOpenNotOK()

            Finally

                '後処理
                Me.ResumeLayout(False)

            End Try

        End With

    End Sub

    ''' <summary>
    ''' Called after a successful print and by the debug button; writes the current inputs to the
    ''' fixed clipping.dat file.
    ''' </summary>
    Private Sub SaveData()

        InputDataCollect()

        If _InputValueData Is Nothing Then
            Exit Sub
        End If

        Save()

    End Sub

    ''' <summary>
    ''' Writes to clipping.dat beside the executable, first clearing the ReadOnly attribute if it is
    ''' set, so an existing read-only file can be overwritten.
    ''' </summary>
    Private Function Save() As Boolean

        Dim filePath As String = Application.StartupPath & "/clipping.dat"

        If IO.File.Exists(filePath) Then
            Dim attr As IO.FileAttributes = System.IO.File.GetAttributes(filePath)
            If (attr And IO.FileAttributes.ReadOnly) = IO.FileAttributes.ReadOnly Then
                attr = attr And Not IO.FileAttributes.ReadOnly
                System.IO.File.SetAttributes(filePath, attr)
            End If
        End If

        Return FIOsn.SaveToBinaryFile(_InputValueData, filePath)

    End Function

    ''' <summary>
    ''' Reads clipping.dat after a Yes/No confirmation. The OpenFileDialog is never shown; it only
    ''' holds the fixed path. A missing file or a failed BinaryFormatter read shows a message and
    ''' leaves the form unchanged.
    ''' </summary>
    Private Sub OpenData()

        Dim answer As DialogResult = MessageBoxCust.Show("前回使用データを読込みます。よろしいですか？", "前回使用データの読込み", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
        If answer = DialogResult.No Then
            Exit Sub
        End If

        Dim oData As ClsDataClipping
        Using ofd As New OpenFileDialog

            ofd.FileName = Application.StartupPath & "/clipping.dat"

            If Not System.IO.File.Exists(ofd.FileName) Then
                MessageBoxCust.Show("ファイルの読み込みに失敗しました。" & Environment.NewLine & "保存ファイルが存在しません。", "前回入力データの読込み失敗", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            Dim bFormatter As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter

            Using fs As New System.IO.FileStream(ofd.FileName, _
                System.IO.FileMode.Open, System.IO.FileAccess.Read)

                Try
                    'デシリアライズする
                    oData = DirectCast(bFormatter.Deserialize(fs), ClsDataClipping)
                Catch ex As Exception
                    MessageBoxCust.Show("ファイルの読み込みに失敗しました。" & Environment.NewLine & "ファイルが破損している可能性があります。", "前回入力データの読込み失敗", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                Finally
                    fs.Close()
                End Try

            End Using
        End Using

        OpenDataInput(oData)

    End Sub

    ''' <summary>
    ''' Unlike OpenFileInput, this keeps the current combo selections (ClearAllInput with
    ''' cmbNotClear True) and restores only the unit system and the text boxes. The same ordering
    ''' rule applies: units first, then boxes in dependency order.
    ''' </summary>
    Private Sub OpenDataInput(ByVal oData As ClsDataClipping)

        '保存ファイルをコントロールに代入
        With oData

            Try
                Me.SuspendLayout()

                '入力値の全クリア
                ClearAllInput(False, True)

                '単位系の設定
                If .KentouTani Then
                    TaniTrans("SI単位系 [ kN ]", False)
                Else
                    TaniTrans("CGS単位系 [ kgf ]", False)
                End If

                '計算条件-緊線設定値
                Me.txtTempMin.Text = .TempMin
                Me.txtTempMax.Text = .TempMax
                Me.txtTempStep.Text = .TempStep

                '計算条件-電力線情報
                Me.txtTmax.Text = .Tmax
                Me.txtTempKouonki.Text = .TempKouonki
                Me.txtWindPreKouonki.Text = .WindPreKouonki
                Me.txtTempTeionki.Text = .TempTeionki
                Me.txtWindPreTeionki.Text = .WindPreTeionki
                Me.txtSleet.Text = .SleetTeionki
                Me.txtChusyaku.Text = .Chusyaku

            Catch ex As Exception

                Share.MSG_FileOpenNotOK()

            Finally

                '後処理
                Me.ResumeLayout(False)

            End Try

        End With

    End Sub

    ''' <summary>
    ''' Always builds a fresh ClsDataClipping from the controls and replaces _InputValueData. Line
    ''' and power-line data are set only when a combo item is selected.
    ''' </summary>
    Private Sub InputDataCollect()

        Dim clpDataClass As New ClsDataClipping

        clpDataClass.KentouTani = Me.rdoSi.Checked

        '緊線施工データ
        If Me.cmbLineSelect.SelectedIndex <> -1 Then
            ' The ControlCode key on the next line is read back from the object after this master
            ' assignment, so the two lines must keep this order.
            clpDataClass.DtKinsenMaster(Me.cmbLineSelect.SelectedIndex) = _dtKinsenMaster
            clpDataClass.DtKinsen(clpDataClass.DrKinsenMaster("ControlCode").ToString) = _dtKinsenAll
        End If

        '計算条件-緊線設定値
        clpDataClass.TempMin = Me.txtTempMin.Text
        clpDataClass.TempMax = Me.txtTempMax.Text
        clpDataClass.TempStep = Me.txtTempStep.Text

        '電力線情報
        If Me.cmbPowerLine.SelectedIndex <> -1 Then
            clpDataClass.DtPowerLine(Me.cmbPowerLine.SelectedIndex) = _dtPowerLine
        End If

        '計算条件-電力線情報
        clpDataClass.Tmax = Me.txtTmax.Text
        clpDataClass.TempKouonki = Me.txtTempKouonki.Text
        clpDataClass.WindPreKouonki = Me.txtWindPreKouonki.Text
        clpDataClass.TempTeionki = Me.txtTempTeionki.Text
        clpDataClass.WindPreTeionki = Me.txtWindPreTeionki.Text
        clpDataClass.SleetTeionki = Me.txtSleet.Text
        clpDataClass.Chusyaku = Me.txtChusyaku.Text

        Me._InputValueData = clpDataClass

    End Sub

    ''' <summary>
    ''' Order matters: the check for an already open report, then required fields, then a fresh
    ''' input snapshot for CheckLine and ClsCalc, then the calculation and the modal report. The
    ''' inputs are saved to clipping.dat only after a completed calculation and the report closing,
    ''' so OpenData returns the inputs of the last printed run.
    ''' </summary>
    Private Sub Print()

        If FrmReport.IstFrmReport IsNot Nothing AndAlso _
            Not FrmReport.IstFrmReport.IsDisposed Then Exit Sub

        If Not CheckValueNothing(True) Then
            Exit Sub
        End If

        InputDataCollect()
        If Not Me.CheckLine() Then
            Exit Sub
        End If

        If CalcStart() = CalcResult.Complete Then
            '帳票印刷
            Using fr As New FrmReport()
                fr.ShowDialog(Me)
            End Using
        Else
            MessageBoxCust.Show("計算を正常に処理する事が出来ませんでした。" & System.Environment.NewLine & _
                                "異常な入力が存在しないか、入力内容を確認" & System.Environment.NewLine & _
                                "してください。", _
                                "計算処理エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        SaveData()

    End Sub

    ''' <summary>
    ''' Checks the selected line's tower rows using the text in column 碍子0K_1T. Rows containing "1"
    ''' are treated as tension towers and "0" as suspension towers, matching the messages. Fewer
    ''' than two towers, a first row containing "0", or no "1" anywhere after the first row returns
    ''' False. A first and last row both containing "1" passes silently.
    ''' </summary>
    Private Function CheckLine() As Boolean

        Dim dt As DataTable = _InputValueData.DtKinsen

        If dt.Rows.Count <= 1 Then
            MessageBoxCust.Show("選択されている線路は鉄塔が「1基以下」である為、" & _
                                Environment.NewLine & _
                                "計算を行うことが出来ません。", _
                                "計算を行うことが出来ません。", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        If dt.Rows(0)("碍子0K_1T").ToString.Contains("1") AndAlso _
            dt.Rows(dt.Rows.Count - 1)("碍子0K_1T").ToString.Contains("1") Then
            Return True
        ElseIf dt.Rows(0)("碍子0K_1T").ToString.Contains("0") Then
            MessageBoxCust.Show("選択されている線路における「先頭鉄塔」が" & Environment.NewLine & _
                                "「懸垂鉄塔」である為、計算処理を行うことが出来ません。", _
                                "計算を行うことが出来ません。", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        Else
            ' The scan runs from the last row back to row 1 and stops at the first row containing
            ' "1". Example: flags [1,1,0,0] find row 1, report its tower number as the last
            ' tension tower, and return True. Flags [1,0,0] reach i = 1 without a match and return
            ' False.
            For i As Integer = dt.Rows.Count - 1 To 1 Step -1
                If dt.Rows(i)("碍子0K_1T").ToString.Contains("1") Then
                    MessageBoxCust.Show("最後の耐張鉄塔が【No." & dt.Rows(i)("鉄塔番号").ToString & "】の為、それ以降の径間では" & Environment.NewLine & _
                                        "【緊線張力、緊線弛度】及び【クリッピングオフセット】" & Environment.NewLine & _
                                        "の計算は行われません。", _
                                        "計算を行えない径間が存在します。", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    Return True
                ElseIf i = 1 Then
                    MessageBoxCust.Show("選択されている線路において「先頭鉄塔以外」の鉄塔が" & Environment.NewLine & _
                                        "「懸垂鉄塔」である為、計算処理を行うことが出来ません。", _
                                        "計算を行うことが出来ません。", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If
            Next
        End If

    End Function

    Private Function CalcStart() As CalcResult

        ' The print-unit radio, not the input unit, decides the units ClsCalc works in for output.
        Dim ifmCalc As ClsCalc = New ClsCalc(_InputValueData, Me.rdoPrintSi.Checked)

        Using dlgNow As New dlgCalcNow(Me)
            ' The progress dialog is shown only for lines with more than 200 rows; DoEvents lets
            ' it paint before the calculation blocks the UI thread.
            If _InputValueData.DtKinsen.Rows.Count > 200 Then
                dlgNow.Show()
                Application.DoEvents()
            End If
            CalcStart = ifmCalc.CalcStart()
        End Using

        ' The ClsCalc is kept even when the result is not Complete.
        Me._IstCalcData = ifmCalc

    End Function

    ''' <summary>
    ''' blnMsg asks for confirmation first. cmbNotClear True keeps both the line combo and the
    ''' design-group combos. Layout is suspended so the three group clears redraw once.
    ''' </summary>
    Private Sub ClearAllInput(ByVal blnMsg As Boolean, ByVal cmbNotClear As Boolean)

        If blnMsg Then
            Dim answer As DialogResult = Share.MSG_AllInputClear()
            If answer = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        End If

        Me.SuspendLayout()

        ClearKinsenData(cmbNotClear)
        ClearGasenJyouken()
        ClearSekkeiJyouken(cmbNotClear)

        Me.ResumeLayout(False)

    End Sub

    ''' <summary>緊線施工データのクリア</summary>
    Private Sub ClearKinsenData(ByVal cmbNotClear As Boolean)
        If Not cmbNotClear Then
            ' Resetting to index 0 selects the first line rather than leaving the combo empty.
            Me.cmbLineSelect.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>架線条件グループボックスの入力値クリア</summary>
    Private Sub ClearGasenJyouken()
        Me.txtTempMin.Clear()
        Me.txtTempMax.Clear()
        Me.txtTempStep.Clear()
    End Sub

    ''' <summary>設計条件グループボックスの入力値クリア</summary>
    Private Sub ClearSekkeiJyouken(ByVal cmbNotClear As Boolean)

        ' Only direct children of the design-conditions group are visited; text boxes are cleared
        ' and combos are reset to their first item unless cmbNotClear is set.
        For Each ctrl As Control In Me.gpbSekkeiJyouken.Controls
            If TypeOf ctrl Is TextBox_Cust Then
                CType(ctrl, TextBox_Cust).Clear()
            ElseIf TypeOf ctrl Is ComboBox_Cust AndAlso Not cmbNotClear Then
                CType(ctrl, ComboBox_Cust).SelectedIndex = 0
            End If
        Next

    End Sub

    Private Sub KinsenMainte()

        ' The tables are reloaded and the combo rebuilt only when the maintenance form returns
        ' Yes. The print button and menu item are then enabled or disabled from the row count
        ' whatever the answer was.
        Dim frm As New FrmKinsenTop
        Dim answer As DialogResult = ClsMsp.KinsenDataMainte(frm)
        If answer = Windows.Forms.DialogResult.Yes Then
            _dtKinsenMaster = ClsDB.GetKinsenMasterDt
            _dtKinsenAll = ClsDB.GetKinsenDt(Nothing)
            CmbKinsenSettings()
        End If

        If _dtKinsenMaster.Rows.Count = 0 Then
            Me.btnPrint.Enabled = False
            Me.tspPrint.Enabled = False
            MessageBoxCust.Show("緊線施工データが1件もありません。" & Environment.NewLine & "緊線施工データの追加を行ってください。", "緊線施工データの未登録", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            Me.btnPrint.Enabled = True
            Me.tspPrint.Enabled = True
        End If

    End Sub

    Private Sub PowerLineMainte()

        ' Same pattern as KinsenMainte: reload on Yes, and allow printing only when at least one
        ' power-line row exists.
        Dim frm As New FrmPowerLineDataMainte
        Dim answer As DialogResult = ClsMsp.PowerLineDataMainte(frm)
        If answer = Windows.Forms.DialogResult.Yes Then
            _dtPowerLine = ClsDB.GetPowerLineDt()
            CmbPowerLineSettings()
        End If

        If _dtPowerLine.Rows.Count = 0 Then

            Me.btnPrint.Enabled = False
            Me.tspPrint.Enabled = False
            Share.MSG_PowerLineDataNotFound()

        Else

            Me.btnPrint.Enabled = True
            Me.tspPrint.Enabled = True

        End If

    End Sub

#Region "説明用メソッド"

    ''' <summary>単位説明文 表示メソッド</summary>
    Private Sub HelpTani(ByVal ctrl As Control)

        Dim txtHelp As String = ""

        If ctrl.Equals(rdoSi) Then

            txtHelp = "　<<入力単位の切替>>" & Environment.NewLine
            txtHelp &= Environment.NewLine
            txtHelp &= "　SI単位系 [kN]で入力を行う。"

        ElseIf ctrl.Equals(rdoCgs) Then

            txtHelp = "　<<入力単位の切替>>" & Environment.NewLine
            txtHelp &= Environment.NewLine
            txtHelp &= "　CGS単位系 [kgf]で入力を行う。"

        ElseIf ctrl.Equals(rdoPrintSi) Then

            txtHelp = "　<<印刷単位の切替>>" & Environment.NewLine
            txtHelp &= Environment.NewLine
            txtHelp &= "　SI単位系 [kN]で印刷を行う。" & Environment.NewLine
            txtHelp &= Environment.NewLine
            txtHelp &= "　※入力をCGS単位系で行っていた場合、" & Environment.NewLine
            txtHelp &= "　　出力される値は自動で単位変換された値となる。"

        ElseIf ctrl.Equals(rdoPrintCgs) Then

            txtHelp = "　<<印刷単位の切替>>" & Environment.NewLine
            txtHelp &= Environment.NewLine
            txtHelp &= "　CGS単位系 [kgf]で印刷を行う。" & Environment.NewLine
            txtHelp &= Environment.NewLine
            txtHelp &= "　※入力をSI単位系で行っていた場合、" & Environment.NewLine
            txtHelp &= "　　出力される値は自動で単位変換された値となる。"

        End If

        rtxtHelp.Text = txtHelp

    End Sub

    ''' <summary>条件選択-緊線施工条件選択説明文 表示メソッド</summary>
    Private Sub HelpLineSelect(ByVal ctrl As Control)

        Dim txtHelp As String = ""
        txtHelp = "　<<線路名>>" & Environment.NewLine
        txtHelp &= Environment.NewLine
        txtHelp &= "　緊線施工データに登録してある線路名を選択" & Environment.NewLine
        txtHelp &= Environment.NewLine
        txtHelp &= "　※文字色が「赤色」で表示されている線路は先頭鉄塔" & Environment.NewLine
        txtHelp &= "　　が「懸垂鉄塔」、先頭鉄塔以外に「耐張鉄塔が存在" & Environment.NewLine
        txtHelp &= "　　しない」のいづれかにより検討を行う事は出来ませ" & Environment.NewLine
        txtHelp &= "　　ん。"

        rtxtHelp.Text = txtHelp

    End Sub

    ''' <summary>計算条件説明文 表示メソッド</summary>
    Private Sub HelpKeisanJyouken(ByVal ctrl As Control)

        Dim txtHelp As String = ""
        If ctrl.Equals(txtTempMin) Then

            txtHelp = "　<<最小設定温度>>" & Environment.NewLine
            txtHelp &= Environment.NewLine
            txtHelp &= "　設定温度の最小値を入力" & Environment.NewLine
            txtHelp &= "　【入力可能範囲：-50～200】"

        ElseIf ctrl.Equals(txtTempMax) Then

            txtHelp = "　<<最大設定温度>>" & Environment.NewLine
            txtHelp &= Environment.NewLine
            txtHelp &= "　設定温度の最大値を入力" & Environment.NewLine
            ' While the minimum is empty, the placeholder range and a prompt are shown instead of
            ' a number.
            If String.IsNullOrEmpty(txtTempMin.Text) Then
                txtHelp &= "　【入力可能範囲：設定温度(最小)～200】" & Environment.NewLine
                txtHelp &= Environment.NewLine
                txtHelp &= "　※先に【最小設定温度】の入力を行ってください。"
            Else
                txtHelp &= "　【入力可能範囲：" & txtTempMin.Text & "～200】"
            End If

        ElseIf ctrl.Equals(txtTempStep) Then

            txtHelp = "　<<設定温度(STEP)>>" & Environment.NewLine
            txtHelp &= Environment.NewLine
            txtHelp &= "　設定温度(最小～最大)間の測定間隔を入力" & Environment.NewLine
            If String.IsNullOrEmpty(txtTempMax.Text) Then
                txtHelp &= Environment.NewLine
                txtHelp &= "　※先に【最小設定温度】【最大設定温度】" & Environment.NewLine
                txtHelp &= "　　の入力を行ってください。"

            Else
                ' Uses the same step-range formula as CheckInputScopeGasenTemp, so the range shown
                ' matches the one enforced on leaving the box.
                Dim minValue As Decimal = MathSn.MyRoundDown(CDec(Convert.ToInt32(txtTempMax.Text) - Convert.ToInt32(txtTempMin.Text)) / 10 + 1, 0, False, "")
                Dim maxValue As Decimal = CDec(Convert.ToInt32(txtTempMax.Text) - Convert.ToInt32(txtTempMin.Text)) + 1
                If minValue = 0 Then
                    minValue = 1
                End If
                txtHelp &= "　【入力可能範囲：" & minValue.ToString & "～" & maxValue.ToString & "】"
            End If

        End If

        rtxtHelp.Text = txtHelp

    End Sub

    ''' <summary>設計条件説明文 表示メソッド</summary>
    Private Sub HelpSekkeiJyouken(ByVal ctrl As Control)

        Dim txtHelp As String = ""

        If ctrl.Equals(Me.cmbPowerLine) Then

            txtHelp = "　<<電力線>>" & Environment.NewLine
            txtHelp &= Environment.NewLine
            txtHelp &= "　電力線を選択" & Environment.NewLine
            txtHelp &= Environment.NewLine
            txtHelp &= "　※追加等は、「ツール」→「電力線データメンテナンス」" & Environment.NewLine
            txtHelp &= "　　より可能"

        ElseIf ctrl.Equals(Me.txtTmax) Then

            txtHelp = "　<<最大使用張力>>" & Environment.NewLine
            txtHelp &= Environment.NewLine
            txtHelp &= "　最大使用張力を入力" & Environment.NewLine
            ' The ranges shown follow the active unit system and mirror the limits in
            ' CheckInputScope.
            If rdoSi.Checked Then
                txtHelp &= "　【入力可能範囲：1.00～90.00】"
            Else
                txtHelp &= "　【入力可能範囲：100～9000】"
            End If

        ElseIf ctrl.Equals(Me.txtTempKouonki) Then

            txtHelp = "　<<高温季温度>>" & Environment.NewLine
            txtHelp &= Environment.NewLine
            txtHelp &= "　高温季温度を入力" & Environment.NewLine
            txtHelp &= "　【入力可能範囲：-50～50】"

        ElseIf ctrl.Equals(Me.txtWindPreKouonki) Then

            txtHelp = "　<<高温季風圧>>" & Environment.NewLine
            txtHelp &= Environment.NewLine
            txtHelp &= "　高温季風圧を入力" & Environment.NewLine
            If rdoSi.Checked Then
                txtHelp &= "　【入力可能範囲：0.01～2.00】"
            Else
                txtHelp &= "　【入力可能範囲：1～200】"
            End If

        ElseIf ctrl.Equals(Me.txtTempTeionki) Then

            txtHelp = "　<<低温季温度>>" & Environment.NewLine
            txtHelp &= Environment.NewLine
            txtHelp &= "　低温季温度を入力" & Environment.NewLine
            ' The upper bound shown is the current high-season text, as CheckInputScope uses it.
            If String.IsNullOrEmpty(txtTempKouonki.Text) Then
                txtHelp &= "　【入力可能範囲：-50～高温季温度】" & Environment.NewLine
                txtHelp &= Environment.NewLine
                txtHelp &= "　※先に【高温季温度】の入力を行ってください。"
            Else
                txtHelp &= "　【入力可能範囲：-50～" & txtTempKouonki.Text & "】"
            End If

        ElseIf ctrl.Equals(Me.txtWindPreTeionki) Then

            txtHelp = "　<<低温季風圧>>" & Environment.NewLine
            txtHelp &= Environment.NewLine
            txtHelp &= "　低温季風圧を入力" & Environment.NewLine
            If rdoSi.Checked Then
                txtHelp &= "　【入力可能範囲：0.01～2.00】"
            Else
                txtHelp &= "　【入力可能範囲：1～200】"
            End If

        ElseIf ctrl.Equals(Me.txtSleet) Then

            txtHelp = "　<<スリート(着氷雪厚さ)>>" & Environment.NewLine
            txtHelp &= Environment.NewLine
            txtHelp &= "　スリート(着氷雪厚さ)を入力" & Environment.NewLine
            txtHelp &= "　【入力可能範囲：0～50】"

        ElseIf ctrl.Equals(Me.txtChusyaku) Then

            txtHelp = "　<<注釈>>" & Environment.NewLine
            txtHelp &= Environment.NewLine
            txtHelp &= "　注釈を入力" & Environment.NewLine
            txtHelp &= "　【入力可能範囲：全角30文字以内】"

        End If

        rtxtHelp.Text = txtHelp

    End Sub

    ''' <summary>前回入力データの読込み説明文 表示メソッド</summary>
    Private Sub HelpPreDataImport()

        Dim txtHelp As String = ""
        txtHelp = "　<<前回入力データの読込み>>" & Environment.NewLine
        txtHelp &= Environment.NewLine
        txtHelp &= "　前回計算書を出力した時に入力したデータの読み込み" & Environment.NewLine
        txtHelp &= "　を行う"

        rtxtHelp.Text = txtHelp

    End Sub

#End Region

#End Region

End Class
