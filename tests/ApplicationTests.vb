Imports System.Reflection
Imports Microsoft.VisualBasic.ApplicationServices
Imports Xunit

''' <summary>The application's handler of unhandled exceptions (My/MyApplication).</summary>
Public Class ApplicationTests

    <Fact>
    Public Sub UnhandledException_ShowsTheError_AndEndsOnlyWhenAFileIsMissing()
        ' MyApplication_UnhandledException is not public, so it is looked up by reflection and
        ' invoked with the application itself as the sender, as the event would pass it.
        Dim app As New ClippingOffset.My.MyApplication()
        Dim handler As MethodInfo = app.GetType().GetMethod("MyApplication_UnhandledException", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim seen As New List(Of String)
        Dim raise As Func(Of Exception, Boolean) =
            Function(ex)
                ' The arguments start with ExitApplication True, so a False read back after the
                ' call shows that the handler cleared it. Each raise adds one dialog text, so the
                ' entries of seen line up with the three raises in order.
                Dim e As New UnhandledExceptionEventArgs(True, ex)
                seen.AddRange(Dialogs(Sub() handler.Invoke(app, {app, e}), Click("OK")))
                Return e.ExitApplication
            End Function
        Assert.False(raise(New DivideByZeroException()))
        ' The runtime's Japanese message for a division by zero must appear in the text shown.
        Assert.Contains("0での除算が行われました。", seen(0))
        Assert.True(raise(New IO.FileNotFoundException("", "gshsck.dll")))
        Assert.Contains("(EH001)", seen(1))
        Assert.True(raise(New IO.FileNotFoundException("", "Cls.dll")))
        Assert.Contains("(EDL01)", seen(2))
    End Sub

End Class
