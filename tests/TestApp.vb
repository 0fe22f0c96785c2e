Imports System.IO
Imports System.Reflection
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program's own classes as My/MyApplication joins them, behind the licence check, in a
''' working folder of its own, and answers the dialogs that a job opens.
''' </summary>
Public Module TestApp

    ''' <summary>C:/PLCData/ and ./backup/ are read relative to this folder, as on Linux.</summary>
    Public ReadOnly WorkDir As String = Path.Combine(Path.GetTempPath(), "ClippingOffsetTests")

    ''' <summary>Fresh copies of the shipped databases in C:/PLCData/ and backup/.</summary>
    Public Sub ResetData()
        For Each folder As String In {"backup", ClsCH.PLCDATA_DIR}
            Directory.CreateDirectory(Path.Combine(WorkDir, folder))
            For Each mdb As String In Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "backup"))
                File.Copy(mdb, Path.Combine(WorkDir, folder, Path.GetFileName(mdb)), True)
            Next
        Next
        Environment.CurrentDirectory = WorkDir
    End Sub

    Public Sub Sql(ByVal mdb As String, ByVal command As String)
        Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & ClsCH.PLCDATA_DIR & mdb)
            cn.Open()
            Using cm As New Mono.Data.Sqlite.SqliteCommand(command, cn)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' The licence form is constructed but not shown (its check never passes), the three tables are
    ''' loaded as Startup loads them, and the main form is shown.
    ''' </summary>
    Public Function StartMain() As FrmMain
        ResetData()
        Dim licenceCheck As New gshsck.FrmHsck("tests")
        cfgClippingOffset.Default.InputTani = False
        Cls.ClsDB.GetKinsenMasterDt()
        Cls.ClsDB.GetKinsenDt(Nothing)
        Cls.ClsDB.GetPowerLineDt()
        Dim main As New FrmMain()
        main.Show()
        Application.DoEvents()
        Return main
    End Function

    Public Function Find(Of T As Control)(ByVal parent As Control, ByVal name As String) As T
        Return CType(parent.Controls.Find(name, True)(0), T)
    End Function

    Public Sub Menu(ByVal main As Form, ByVal name As String)
        Dim items As IEnumerable(Of ToolStripMenuItem) = Find(Of MenuStrip)(main, "msp").Items.OfType(Of ToolStripMenuItem)
        items.SelectMany(Function(top) top.DropDownItems.OfType(Of ToolStripMenuItem)).First(Function(i) i.Name = name).PerformClick()
    End Sub

    ''' <summary>Fills the main form's input boxes by name, each left as a user leaves it.</summary>
    Public Sub Type(ByVal main As Form, ByVal ParamArray nameValues() As String)
        For i As Integer = 0 To nameValues.Length - 1 Step 2
            Dim box As TextBox = Find(Of TextBox)(main, nameValues(i))
            box.Focus()
            box.Text = nameValues(i + 1)
            Find(Of Button)(main, "btnPreDataImport").Focus()
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>A valid CGS input for the computable line 北幹線.</summary>
    Public Sub TypeCgsInput(ByVal main As Form)
        Type(main, "txtTempMin", "-10", "txtTempMax", "40", "txtTempStep", "10", "txtTmax", "2600",
             "txtTempKouonki", "15", "txtWindPreKouonki", "98", "txtTempTeionki", "-5", "txtWindPreTeionki", "49", "txtSleet", "6")
    End Sub

    ''' <summary>True once the form has raised Shown (kept by Mono's Form in shown_raised).</summary>
    Private Function IsShown(ByVal form As Form) As Boolean
        Return CBool(GetType(Form).GetField("shown_raised", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form))
    End Function

    ''' <summary>A message box's message, else the form's title.</summary>
    Public Function TextOf(ByVal dialog As Form) As String
        Dim message As FieldInfo = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return If(message Is Nothing, dialog.Text, CStr(message.GetValue(dialog)))
    End Function

    ''' <summary>Clicks the dialog's button with that text or name.</summary>
    Public Function Click(ByVal button As String) As Action(Of Form)
        Return Sub(dialog) dialog.Controls.Find(button, True).Concat(
                   dialog.Controls.OfType(Of Button).Where(Function(b) b.Text = button)).OfType(Of Button).First().PerformClick()
    End Function

    ''' <summary>
    ''' Runs the action and answers each modal form it shows, in order, with the next answer (a form
    ''' with no answer left is closed). Returns each form's text (see TextOf).
    ''' </summary>
    Public Function Dialogs(ByVal action As Action, ByVal ParamArray answers() As Action(Of Form)) As List(Of String)
        Dim seen As New List(Of String)
        Dim known As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form))
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    Dim dialog As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal AndAlso IsShown(f) AndAlso Not known.Contains(f))
                    If dialog Is Nothing Then Return
                    known.Add(dialog)
                    seen.Add(TextOf(dialog))
                    ' Answered after the tick, so that the timer goes on ticking while the answer waits
                    ' on a dialog of its own.
                    Dim answer As Action(Of Form) = If(seen.Count <= answers.Length, answers(seen.Count - 1), Sub(f) f.Close())
                    dialog.BeginInvoke(answer, dialog)
                End Sub
            timer.Start()
            action()
        End Using
        Return seen
    End Function

End Module
