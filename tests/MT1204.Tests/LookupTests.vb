Imports SELVEVAN_Common.clsSELVEVANCommon

''' <summary>
''' Tests the look-up lists opened by Home and F11, and operator sign-in with Shift+F1.
''' </summary>
Public Class LookupTests
    Inherits ScreenTest

    ''' <summary>Picks the row of code strCode in the open look-up and presses OK.</summary>
    Private Shared Sub Pick(ByVal dlg As Form, ByVal strCode As String)
        ' First throws when no row has that code; ScreenTest then records the exception and closes
        ' the dialog.
        Dim frmGet As FrmMs_Get = DirectCast(dlg, FrmMs_Get)
        Dim item As ListViewItem = frmGet.lstMaster.Items.Cast(Of ListViewItem).First(Function(i) i.Text = strCode)
        item.Selected = True
        frmGet.btnOK.PerformClick()
    End Sub

    Private Shared Sub TypePassword(ByVal dlg As Form, ByVal strPassWord As String)
        DirectCast(dlg, FrmPassWord).txtPassWord.Text = strPassWord
        DirectCast(dlg, FrmPassWord).btnOK.PerformClick()
    End Sub

    <Fact>
    Public Sub HomeListsStoresAndTheTypedStoresRegisters()
        Dim lstRegisters As New List(Of String)
        Run(Sub()
                Answer(Sub(dlg) Pick(dlg, "2"))
                ' Home on the empty store field opens the store list; the pick is padded to five
                ' digits and locked, its name is shown, and focus moves to the register field.
                Key(Keys.Home)
                Assert.Equal("00002", Field("txt店舗ｺｰﾄﾞ").Text)
                Assert.Equal("駅前店", Caption("lbl店舗名称"))
                Assert.False(Field("txt店舗ｺｰﾄﾞ").Enabled)
                Assert.Same(Field("txtレジ番号"), frm.ActiveControl)
                Answer(Sub(dlg)
                           lstRegisters.AddRange(DirectCast(dlg, FrmMs_Get).lstMaster.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                           Pick(dlg, "1")
                       End Sub)
                ' F11 lists only the registers of the locked store, and loading the pick switches
                ' to change mode.
                Key(Keys.F11)
                Assert.Equal({"1"}, lstRegisters)
                Assert.Equal("駅前レジ１", Field("txtレジ名_漢字").Text)
                Assert.Equal("変更登録", Caption("lbl処理区分"))
            End Sub)
    End Sub

    <Fact>
    Public Sub CancelledLookupChangesNothing()
        Run(Sub()
                ' btn取消 closes the list without a pick, so the field stays empty and mblnOutFlag
                ' stays False.
                Answer(Sub(dlg) DirectCast(dlg, FrmMs_Get).btn取消.PerformClick())
                Key(Keys.Home)
                Assert.Equal("", Field("txt店舗ｺｰﾄﾞ").Text)
                Assert.False(gFrmMs_Get.mblnOutFlag)
            End Sub)
    End Sub

    <Fact>
    Public Sub ShiftF1SignsInAnOperatorWithTheirPassword()
        Run(Sub()
                ' Answers are queued in the order the dialogs open: the operator list first, then
                ' the password box.
                Answer(Sub(dlg) Pick(dlg, "2"))
                Answer(Sub(dlg) TypePassword(dlg, "1234"))
                Key(Keys.ShiftKey)
                Key(Keys.F1 Or Keys.Shift)
                ' Header slot 9 shows the signed-in operator, glngIni担当者 holds code 2, and
                ' txt最終受信日 is hidden for this operator.
                Assert.Equal("佐藤 花子", Header(9))
                Assert.Equal(2L, glngIni担当者)
                Assert.False(Field("txt最終受信日").Visible)
                Assert.Equal(18, gintLastNns)
            End Sub)
    End Sub

    <Fact>
    Public Sub WrongPasswordSignsNobodyInAndTheListComesBack()
        Run(Sub()
                Answer(Sub(dlg) Pick(dlg, "2"))
                Answer(Sub(dlg) TypePassword(dlg, "1111"))
                ' A wrong password shows a message box, then the list opens again while operator 1
                ' is still signed in.
                Answer(Sub(dlg) MessageButton(dlg, 0).PerformClick())
                Answer(Sub(dlg)
                           Assert.Equal("山田 太郎", Header(9))
                           Assert.Equal(1L, glngIni担当者)
                           Pick(dlg, "2")
                       End Sub)
                Answer(Sub(dlg) TypePassword(dlg, "1234"))
                Key(Keys.ShiftKey)
                Key(Keys.F1 Or Keys.Shift)
                Assert.Equal({"パスワードが違います。担当者入力できません"}, Messages)
                Assert.Equal("佐藤 花子", Header(9))
                Assert.Equal(2L, glngIni担当者)
                Assert.False(Field("txt最終受信日").Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub StartWithoutOperatorShowsTheListUntilOneSignsIn()
        Run(Sub()
                Assert.Equal("佐藤 花子", Header(9))
                Assert.Equal(2L, glngIni担当者)
            End Sub,
            Sub()
                ' With no operator set, the list opens while the screen starts, before body runs,
                ' so its answers must be queued here in setup.
                glngIni担当者 = 0
                ' Neither cancelling nor a wrong password ends the prompt; the list reopens until
                ' the correct password is given.
                Answer(Sub(dlg) DirectCast(dlg, FrmMs_Get).btn取消.PerformClick())
                Answer(Sub(dlg) Pick(dlg, "2"))
                Answer(Sub(dlg) TypePassword(dlg, "1111"))
                Answer(Sub(dlg) MessageButton(dlg, 0).PerformClick())
                Answer(Sub(dlg) DirectCast(dlg, FrmMs_Get).btn取消.PerformClick())
                Answer(Sub(dlg) Pick(dlg, "2"))
                Answer(Sub(dlg) TypePassword(dlg, "1234"))
            End Sub)
    End Sub
End Class
