Imports SELVEVAN_Common.clsSELVEVANCommon

''' <summary>
''' Tests the screen's first state and the store field.
''' </summary>
Public Class StartTests
    Inherits ScreenTest

    <Fact>
    Public Sub StartShowsHeaderAndFieldsOfTheOperatorsLevel()
        Run(Sub()
                Assert.Equal("佐藤 花子", Header(9))
                Assert.True(Field("txtレジ名_漢字").Visible)
                Assert.False(Field("txt最終受信日").Visible)
                Assert.Equal("SELVEVAN 店舗システム", Header(1))
                Assert.Same(Field("txt店舗ｺｰﾄﾞ"), frm.ActiveControl)
            End Sub, Sub() glngIni担当者 = 2)
    End Sub

    <Fact>
    Public Sub KnownStoreShowsItsNameAndLocks()
        Run(Sub()
                Type("txt店舗ｺｰﾄﾞ", "2")
                Assert.Equal("駅前店", Caption("lbl店舗名称"))
                Assert.False(Field("txt店舗ｺｰﾄﾞ").Enabled)
                Assert.Same(Field("txtレジ番号"), frm.ActiveControl)
            End Sub)
    End Sub

    <Fact>
    Public Sub PresetStoreIsFilledLockedAndUsedForANewRegister()
        Run(Sub()
                Assert.Equal("2", Field("txt店舗ｺｰﾄﾞ").Text)
                Assert.Equal("駅前店", Caption("lbl店舗名称"))
                Assert.False(Field("txt店舗ｺｰﾄﾞ").Enabled)
                Type("txtレジ番号", "5")
                Key(Keys.F12)
                Assert.Equal(1L, Exec("SELECT count(*) FROM regmf WHERE kaisya = 1 AND tenpo = 2 AND cd = 5"))
            End Sub, Sub() gintIni処理店舗 = 2)
    End Sub

    <Fact>
    Public Sub UnknownStoreSaysSo()
        Run(Sub()
                Type("txt店舗ｺｰﾄﾞ", "77")
                Assert.Equal({"店舗コードは未登録です。"}, Messages)
                Assert.Equal("", Field("txt店舗ｺｰﾄﾞ").Text)
            End Sub)
    End Sub
End Class
