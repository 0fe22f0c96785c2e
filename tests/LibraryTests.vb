Imports System.IO
Imports Xunit

''' <summary>The library's rules and branches that the jobs rest on, and its calls that the program does not make.</summary>
Public Class LibraryTests

    ''' <summary>The input of a print on 北幹線 with ACSR 160, from -10 to 40 ℃ in steps of 15.</summary>
    Private Shared Function Input(ByVal tmax As String, ByVal windHigh As String, ByVal windLow As String, ByVal siInput As Boolean) As ClsDataClipping
        ResetData()
        Dim data As New ClsDataClipping With {.KentouTani = siInput, .TempMin = "-10", .TempMax = "40", .TempStep = "15",
            .Tmax = tmax, .TempKouonki = "15", .WindPreKouonki = windHigh, .TempTeionki = "-5", .WindPreTeionki = windLow, .SleetTeionki = "6"}
        ' The index picks the selected row: 0 is the first line (LS001) and the first conductor.
        ' The code "LS001" keeps only that line's towers out of the full table.
        data.DtKinsenMaster(0) = ClsDB.GetKinsenMasterDt()
        data.DtKinsen("LS001") = ClsDB.GetKinsenDt(Nothing)
        data.DtPowerLine(0) = ClsDB.GetPowerLineDt()
        Return data
    End Function

    <Fact>
    Public Sub LineState_MarksLinesWithoutATensionTowerAtBothEnds()
        Dim master As New DataTable()
        master.Columns.Add("ControlCode")
        Dim towers As New DataTable()
        towers.Columns.Add("ControlCode")
        towers.Columns.Add("碍子0K_1T")
        ' Each entry is a line code, a colon, then the 碍子0K_1T value of each of its towers in
        ' order; "A:1,0,1" gives three towers with 1, 0 and 1.
        For Each line As String In {"A:1,0,1", "B:0,1,1", "C:1", "D:1,0,0"}
            master.Rows.Add(line(0))
            For Each gaishi As String In line.Substring(2).Split(","c)
                towers.Rows.Add(line(0), gaishi)
            Next
        Next
        ' Only A is True: it has more than one tower, and its first and last values are both 1. B
        ' starts with 0 and D ends with 0. C has a single tower, so it is False even though its
        ' value is 1.
        Assert.Equal({True, False, False, False}, New ComboBoxLine().LineState(master, towers))
    End Sub

    <Fact>
    Public Sub Calc_ComputesInBothUnitSystemsOverTheTemperatureList()
        ' The second argument picks the unit of the calculation. The input is CGS in both runs, so
        ' the SI run further down converts the same values.
        Dim cgs As New ClsCalc(Input("2600", "98", "49", False), False)
        Assert.Equal(ClsCH.CalcResult.Complete, cgs.CalcStart())
        ' Temperatures run from TempMin in steps of TempStep while they stay within TempMax: -10,
        ' 5, 20, 35. The next one, 50, passes 40. Positive values are written with a leading plus.
        Assert.Equal({"-10", "+5", "+20", "+35"}, cgs.DtGasenTensionCalcData.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))
        Assert.Equal("14.1767", cgs.DrInitialCalcData("単位断面積当り張力 f1"))
        Assert.Equal("1367.8", cgs.DtGasenTensionCalcData.Rows(0)(0))
        Dim spans As DataTable = cgs.DtKeikanData
        ' The first span is towers No.1 to No.2, with an equivalent span of 323 and the clipping
        ' offset on tower 2. Row 2 has no offset tower and shows the dash instead.
        Assert.Equal({"No.1 ～ No.2", "323", "2"}, {spans.Rows(0)("鉄塔～鉄塔"), spans.Rows(0)("等価径間"), spans.Rows(0)("クリッピングオフセット鉄塔")})
        Assert.Equal("―", spans.Rows(2)("クリッピングオフセット鉄塔"))
        Assert.Equal(5, cgs.DtClippingOffsetCalcData.Rows.Count)
        Dim si As New ClsCalc(Input("2600", "98", "49", False), True)
        Assert.Equal(ClsCH.CalcResult.Complete, si.CalcStart())
        ' The CGS f1 converted to SI: 14.1767 × 0.00980665 = 0.1390259…, written as 0.139026.
        Assert.Equal("0.139026", si.DrInitialCalcData("単位断面積当り張力 f1"))
        Assert.Equal("13.415", si.DtGasenTensionCalcData.Rows(0)(0))
        ' 西幹線 ends on two suspension towers: its last section is the spans of 310 m and 290 m.
        For Each siPrint As Boolean In {False, True}
            Dim data As ClsDataClipping = Input("2600", "98", "49", False)
            ' The line row stays LS001 while the towers are replaced with LS004's.
            data.DtKinsen("LS004") = ClsDB.GetKinsenDt(Nothing)
            Dim lastSection As New ClsCalc(data, siPrint)
            lastSection.CalcStart()
            ' Rows 2 and 3 are the two spans of that last section, and both get the same
            ' equivalent span of 300 in either print unit.
            Assert.Equal({"300", "300"}, {lastSection.DtKeikanData.Rows(2)("等価径間"), lastSection.DtKeikanData.Rows(3)("等価径間")})
        Next
    End Sub

    <Fact>
    Public Sub Calc_ReportsAFailedTensioningSearch()
        ' A Tmax of 100 is the bottom of the range the main form accepts, yet with it the
        ' calculation does not complete, and no clipping offset table is built.
        Dim calc As New ClsCalc(Input("100", "98", "49", False), False)
        Assert.NotEqual(ClsCH.CalcResult.Complete, calc.CalcStart())
        Assert.Null(calc.DtClippingOffsetCalcData)
    End Sub

    <Fact>
    Public Sub GetKinsenDt_SelectsOneLineOrAll_BlanksTheFirstH_AndDoublesQuotes()
        ResetData()
        Dim all As DataTable = ClsDB.GetKinsenDt(Nothing)
        ' With Nothing, the rows of every line come back, 15 in all, with ControlCode kept so that
        ' they can be split by line later.
        Assert.Equal(15, all.Rows.Count)
        Assert.True(all.Columns.Contains("ControlCode"))
        Dim line As DataTable = ClsDB.GetKinsenDt("LS004")
        Assert.Equal({"31", "32", "33", "34", "35"}, line.Rows.Cast(Of DataRow).Select(Function(r) r("鉄塔番号")))
        ' The first tower's H is blanked to an empty string, while later towers keep theirs, such
        ' as 3.0.
        Assert.Equal("", line.Rows(0)("H(ｍ)"))
        Assert.Equal("3.0", line.Rows(1)("H(ｍ)"))
        ' A code with a single quote in it gives an empty table rather than an error.
        Assert.Empty(ClsDB.GetKinsenDt("A'B").Rows)
    End Sub

    <Fact>
    Public Sub GetPowerLineDt_ConvertsTheCoefficientsAndNamesEachConductor()
        ResetData()
        ' The first result is thrown away, and the checks run on a second load, so the converted
        ' values must hold when the table is read again.
        ClsDB.GetPowerLineDt()
        Dim powerLines As DataTable = ClsDB.GetPowerLineDt()
        ' Each name is "[n]：", the kind, a space, the size and "[mm²]", with n counting from 1 in
        ' row order.
        Assert.Equal({"[1]：ACSR 160[mm²]", "[2]：ACSR 240[mm²]", "[3]：ACSR 410[mm²]", "[4]：HDCC 100[mm²]"},
                     powerLines.Rows.Cast(Of DataRow).Select(Function(r) r(ClsCH.PL_DT_CN_SYUBETSU_FULL)))
        Assert.Equal(8200.0, CDbl(powerLines.Rows(0)("弾性係数_CGS")))
        ' The coefficient is a few millionths, so it is compared to 12 decimal places rather than
        ' exactly.
        Assert.Equal(0.0000189, CDbl(powerLines.Rows(0)("線膨張係数")), 12)
        Assert.Equal(80.4, CDbl(powerLines.Rows(0)("弾性係数_SI")))
    End Sub

    <Fact>
    Public Sub MdbExistent_RestoresAMissingFileFromBackupOnlyAfterYes()
        ResetData()
        File.Delete(ClsDB.PowerLineMdbPath)
        Dim found As Boolean = True
        Dim check As Action = Sub() found = ClsDB.MdbExistent(ClsCH.PLCDATA_DIR, ClsCH.POWERLINE_MDBNAME, "no backup", "title")
        ' No: the single dialog names the missing file's path, the result is False and the file
        ' stays missing.
        Assert.Contains(ClsDB.PowerLineMdbPath, Dialogs(check, Click("No")).Single())
        Assert.False(found)
        Assert.False(File.Exists(ClsDB.PowerLineMdbPath))
        ' Yes: the file is copied back from the backup and the result is True.
        Dialogs(check, Click("Yes"))
        Assert.True(found)
        Assert.True(File.Exists(ClsDB.PowerLineMdbPath))
        File.Delete(ClsDB.PowerLineMdbPath)
        File.Delete("./backup/" & ClsCH.POWERLINE_MDBNAME)
        ' With the backup gone too, Yes is followed by a second dialog carrying the message passed
        ' in, and the result stays False.
        Assert.Equal("no backup", Dialogs(check, Click("Yes"), Click("OK"))(1))
        Assert.False(found)
    End Sub

    <Fact>
    Public Sub DataClipping_KeepsTheSelectedRows_AndCopiesDeepOrShallow()
        ResetData()
        Dim data As New ClsDataClipping()
        data.DtKinsenMaster(2) = ClsDB.GetKinsenMasterDt()
        ' Index 2 selects the third master row, LS003. Index -1 falls back to the first row,
        ' LS001.
        Assert.Equal("LS003", data.DrKinsenMaster("ControlCode"))
        data.DtKinsenMaster(-1) = ClsDB.GetKinsenMasterDt()
        Assert.Equal("LS001", data.DrKinsenMaster("ControlCode"))
        data.DtKinsen("LS004") = ClsDB.GetKinsenDt(Nothing)
        Assert.Equal({"31", "32", "33", "34", "35"}, data.DtKinsen.Rows.Cast(Of DataRow).Select(Function(r) r("鉄塔番号")))
        data.DtPowerLine(3) = ClsDB.GetPowerLineDt()
        ' Index 3 is the fourth conductor, the HDCC one.
        Assert.Equal("HDCC", data.DrPowerLine("種別"))
        Dim deep As ClsDataClipping = data.DeepCopy()
        Dim shallow As ClsDataClipping = data.ShallowCopy()
        data.DtKinsen.Rows(0)("鉄塔番号") = "X"
        ' The shallow copy shares the table, so it sees the edit. The deep copy keeps its own rows
        ' and still reads 31.
        Assert.Equal("X", shallow.DtKinsen.Rows(0)("鉄塔番号"))
        Assert.Equal("31", deep.DtKinsen.Rows(0)("鉄塔番号"))
    End Sub

    <Fact>
    Public Sub ReadMasterTable_FillsTheListOrReportsTheMissingDatabase()
        ResetData()
        Using form As New Form(), list As New ListBox()
            form.Controls.Add(list)
            form.Show()
            Assert.True(ClsDB.ReadMasterTable(list))
            Assert.Equal("北幹線 No.1～No.6", list.GetItemText(list.Items(0)))
            File.Delete(ClsDB.KinsenSekouMdbPath)
            Dim read As Boolean = True
            ' With the database deleted, the single dialog names KinsenSekou.mdb. The result is
            ' False, and no empty file is created in its place.
            Assert.Contains("KinsenSekou.mdbへのアクセスに失敗しました。", Dialogs(Sub() read = ClsDB.ReadMasterTable(list), Click("OK")).Single())
            Assert.False(read)
            Assert.False(File.Exists(ClsDB.KinsenSekouMdbPath))
        End Using
    End Sub

    <Fact>
    Public Sub ContextMenu_CopiesAndSelectsAllInTheActiveBox()
        Using form As New Form(), box As New TextBox With {.Text = "abc"}
            form.Controls.Add(box)
            form.Show()
            ' The menu acts on the form's active control, so the box has to be made active first.
            form.ActiveControl = box
            Using context As New ClsContext(form)
                Dim menu As ContextMenu = context.ContextMenu1()
                Assert.Equal({"コピー", "-", "全て選択"}, menu.MenuItems.Cast(Of MenuItem).Select(Function(m) m.Text))
                ' Select-all comes first, selecting all 3 characters, so that copy then takes
                ' "abc". The clipboard is cleared first so that an old value cannot satisfy the
                ' check.
                menu.MenuItems(2).PerformClick()
                Assert.Equal(3, box.SelectionLength)
                Clipboard.Clear()
                menu.MenuItems(0).PerformClick()
                Assert.Equal("abc", Clipboard.GetText())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub NotFormatString_WritesNumbersPlainExceptInReadOnlyBoxes()
        Dim box As New TextBox With {.Text = "1.50"}
        Dim readOnlyBox As New TextBox With {.Text = "1.50", .ReadOnly = True}
        ClsMy.NotFormatString(box)
        ClsMy.NotFormatString(readOnlyBox)
        ' An editable box has 1.50 rewritten as 1.5, while a read-only box keeps its text.
        Assert.Equal({"1.5", "1.50"}, {box.Text, readOnlyBox.Text})
    End Sub

End Class
