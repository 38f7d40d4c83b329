''' <summary>
''' The base of the dialogs that the screen opens (the list, password and settings dialogs).
''' </summary>
Public Class FrmDialogBase
    Inherits Form

    ''' <summary>
    ''' The caller's field holds the focus when the dialog opens and has it again when it returns, as
    ''' on Windows, so that opening a dialog runs that field's LostFocus (Mono gives the focus back
    ''' only later after a dialog or message box, and without a window manager not at all).
    ''' </summary>
    Public Shadows Function ShowDialog() As DialogResult
        Dim frmCaller As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f IsNot Me AndAlso f.Visible)
        Dim subFocus As Action = Sub()
                                     frmCaller?.Activate()
                                     frmCaller?.ActiveControl?.Focus()
                                 End Sub
        subFocus()
        ShowDialog = MyBase.ShowDialog()
        subFocus()
    End Function

End Class
