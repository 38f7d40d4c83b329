Imports System.IO
Imports System.Text
Imports frmREGMF_Out
Imports SELVEVAN_Common.clsSELVEVANCommon

''' <summary>
''' Tests the dialogs the screen opens: mFrmREGMF_OUT, reached by F9 or by Home when gintIni検索 is 1,
''' and FrmMT1204_設定, reached by Shift+F5.
''' </summary>
Public Class DialogTests
    Inherits ScreenTest

    ''' <summary>
    ''' Returns the files in the OUT folder under gstrAPL_PATH, or an empty array while that folder
    ''' does not exist, so before-and-after counts still compare.
    ''' </summary>
    Private Shared Function Books() As String()
        Dim strDir As String = Path.Combine(gstrAPL_PATH, "OUT")
        Return If(Directory.Exists(strDir), Directory.GetFiles(strDir), {})
    End Function

    ''' <summary>
    ''' Index 0 of txtFrom and txtTo is the store range, pinned here to one store; index 1 is the
    ''' register range.
    ''' </summary>
    Private Shared Sub SetRanges(ByVal dlg As mFrmREGMF_OUT, ByVal strStore As String, ByVal strFrom As String, ByVal strTo As String)
        dlg.txtFrom(0).Text = strStore
        dlg.txtTo(0).Text = strStore
        dlg.txtFrom(1).Text = strFrom
        dlg.txtTo(1).Text = strTo
    End Sub

    <Fact>
    Public Sub F9WritesTheRegistersOfTheRangesToANewBook()
        Dim strBook As String = Nothing
        Run(Sub()
                Dim strOld() As String = Books()
                ' Queued before F9 because the dialog is modal: Key blocks until the ScreenTest
                ' timer hands the open dialog to this answer.
                Answer(Sub(dlg)
                           SetRanges(DirectCast(dlg, mFrmREGMF_OUT), "1", "0", "9999")
                           DirectCast(dlg, mFrmREGMF_OUT).btn実行.PerformClick()
                           ' lblFile holds the path of the book that btn実行 has just written, read
                           ' again after Run returns.
                           strBook = DirectCast(dlg, mFrmREGMF_OUT).lblFile.Text
                           DirectCast(dlg, mFrmREGMF_OUT).btn取消.PerformClick()
                       End Sub)
                Key(Keys.F9)
                Assert.Equal(strOld.Length + 1, Books().Length)
            End Sub)
        Dim strLines() As String = File.ReadAllLines(strBook, Encoding.GetEncoding("Shift_JIS"))
        ' One header line plus one line for each of the three registers that store 1 has in the
        ' seed data.
        Assert.Equal(4, strLines.Length)
        Assert.StartsWith("会社コード,店舗コード,レジ番号,レジ名（漢字）,送受信休止", strLines(0))
        Assert.StartsWith("1,1,1,レジ１,0,REG0101", strLines(1))
        Assert.Equal(22, strLines(3).Split(","c).Length)
    End Sub

    <Fact>
    Public Sub RangesLimitTheRegistersAndACancelledOutputWritesNothing()
        Dim lstRows As New List(Of String)
        Run(Sub()
                Dim strOld() As String = Books()
                Answer(Sub(dlg)
                           Dim frmOut As mFrmREGMF_OUT = DirectCast(dlg, mFrmREGMF_OUT)
                           ' Registers 2 to 3 of store 1, so btn検索 must leave register 1 out;
                           ' sub-item 2 of each row is the register number.
                           SetRanges(frmOut, "1", "2", "3")
                           frmOut.btn検索.PerformClick()
                           lstRows.AddRange(frmOut.lstREGMF.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(2).Text))
                           frmOut.btn取消.PerformClick()
                       End Sub)
                Key(Keys.F9)
                ' The file names are unchanged, so closing with btn取消 after a search wrote no
                ' book.
                Assert.Equal(strOld, Books())
            End Sub)
        Assert.Equal({"2", "3"}, lstRows)
    End Sub

    <Fact>
    Public Sub SearchSettingListsTheStoresRegistersAndFillsThePick()
        Run(Sub()
                Type("txt店舗ｺｰﾄﾞ", "1")
                Answer(Sub(dlg)
                           Dim frmOut As mFrmREGMF_OUT = DirectCast(dlg, mFrmREGMF_OUT)
                           Assert.Equal(3, frmOut.lstREGMF.Items.Count)
                           frmOut.lstREGMF.Items(1).Selected = True
                           frmOut.btn実行.PerformClick()
                       End Sub)
                ' Home opens this dialog only because the setup below sets gintIni検索 to 1 before
                ' the screen starts.
                Key(Keys.Home)
                ' The second row was picked, so register 2 arrives padded to four digits together
                ' with its name.
                Assert.Equal("0002", Field("txtレジ番号").Text)
                Assert.Equal("レジ２", Field("txtレジ名_漢字").Text)
            End Sub, Sub() gintIni検索 = 1)
    End Sub

    <Fact>
    Public Sub ShiftF5SavesItemDefinitionsThatShowOnTheNextStart()
        Dim strFile As String = Nothing
        Dim strSaved As String = Nothing
        ' Every test shares the settings XML, so Finally writes its original Shift_JIS text back
        ' even when an assertion fails.
        Try
            Run(Sub()
                    strFile = Path.Combine(gstrAPL_PATH, "INI", "MT1204_ﾚｼﾞﾏｽﾀﾒﾝﾃ.xml")
                    strSaved = File.ReadAllText(strFile, Encoding.GetEncoding("Shift_JIS"))
                    Answer(Sub(dlg)
                               Dim frmSet As FrmMT1204_設定 = DirectCast(dlg, FrmMT1204_設定)
                               ' Setting row 8's second cell to 0 is what hides txt最終受信日 on the
                               ' next start.
                               frmSet.dgv項目.Rows(3).Cells(0).Value = "レジ名称:"
                               frmSet.dgv項目.Rows(8).Cells(1).Value = "0"
                               frmSet.btnOK.PerformClick()
                           End Sub)
                    ' Holding Shift switches the key panel to its second page, where F5 opens the
                    ' item dialog.
                    Key(Keys.ShiftKey)
                    Key(Keys.F5 Or Keys.Shift)
                    ' The new caption is only saved; the running screen keeps the old one until a
                    ' second Run starts the program afresh.
                    Assert.Equal("レジ名（漢字）:", Caption("lblレジ名_漢字"))
                    Assert.True(frm.ActiveControl.Focused)
                End Sub)
            Run(Sub()
                    Assert.Equal("レジ名称:", Caption("lblレジ名_漢字"))
                    Assert.False(Field("txt最終受信日").Visible)
                End Sub)
        Finally
            If strSaved IsNot Nothing Then File.WriteAllText(strFile, strSaved, Encoding.GetEncoding("Shift_JIS"))
        End Try
    End Sub
End Class
