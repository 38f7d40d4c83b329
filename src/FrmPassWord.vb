''' <summary>
''' The operator's password (global gobjPassWord): mintPassWord holds the number typed when the
''' dialog closes, 0 when cancelled. Each ShowDialog starts afresh.
''' </summary>
Public Class FrmPassWord
    Inherits FrmDialogBase

    Public mintPassWord As Integer

    ''' <summary>
    ''' At most nine digits, 999999999, stay within the Integer range used by CInt in btnOK_Click.
    ''' </summary>
    Friend txtPassWord As New TextBox With {.PasswordChar = "*"c, .MaxLength = 9, .Bounds = New Rectangle(110, 14, 120, 20)}
    Friend WithEvents btnOK As New Button With {.Text = "OK", .Bounds = New Rectangle(70, 48, 76, 28)}
    Private btn取消 As New Button With {.Text = "取消", .DialogResult = DialogResult.Cancel, .Bounds = New Rectangle(154, 48, 76, 28)}

    Public Sub New()
        Text = "パスワード"
        ClientSize = New Size(250, 86)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        Controls.AddRange({New Label With {.Text = "パスワード:", .Bounds = New Rectangle(10, 16, 96, 20)}, txtPassWord, btnOK, btn取消})
        AcceptButton = btnOK
        CancelButton = btn取消
    End Sub

    Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
        MyBase.OnVisibleChanged(e)
        If Not Visible Then Return
        ' The value is reset on each showing, so closing with 取消 leaves 0.
        mintPassWord = 0
        txtPassWord.Text = ""
        txtPassWord.Focus()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ' Val reads the leading number and ignores the rest, so "12ab" gives 12 and text without
        ' digits gives 0.
        mintPassWord = CInt(Val(txtPassWord.Text))
        DialogResult = DialogResult.OK
    End Sub

End Class
