' Handles data entry on the form that maintains register distribution (レジ集配信) records: key and
' function-key events, switching the processing mode, candidate search dialogs, and checks on the
' store code and register number when focus leaves them. Entry runs store code first, then
' register number. Each LostFocus handler fills a one-element key array on a global data object,
' calls its get method, and branches to a found or a not-found routine. That routine fills fields,
' sets the mode and rewrites the Fkey flags, which subFkey_Function then applies. Function keys,
' searches and the Up key set mblnChk_Cancel so the next LostFocus skips its checks; both
' LostFocus handlers here clear it at their end.
Option Strict Off
Option Explicit On

Imports NnsTextBox.NnsTextBox
Imports frmREGMF_Out

Partial Public Class mFrmMT1204
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' Sets gintLastNns to the largest mintIndex among items whose level is positive and reaches
	''' either the terminal level or the staff level; items with level 0 or below are always
	''' ignored.
	''' </summary>
	Private Sub sub最後のテキスト()

		Dim i As Integer
		' The scan starts at item 2. gintLastNns is never reset here, so it can only grow from
		' whatever value it held before.
		For i = 2 To mintMax_項目
            If mudt項目Data(i).mintLevel > 0 AndAlso _
              (mudt項目Data(i).mintLevel >= gintIni端末Level Or mudt項目Data(i).mintLevel >= gintIni担当Level) Then
                ' Example: qualifying items with indexes 3, 9 and 6 leave gintLastNns at 9,
                ' provided it started below 9.
                If mudt項目Data(i).mintIndex > gintLastNns Then
                    gintLastNns = mudt項目Data(i).mintIndex
                End If
            End If
		Next 

	End Sub

    ''' <summary>
    ''' Returns the screen to its starting state: clears every field, enables all function keys
    ''' except 実行, restores the configured mode and places focus on the first field to enter.
    ''' </summary>
    Private Sub sub画面初期化()

        '拡張処理
        txt店舗ｺｰﾄﾞ.Text = ""
        lbl店舗名称.Text = ""

        txtレジ番号.Text = ""
        txtレジ名_漢字.Text = ""
        lblレジ番号コメント.Text = ""
        txt送受信休止.Text = ""
        txtコンピューター名.Text = ""
        txt端末タイプ.Text = ""
        txt受信ディレクトリー.Text = ""
        txt最終受信日.Text = ""
        txt最終受信時間.Text = ""
        txt最終受信ステータス.Text = ""
        txt最終受信ＣＮＴ.Text = ""
        txt最終ＥＯＤ日.Text = ""
        txt最終ＥＯＤ時間.Text = ""
        txt最終ＥＯＤステータス.Text = ""
        txt最終ＥＯＤＣＮＴ.Text = ""
        txt配信区分.Text = ""
        txt送信ディレクトリー.Text = ""
        txt最終送信日.Text = ""
        txt最終送信時間.Text = ""
        txt最終送信ステータス.Text = ""
        txt最終送信ＣＮＴ.Text = ""

        '共通処理
        Fkey(F終了) = True
        Fkey(F中止) = True
        Fkey(Fフリー) = True
        Fkey(F新規) = True
        Fkey(F変更) = True
        Fkey(F削除) = True
        Fkey(F出力) = True
        Fkey(F検索) = True
        Fkey(F実行) = False
        Fkey(F担当) = True
        Fkey(F設定) = True

        ' The Fkey flags above have no effect until subFkey_Function applies them.
        subFkey_Function()

        ' Clearing the cancel flag here lets the next LostFocus run its checks normally.
        mblnChk_Cancel = False

        ' Only a configured maintenance mode below 削除 becomes the starting processing mode;
        ' otherwise mint処理区分 keeps its current value.
        If gintIniメンテMode < 削除 Then
            mint処理区分 = gintIniメンテMode
            sub処理区分画面設定()
        End If

        txtレジ番号.Enabled = True
        ' mintRegmf = 0 means no register has been accepted yet.
        mintRegmf = 0

        ' 99999 in gintIni処理店舗 means the store is chosen on screen, so store entry is reopened and
        ' mintTenpo is reset to 0. Otherwise entry starts at the register number.
        If gintIni処理店舗 = 99999 Then
            txt店舗ｺｰﾄﾞ.Text = ""
            lbl店舗名称.Text = ""
            txt店舗ｺｰﾄﾞ.Focus()
            txt店舗ｺｰﾄﾞ.Enabled = True
            mintTenpo = 0
        Else
            txtレジ番号.Focus()
        End If

        '店舗処理
        sub処理店舗chk()

    End Sub

    ''' <summary>
    ''' Shift switches the function-key bar display, and KeyUp switches it back. F1 to F24 are
    ''' passed to the bar as numbers 1 to 24, so F5 arrives as 5.
    ''' </summary>
    Private Sub FrmMT1204_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = System.Windows.Forms.Keys.ShiftKey Then
            CntFP.cntsubFP_Disp(2)
        ElseIf e.KeyCode >= System.Windows.Forms.Keys.F1 And e.KeyCode <= System.Windows.Forms.Keys.F24 Then        'ファンクションキー

            CntFP.cntFkey_Down_Chk(e.KeyCode - System.Windows.Forms.Keys.F1 + 1)

        Else

            Select Case e.KeyCode
                Case System.Windows.Forms.Keys.Home                 'home
                    Dim intTag As Integer
                    ' The active control's Tag is used as an index into mudt項目Data, so every
                    ' focusable control needs a numeric Tag within the table.
                    intTag = ActiveControl.Tag
                    ' The candidate search opens only for items whose mintHome names a master
                    ' table (above 0).
                    If mudt項目Data(intTag).mintHome > 0 Then
                        subHome_Key_Down(intTag)
                    End If
                Case System.Windows.Forms.Keys.Up
                    ' Moving back out of txt送受信休止 sets the cancel flag so the LostFocus that
                    ' follows skips its checks.
                    If ActiveControl.Name = "txt送受信休止" Then
                        mblnChk_Cancel = True
                    End If
                    SelectNextControl(ActiveControl, False, True, True, True)

                Case System.Windows.Forms.Keys.Down
                    SelectNextControl(ActiveControl, True, True, True, True)

                Case System.Windows.Forms.Keys.PageUp
                    ' Once txtレジ番号 is locked after a lookup, PageUp goes to the control after it
                    ' instead.
                    If txtレジ番号.Enabled = True Then
                        txtレジ番号.Focus()
                    Else
                        SelectNextControl(txtレジ番号, True, True, True, True)
                    End If

                Case System.Windows.Forms.Keys.PageDown
                    ' PageDown moves to the control before txtレジ番号 in tab order, wrapping if
                    ' needed.
                    SelectNextControl(txtレジ番号, False, True, True, True)
            End Select
        End If

    End Sub

    Private Sub subFocus実行()
        CntFP.cntsubFP_Focus(F実行)
    End Sub

    Private Sub FrmMT1204_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = System.Windows.Forms.Keys.ShiftKey Then
            CntFP.cntsubFP_Disp(1)
        End If
        ' Every key release is marked handled, not only Shift.
        e.Handled = True
    End Sub

    ''' <summary>
    ''' When e is False, every listed input gets its exit check back and the cancel and button flags
    ''' are cleared. When e is True and the key is 終了, 中止 or 担当, only the active field, found by its
    ''' Tag (2 to 22), loses its exit check, so pressing that key does not trigger the field's
    ''' validation.
    ''' </summary>
    Private Sub CntFP_cntFkey_Mouse(ByVal e As Boolean, ByVal intI As Integer) Handles CntFP.cntFkey_Mouse

        If e = False Then
            mblnChk_Cancel = False
            mblnFButton_On = False
            txt店舗ｺｰﾄﾞ.NnsExitCheck = True

            txtレジ番号.NnsExitCheck = True
            txt送受信休止.NnsExitCheck = True
            txtコンピューター名.NnsExitCheck = True
            txt端末タイプ.NnsExitCheck = True
            txt受信ディレクトリー.NnsExitCheck = True
            txt最終受信日.NnsExitCheck = True
            txt最終受信時間.NnsExitCheck = True
            txt最終受信ステータス.NnsExitCheck = True
            txt最終受信ＣＮＴ.NnsExitCheck = True
            txt最終ＥＯＤ日.NnsExitCheck = True
            txt最終ＥＯＤ時間.NnsExitCheck = True
            txt最終ＥＯＤステータス.NnsExitCheck = True
            txt最終ＥＯＤＣＮＴ.NnsExitCheck = True
            txt配信区分.NnsExitCheck = True
            txt送信ディレクトリー.NnsExitCheck = True
            txt最終送信日.NnsExitCheck = True
            txt最終送信時間.NnsExitCheck = True
            txt最終送信ステータス.NnsExitCheck = True
            txt最終送信ＣＮＴ.NnsExitCheck = True
        Else
            If ((F終了 = intI) Or (F中止 = intI) Or (F担当 = intI)) Then
                Select Case CInt(ActiveControl.Tag)
                    Case 2
                        txt店舗ｺｰﾄﾞ.NnsExitCheck = False
                    Case 3
                        txtレジ番号.NnsExitCheck = False
                    Case 4
                        txtレジ名_漢字.NnsExitCheck = False
                    Case 5
                        txt送受信休止.NnsExitCheck = False
                    Case 6
                        txtコンピューター名.NnsExitCheck = False
                    Case 7
                        txt端末タイプ.NnsExitCheck = False
                    Case 8
                        txt受信ディレクトリー.NnsExitCheck = False
                    Case 9
                        txt最終受信日.NnsExitCheck = False
                    Case 10
                        txt最終受信時間.NnsExitCheck = False
                    Case 11
                        txt最終受信ステータス.NnsExitCheck = False
                    Case 12
                        txt最終受信ＣＮＴ.NnsExitCheck = False
                    Case 13
                        txt最終ＥＯＤ日.NnsExitCheck = False
                    Case 14
                        txt最終ＥＯＤ時間.NnsExitCheck = False
                    Case 15
                        txt最終ＥＯＤステータス.NnsExitCheck = False
                    Case 16
                        txt最終ＥＯＤＣＮＴ.NnsExitCheck = False
                    Case 17
                        txt配信区分.NnsExitCheck = False
                    Case 18
                        txt送信ディレクトリー.NnsExitCheck = False
                    Case 19
                        txt最終送信日.NnsExitCheck = False
                    Case 20
                        txt最終送信時間.NnsExitCheck = False
                    Case 21
                        txt最終送信ステータス.NnsExitCheck = False
                    Case 22
                        txt最終送信ＣＮＴ.NnsExitCheck = False
                End Select
                ' If an error is already showing and no button action is in progress, the next
                ' LostFocus is also told to skip its checks.
                If mblnERR_On = True And mblnFButton_On = False Then
                    mblnChk_Cancel = True
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Acts on the function-key number sent by the bar. Mode keys only change mint処理区分 and repaint;
    ''' 中止 resets the screen completely.
    ''' </summary>
    Private Sub CntFP_cntFkey_Down(ByVal e As Integer) Handles CntFP.cntFkey_Down

        Select Case e
            Case F終了
                Me.Close()

            Case F中止          '画面クリア（CnlSet）
                sub画面初期化()

            Case Fフリー
                mint処理区分 = フリー
                sub処理区分画面設定()

            Case F新規
                mint処理区分 = 新規
                sub処理区分画面設定()

            Case F変更
                mint処理区分 = 変更
                sub処理区分画面設定()

            Case F削除
                mint処理区分 = 削除
                sub処理区分画面設定()

            Case F出力          '１ページ
                Dim objfrm As New mFrmREGMF_OUT
                With objfrm
                    .mintInMode = 1             'マスタ出力処理  0:出力なし　1:NB（新BOOK)　　２：BOOK番号帳　３．小メッセ
                    .mintInMaster = 4          'レジ集配信マスタ
                    .mintInKaisya = gintIni会社
                    ' The cancel flag is set before the dialog opens, so the focus loss it causes
                    ' does not run field checks.
                    mblnChk_Cancel = True
                    Dim i As Integer
                    ' All 50 output flags, indexes 1 to 50, are enabled for the report.
                    For i = 1 To 50
                        .mblnIn有効(i) = True
                    Next i
                    .mblnInCond1_Flag = True    '条件１ 使用可能？
                    .mstrInCond1_Name = ("店舗")  '条件１ 項目名
                    ' Condition 1 covers store codes 0 to 99999 and condition 2 covers 0 to 9999;
                    ' condition 3 is disabled.
                    .mlngInCond1_From = 0         '条件１ FROM データの大きさによる
                    .mlngInCond1_To = 99999        '条件１ TO データの大きさによる
                    .mblnInCond2_Flag = True    '条件２ 使用可能？
                    .mstrInCond2_Name = ("")  '条件２ 項目名
                    .mlngInCond2_From = 0         '条件２ FROM  データの大きさによる
                    .mlngInCond2_To = 9999      '条件２ TO データの大きさによる
                    .mblnInCond3_Flag = False    '条件３ 使用可能？
                    .mstrInCond3_Name = ("")  '条件３ 項目名
                    .mlngInCond3_From = 0         '条件３ FROM データの大きさによる
                    .mlngInCond3_To = 0          '条件３ TO データの大きさによる
                    .ShowDialog()
                    ' With holds its own reference to the form, so the member access below still
                    ' works after objfrm is cleared.
                    objfrm = Nothing
                    ' mintInMode is reset to 0 before Dispose.
                    .mintInMode = 0
                    .Dispose()
                End With

                '次候補
            Case F検索
                ' The search key acts as if Home were pressed on item 3, so item 3's mintHome
                ' chooses which master is searched.
                subHome_Key_Down(3)

                '機能 実行
            Case F実行
                ' If a field is in error, 実行 only moves focus on from the key bar instead of
                ' running the update.
                If NnsErrValueSh = True Then
                    SelectNextControl(CntFP, True, True, True, True)
                Else
                    sub実行処理()
                End If

                '修正前
            Case F担当
                ' Item 0 is used for the staff lookup. A cancelled lookup with tag 0 refreshes the
                ' key bar in subHome_Key_Down.
                mblnChk_Cancel = True
                subHome_Key_Down(0)

                '最終確認
            Case F設定
                Dim objfrm As FrmMT1204_設定

                objfrm = New FrmMT1204_設定
                objfrm.ShowDialog()
                objfrm = Nothing
                ' After the settings dialog closes, the key bar is redrawn in its normal display.
                CntFP.cntsubFP_Disp(1)

        End Select
        e = 0

    End Sub

    ''' <summary>
    ''' Sets the form background and the mode label's colour and text for the current mint処理区分. A
    ''' value outside the five cases leaves them unchanged, but focus is still returned.
    ''' </summary>
    Private Sub sub処理区分画面設定()

        Select Case mint処理区分
            Case フリー
                BackColor = gcolBフリー
                lbl処理区分.ForeColor = gcolFフリー
                lbl処理区分.Text = gstrフリー処理


            Case 新規
                BackColor = gcolB新規              ''処理区分の背景色を新規登録にする
                lbl処理区分.Text = gstr新規処理
                lbl処理区分.ForeColor = gcolF新規   ''処理区分のテキストを新規登録にする
                lbl処理区分.Text = gstr新規処理

            Case 変更
                BackColor = gcolB変更             ''処理区分の背景色を変更登録にする
                lbl処理区分.Text = gstr新規処理
                lbl処理区分.ForeColor = gcolF変更  ''処理区分のテキストを変更登録にする
                lbl処理区分.Text = gstr変更処理

            Case 削除
                BackColor = gcolB削除             ''処理区分の背景色を削除登録にする
                lbl処理区分.Text = gstr新規処理
                lbl処理区分.ForeColor = gcolF削除  ''処理区分のテキストを削除登録にする
                lbl処理区分.Text = gstr削除処理

            Case 出力
                BackColor = gcolB印字             ''処理区分の背景色を印字登録にする
                lbl処理区分.Text = gstr印字処理
                lbl処理区分.ForeColor = gcolF印字  ''処理区分のテキストを印字登録にする
                lbl処理区分.Text = gstr印字処理
        End Select

        ' mconCONTROL holds the control that had focus when a LostFocus handler last ran, so focus
        ' goes back there after repainting.
        mconCONTROL.Focus()
    End Sub

    '次候補フォームを表示
    Private Sub subHome_Key_Down(ByVal intTag As Integer)

        Dim inttbl As Integer

        ' mintHome of the item selects the master table to search; for example 3 is the store
        ' master, 4 the register master and 14 staff.
        inttbl = mudt項目Data(intTag).mintHome

        ' A register search with gintIni検索 = 1 uses the dedicated list form; every other case uses
        ' the shared gFrmMs_Get dialog.
        If inttbl = 4 And gintIni検索 = 1 Then

            Dim objfrm As New mFrmREGMF_OUT

            With objfrm
                .mblnInCond1_Flag = False              '条件１ 使用可能？
                .mstrInCond1_Name = ("")               '条件１ 項目名
                '条件テキスト設定==============================================================ｶｽﾀﾑ
                If txt店舗ｺｰﾄﾞ.Text = Nothing Then      'テキストの初期化
                    ' With no store typed, every store (0 to 99999) is searched. Otherwise From
                    ' and To are both set to the typed code, limiting the list to that store.
                    .mlngInCond1_From = 0                  '条件１ FROM 現在選択中の店舗コードより
                    .mlngInCond1_To = 99999              '条件１ TO 現在選択中の店舗コードより
                Else
                    .mlngInCond1_From = CLng(txt店舗ｺｰﾄﾞ.Text)                  '条件１ FROM 現在選択中の店舗コードより
                    .mlngInCond1_To = CLng(txt店舗ｺｰﾄﾞ.Text)              '条件１ TO 現在選択中の店舗コードより
                End If
                .mblnInCond2_Flag = True              '条件２ 使用可能？
                .mstrInCond2_Name = ("")               '条件２ 項目名
                .mlngInCond2_From = 0                  '条件２ FROM
                .mlngInCond2_To = 9999              '条件２ TO
                .mblnInCond3_Flag = False              '条件３ 使用可能？
                .mstrInCond3_Name = ("")               '条件３ 項目名
                .mlngInCond3_From = 0                  '条件３ FROM
                .mlngInCond3_To = 9999                  '条件３ TO
                'テーブル番号設定
                .mintInMode = 0                          '０：検索モード
                .mintInMaster = inttbl                  'レジ集配信マスタ
                .mintInKaisya = gintIni会社
                mblnChk_Cancel = True
                ' The current enable table mbln有効 is handed to the dialog.
                .mblnIn有効 = mbln有効
                .mbln選択 = True
                .ShowDialog()
                objfrm = Nothing
                .mbln選択 = False
                If .mblnOutFlag = True Then
                    ' A chosen code is written with four digits, so 7 becomes "0007", and focus
                    ' moves on as if the entry had been typed.
                    txtレジ番号.Text = Format(.mlngOutCD, "0000")
                    SelectNextControl(ActiveControl, True, True, True, True)
                End If
                .Dispose()
            End With

        Else
            ' gFrmMs_Get is not created here and is reused on each call, so each input condition
            ' is reset first; otherwise values left by an earlier search would carry over.
            With gFrmMs_Get
                .mblnInCond1_Flag = False              '条件１ 使用可能？
                .mstrInCond1_Name = ("")               '条件１ 項目名
                .mlngInCond1_From = 0                  '条件１ FROM
                .mlngInCond1_To = 0                  '条件１ TO
                .mblnInCond2_Flag = False              '条件２ 使用可能？
                .mstrInCond2_Name = ("")               '条件２ 項目名
                .mlngInCond2_From = 0                  '条件２ FROM
                .mlngInCond2_To = 0                  '条件２ TO
                .mintInMaster = inttbl
                .mintInKaisya = gintIni会社
                mblnChk_Cancel = True

                ' Only a register search needs a store condition; it uses the same rule as the
                ' list form above.
                Select Case .mintInMaster
                    Case 4      'レジ集配信マスタ
                        .mblnInCond1_Flag = False              '条件１ 使用可能？
                        .mstrInCond1_Name = ("")               '条件１ 項目名
                        '条件テキスト設定==============================================================ｶｽﾀﾑ
                        If txt店舗ｺｰﾄﾞ.Text = Nothing Then      'テキストの初期化
                            .mlngInCond1_From = 0                  '条件１ FROM 現在選択中の店舗コードより
                            .mlngInCond1_To = 99999              '条件１ TO 現在選択中の店舗コードより
                        Else
                            .mlngInCond1_From = CLng(txt店舗ｺｰﾄﾞ.Text)                  '条件１ FROM 現在選択中の店舗コードより
                            .mlngInCond1_To = CLng(txt店舗ｺｰﾄﾞ.Text)              '条件１ TO 現在選択中の店舗コードより
                        End If
                End Select

                If .mblnInCond1_Flag Then

                    .Height = 500

                    If .mblnInCond2_Flag Then
                        .Height = 525
                    End If

                End If

                .ShowDialog()

                If .mblnOutFlag = True Then
                    Select Case .mintInMaster
                        Case 3      '店舗マスタ(3)
                            ' A store pick is shown with five digits, for example 123 becomes
                            ' "00123", and the name fills the label.
                            txt店舗ｺｰﾄﾞ.Text = Format(.mlngOutCD, "00000")
                            lbl店舗名称.Text = gFrmMs_Get.mstrOutNM

                            SelectNextControl(ActiveControl, True, True, True, True)

                            '検索したカーソルが代入先(レジ番号=4)なら
                        Case 4
                            ' A register pick fills the number with four digits and puts the
                            ' returned name in the comment label.
                            txtレジ番号.Text = Format(.mlngOutCD, "0000")
                            lblレジ番号コメント.Text = gFrmMs_Get.mstrOutNM

                            SelectNextControl(ActiveControl, True, True, True, True)

                            '担当者
                        Case 14
                            ' A staff pick writes a six-digit code into slot 8 of CntHP before
                            ' subTANTO_Get(True) loads it, then refreshes the keys and returns
                            ' focus to the store code.
                            CntHP.mcntHP_NAME(8) = Format(.mlngOutCD, "000000")
                            Call subTANTO_Get(True)
                            SelectNextControl(ActiveControl, True, True, True, True)

                            Call subFkey_Function()

                            txt店舗ｺｰﾄﾞ.Focus()

                            '一度も検索せず＝ＥＳＣ　入力にもどる
                        Case Else
                    End Select

                Else
                    ' With no selection, only the staff lookup (tag 0) refreshes the key bar.
                    If intTag = 0 Then
                        Call subFkey_Function()
                    End If
                End If

            End With
        End If

    End Sub


    ''' <summary>
    ''' Checks the store code as focus leaves it. mconCONTROL records the control that now has
    ''' focus, for sub処理区分画面設定.
    ''' </summary>
    Private Sub txt店舗コード_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt店舗ｺｰﾄﾞ.LostFocus

        Dim regchk As Boolean

        Dim intTenpo As Integer

        '利用者コントロール
        mconCONTROL = ActiveControl

        '入力チェック
        If mblnChk_Cancel = True Or txt店舗ｺｰﾄﾞ.NnsErrValue Then
            '機能キーで来た場合
        ElseIf txt店舗ｺｰﾄﾞ.Text = Nothing Then
            ' An empty store code keeps focus in the field and sets the error flag, which
            ' CntFP_cntFkey_Mouse reads.
            txt店舗ｺｰﾄﾞ.Focus()
            mblnERR_On = True

        Else

            ' Only the first five characters are used, so "00123" gives 123.
            intTenpo = CInt(Mid(txt店舗ｺｰﾄﾞ.Text, 1, 5))

            '店舗ｸﾗｽへの代入
            gobjTenpo.mudtTENPO = New clsTENPO.mclsTENPO.Data(0) {}
            ' The lookup key is company plus store code in a fresh one-element array, so nothing
            ' from an earlier record is left in it.
            With gobjTenpo
                .mudtTENPO(0).mintKAISYA = gintIni会社
                .mudtTENPO(0).mintCD = intTenpo
            End With

            '読込み処理（ＫＥＹアクセス）
            regchk = gobjTenpo.fnc店舗_get()

            ' fnc店舗_get reports whether the store exists; found and not-found results are handled
            ' by separate routines.
            If regchk = True Then
                Call sub店舗コード判定_Get(intTenpo)
            Else
                Call sub店舗コード判定_Noget(intTenpo)
            End If

        End If

        ' The cancel flag is always cleared, so it suppresses only one LostFocus check.
        mblnChk_Cancel = False

    End Sub

    Private Sub sub店舗コード判定_Get(ByVal intTenpo As Integer)

        '店舗ｺｰﾄﾞ自動設定機能
        '変更削除機能　の時
        If mint処理区分 = フリー Or mint処理区分 = 変更 Or mint処理区分 = 削除 Or mint処理区分 = 新規 Then

            ' Runs in every mode except 出力: it shows the store name, locks the store code, opens
            ' register entry and remembers the store in mintTenpo.
            lbl店舗名称.Text = ""
            lbl店舗名称.Text = gobjTenpo.mudtTENPO(0).mstrNM
            sub処理区分画面設定()
            ' Once a store is fixed, 終了, 担当 and 設定 are turned off along with 実行; mode switches,
            ' output and search stay available.
            Fkey(F終了) = False               '共通処理
            Fkey(F中止) = True
            Fkey(Fフリー) = True
            Fkey(F新規) = True
            Fkey(F変更) = True
            Fkey(F削除) = True
            Fkey(F出力) = True
            Fkey(F検索) = True
            Fkey(F実行) = False
            Fkey(F担当) = False
            Fkey(F設定) = False

            subFkey_Function()
            mblnERR_On = False
            txtレジ番号.Enabled = True
            txtレジ番号.Focus()
            txt店舗ｺｰﾄﾞ.Enabled = False

            CntFP.mcntFPstrMsg = ""
            CntFP.cntsubFP_Disp(5)      '店舗

            mintTenpo = intTenpo


        End If

    End Sub

    ''' <summary>
    ''' An unknown store is an error only in フリー or 新規 mode; the field is cleared and focus returns
    ''' to it.
    ''' </summary>
    Private Sub sub店舗コード判定_Noget(ByVal intTenpo As Integer)

        If mint処理区分 = フリー Or mint処理区分 = 新規 Then            'フリーまたは新規のとき

            lbl店舗名称.Text = intTenpo & " は未登録です。"
            MsgBox("店舗コードは未登録です。", MsgBoxStyle.OkOnly, "注意")
            mblnERR_On = True
            txt店舗ｺｰﾄﾞ.Text = ""
            txt店舗ｺｰﾄﾞ.Focus()
            lbl店舗名称.Text = ""

            sub処理区分画面設定()

            ' Only 中止 and 実行 stay enabled until a valid store is entered.
            Fkey(F終了) = False               '共通処理
            Fkey(F中止) = True
            Fkey(Fフリー) = False
            Fkey(F新規) = False
            Fkey(F変更) = False
            Fkey(F削除) = False
            Fkey(F出力) = False
            Fkey(F検索) = False
            Fkey(F実行) = True
            Fkey(F担当) = False
            Fkey(F設定) = False
            subFkey_Function()

            CntFP.mcntFPstrMsg = ""
            CntFP.cntsubFP_Disp(5)      '店舗

            ' mintTenpo is still set to the rejected code.
            mintTenpo = intTenpo

        End If

    End Sub

    Private Sub txtレジ番号_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtレジ番号.LostFocus

        Dim intTenpo As Integer
        Dim intRegmf As Integer

        'キャンセル処理
        If txt店舗ｺｰﾄﾞ.Text = Nothing Then
            ' With no store code, the register check is forced to skip, since the key needs a
            ' store.
            mblnChk_Cancel = True
        End If

        '利用者コントロール
        mconCONTROL = ActiveControl

        ' The check is skipped when cancelled or when the field already reports an invalid value;
        ' an empty number keeps focus and flags an error.
        If mblnChk_Cancel = True Or txtレジ番号.NnsErrValue Then
            'キャンセル
        ElseIf txtレジ番号.Text = Nothing Then
            txtレジ番号.Focus()
            mblnERR_On = True

        Else

            ' The store is read from its first five characters. A result of 0 is parsed again from
            ' the whole trimmed text.
            intTenpo = CInt(Mid(txt店舗ｺｰﾄﾞ.Text, 1, 5))
            'HDのみの場合
            If intTenpo = 0 Then
                intTenpo = CInt(txt店舗ｺｰﾄﾞ.Text.Trim)
            End If

            ' The register number uses its first four characters, so "0012" gives 12.
            intRegmf = CInt(Mid(txtレジ番号.Text, 1, 4))

            'レジ集配信マスタｸﾗｽへの代入
            gobjRegmf.mudtREGMF = New clsREGMF.mclsREGMF.Data(0) {}
            ' The record key is company, store and register number.
            With gobjRegmf
                .mudtREGMF(0).mintKAISYA = gintIni会社
                .mudtREGMF(0).mintTENPO = intTenpo
                .mudtREGMF(0).mintCD = intRegmf
            End With

            'データ読込み
            Dim blnchk As Boolean
            '読込み処理（ＫＥＹアクセス）
            blnchk = gobjRegmf.fncレジ集配信_get()

            If blnchk = True Then
                Call subレジ集配信判定_Get(intTenpo, intRegmf)
            Else
                Call subレジ集配信判定_Noget(intTenpo, intRegmf)
            End If

        End If

        mblnChk_Cancel = False

    End Sub

    ''' <summary>
    ''' An existing record is loaded in フリー, 変更 or 削除 mode. In any other mode, such as 新規, the
    ''' number is rejected as already registered.
    ''' </summary>
    Private Sub subレジ集配信判定_Get(ByVal intTenpo As Integer, ByVal intRegmf As Integer)

        'レジ番号があった場合
        '変更削除機能　の時
        If mint処理区分 = フリー Or mint処理区分 = 変更 Or mint処理区分 = 削除 Then

            subレジ集配信内容表示()
            lblレジ番号コメント.Text = ""

            ' Finding a record in フリー mode changes the mode to 変更, so 実行 updates it.
            If mint処理区分 = フリー Then
                mint処理区分 = 変更
            End If

            sub処理区分画面設定()

            ' With a record loaded, only 中止, 変更, 削除 and 実行 are offered, and the register number is
            ' locked.
            Fkey(F終了) = False               '共通処理
            Fkey(F中止) = True
            Fkey(Fフリー) = False
            Fkey(F新規) = False
            Fkey(F変更) = True
            Fkey(F削除) = True
            Fkey(F出力) = False
            Fkey(F検索) = False
            Fkey(F実行) = True
            Fkey(F担当) = False
            Fkey(F設定) = False
            subFkey_Function()

            mblnERR_On = False
            txtレジ名_漢字.Focus()

            txtレジ番号.Enabled = False

            CntFP.mcntFPstrMsg = ""
            CntFP.cntsubFP_Disp(5)      '店舗

            mintTenpo = intTenpo
            mintRegmf = intRegmf

        Else

            ' Rejecting the number clears it and keeps focus there, so the user must enter
            ' another.
            lblレジ番号コメント.Text = intRegmf & " は登録済みです。"
            MsgBox("すでにレジ番号登録済みです。", MsgBoxStyle.OkOnly, "注意")
            mblnERR_On = True
            txtレジ番号.Text = ""
            txtレジ番号.Focus()

        End If

    End Sub

    ''' <summary>
    ''' A missing record is accepted only in フリー or 新規 mode, which becomes 新規; in 変更 or 削除 mode it
    ''' is reported as unregistered.
    ''' </summary>
    Private Sub subレジ集配信判定_Noget(ByVal intTenpo As Integer, ByVal intRegmf As Integer)

        If mint処理区分 = フリー Or mint処理区分 = 新規 Then
            lblレジ番号コメント.Text = ""
            mint処理区分 = 新規

            '項目に表示

            txt送受信休止.Text = Format(CInt(mudt項目Data(5).mstrNewSet.Trim), "0")                                               '送受信休止区分
            ' Defaults come from mstrNewSet of the items whose indexes match the field Tags (5 to
            ' 22); items 7 and 18 are not filled here. Numeric items pass through CInt, so " 12 "
            ' becomes 12 and is shown as "12".
            txtコンピューター名.Text = mudt項目Data(6).mstrNewSet.Trim                                                         'コンピューター名
            txt受信ディレクトリー.Text = mudt項目Data(8).mstrNewSet.Trim                                                           '受信ディレクトリー  
            txt最終受信日.Text = Format(mudt項目Data(9).mstrNewSet.Trim, "0000/00/00")                                            '最終受信日
            txt最終受信時間.Text = Format(mudt項目Data(10).mstrNewSet.Trim, "00:00")                                              '最終受信時間
            txt最終受信ステータス.Text = Format(CInt(mudt項目Data(11).mstrNewSet.Trim), "0")                                    '最終受信ステータス
            txt最終受信ＣＮＴ.Text = Format(CInt(mudt項目Data(12).mstrNewSet.Trim), "###0")                                     '最終受信ＣＮＴ
            txt最終ＥＯＤ日.Text = Format(mudt項目Data(13).mstrNewSet.Trim, "0000/00/00")                 '最終ＥＯＤ日
            txt最終ＥＯＤ時間.Text = Format(mudt項目Data(14).mstrNewSet.Trim, "00:00")                                             '最終ＥＯＤ時間
            txt最終ＥＯＤステータス.Text = Format(CInt(mudt項目Data(15).mstrNewSet.Trim), "0")                                     '最終ＥＯＤステータス
            txt最終ＥＯＤＣＮＴ.Text = Format(CInt(mudt項目Data(16).mstrNewSet.Trim), "###0")                                      '最終ＥＯＤＣＮＴ
            txt配信区分.Text = Format(CInt(mudt項目Data(17).mstrNewSet.Trim), "0")                                             '配信区分
            txt最終送信日.Text = Format(mudt項目Data(19).mstrNewSet.Trim, "0000/00/00")                                            '最終送信日
            txt最終送信時間.Text = Format(mudt項目Data(20).mstrNewSet.Trim, "00:00")                                              '最終送信時間
            txt最終送信ステータス.Text = Format(CInt(mudt項目Data(21).mstrNewSet.Trim), "0")                                        '最終送信ステータス
            txt最終送信ＣＮＴ.Text = Format(CInt(mudt項目Data(22).mstrNewSet.Trim), "###0")                                         '最終送信ＣＮＴ

            sub処理区分画面設定()

            ' Only 中止 and 実行 stay enabled while a new record is being entered.
            Fkey(F終了) = False               '共通処理
            Fkey(F中止) = True
            Fkey(Fフリー) = False
            Fkey(F新規) = False
            Fkey(F変更) = False
            Fkey(F削除) = False
            Fkey(F出力) = False
            Fkey(F検索) = False
            Fkey(F実行) = True
            Fkey(F担当) = False
            Fkey(F設定) = False
            mblnERR_On = False
            txtレジ番号.Enabled = False
            subFkey_Function()
            txtレジ名_漢字.Focus()

            CntFP.mcntFPstrMsg = ""
            CntFP.cntsubFP_Disp(5)      '店舗


            ' Only mintRegmf is updated here; mintTenpo keeps the value set when the store was
            ' accepted.
            mintRegmf = intRegmf
        Else

            ' The field is cleared and refocused, so a change or delete cannot go ahead on a
            ' number that has no record.
            lblレジ番号コメント.Text = intRegmf & " は未登録です。"
            MsgBox("レジ番号は未登録です。", MsgBoxStyle.OkOnly, "注意")

            mblnERR_On = True
            txtレジ番号.Text = ""
            txtレジ番号.Focus()


        End If

    End Sub

End Class
