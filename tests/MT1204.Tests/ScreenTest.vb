Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports SELVEVAN_Common.clsSELVEVANCommon

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the real program as Sub Main does (settings file, global objects) on fresh seed data,
''' shows mFrmMT1204 and drives it as a user does: keys, typed fields, dialogs answered while
''' they are open. Message boxes are answered with their first button and their texts kept.
''' </summary>
Public MustInherit Class ScreenTest

    Protected frm As mFrmMT1204
    Protected Messages As New List(Of String)
    Private mAnswers As New Queue(Of Action(Of Form))
    Private mErr As Exception

    ''' <summary>Runs body on the started screen; setup changes the settings before it starts.</summary>
    Protected Sub Run(ByVal body As Action, Optional ByVal setup As Action = Nothing)
        Dim err As Exception = Nothing
        Dim th As New Thread(
            Sub()
                Dim tmr As New Windows.Forms.Timer With {.Interval = 50}
                Try
                    subSELVEVAN_Init()
                    NnsTextBox.NnsTextBox.NnsErrValueSh = False
                    Exec(File.ReadAllText(Path.Combine(gstrAPL_PATH, "mt1204.sql")))
                    setup?.Invoke()
                    AddHandler tmr.Tick, AddressOf subAnswer
                    tmr.Start()
                    frm = New mFrmMT1204
                    frm.Show()
                    Application.DoEvents()
                    body()
                    If mErr IsNot Nothing Then Throw mErr
                Catch ex As Exception
                    err = If(mErr, ex)
                Finally
                    tmr.Dispose()
                    If frm IsNot Nothing Then frm.Dispose()
                    gFrmMs_Get.Dispose()
                    gobjPassWord.Dispose()
                    gobjCommDB.mConn.Close()
                End Try
            End Sub)
        th.SetApartmentState(ApartmentState.STA)
        th.Start()
        th.Join()
        If err IsNot Nothing Then Throw New Exception(err.ToString())
    End Sub

    ''' <summary>The next dialog that opens is handed to answer.</summary>
    Protected Sub Answer(ByVal answer As Action(Of Form))
        mAnswers.Enqueue(answer)
    End Sub

    Private Sub subAnswer(ByVal sender As Object, ByVal e As EventArgs)
        Dim dlg As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f IsNot frm AndAlso f.Visible AndAlso f.Modal)
        If dlg Is Nothing Then Return
        Dim fldText As FieldInfo = dlg.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If fldText IsNot Nothing Then Messages.Add(CStr(fldText.GetValue(dlg)))
        Try
            If mAnswers.Count > 0 Then
                mAnswers.Dequeue()(dlg)
            ElseIf fldText IsNot Nothing Then
                MessageButton(dlg, 0).PerformClick()
            Else
                Throw New Exception("unexpected dialog " & dlg.Text)
            End If
        Catch ex As Exception
            If mErr Is Nothing Then mErr = ex
            dlg.Close()
        End Try
    End Sub

    ''' <summary>Button i of an open message box.</summary>
    Protected Shared Function MessageButton(ByVal dlg As Form, ByVal i As Integer) As Button
        Return DirectCast(dlg.GetType().GetField("buttons", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dlg), Button())(i)
    End Function

    Protected Shared Function Exec(ByVal strSQL As String, ByVal ParamArray objParams() As Object) As Object
        Using cmd = gobjCommDB.fncCommand(strSQL, objParams)
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Protected Function Field(ByVal strName As String) As NnsTextBox.NnsTextBox
        Return DirectCast(frm.Controls(strName), NnsTextBox.NnsTextBox)
    End Function

    Protected Function Caption(ByVal strName As String) As String
        Return frm.Controls(strName).Text
    End Function

    ''' <summary>Presses a key on the screen (the form sees it first, as KeyPreview makes it).</summary>
    Protected Sub Key(ByVal k As Keys)
        Press(frm, k)
    End Sub

    Protected Shared Sub Press(ByVal ctl As Control, ByVal k As Keys)
        ctl.GetType().GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctl, {New KeyEventArgs(k)})
        Application.DoEvents()
    End Sub

    ''' <summary>Types text into the field and presses Enter.</summary>
    Protected Sub Type(ByVal strName As String, ByVal strText As String)
        Dim txt As NnsTextBox.NnsTextBox = Field(strName)
        txt.Focus()
        txt.Text = strText
        Press(txt, Keys.Enter)
    End Sub

    Protected Function Header(ByVal i As Integer) As String
        Return frm.CntHP.mcntHP_NAME(i)
    End Function

End Class
