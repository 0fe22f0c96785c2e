''' <summary>
''' Builds a right-click menu with Copy and Select All entries that act on whichever control is
''' active on the owner form when an entry is clicked. The constructor stores the form, and
''' ContextMenu1 wires both handlers to it. Dispose only records that it has run.
''' </summary>
Public Class ClsContext
    Implements IDisposable

    ''' <summary>
    ''' Read at click time rather than when the menu is built, so one menu follows focus changes on
    ''' the form.
    ''' </summary>
    Private ReadOnly _ownerForm As Form

    Public Sub New(ByVal ownerForm As Form)
        _ownerForm = ownerForm
    End Sub

    ''' <summary>
    ''' Each call builds a new menu; the "-" entry becomes a separator between the two commands.
    ''' </summary>
    Public Function ContextMenu1() As ContextMenu

        Dim ctxMenu As New ContextMenu

        ctxMenu.MenuItems.Add("コピー", AddressOf Copy_Click)
        ctxMenu.MenuItems.Add("-")
        ctxMenu.MenuItems.Add("全て選択", AddressOf AllSelect_Click)

        Return ctxMenu

    End Function

    Private Sub Copy_Click( _
            ByVal sender As Object, ByVal e As EventArgs)

        ' When no control is active, ActiveControl is Nothing, every TypeOf test is False and the
        ' click does nothing.
        If TypeOf _ownerForm.ActiveControl Is TextBox Then
            CType(_ownerForm.ActiveControl, TextBox).Copy()
        ElseIf TypeOf _ownerForm.ActiveControl Is RichTextBox Then
            CType(_ownerForm.ActiveControl, RichTextBox).Copy()
        ElseIf TypeOf _ownerForm.ActiveControl Is ComboBox Then
            If CType(_ownerForm.ActiveControl, ComboBox).DropDownStyle = ComboBoxStyle.DropDown Then
            End If
        End If

    End Sub

    Private Sub AllSelect_Click( _
            ByVal sender As Object, ByVal e As EventArgs)

        ' For a ComboBox only the DropDown style has an editable text part to select; a
        ' DropDownList is skipped.
        If TypeOf _ownerForm.ActiveControl Is TextBox Then
            CType(_ownerForm.ActiveControl, TextBox).SelectAll()
        ElseIf TypeOf _ownerForm.ActiveControl Is RichTextBox Then
            CType(_ownerForm.ActiveControl, RichTextBox).SelectAll()
        ElseIf TypeOf _ownerForm.ActiveControl Is ComboBox Then
            If CType(_ownerForm.ActiveControl, ComboBox).DropDownStyle = ComboBoxStyle.DropDown Then
                CType(_ownerForm.ActiveControl, ComboBox).SelectAll()
            End If
        End If

    End Sub

    Private disposedValue As Boolean = False        ' 重複する呼び出しを検出するには

    ''' <summary>
    ''' No resources are held, so the flag is the only state; repeated calls just set it again.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
