Imports Xunit

''' <summary>The jobs of the main window, driven through its controls as a user drives them.</summary>
Public Class MainFormTests

    ''' <summary>
    ''' Clicks Print and hands each following dialog to the given handlers in turn. The last handler
    ''' takes the report window, reads txtDocument and closes it. Handlers passed in before deal
    ''' with dialogs that come ahead of the report. The result stays Nothing if no report window is
    ''' reached.
    ''' </summary>
    Private Shared Function Report(ByVal main As FrmMain, ByVal ParamArray before() As Action(Of Form)) As String
        Dim text As String = Nothing
        Dialogs(Sub() Find(Of Button)(main, "btnPrint").PerformClick(),
                before.Concat({Sub(f)
                                   text = Find(Of TextBox)(f, "txtDocument").Text
                                   f.Close()
                               End Sub}).ToArray())
        Return text
    End Function

    <Fact>
    Public Sub Start_FillsTheLineAndPowerLineLists()
        Using main As FrmMain = StartMain()
            Dim lines As ComboBoxLine = Find(Of ComboBoxLine)(main, "cmbLineSelect")
            Assert.Equal(4, lines.Items.Count)
            ' The middle two lines are False. Print refuses them further down: one for a
            ' suspension tower, one for having one tower or fewer.
            Assert.Equal({True, False, False, True}, lines.LineState(ClsDB.DtMaster, ClsDB.DtKinsen))
            Dim powerLines As ComboBox = Find(Of ComboBox)(main, "cmbPowerLine")
            Assert.Equal("[1]：ACSR 160[mm²]", powerLines.GetItemText(powerLines.Items(0)))
        End Using
    End Sub

    <Fact>
    Public Sub InputUnit_SwitchesOnlyAfterYes_AlsoFromTheToolsMenu()
        Using main As FrmMain = StartMain()
            Dim tmaxUnit As Label = Find(Of Label)(main, "lblTmaxTani")
            Dim seen As List(Of String) = Dialogs(Sub() Find(Of RadioButton)(main, "rdoSi").PerformClick(), Click("No"))
            ' The question names the target unit. No leaves the Tmax unit at kgf and CGS still
            ' checked.
            Assert.Contains("SI単位系 [ kN ]", seen.Single())
            Assert.Equal("[kgf]", tmaxUnit.Text)
            Assert.True(Find(Of RadioButton)(main, "rdoCgs").Checked)
            ' Yes switches the unit label to kN, stores InputTani True and also moves the print
            ' unit to SI.
            Dialogs(Sub() Find(Of RadioButton)(main, "rdoSi").PerformClick(), Click("Yes"))
            Assert.Equal("[kN]", tmaxUnit.Text)
            Assert.True(cfgClippingOffset.Default.InputTani)
            Assert.True(Find(Of RadioButton)(main, "rdoPrintSi").Checked)
            ' The tools menu item goes through the same question and, after Yes, switches back to
            ' kgf.
            Dialogs(Sub() Menu(main, "tspTaniTrans"), Click("Yes"))
            Assert.Equal("[kgf]", tmaxUnit.Text)
            Assert.False(cfgClippingOffset.Default.InputTani)
        End Using
    End Sub

    <Fact>
    Public Sub InputChecks_RefuseValuesOutOfRangeAndRoundDown()
        Using main As FrmMain = StartMain()
            Dim tmax As TextBox = Find(Of TextBox)(main, "txtTmax")
            ' 9500 is above the range 100～9000. The dialog quotes the range, and the box is
            ' emptied.
            Assert.Contains("100～9000", Dialogs(Sub() Type(main, "txtTmax", "9500"), Click("OK")).Single())
            Assert.Equal("", tmax.Text)
            ' The decimal part is cut off, not rounded: 2600.7 becomes 2600.
            Type(main, "txtTmax", "2600.7")
            Assert.Equal("2600", tmax.Text)
            Type(main, "txtTempKouonki", "15")
            ' The low-season temperature may not exceed the high-season one. With 15 typed, the
            ' range quoted is -50～15, so 20 is refused.
            Assert.Contains("-50～15", Dialogs(Sub() Type(main, "txtTempTeionki", "20"), Click("OK")).Single())
            Type(main, "txtTempMin", "-10", "txtTempMax", "40")
            ' For -10 to 40 the step must lie in 6～51, so 5 is refused and 10 is kept.
            Assert.Contains("6～51", Dialogs(Sub() Type(main, "txtTempStep", "5"), Click("OK")).Single())
            Type(main, "txtTempStep", "10")
            Assert.Equal("10", Find(Of TextBox)(main, "txtTempStep").Text)
        End Using
    End Sub

    <Fact>
    Public Sub InputChecks_AskForTheOtherFieldFirst()
        Using main As FrmMain = StartMain()
            ' Each field that depends on another asks for that one first: the low season needs the
            ' high season, the maximum needs the minimum, and the step needs both.
            Assert.Contains("高温季温度", Dialogs(Sub() Type(main, "txtTempTeionki", "-5"), Click("OK")).Single())
            Assert.Contains("最小設定温度", Dialogs(Sub() Type(main, "txtTempMax", "40"), Click("OK")).Single())
            Assert.Contains("「最小」及び、「最大」設定温度", Dialogs(Sub() Type(main, "txtTempStep", "10"), Click("OK")).Single())
            Type(main, "txtTempMin", "-10")
            ' With only the minimum typed, the step still asks for the maximum and is left empty.
            Assert.Contains("最大設定温度", Dialogs(Sub() Type(main, "txtTempStep", "10"), Click("OK")).Single())
            Assert.Equal("", Find(Of TextBox)(main, "txtTempStep").Text)
        End Using
    End Sub

    <Fact>
    Public Sub Help_DescribesTheFocusedField()
        Using main As FrmMain = StartMain()
            Dim help As RichTextBox = Find(Of RichTextBox)(main, "rtxtHelp")
            ' Focusing a field fills rtxtHelp with that field's help, including its range.
            Find(Of TextBox)(main, "txtTmax").Focus()
            Assert.Contains("【入力可能範囲：100～9000】", help.Text)
            Type(main, "txtTempMin", "-10", "txtTempMax", "40")
            Find(Of TextBox)(main, "txtTempStep").Focus()
            ' The step's range follows the typed minimum and maximum: 6～51 for -10 to 40.
            Assert.Contains("【入力可能範囲：6～51】", help.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Print_ShowsTheReportInThePrintUnitAndSavesTheInput()
        Using main As FrmMain = StartMain()
            ' The saved input is deleted first, so finding it afterwards shows that Print wrote
            ' it.
            IO.File.Delete(Application.StartupPath & "/clipping.dat")
            TypeCgsInput(main)
            Dim cgs As String = Report(main)
            Assert.Contains("Tmax  2600", cgs)
            Assert.Contains("f1  14.1767 [kgf/mm²]", cgs)
            Assert.Contains("5～6", cgs)
            Assert.Contains("1367.8", cgs)
            Assert.True(IO.File.Exists(Application.StartupPath & "/clipping.dat"))
            Find(Of RadioButton)(main, "rdoPrintSi").Checked = True
            Dim si As String = Report(main)
            ' The same input printed in SI: 2600 kgf × 0.00980665 = 25.497 kN, shown as 25.50.
            Assert.Contains("Tmax  25.50", si)
            Assert.Contains("13.415", si)
        End Using
    End Sub

    <Fact>
    Public Sub Print_RefusesEmptyFieldsAndLinesThatCannotBeComputed()
        Using main As FrmMain = StartMain()
            Dim print As Button = Find(Of Button)(main, "btnPrint")
            ' With nothing typed, Print names the first empty required field and moves focus to
            ' that box.
            Assert.Contains("最小設定温度", Dialogs(Sub() print.PerformClick(), Click("OK")).Single())
            Assert.Same(Find(Of TextBox)(main, "txtTempMin"), main.ActiveControl)
            TypeCgsInput(main)
            Dim lines As ComboBox = Find(Of ComboBox)(main, "cmbLineSelect")
            lines.SelectedIndex = 1
            ' Line index 1 is refused for a suspension tower, and index 2 for having one tower or
            ' fewer.
            Assert.Contains("「懸垂鉄塔」", Dialogs(Sub() print.PerformClick(), Click("OK")).Single())
            lines.SelectedIndex = 2
            Assert.Contains("「1基以下」", Dialogs(Sub() print.PerformClick(), Click("OK")).Single())
            lines.SelectedIndex = 3
            Dim notice As String = Nothing
            ' On line index 3 a notice naming tower No.33 comes before the report. The first
            ' handler records it and clicks OK. The report then shows no clipping offset tower
            ' (CLP：―).
            Dim text As String = Report(main, Sub(f)
                                                  notice = TextOf(f)
                                                  Click("OK")(f)
                                              End Sub)
            Assert.Contains("【No.33】", notice)
            Assert.Contains("CLP：―", text)
        End Using
    End Sub

    <Fact>
    Public Sub Print_ShowsTheCalculationErrorWhenTheCalculationFails()
        Using main As FrmMain = StartMain()
            TypeCgsInput(main)
            ' A Tmax of 100 makes the calculation fail, so Print shows one error dialog instead of
            ' a report.
            Type(main, "txtTmax", "100")
            Dim seen As List(Of String) = Dialogs(Sub() Find(Of Button)(main, "btnPrint").PerformClick(), Click("OK"))
            Assert.Contains("計算を正常に処理する事が出来ませんでした。", seen.Single())
        End Using
    End Sub

    <Fact>
    Public Sub Pdf_SavesTheReportFromTheToolbarButton()
        Using main As FrmMain = StartMain()
            TypeCgsInput(main)
            Dim path As String = IO.Path.Combine(WorkDir, "report.pdf")
            IO.File.Delete(path)
            Dim shown As String = Nothing
            ' The handlers take, in order: the report window, which saves through toolbar button
            ' tool1000; the save dialog; and the OK of the saved message, whose text, the third
            ' seen, names the file.
            Dim seen As List(Of String) = Dialogs(
                Sub() Find(Of Button)(main, "btnPrint").PerformClick(),
                Sub(report)
                    shown = Find(Of TextBox)(report, "txtDocument").Text
                    Find(Of ToolStrip)(report, "toolStrip").Items("tool1000").PerformClick()
                    report.Close()
                End Sub,
                Sub(saveDialog)
                    ' The file-name box is found as the combo whose proposed name starts with
                    ' クリッピング, and the path replaces it.
                    saveDialog.Controls.OfType(Of ComboBox).First(Function(c) c.Text.StartsWith("クリッピング")).Text = path
                    Click("Save")(saveDialog)
                End Sub,
                Click("OK"))
            Assert.Contains("report.pdf", seen(2))
            ' The saved file holds exactly the text the report window showed.
            Assert.Equal(shown, IO.File.ReadAllText(path))
        End Using
    End Sub

    <Fact>
    Public Sub LoadPrevious_RestoresTheInputSavedByPrint()
        Using main As FrmMain = StartMain()
            IO.File.Delete(Application.StartupPath & "/clipping.dat")
            Dim load As Button = Find(Of Button)(main, "btnPreDataImport")
            ' With no saved input, loading first asks for confirmation (Yes), then reports that
            ' the save file does not exist.
            Assert.Contains("保存ファイルが存在しません", Dialogs(Sub() load.PerformClick(), Click("Yes"), Click("OK"))(1))
            TypeCgsInput(main)
            Report(main)
            Dialogs(Sub() Menu(main, "tspAllClear"), Click("Yes"))
            Assert.Equal("", Find(Of TextBox)(main, "txtTmax").Text)
            ' A print saved the input and clear-all emptied the form, so loading brings back Tmax
            ' and the minimum temperature.
            Dialogs(Sub() load.PerformClick(), Click("Yes"))
            Assert.Equal("2600", Find(Of TextBox)(main, "txtTmax").Text)
            Assert.Equal("-10", Find(Of TextBox)(main, "txtTempMin").Text)
        End Using
    End Sub

    <Fact>
    Public Sub EditMenu_ClearsAllAfterYes_AndCutsCopiesAndPastes()
        Using main As FrmMain = StartMain()
            Type(main, "txtTmax", "2600", "txtChusyaku", "abc")
            ' No keeps the input, and Yes clears it.
            Dialogs(Sub() Menu(main, "tspAllClear"), Click("No"))
            Assert.Equal("2600", Find(Of TextBox)(main, "txtTmax").Text)
            Dialogs(Sub() Menu(main, "tspAllClear"), Click("Yes"))
            Assert.Equal("", Find(Of TextBox)(main, "txtTmax").Text)
            Dim note As TextBox = Find(Of TextBox)(main, "txtChusyaku")
            note.Text = "abc"
            note.Focus()
            note.SelectAll()
            Menu(main, "tspCopy")
            ' The caret is placed at the end of "abc", so pasting the copied "abc" gives "abcabc".
            note.SelectionStart = 3
            Menu(main, "tspPaste")
            Assert.Equal("abcabc", note.Text)
            note.SelectAll()
            Menu(main, "tspCut")
            Assert.Equal("", note.Text)
        End Using
    End Sub

    <Fact>
    Public Sub UnitCalculator_ConvertsBetweenKgfAndKn()
        Using main As FrmMain = StartMain()
            Menu(main, "tspTaniCalc")
            ' The menu item is used twice, yet only one calculator window may be open afterwards.
            Menu(main, "tspTaniCalc")
            Dim calc As FrmCalculator = Application.OpenForms.OfType(Of FrmCalculator).Single()
            Dim before As TextBox = Find(Of TextBox)(calc, "txtBeforeValue")
            Dim after As TextBox = Find(Of TextBox)(calc, "txtAfterValue")
            Dim convert As Button = Find(Of Button)(calc, "btnConvert")
            Dim kinds As ComboBox = Find(Of ComboBox)(calc, "cmbConvertType")
            Dim results As New List(Of Decimal)
            For i As Integer = 0 To 3
                kinds.SelectedIndex = i
                before.Text = "100"
                convert.PerformClick()
                results.Add(Decimal.Parse(after.Text))
            Next
            ' Types 0 and 2 turn 100 kgf into 100 × 0.00980665 = 0.980665 kN. Types 1 and 3 turn
            ' 100 kN into 100 / 0.00980665 = 10197.16… kgf.
            Assert.Equal({0.980665D, 100D / 0.00980665D, 0.980665D, 100D / 0.00980665D}, results)
            before.Text = ""
            convert.PerformClick()
            ' Empty input leaves the previous result in place.
            Assert.Equal(results(3), Decimal.Parse(after.Text))
            before.Text = "abc"
            convert.PerformClick()
            ' Non-numeric input empties the result.
            Assert.Equal("", after.Text)
            calc.Close()
        End Using
    End Sub

    <Fact>
    Public Sub StringingDataMaintenance_ReloadsTheLinesAfterYes()
        Using main As FrmMain = StartMain()
            Dim seen As List(Of String) = Dialogs(Sub() Menu(main, "tspKinsenMainte"),
                Sub(f)
                    ' A line is added while the maintenance window is open. Its Yes reloads the
                    ' list, which then shows a fifth line.
                    Sql(ClsCH.KINSEN_MDBNAME, "INSERT INTO Master VALUES ('新設線', 'LS005')")
                    Click("btnYes")(f)
                End Sub)
            Assert.Equal(5, Find(Of ComboBox)(main, "cmbLineSelect").Items.Count)
            Sql(ClsCH.KINSEN_MDBNAME, "DELETE FROM Master")
            ' With Master emptied, the reload reports that there is no stringing data, and Print
            ' is disabled.
            seen = Dialogs(Sub() Menu(main, "tspKinsenMainte"), Click("btnYes"), Click("OK"))
            Assert.Contains("緊線施工データが1件もありません。", seen(1))
            Assert.False(Find(Of Button)(main, "btnPrint").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub PowerLineDataMaintenance_ChecksTheDatabaseAndReloadsAfterYes()
        Using main As FrmMain = StartMain()
            Dialogs(Sub() Menu(main, "tspPowerLineMainte"),
                Sub(f)
                    Sql(ClsCH.POWERLINE_MDBNAME, "INSERT INTO PowerLineData VALUES (5, 5, 'ACSR', '95', 80.4, 8.2, 18.9, 109.8, 13.6, 0.44, 37.2, 3790)")
                    Click("btnYes")(f)
                End Sub)
            Dim powerLines As ComboBox = Find(Of ComboBox)(main, "cmbPowerLine")
            ' The new conductor appears fourth and is numbered [4], so the numbers follow list
            ' position, not the values inserted.
            Assert.Equal("[4]：ACSR 95[mm²]", powerLines.GetItemText(powerLines.Items(3)))
            IO.File.Delete(ClsDB.PowerLineMdbPath)
            Dim seen As List(Of String) = Dialogs(Sub() Menu(main, "tspPowerLineMainte"), Click("No"))
            ' With the database file gone, opening maintenance asks about a restore and names the
            ' path. No leaves the list at its 5 items.
            Assert.Contains(ClsDB.PowerLineMdbPath, seen.Single())
            Assert.Equal(5, powerLines.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Settings_SaveNowAutoSave_ExitAsksFirstAndKeepsTheWindowPosition()
        Using main As FrmMain = StartMain()
            cfgClippingOffset.Default.InputTani = True
            ' Save-now writes the settings: after the value is changed and reloaded, the saved
            ' True comes back.
            Menu(main, "tspSaveSetting")
            cfgClippingOffset.Default.InputTani = False
            cfgClippingOffset.Default.Reload()
            Assert.True(cfgClippingOffset.Default.InputTani)
            cfgClippingOffset.Default.InputTani = False
            ' Each click flips AutoSave, from True to False and back to True.
            Menu(main, "tspAutoSaveSetting")
            Assert.False(ClippingOffset.My.MySettings.Default.AutoSave)
            Menu(main, "tspAutoSaveSetting")
            Assert.True(ClippingOffset.My.MySettings.Default.AutoSave)
            ' Exit asks first. No keeps the window shown, while Yes closes it and saves its
            ' position.
            Dialogs(Sub() Find(Of Button)(main, "btnExit").PerformClick(), Click("No"))
            Assert.True(main.Visible)
            main.Location = New Point(40, 30)
            Dialogs(Sub() Find(Of Button)(main, "btnExit").PerformClick(), Click("Yes"))
            Assert.False(main.Visible)
            Assert.True(ClippingOffset.My.MySettings.Default.FrmMainLocationSave)
        End Using
        Using again As FrmMain = StartMain()
            ' A new main window opens at the saved position.
            Assert.Equal(New Point(40, 30), again.Location)
        End Using
    End Sub

    <Fact>
    Public Sub VersionInformation_ShowsTheProgramVersion()
        Using main As FrmMain = StartMain()
            Dim version As String = Nothing
            Dim seen As List(Of String) = Dialogs(Sub() Menu(main, "tspVerInfo"),
                Sub(f)
                    version = Find(Of Label)(f, "lblVersion").Text
                    Click("btnOK")(f)
                End Sub)
            ' Exactly one dialog is seen, the version window, and its label starts with "Version
            ' ".
            Assert.Equal({"バージョン情報"}, seen)
            Assert.StartsWith("Version ", version)
        End Using
    End Sub

    <Fact>
    Public Sub SelectLineEditDebug_AddsTheTowersAgainAndRenumbers()
        Using main As FrmMain = StartMain()
            TypeCgsInput(main)
            ' The print comes first so that InputValueData holds the selected line's towers.
            Report(main)
            Using debugForm As New FrmSelectLineEditDebug()
                debugForm.Show()
                Find(Of Button)(debugForm, "btnSelectLineAdd").PerformClick()
                Find(Of Button)(debugForm, "btnTettouReName").PerformClick()
                Dim towers As DataTable = main.InputValueData.DtKinsen
                ' Adding the line's towers again doubles the first line's six towers to 12.
                ' Renumbering writes six-digit numbers, and each span label joins the previous
                ' tower's number to its own.
                Assert.Equal(12, towers.Rows.Count)
                Assert.Equal("000007", towers.Rows(6)("鉄塔番号"))
                Assert.Equal("000006～000007", towers.Rows(6)("鉄塔～鉄塔"))
                Assert.Equal("330", towers.Rows(6)("S(ｍ)").ToString())
            End Using
        End Using
    End Sub

End Class
