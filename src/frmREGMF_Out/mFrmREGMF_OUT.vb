Imports System.IO
Imports System.Text
Imports Npgsql

Namespace Global.frmREGMF_Out

    ''' <summary>
    ''' The register master list. Mode 0 (search) lists the company's registers within the store
    ''' range (condition 1) and register range (condition 2), and a picked row sets mblnOutFlag and
    ''' mlngOutCD. Mode 1 writes the registers within the ranges to a new CSV book (Shift_JIS) in
    ''' the OUT folder beside the program. mblnIn有効(item number) chooses the columns.
    ''' </summary>
    Public Class mFrmREGMF_OUT
        Inherits MT1204.FrmCondBase

        ''' <summary>
        ''' 0 lists and picks a register; 1 writes a CSV book. OnLoad and btn実行_Click branch on this
        ''' value.
        ''' </summary>
        Public mintInMode As Integer        '0:検索 1:NB(新BOOK)
        ''' <summary>
        ''' fnc項目 reads only indices 1 to 22, so index 0 is unused. A caller may replace the whole
        ''' array, and the replacement must have at least 23 elements.
        ''' </summary>
        Public mblnIn有効(50) As Boolean
        ''' <summary>
        ''' In mode 0 a pick is returned only while this is True; it also enables the pick button.
        ''' </summary>
        Public mbln選択 As Boolean
        Public mblnInCond3_Flag As Boolean
        Public mstrInCond3_Name As String
        Public mlngInCond3_From As Long
        Public mlngInCond3_To As Long

        ''' <summary>Column and item name of each item number of the screen (1 to 22).</summary>
        Private Shared ReadOnly mstr項目() As String = {"", "kaisya 会社コード", "tenpo 店舗コード", "cd レジ番号", "nm レジ名（漢字）",
            "open_sw 送受信休止", "pc_ip コンピューター名", "tanmatu 端末タイプ", "jyusin_dir 受信ディレクトリー",
            "recvdate 最終受信日", "recvtime 最終受信時間", "recv 最終受信ステータス", "recv_cnt 最終受信ＣＮＴ",
            "eoddate 最終ＥＯＤ日", "eodtime 最終ＥＯＤ時間", "eod 最終ＥＯＤステータス", "eod_cnt 最終ＥＯＤＣＮＴ",
            "send_sw 配信区分", "sosin_dir 送信ディレクトリー", "senddate 最終送信日", "sendtime 最終送信時間",
            "send 最終送信ステータス", "send_cnt 最終送信ＣＮＴ"}

        Friend lstREGMF As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True, .MultiSelect = False, .HideSelection = False}
        Friend lblFile As New Label With {.Bounds = New Rectangle(4, 40, 760, 20)}
        Friend WithEvents btn検索 As New Button With {.Text = "検索", .Bounds = New Rectangle(4, 4, 80, 28)}
        Friend WithEvents btn実行 As New Button With {.Bounds = New Rectangle(600, 4, 80, 28)}
        Friend btn取消 As New Button With {.Text = "取消", .DialogResult = DialogResult.Cancel, .Bounds = New Rectangle(686, 4, 80, 28)}

        Public Sub New()
            Size = New Size(800, 500)
            StartPosition = FormStartPosition.CenterScreen
            ' Added before the bottom panel so that, under WinForms docking order, the panel docks
            ' first and the fill list takes the space left above it.
            Controls.Add(lstREGMF)
            subCond_Add()
            Dim pnlButton As New Panel With {.Dock = DockStyle.Bottom, .Height = 64}
            pnlButton.Controls.AddRange({btn検索, btn実行, btn取消, lblFile})
            Controls.Add(pnlButton)
            CancelButton = btn取消
            ' Double-clicking a row runs the same handler as the button: it picks the row in mode
            ' 0 and writes the file in mode 1.
            AddHandler lstREGMF.DoubleClick, AddressOf btn実行_Click
        End Sub

        ''' <summary>
        ''' The caller sets the mode and flags after construction and before ShowDialog, so
        ''' mode-dependent text is set here at load rather than in New.
        ''' </summary>
        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            MyBase.OnLoad(e)
            Text = If(mintInMode = 0, "レジ集配信マスタ 検索", "レジ集配信マスタ 出力")
            btn実行.Text = If(mintInMode = 0, "選択", "出力")
            ' With mode 0 and no pick, the button stays disabled; double-click still reaches the
            ' handler, which checks mbln選択 again.
            btn実行.Enabled = mintInMode = 1 OrElse mbln選択
            AcceptButton = btn実行
            subCond_Disp("店舗", "レジ番号")
            sub一覧表示()
        End Sub

        ''' <summary>Items shown: every item whose flag is set, in item order.</summary>
        Private Function fnc項目() As List(Of Integer)
            ' For example, with only flags 4 and 5 set this returns {4, 5}.
            Dim lst As New List(Of Integer)
            For i As Integer = 1 To mstr項目.Length - 1
                If mblnIn有効(i) Then lst.Add(i)
            Next
            Return lst
        End Function

        ''' <summary>Rows of the registers within the ranges, the register number last.</summary>
        Private Function fncRows() As List(Of String())
            Dim strCols As String = ""
            For Each i As Integer In fnc項目()
                ' The part before the space is the column name. Each one gets a trailing ", " so
                ' that cd can be appended directly.
                strCols &= mstr項目(i).Split(" "c)(0) & ", "
            Next
            Dim lstRows As New List(Of String())
            ' cd is always selected last, so each row's final cell is the register number even
            ' when item 3 is chosen. Items 3 and 4, for example, give "SELECT cd, nm, cd".
            ' Condition 1 bounds the store and condition 2 bounds the register.
            Using cmd As NpgsqlCommand = gobjCommDB.fncCommand("SELECT " & strCols & "cd FROM regmf WHERE kaisya = @kaisya" &
                                                               " AND tenpo BETWEEN @from1 AND @to1 AND cd BETWEEN @from2 AND @to2 ORDER BY tenpo, cd",
                                                               "kaisya", mintInKaisya, "from1", fncFrom(0), "to1", fncTo(0),
                                                               "from2", fncFrom(1), "to2", fncTo(1))
                Using rdr As NpgsqlDataReader = cmd.ExecuteReader()
                    While rdr.Read()
                        Dim strRow(rdr.FieldCount - 1) As String
                        For c As Integer = 0 To rdr.FieldCount - 1
                            strRow(c) = CStr(rdr(c))
                        Next
                        lstRows.Add(strRow)
                    End While
                End Using
            End Using
            Return lstRows
        End Function

        Private Sub sub一覧表示()
            ' Clear drops both the columns and the items, so each search rebuilds the headers from
            ' the current flags.
            lstREGMF.Clear()
            For Each i As Integer In fnc項目()
                lstREGMF.Columns.Add(mstr項目(i).Split(" "c)(1), 100)
            Next
            For Each strRow As String() In fncRows()
                ' The trailing register cell has no header, so it serves as data and is copied to
                ' the Tag for the pick.
                lstREGMF.Items.Add(New ListViewItem(strRow) With {.Tag = strRow(strRow.Length - 1)})
            Next
            ' Preselecting the first row lets Enter (the accept button) pick it without a click.
            If lstREGMF.Items.Count > 0 Then lstREGMF.Items(0).Selected = True
        End Sub

        Private Sub btn検索_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn検索.Click
            sub一覧表示()
        End Sub

        Private Sub btn実行_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn実行.Click
            If mintInMode = 1 Then
                sub出力処理()
            ElseIf mbln選択 AndAlso lstREGMF.SelectedItems.Count > 0 Then
                ' The Tag holds the register number as text; setting DialogResult closes the modal
                ' form.
                mlngOutCD = CLng(lstREGMF.SelectedItems(0).Tag)
                mblnOutFlag = True
                DialogResult = DialogResult.OK
            End If
        End Sub

        ''' <summary>Writes a header row of item names and a row per register to a new book.</summary>
        Private Sub sub出力処理()
            Dim strPath As String = Path.Combine(gstrAPL_PATH, "OUT")
            Directory.CreateDirectory(strPath)
            ' The timestamp runs to milliseconds, so each run names a new file. CreateDirectory
            ' above does nothing if OUT already exists.
            strPath = Path.Combine(strPath, "REGMF_" & Format(Now, "yyyyMMddHHmmssfff") & ".csv")
            Dim lstItem As List(Of Integer) = fnc項目()
            Using sw As New StreamWriter(strPath, False, Encoding.GetEncoding("Shift_JIS"))
                sw.WriteLine(String.Join(",", lstItem.Select(Function(i) fncCSV(mstr項目(i).Split(" "c)(1)))))
                For Each strRow As String() In fncRows()
                    ' Take drops the trailing register cell, so each data row has the same width
                    ' as the header.
                    sw.WriteLine(String.Join(",", strRow.Take(lstItem.Count).Select(AddressOf fncCSV)))
                Next
            End Using
            lblFile.Text = strPath
        End Sub

        Private Shared Function fncCSV(ByVal strValue As String) As String
            ' A value is quoted only when it contains a comma, quote, CR or LF. For example, a"b,c
            ' becomes "a""b,c", with inner quotes doubled.
            If strValue.IndexOfAny({","c, """"c, ControlChars.Cr, ControlChars.Lf}) < 0 Then Return strValue
            Return """" & strValue.Replace("""", """""") & """"
        End Function

    End Class

End Namespace
