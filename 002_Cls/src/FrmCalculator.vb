' Converts a number the user types between kgf and kN, in either direction, for plain force or per
' square metre, in a dialog centred over its owner form. The constructor fills the combo and
' selects the first entry, which raises SelectedIndexChanged so TaniView sets the unit labels and
' _convertType before any conversion can run. The Convert button then calls Calc, which parses the
' input and passes it with _convertType to Sys.ConvertSn.TaniTrans.
Imports Gslsn08

Public Class FrmCalculator

    Private _IstFrmCalc As FrmCalculator
    Private _owner As Form
    Private _convertType As Sys.ConvertSn.TaniTrans_Type

    Private Const KGF_TO_KN As String = "【 kgf  】→【  kN  】"
    Private Const KN_TO_KGF As String = "【  kN  】→【 kgf  】"

    Private Const KGF_M2_TO_KN_M2 As String = "【kgf/m²】→【 kN/m²】"
    Private Const KN_M2_TO_KGF_M2 As String = "【 kN/m²】→【kgf/m²】"

    Public Sub New(ByVal owner As Form)

        ' この呼び出しはデザイナで必要です。
        InitializeComponent()

        _owner = owner
        Me.Icon = My.Resources.icon
        ConvertTypeSettings()

    End Sub

    Private Sub FrmCalculator_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        StartPosition = FormStartPosition.Manual
        ' Centres the dialog on the owner using integer division; for an owner at X=100 that is
        ' 800 wide and a dialog 400 wide, X = 100 + 400 \ 2 = 300.
        Location = New Point(_owner.Location.X + (_owner.Width - Width) \ 2, _owner.Location.Y + (_owner.Height - Height) \ 2)
    End Sub

    Private Sub btnConvert_Click(sender As Object, e As System.EventArgs) Handles btnConvert.Click
        Calc()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub cmbConvertType_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbConvertType.SelectedIndexChanged
        TaniView()
    End Sub

    Private Sub ConvertTypeSettings()
        cmbConvertType.Items.Add(KGF_TO_KN)
        cmbConvertType.Items.Add(KN_TO_KGF)
        cmbConvertType.Items.Add(KGF_M2_TO_KN_M2)
        cmbConvertType.Items.Add(KN_M2_TO_KGF_M2)

        cmbConvertType.SelectedIndex = 0
    End Sub

    Private Sub TaniView()

        Dim taniBefore As String = ""
        Dim taniAfter As String = ""

        ' Clearing the result keeps an old value from being shown under the new unit labels.
        txtAfterValue.Clear()

        ' The match is on the displayed text, so the combo items must equal these constants
        ' exactly; an unmatched item leaves both labels blank and _convertType unchanged.
        Select Case cmbConvertType.SelectedItem.ToString()
            Case KGF_TO_KN
                taniBefore = "[kgf]"
                taniAfter = "[ kN]"
                _convertType = Sys.ConvertSn.TaniTrans_Type.KGFtoKN
            Case KN_TO_KGF
                taniBefore = "[ kN]"
                taniAfter = "[kgf]"
                _convertType = Sys.ConvertSn.TaniTrans_Type.KNtoKGF
            Case KGF_M2_TO_KN_M2
                taniBefore = "[kgf/m²]"
                taniAfter = "[ kN/m²]"
                ' The per-square-metre choices reuse the plain force conversion types, because
                ' dividing both sides by m² leaves the factor the same.
                _convertType = Sys.ConvertSn.TaniTrans_Type.KGFtoKN
            Case KN_M2_TO_KGF_M2
                taniBefore = "[ kN/m²]"
                taniAfter = "[kgf/m²]"
                _convertType = Sys.ConvertSn.TaniTrans_Type.KNtoKGF
        End Select

        lblBeforeTani.Text = taniBefore
        lblAfterTani.Text = taniAfter

    End Sub

    Private Sub Calc()
        ' Empty input leaves the previous result in place, while text that does not parse with the
        ' current culture clears it.
        If String.IsNullOrEmpty(txtBeforeValue.Text) Then
            Return
        End If

        Dim beforeValue As Decimal
        If Decimal.TryParse(txtBeforeValue.Text, beforeValue) Then
            Dim afterValue As Decimal = Sys.ConvertSn.TaniTrans(beforeValue, _convertType)
            txtAfterValue.Text = afterValue.ToString()
        Else
            txtAfterValue.Clear()
            Return
        End If
    End Sub

End Class
