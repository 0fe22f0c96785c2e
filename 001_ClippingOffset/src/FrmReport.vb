' Displays the generated report in a viewer window and lets the user save it as PDF. On Load the
' form sets its icon and size, inserts a PDF button into the viewer toolbar, removes and relabels
' the default tools, and then builds the report while a wait dialog is shown. Clicking the button
' with Id 1000 calls Export, which writes the report's Document to a file the user chooses. The
' toolbar indices in ChangeMenu assume the export button has already been inserted, so
' AddExportMenu must run first.
Imports DMPowerLine

Public Class FrmReport
    ''' <summary>
    ''' Stays empty until AReport succeeds; it feeds both the title bar text and the default PDF
    ''' file name.
    ''' </summary>
    Private _title As String = ""

    ''' <summary>
    ''' Kept so that Export can reach the generated Document; it remains Nothing if report creation
    ''' fails before the assignment.
    ''' </summary>
    Private _report As DataDynamics.ActiveReports.ActiveReport3

    Private ReadOnly _inputData As Cls.ClsDataClipping

    ''' <summary>
    ''' Set in the constructor to the most recently constructed instance.
    ''' </summary>
    Private Shared _IstFrmReport As FrmReport
    Public Shared ReadOnly Property IstFrmReport() As FrmReport
        Get
            Return _IstFrmReport
        End Get
    End Property

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        _IstFrmReport = Me

        ' FrmMain.IstFrmMain must be set before this form is constructed.
        _inputData = FrmMain.IstFrmMain.InputValueData
    End Sub

    ''' <summary>
    ''' The steps must run in this order, because ChangeMenu's indices count the button that
    ''' AddExportMenu inserts.
    ''' </summary>
    Private Sub FrmReport_Load(ByVal sender As System.Object, ByVal e As EventArgs) Handles Me.Load
        Call Setting()

        '２．エクスポートメニュー追加
        AddExportMenu()

        '３．メニュー内容変更
        ChangeMenu()

        'レポート生成処理
        AReport()
    End Sub

    ''' <summary>
    ''' エクスポート処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Viewer_ToolClick(ByVal sender As Object, ByVal e As DataDynamics.ActiveReports.Toolbar.ToolClickEventArgs) _
                                  Handles Viewer.ToolClick
        Try
            ' Only the inserted button's Id is handled here; clicks on any other tool are ignored
            ' by this handler.
            Select Case e.Tool.Id
                Case 1000
                    Call Export()
            End Select
        Catch ex As Exception
            ' Any exception that escapes Export is shown with its full text.
            Gslsn08.Win.Forms.MessageBoxCust.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' フォームを設定する
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Setting()
        Me.Icon = Cls.ClsMy.MyIcon

        '画面サイズ設定
        Gslsn08.Sys.FormControl.ChangeFormSize(Me)

        ' Centres after the resize, so the new size is used for the calculation.
        Me.CenterToScreen()
    End Sub

    ''' <summary>
    ''' レポートを生成して表示する
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub AReport()
        '待機用フォームを生成
        Using dlg As New dlgWait(FrmMain.IstFrmMain)
            ' The wait dialog centres over the main form rather than this one; leaving the Using
            ' block disposes it, which also clears dlgWait's shared instance.
            Try
                'ウエイトフォーム表示
                dlg.Show()

                _report = New ARptMain
                ' Runs the report before its Document is handed to the viewer.
                _report.Run(True)

                'タイトル設定
                _title = "クリッピングオフセット計算検討結果"
                'タイトルバー表示更新
                Me.Text = _title + "[" + DateTime.Now.Date.ToString("yyyyMMdd") + "]"
                'ビュー
                Viewer.Document = _report.Document

            Catch ex As Exception
                ' An OK result ends the whole application; any other result closes only this form.
                If Gslsn08.Win.Forms.MessageBoxError.Show("レポートの生成エラー", _
                                                      "レポートの生成に失敗しました", ex) = _
                    Gslsn08.Win.Forms.MessageBoxError.DialogResultMsg.OK Then
                    'アプリケーション終了
                    Application.Exit()
                Else
                    Me.Close()
                End If
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' デフォルトで用意されているメニューの表示内容を日本語に変更
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ChangeMenu()
        '未使用のメニューを非表示
        Viewer.Toolbar.Tools.RemoveAt(24)
        ' Removes from the highest index down, so earlier removals don't shift the positions still
        ' to be removed.
        Viewer.Toolbar.Tools.RemoveAt(23)
        Viewer.Toolbar.Tools.RemoveAt(22)
        Viewer.Toolbar.Tools.RemoveAt(21)
        Viewer.Toolbar.Tools.RemoveAt(6)
        Viewer.Toolbar.Tools.RemoveAt(5)
        Viewer.Toolbar.Tools.RemoveAt(1)
        Viewer.Toolbar.Tools.RemoveAt(0)

        '表示しているメニュー内容を日本語化
        Viewer.Toolbar.Tools(0).Caption = "印刷"
        Viewer.Toolbar.Tools(0).ToolTip = "印刷"
        '↓Tools.Insert()で追加したメニューも位置が変わる
        Viewer.Toolbar.Tools(3).ToolTip = "検索"

        ' Positions 4, 8 and 12 are left unchanged.
        Viewer.Toolbar.Tools(5).ToolTip = "単一ページ"
        Viewer.Toolbar.Tools(6).ToolTip = "複数ページ"
        Viewer.Toolbar.Tools(7).ToolTip = "連続ページ"

        Viewer.Toolbar.Tools(9).ToolTip = "縮小"
        Viewer.Toolbar.Tools(10).ToolTip = "拡大"
        Viewer.Toolbar.Tools(11).ToolTip = "ズーム"

        Viewer.Toolbar.Tools(13).ToolTip = "前ページ"
        Viewer.Toolbar.Tools(14).ToolTip = "次ページ"
        Viewer.Toolbar.Tools(15).ToolTip = "現在のページ番号"
    End Sub

    ''' <summary>
    ''' デフォルトのメニューにエクスポートを追加
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub AddExportMenu()
        Dim btn As New DataDynamics.ActiveReports.Toolbar.Button()
        btn.ImageIndex = 13
        btn.ButtonStyle = DataDynamics.ActiveReports.Toolbar.ButtonStyle.TextAndIcon
        btn.Caption = "PDFの保存"
        ' Viewer_ToolClick dispatches on this Id.
        btn.Id = 1000
        btn.ToolTip = "PDF形式で保存"

        Viewer.Toolbar.Tools.Insert(3, btn)
    End Sub

    ''' <summary>
    ''' エクスポート処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Export()
        ' Both objects are disposed in Finally, whether the user cancels, the export fails or the
        ' save succeeds.
        Dim sfdFile As New System.Windows.Forms.SaveFileDialog
        Dim pdfE As New DataDynamics.ActiveReports.Export.Pdf.PdfExport

        '一応タイトルバーも更新
        Me.Text = _title + "[" + DateTime.Now.Date.ToString("yyyyMMdd") + "]"
        Try
            sfdFile.AddExtension = True
            sfdFile.DefaultExt = "pdf"
            sfdFile.Filter = "PDFファイル(*.pdf)|*.pdf"
            ' AddExtension and DefaultExt append ".pdf" when the user types a name without an
            ' extension.
            sfdFile.FileName = _title + "[" + DateTime.Now.Date.ToString("yyyyMMdd") + "]"

            If sfdFile.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' If the report was never generated, _report is Nothing; the resulting exception
                ' goes to the Catch block and reports a failed save.
                pdfE.Export(_report.Document, sfdFile.FileName)
            Else
                ' Exit Sub still runs Finally; a cancel shows no message.
                Exit Sub
            End If
        Catch ex As Exception
            Call PLCMessage.Report.MSG_SaveMiss()
            ' Skips the completion message below, so that message appears only after a successful
            ' export.
            Exit Sub
        Finally
            sfdFile.Dispose()
            pdfE.Dispose()
        End Try
        Call PLCMessage.Report.MSG_SaveComplete(sfdFile.FileName)
    End Sub
End Class
