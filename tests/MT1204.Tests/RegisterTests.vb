Imports System.IO
Imports SELVEVAN_Common.clsSELVEVANCommon

''' <summary>
''' Tests loading a register by store and register number, and writing it to regmf with F12 in each
''' mode.
''' </summary>
Public Class RegisterTests
    Inherits ScreenTest

    <Fact>
    Public Sub ExistingRegisterIsShownInChangeMode()
        Run(Sub()
                Type("txt店舗ｺｰﾄﾞ", "1")
                Type("txtレジ番号", "1")
                Assert.Equal("変更登録", Caption("lbl処理区分"))
                Assert.Equal("レジ１", Field("txtレジ名_漢字").Text)
                Assert.Equal("2026/12/01", Field("txt最終受信日").Text)
                Assert.Equal("09:30", Field("txt最終受信時間").Text)
                Assert.Same(Field("txtレジ名_漢字"), frm.ActiveControl)
            End Sub)
    End Sub

    <Fact>
    Public Sub NewRegisterTakesTheLayoutsDefaults()
        Run(Sub()
                Type("txt店舗ｺｰﾄﾞ", "1")
                Type("txtレジ番号", "9")
                Assert.Equal("新規登録", Caption("lbl処理区分"))
                Assert.Equal("0", Field("txt送受信休止").Text)
                Assert.Equal("0000/00/00", Field("txt最終受信日").Text)
                Assert.False(Field("txtレジ番号").Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub WrongModeForTheRegisterSaysSo()
        Run(Sub()
                ' F6 with an existing register and F7 with a missing one each give one message
                ' box, in that order; F3 clears between them.
                Key(Keys.F6)
                Type("txt店舗ｺｰﾄﾞ", "1")
                Type("txtレジ番号", "1")
                Key(Keys.F3)
                Key(Keys.F7)
                Type("txt店舗ｺｰﾄﾞ", "1")
                Type("txtレジ番号", "9")
                Assert.Equal({"すでにレジ番号登録済みです。", "レジ番号は未登録です。"}, Messages)
            End Sub)
    End Sub

    <Fact>
    Public Sub F12InNewModeInsertsTheRegisterAndMakesItsReceiveFolder()
        ' Each run gets a fresh folder under the temp path, so it cannot already hold a BACKUP
        ' folder.
        Dim strDir As String = Path.Combine(Path.GetTempPath(), "MT1204_" & Guid.NewGuid().ToString("N"))
        Run(Sub()
                Type("txt店舗ｺｰﾄﾞ", "1")
                Type("txtレジ番号", "9")
                Type("txtレジ名_漢字", "新レジ")
                Field("txt受信ディレクトリー").Text = strDir
                ' F12 inserts the row with pgmid MT1204, creates BACKUP inside the receive
                ' directory, reports on the key panel and clears the register number.
                Key(Keys.F12)
                Assert.Equal("新レジ", Exec("SELECT nm FROM regmf WHERE kaisya = 1 AND tenpo = 1 AND cd = 9"))
                Assert.Equal("MT1204", Exec("SELECT pgmid FROM regmf WHERE kaisya = 1 AND tenpo = 1 AND cd = 9"))
                Assert.True(Directory.Exists(Path.Combine(strDir, "BACKUP")))
                Assert.Equal("レジ番号 : 9 を新規登録しました。", frm.CntFP.mcntFPstrMsg)
                Assert.Equal("", Field("txtレジ番号").Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub F12InChangeModeWritesTheChangedFields()
        Run(Sub()
                Type("txt店舗ｺｰﾄﾞ", "1")
                Type("txtレジ番号", "2")
                Field("txtレジ名_漢字").Text = "変更後"
                ' The time is set without Enter, so F12 reads the current text; 10:15 is stored in
                ' recvtime as the integer 1015.
                Field("txt最終受信時間").Text = "10:15"
                Key(Keys.F12)
                Assert.Equal("変更後", Exec("SELECT nm FROM regmf WHERE kaisya = 1 AND tenpo = 1 AND cd = 2"))
                Assert.Equal(1015, Exec("SELECT recvtime FROM regmf WHERE kaisya = 1 AND tenpo = 1 AND cd = 2"))
            End Sub)
    End Sub

    <Fact>
    Public Sub F12AsksFirstWhenSetAndNoWritesNothing()
        Run(Sub()
                Type("txt店舗ｺｰﾄﾞ", "1")
                Type("txtレジ番号", "2")
                Field("txtレジ名_漢字").Text = "変更後"
                ' Button 1 declines the confirmation that gblnIni実行chk, set in setup, puts before
                ' the write, so the name stays unchanged.
                Answer(Sub(dlg) MessageButton(dlg, 1).PerformClick())
                Key(Keys.F12)
                Assert.Equal({"　変更登録処理　を実行してもいいですか？　"}, Messages)
                Assert.Equal("レジ２", Exec("SELECT nm FROM regmf WHERE kaisya = 1 AND tenpo = 1 AND cd = 2"))
            End Sub, Sub() gblnIni実行chk = True)
    End Sub

    <Fact>
    Public Sub F12SaysSoWhenTheDatabaseTakesNoChangeOrDelete()
        Run(Sub()
                ' These PostgreSQL rules turn every update and delete on regmf into nothing, so
                ' both writes change no row and the screen reports a failure for each.
                Exec("CREATE RULE regmf_keep AS ON UPDATE TO regmf DO INSTEAD NOTHING;" &
                     "CREATE RULE regmf_keep_d AS ON DELETE TO regmf DO INSTEAD NOTHING")
                Type("txt店舗ｺｰﾄﾞ", "1")
                Type("txtレジ番号", "2")
                Field("txtレジ名_漢字").Text = "変更後"
                Key(Keys.F12)
                Key(Keys.F8)
                Type("txt店舗ｺｰﾄﾞ", "1")
                Type("txtレジ番号", "3")
                Key(Keys.F12)
                Assert.Equal({"レジ番号 : 2 の登録(削除)に失敗しました。", "レジ番号 : 3 の登録(削除)に失敗しました。"}, Messages)
            End Sub)
    End Sub

    <Fact>
    Public Sub F8ThenF12DeletesTheRegister()
        Run(Sub()
                Key(Keys.F8)
                Type("txt店舗ｺｰﾄﾞ", "1")
                Type("txtレジ番号", "3")
                Key(Keys.F12)
                ' ExecuteScalar gives Nothing when no row matches, which proves the delete.
                Assert.Null(Exec("SELECT nm FROM regmf WHERE kaisya = 1 AND tenpo = 1 AND cd = 3"))
                Assert.Equal("レジ番号 : 3 を削除しました。", frm.CntFP.mcntFPstrMsg)
            End Sub)
    End Sub
End Class
