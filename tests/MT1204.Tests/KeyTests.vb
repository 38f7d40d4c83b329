Imports SELVEVAN_Common.clsSELVEVANCommon

''' <summary>
''' Tests the function keys, the keys that move between fields and the check each field runs on
''' Enter.
''' </summary>
Public Class KeyTests
    Inherits ScreenTest

    <Fact>
    Public Sub ModeKeysSetColourAndLabel_F3Clears_F1Closes()
        Run(Sub()
                ' F6, F7 and F8 each set the back colour and the mode label; clicking the fifth
                ' panel button sets the free mode.
                Key(Keys.F6)
                Assert.Equal(gcolB新規, frm.BackColor)
                Assert.Equal("新規登録", Caption("lbl処理区分"))
                Key(Keys.F7)
                Assert.Equal("変更登録", Caption("lbl処理区分"))
                Key(Keys.F8)
                Assert.Equal(gcolB削除, frm.BackColor)
                Assert.Equal("削除処理", Caption("lbl処理区分"))
                PanelButton(5).PerformClick()
                Assert.Equal(gcolBフリー, frm.BackColor)
                Assert.Equal("フリー", Caption("lbl処理区分"))
                Type("txt店舗ｺｰﾄﾞ", "1")
                ' F3 clears the entry and unlocks the store field again.
                Key(Keys.F3)
                Assert.Equal("", Field("txt店舗ｺｰﾄﾞ").Text)
                Assert.True(Field("txt店舗ｺｰﾄﾞ").Enabled)
                Key(Keys.F1)
                Assert.False(frm.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub ArrowsAndPagesMoveBetweenFields_ShiftShowsTheSecondPage()
        Run(Sub()
                Type("txt店舗ｺｰﾄﾞ", "1")
                Type("txtレジ番号", "1")
                ' After store and register are typed, focus rests on txtレジ名_漢字; Down and Up step
                ' to the next and the previous field.
                Key(Keys.Down)
                Assert.Same(Field("txt送受信休止"), frm.ActiveControl)
                Key(Keys.Up)
                Assert.Same(Field("txtレジ名_漢字"), frm.ActiveControl)
                Key(Keys.Down)
                Key(Keys.PageUp)
                Assert.Same(Field("txtレジ名_漢字"), frm.ActiveControl)
                Key(Keys.PageDown)
                Assert.Same(Field("txt最終送信ＣＮＴ"), frm.ActiveControl)
                Key(Keys.ShiftKey)
                Assert.StartsWith("F5", PanelButton(5).Text)
                Assert.EndsWith("設定", PanelButton(5).Text)
                ' Key raises only OnKeyDown, so releasing Shift is simulated by reflection, which
                ' brings back the first page.
                frm.GetType().GetMethod("OnKeyUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, {New KeyEventArgs(Keys.ShiftKey)})
                Assert.EndsWith("フリー", PanelButton(5).Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub FieldChecksKeepTheFocusOnAWrongValue()
        Run(Sub()
                Type("txt店舗ｺｰﾄﾞ", "0")
                ' A rejected value shows a message box and keeps the focus on the field.
                Assert.Equal({"入力は 1-99999 です。"}, Messages)
                Assert.Same(Field("txt店舗ｺｰﾄﾞ"), frm.ActiveControl)
                Type("txt店舗ｺｰﾄﾞ", "1")
                Type("txtレジ番号", "1")
                Assert.Equal("レジ名を入力してください　（全角１０文字まで）", Caption("lblMemo1"))
                ' Eleven full-width characters are too many, and the message box this raises has
                ' empty text, hence the empty string in the expected list.
                Type("txtレジ名_漢字", "あいうえおかきくけこさ")
                Type("txtレジ名_漢字", "あいうえおかきくけこ")
                Type("txt送受信休止", "1")
                Assert.Same(Field("txtコンピューター名"), frm.ActiveControl)
                ' Each field gets first a value it rejects (month 13, minute 60, a status outside
                ' 0, 1 and 9), then one it accepts and reformats.
                Type("txt最終受信日", "20261301")
                Type("txt最終受信日", "20261216")
                Assert.Equal("2026/12/16", Field("txt最終受信日").Text)
                Type("txt最終受信時間", "2360")
                Type("txt最終受信時間", "930")
                Assert.Equal("09:30", Field("txt最終受信時間").Text)
                Type("txt最終受信ステータス", "2")
                Type("txt最終受信ステータス", "9")
                Assert.Equal({"入力は 1-99999 です。", "", "入力は　日付 です。", "入力は 時分　です。", "入力は 0,1,9　です。"}, Messages)
                ' Leading zeros are dropped; as the last field, Enter moves the focus on to the
                ' key panel CntFP.
                Type("txt最終送信ＣＮＴ", "0012")
                Assert.Equal("12", Field("txt最終送信ＣＮＴ").Text)
                Assert.Same(frm.CntFP, frm.ActiveControl)
            End Sub)
    End Sub

    ''' <summary>
    ''' Counts from 1: button i is the i-th Button among the panel's controls, in collection order.
    ''' </summary>
    Private Function PanelButton(ByVal i As Integer) As Button
        Return frm.CntFP.Controls.OfType(Of Button)().ElementAt(i - 1)
    End Function
End Class
