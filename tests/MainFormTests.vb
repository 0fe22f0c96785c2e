Imports Xunit

''' <summary>The jobs of the main window, driven through its controls as a user drives them.</summary>
Public Class MainFormTests

    <Fact>
    Public Sub Start_FillsTheLineAndPowerLineLists()
        Using main As FrmMain = StartMain()
            Dim lines As ComboBoxLine = Find(Of ComboBoxLine)(main, "cmbLineSelect")
            Assert.Equal(4, lines.Items.Count)
            Assert.Equal({True, False, False, True}, lines.LineState(ClsDB.DtMaster, ClsDB.DtKinsen))
            Dim powerLines As ComboBox = Find(Of ComboBox)(main, "cmbPowerLine")
            Assert.Equal("[1]：ACSR 160[mm²]", powerLines.GetItemText(powerLines.Items(0)))
        End Using
    End Sub

    <Fact>
    Public Sub Print_ShowsTheComputedReportAndSavesTheInput()
        Using main As FrmMain = StartMain()
            TypeCgsInput(main)
            Dim report As String = Nothing
            Dim seen As List(Of String) = Dialogs(Sub() Find(Of Button)(main, "btnPrint").PerformClick(),
                                                  Sub(f)
                                                      report = Find(Of TextBox)(f, "txtDocument").Text
                                                      f.Close()
                                                  End Sub)
            Assert.Equal({"クリッピングオフセット計算検討結果[" & Date.Now.ToString("yyyyMMdd") & "]"}, seen)
            Assert.Contains("Tmax  2600", report)
            Assert.Contains("1367.8", report)
            Assert.True(IO.File.Exists(Application.StartupPath & "/clipping.dat"))
        End Using
    End Sub

End Class
