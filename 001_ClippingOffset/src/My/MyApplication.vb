' At startup, shows a check form built from the assembly's GUID and starts a ten-second timer that
' ends the process if that form's shared instance is missing or disposed. Startup is then
' cancelled if any of three database tables comes back null or empty. Unhandled exceptions are
' matched by type to error dialogs. For file-loading failures, a helper first checks for a
' "gshsck" file name, and if it finds one it shows a reinstall message and asks the application to
' exit.
Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' Created in Startup. The tick handler stops and disposes it once the check form is
        ''' present.
        ''' </summary>
        Private _Tmr As System.Windows.Forms.Timer
        ''' <summary>
        ''' Set before the failure message is shown, so a tick that fires while the modal box is
        ''' open does not show a second one.
        ''' </summary>
        Private _FlagMsg As Boolean

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            Dim frmCheck As gshsck.FrmHsck
            Dim asm As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly()
            Dim guidAttr As System.Runtime.InteropServices.GuidAttribute = CType(Attribute.GetCustomAttribute(asm, GetType(System.Runtime.InteropServices.GuidAttribute)), System.Runtime.InteropServices.GuidAttribute)
            frmCheck = New gshsck.FrmHsck(guidAttr.Value)
            frmCheck.Show()

            _Tmr = New System.Windows.Forms.Timer()
            ' 10000 ms, so the first check runs ten seconds after startup.
            _Tmr.Interval = 10000
            AddHandler _Tmr.Tick, AddressOf CheckTmr_Tick
            _Tmr.Start()

            Dim dtKinsenMaster, dtKinsen, dtPowerLine As DataTable

            ' All three tables are queried even after an earlier one has cancelled. Any null or
            ' empty result sets e.Cancel, which stops the application from continuing past
            ' Startup.
            dtKinsenMaster = Cls.ClsDB.GetKinsenMasterDt()
            If dtKinsenMaster Is Nothing OrElse dtKinsenMaster.Rows.Count = 0 Then
                e.Cancel = True
            End If

            dtKinsen = Cls.ClsDB.GetKinsenDt(Nothing)
            If dtKinsen Is Nothing OrElse dtKinsen.Rows.Count = 0 Then
                e.Cancel = True
            End If

            dtPowerLine = Cls.ClsDB.GetPowerLineDt()
            If dtPowerLine Is Nothing OrElse dtPowerLine.Rows.Count = 0 Then
                e.Cancel = True
            End If
        End Sub

        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            ' Checks run in order, and each one shows a single dialog and returns. Unmatched types
            ' fall through to the generic dialog. The empty Catch keeps a failure inside a dialog
            ' from escaping the handler.
            Try
                If TypeOf e.Exception Is DivideByZeroException Then
                    Gslsn08.Win.Forms.MessageBoxError.Show("除算エラー", "0での除算が行われました。", e)
                    Return
                End If
                If TypeOf e.Exception Is IndexOutOfRangeException Then
                    Gslsn08.Win.Forms.MessageBoxError.Show("境界外インデックスエラー", "境界外のインデック参照が行われました。", e)
                    Return
                End If
                If TypeOf e.Exception Is InvalidCastException Then
                    Gslsn08.Win.Forms.MessageBoxError.Show("変換エラー", "型の変換に失敗しました。", e)
                    Return
                End If
                If TypeOf e.Exception Is System.IO.FileNotFoundException Then
                    ' HspErrMsg gets the first chance. The generic EDL01 reinstall dialog appears
                    ' only when it returns False.
                    If HspErrMsg(e) Then
                        Return
                    End If
                    Gslsn08.Win.Forms.MessageBoxError.Show("必要ファイルの読み込みエラー", "必要なファイルが見つからない為起動できませんでした。(EDL01)" & Environment.NewLine & "　プログラムを再インストールしてください。", e, True)
                    Return
                End If
                If TypeOf e.Exception Is System.IO.FileLoadException Then
                    If HspErrMsg(e) Then
                        Return
                    End If
                    Gslsn08.Win.Forms.MessageBoxError.Show("必要ファイルの読み込みエラー", "必要なファイルが見つからない為起動できませんでした。(EDL01)" & Environment.NewLine & "　プログラムを再インストールしてください。", e, True)
                    Return
                End If
                If TypeOf e.Exception Is BadImageFormatException Then
                    If HspErrMsg(e) Then
                        Return
                    End If
                    Gslsn08.Win.Forms.MessageBoxError.Show("必要ファイルの読み込みエラー", "必要なファイルが見つからない為起動できませんでした。(EDL01)" & Environment.NewLine & "　プログラムを再インストールしてください。", e, True)
                    Return
                End If
                Gslsn08.Win.Forms.MessageBoxError.Show("エラー", "", e)
            Catch ex As Exception
            End Try
        End Sub

        ''' <summary>
        ''' Returns True only when the exception's FileName contains "gshsck". It then shows a code
        ''' chosen by type and sets ExitApplication. For example, a FileNotFoundException naming a
        ''' gshsck file gives EH001.
        ''' </summary>
        Private Function HspErrMsg(ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) As Boolean
            Dim errCode As String
            Dim fileName As String = ""
            errCode = ""
            If TypeOf e.Exception Is System.IO.FileNotFoundException Then
                fileName = CType(e.Exception, System.IO.FileNotFoundException).FileName
                errCode = "EH001"
            ElseIf TypeOf e.Exception Is System.IO.FileLoadException Then
                fileName = CType(e.Exception, System.IO.FileLoadException).FileName
                errCode = "EH002"
            ElseIf TypeOf e.Exception Is BadImageFormatException Then
                fileName = CType(e.Exception, BadImageFormatException).FileName
                errCode = "EH003"
            End If
            If Not String.IsNullOrEmpty(fileName) AndAlso fileName.Contains("gshsck") Then
                Gslsn08.Win.Forms.MessageBoxCust.Show("必要なファイルが見つからない為起動できませんでした。(" & errCode & ")" & Environment.NewLine & "　プログラムを再インストールしてください。", "必要ファイルが見つかりません。", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.ExitApplication = True
                Return True
            End If
            Return False
        End Function

        Private Sub CheckTmr_Tick(ByVal sender As Object, ByVal e As EventArgs)
            ' Runs every ten seconds until the shared form instance exists and is not disposed. At
            ' that point the timer is stopped and disposed. Otherwise the EH004 message is shown
            ' once, and the process exits with code 1.
            If gshsck.FrmHsck.IstFrmHaspCheck Is Nothing OrElse gshsck.FrmHsck.IstFrmHaspCheck.IsDisposed Then
                If Not _FlagMsg Then
                    _FlagMsg = True
                    Gslsn08.Win.Forms.MessageBoxCust.Show("起動に失敗しました。(EH004)", "起動エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Environment.Exit(1)
                    _FlagMsg = False
                End If
            Else
                _Tmr.Stop()
                _Tmr.Dispose()
            End If
        End Sub

    End Class

End Namespace
