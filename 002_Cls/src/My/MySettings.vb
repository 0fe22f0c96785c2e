' Saves the application settings every time any setting property raises PropertyChanged, so each
' change is persisted immediately.
Namespace My

    Partial Friend NotInheritable Class MySettings

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
        End Sub

        Private Sub MySettings_PropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Handles Me.PropertyChanged
            My.Settings.Save()
        End Sub

    End Class
End Namespace
