Imports Npgsql

''' <summary>
''' The master look-up (global gFrmMs_Get): lists code and name of the stores (master 3), registers
''' (4) or operators (14) of a company within conditions 1 and 2; a range of 0 to 0 limits
''' nothing. A picked row sets mblnOutFlag, mlngOutCD and mstrOutNM. Each ShowDialog starts afresh.
''' </summary>
Public Class FrmMs_Get
    Inherits FrmCondBase

    Public mstrOutNM As String

    ''' <summary>
    ''' HideSelection is off so the preselected first row stays marked while the focus is elsewhere.
    ''' </summary>
    Friend lstMaster As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True, .MultiSelect = False, .HideSelection = False}
    Friend WithEvents btn検索 As New Button With {.Text = "検索"}
    Friend WithEvents btnOK As New Button With {.Text = "OK"}
    Friend WithEvents btn取消 As New Button With {.Text = "取消", .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Text = "マスタ検索"
        Size = New Size(420, 450)
        StartPosition = FormStartPosition.CenterScreen
        lstMaster.Columns.Add("コード", 100)
        lstMaster.Columns.Add("名称", 280)
        Controls.Add(lstMaster)
        subCond_Add()
        Dim pnlButton As New Panel With {.Dock = DockStyle.Bottom, .Height = 36}
        btn検索.SetBounds(4, 4, 80, 28)
        btnOK.SetBounds(220, 4, 80, 28)
        btn取消.SetBounds(306, 4, 80, 28)
        pnlButton.Controls.AddRange({btn検索, btnOK, btn取消})
        Controls.Add(pnlButton)
        AcceptButton = btnOK
        CancelButton = btn取消
        ' A double-click runs the same handler as OK, so it picks the selected row.
        AddHandler lstMaster.DoubleClick, AddressOf btnOK_Click
    End Sub

    ''' <summary>
    ''' This runs on each showing of the reused dialog. It clears the result flag, shows the
    ''' conditions handed in with empty default labels, lists the rows at once and puts the focus on
    ''' the list.
    ''' </summary>
    Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
        MyBase.OnVisibleChanged(e)
        If Not Visible Then Return
        mblnOutFlag = False
        subCond_Disp("", "")
        sub一覧表示()
        lstMaster.Focus()
    End Sub

    ''' <summary>Lists the master's rows of the company within the conditions.</summary>
    Private Sub sub一覧表示()
        ' Master 4 reads regmf, where condition 1 filters tenpo and condition 2 filters cd. Master
        ' 14 reads tanto, and any other number reads tenpo. For those two tables condition 1
        ' filters cd and condition 2 has no column, so it is ignored.
        Dim strTable As String = "tenpo"
        Dim strCond() As String = {"cd", ""}
        Select Case mintInMaster
            Case 4
                strTable = "regmf"
                strCond = {"tenpo", "cd"}
            Case 14
                strTable = "tanto"
        End Select
        Dim strSQL As String = "SELECT cd, nm FROM " & strTable & " WHERE kaisya = @kaisya"
        ' The parameters are kept as flat name and value pairs for gobjCommDB.fncCommand.
        Dim lstParam As New List(Of Object) From {"kaisya", mintInKaisya}
        For i As Integer = 0 To 1
            Dim lngFrom As Long = fncFrom(i)
            Dim lngTo As Long = fncTo(i)
            ' A condition adds a clause only when it has a column and its range is not 0 to 0. For
            ' example, regmf with condition 1 set to 1 to 5 and condition 2 set to 0 to 0 adds
            ' only " AND tenpo BETWEEN @from0 AND @to0".
            If strCond(i) <> "" AndAlso Not (lngFrom = 0 AndAlso lngTo = 0) Then
                strSQL &= " AND " & strCond(i) & " BETWEEN @from" & i & " AND @to" & i
                lstParam.AddRange({"from" & i, lngFrom, "to" & i, lngTo})
            End If
        Next
        lstMaster.Items.Clear()
        ' Rows are ordered by the condition-1 column and then by cd; for tenpo and tanto this
        ' reads "cd, cd".
        Using cmd As NpgsqlCommand = gobjCommDB.fncCommand(strSQL & " ORDER BY " & strCond(0) & ", cd", lstParam.ToArray())
            Using rdr As NpgsqlDataReader = cmd.ExecuteReader()
                While rdr.Read()
                    lstMaster.Items.Add(New ListViewItem({CStr(rdr(0)), CStr(rdr(1))}))
                End While
            End Using
        End Using
        ' The first row is selected so that Enter, the AcceptButton, picks it straight away.
        If lstMaster.Items.Count > 0 Then lstMaster.Items(0).Selected = True
    End Sub

    Private Sub btn検索_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn検索.Click
        sub一覧表示()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ' When nothing is listed or selected, OK does nothing and the dialog stays open.
        If lstMaster.SelectedItems.Count = 0 Then Return
        mlngOutCD = CLng(lstMaster.SelectedItems(0).Text)
        mstrOutNM = lstMaster.SelectedItems(0).SubItems(1).Text
        mblnOutFlag = True
        DialogResult = DialogResult.OK
    End Sub

End Class
