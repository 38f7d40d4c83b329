' Lays out the form's field rows at run time from the per-index item table mudt項目Data. For each
' index from 2 up to mintMax_項目, it shows or hides a fixed group made of a caption label, a text
' box and sometimes a trailing comment label. For each shown group it copies the caption, row
' position, column positions, tab order and tab stop from the table entry. Whether each field is
' in use goes into two parallel arrays, the form's own mbln有効 and gobjRegmf.mbln有効, and every
' branch writes the same value to both for the same index. The store-code and register-number rows
' are shown unconditionally, while every later row is gated by its configured level against
' gintIni端末Level and gintIni担当Level. The table and both level values must be filled before this
' runs, and the routine ends by resetting gintLastNns and calling sub最後のテキスト once all rows are
' settled.
Partial Public Class mFrmMT1204
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Can be run again on an already laid-out form. Each level-gated group is hidden and its flags
    ''' cleared before its test, so a field that no longer qualifies disappears instead of staying
    ''' visible from an earlier pass. Hidden groups are not moved, so they keep the Top, Left and
    ''' TabIndex they had before.
    ''' </summary>
    Private Sub sub画面項目セット処理()
        '--------------------------------------------------------------------------------------
        '  機能：画面項目セット
        '  引数：なし
        ' 戻値：なし
        '--------------------------------------------------------------------------------------
        '-------------------------------------------------
        '  店舗名
        '-------------------------------------------------
        Dim i As Integer
        ' Index 1 is never visited, so its two flags keep whatever value they already had. Indexes
        ' above 22 match no Case and do nothing. If mintMax_項目 is below 22, the higher groups are
        ' skipped entirely and keep their current visibility and flags.
        For i = 2 To mintMax_項目
            ' The binding between a table entry and its controls is purely positional. Entry i
            ' always drives the same control group, so moving rows inside mudt項目Data moves
            ' captions, positions and levels onto different controls.
            Select Case i
                Case 2
                    ' For indexes 2 and 3 the flags are cleared and then set True with no test in
                    ' between, so these two fields always end up enabled; their mintLevel is never
                    ' read.
                    gobjRegmf.mbln有効(i) = False
                    mbln有効(i) = False
                    '画面項目セット
                    lbl店舗ｺｰﾄﾞ.Visible = True
                    txt店舗ｺｰﾄﾞ.Visible = True
                    ' The store-name label is shown and placed here, but this routine gives it no
                    ' Text; only its position comes from the table.
                    lbl店舗名称.Visible = True

                    ' The caption comes from the table, so the on-screen label text follows
                    ' mstrName rather than the designer text.
                    lbl店舗ｺｰﾄﾞ.Text = mudt項目Data(i).mstrName
                    ' Every control of a row takes the same mintLine as its Top, which keeps the
                    ' label, box and trailing label on one line. mintPos1, mintPos2 and mintPos3
                    ' are the left edges of those three in order.
                    lbl店舗ｺｰﾄﾞ.Top = mudt項目Data(i).mintLine
                    txt店舗ｺｰﾄﾞ.Top = mudt項目Data(i).mintLine
                    lbl店舗名称.Top = mudt項目Data(i).mintLine
                    lbl店舗ｺｰﾄﾞ.Left = mudt項目Data(i).mintPos1
                    txt店舗ｺｰﾄﾞ.Left = mudt項目Data(i).mintPos2
                    lbl店舗名称.Left = mudt項目Data(i).mintPos3
                    ' Only the text box gets tab settings, because it is the control the user
                    ' moves through. The tab order across the form therefore follows the mintIndex
                    ' values stored per entry.
                    txt店舗ｺｰﾄﾞ.TabIndex = mudt項目Data(i).mintIndex
                    txt店舗ｺｰﾄﾞ.TabStop = mudt項目Data(i).mintTabStop
                    gobjRegmf.mbln有効(i) = True
                    mbln有効(i) = True
                    ''''2006/11/23 追加
                Case 3
                    ' Same clear-then-set pattern as index 2, so the register-number field is
                    ' always flagged as enabled.
                    gobjRegmf.mbln有効(i) = False
                    mbln有効(i) = False
                    '画面項目セット
                    lblレジ番号.Visible = True
                    txtレジ番号.Visible = True

                    lblレジ番号.Text = mudt項目Data(i).mstrName
                    lblレジ番号.Top = mudt項目Data(i).mintLine
                    txtレジ番号.Top = mudt項目Data(i).mintLine
                    lblレジ番号コメント.Top = mudt項目Data(i).mintLine
                    lblレジ番号.Left = mudt項目Data(i).mintPos1
                    txtレジ番号.Left = mudt項目Data(i).mintPos2
                    ' Indexes 2 and 3 are the only cases that read mintPos3; every later row uses
                    ' only the first two column positions.
                    lblレジ番号コメント.Left = mudt項目Data(i).mintPos3

                    txtレジ番号.TabIndex = mudt項目Data(i).mintIndex
                    txtレジ番号.TabStop = mudt項目Data(i).mintTabStop
                    gobjRegmf.mbln有効(i) = True
                    mbln有効(i) = True
                Case 4
                    ' Hiding before the level test means a field that fails the test stays hidden
                    ' even if an earlier pass had shown it.
                    lblレジ名_漢字.Visible = False
                    txtレジ名_漢字.Visible = False
                    ' Flags start False so that both arrays report this field as unused unless the
                    ' level test below succeeds.
                    gobjRegmf.mbln有効(i) = False
                    mbln有効(i) = False
                    ' A level of zero or below disables the field outright, whatever the two
                    ' configured levels are.
                    If mudt項目Data(i).mintLevel > 0 Then
                        ' The field appears when its level reaches either threshold, so in effect
                        ' it must be at least the smaller of the two. For example, with mintLevel
                        ' 3, gintIni端末Level 5 and gintIni担当Level 2, 3 >= 5 fails but 3 >= 2 holds,
                        ' so the row is shown. If gintIni担当Level were 4 instead, both tests fail
                        ' and the row stays hidden.
                        If mudt項目Data(i).mintLevel >= gintIni端末Level Or mudt項目Data(i).mintLevel >= gintIni担当Level Then
                            lblレジ名_漢字.Visible = True
                            txtレジ名_漢字.Visible = True

                            ' Caption, position and tab settings are only written inside the
                            ' passing branch. A rejected row is never repositioned and cannot
                            ' collide with the layout of the shown rows.
                            lblレジ名_漢字.Text = mudt項目Data(i).mstrName
                            lblレジ名_漢字.Top = mudt項目Data(i).mintLine
                            txtレジ名_漢字.Top = mudt項目Data(i).mintLine
                            lblレジ名_漢字.Left = mudt項目Data(i).mintPos1
                            txtレジ名_漢字.Left = mudt項目Data(i).mintPos2

                            txtレジ名_漢字.TabIndex = mudt項目Data(i).mintIndex
                            txtレジ名_漢字.TabStop = mudt項目Data(i).mintTabStop
                            ' Enabled is recorded only after the controls are visible and placed,
                            ' so both arrays mark exactly the rows that passed the level test.
                            gobjRegmf.mbln有効(i) = True
                            mbln有効(i) = True
                        End If
                    End If
                Case 5
                    ' Index 5 follows the same gating as index 4 but has a third control, a
                    ' comment label beside the text box.
                    lbl送受信休止.Visible = False
                    txt送受信休止.Visible = False
                    ' The comment label is hidden together with its pair, so no stray comment text
                    ' remains when the row is dropped.
                    lbl送受信休止コメント.Visible = False
                    gobjRegmf.mbln有効(i) = False
                    mbln有効(i) = False
                    If mudt項目Data(i).mintLevel > 0 Then
                        If mudt項目Data(i).mintLevel >= gintIni端末Level Or mudt項目Data(i).mintLevel >= gintIni担当Level Then
                            lbl送受信休止.Visible = True
                            txt送受信休止.Visible = True
                            lbl送受信休止コメント.Visible = True
                            lbl送受信休止.Text = mudt項目Data(i).mstrName
                            lbl送受信休止.Top = mudt項目Data(i).mintLine
                            txt送受信休止.Top = mudt項目Data(i).mintLine
                            ' The comment label gets the row's Top but no Left from the table. Its
                            ' horizontal position stays where the designer put it, and the same
                            ' holds for the comment labels of indexes 11, 15, 17 and 21.
                            lbl送受信休止コメント.Top = mudt項目Data(i).mintLine
                            lbl送受信休止.Left = mudt項目Data(i).mintPos1
                            txt送受信休止.Left = mudt項目Data(i).mintPos2
                            ' The tab settings go on the text box alone; none of the labels in a
                            ' row are given a tab order.
                            txt送受信休止.TabIndex = mudt項目Data(i).mintIndex
                            txt送受信休止.TabStop = mudt項目Data(i).mintTabStop
                            gobjRegmf.mbln有効(i) = True
                            mbln有効(i) = True
                        End If
                    End If
                Case 6
                    ' Index 6 uses the two-control pattern: caption label and text box, gated by
                    ' level.
                    lblコンピューター名.Visible = False
                    txtコンピューター名.Visible = False
                    gobjRegmf.mbln有効(i) = False
                    mbln有効(i) = False
                    If mudt項目Data(i).mintLevel > 0 Then
                        If mudt項目Data(i).mintLevel >= gintIni端末Level Or mudt項目Data(i).mintLevel >= gintIni担当Level Then
                            lblコンピューター名.Visible = True
                            txtコンピューター名.Visible = True

                            lblコンピューター名.Text = mudt項目Data(i).mstrName
                            lblコンピューター名.Top = mudt項目Data(i).mintLine
                            txtコンピューター名.Top = mudt項目Data(i).mintLine
                            lblコンピューター名.Left = mudt項目Data(i).mintPos1
                            txtコンピューター名.Left = mudt項目Data(i).mintPos2

                            txtコンピューター名.TabIndex = mudt項目Data(i).mintIndex
                            txtコンピューター名.TabStop = mudt項目Data(i).mintTabStop
                            gobjRegmf.mbln有効(i) = True
                            mbln有効(i) = True
                        End If
                    End If
                Case 7
                    ' Index 7 uses the same two-control, level-gated pattern as index 6.
                    lbl端末タイプ.Visible = False
                    txt端末タイプ.Visible = False
                    gobjRegmf.mbln有効(i) = False
                    mbln有効(i) = False
                    ' With a level of zero here the type field is never shown, and both flags for
                    ' index 7 stay False after the pass.
                    If mudt項目Data(i).mintLevel > 0 Then

                        If mudt項目Data(i).mintLevel >= gintIni端末Level Or mudt項目Data(i).mintLevel >= gintIni担当Level Then
                            lbl端末タイプ.Visible = True
                            txt端末タイプ.Visible = True

                            lbl端末タイプ.Text = mudt項目Data(i).mstrName
                            lbl端末タイプ.Top = mudt項目Data(i).mintLine
                            txt端末タイプ.Top = mudt項目Data(i).mintLine
                            lbl端末タイプ.Left = mudt項目Data(i).mintPos1
                            txt端末タイプ.Left = mudt項目Data(i).mintPos2

                            txt端末タイプ.TabIndex = mudt項目Data(i).mintIndex
                            txt端末タイプ.TabStop = mudt項目Data(i).mintTabStop
                            gobjRegmf.mbln有効(i) = True
                            mbln有効(i) = True
                        End If
                    End If
                Case 8
                    ' Index 8 follows the same pattern. Its text box is placed and ordered only
                    ' when its level passes.
                    lbl受信ディレクトリー.Visible = False
                    txt受信ディレクトリー.Visible = False
                    gobjRegmf.mbln有効(i) = False
                    mbln有効(i) = False
                    If mudt項目Data(i).mintLevel > 0 Then
                        If mudt項目Data(i).mintLevel >= gintIni端末Level Or mudt項目Data(i).mintLevel >= gintIni担当Level Then
                            lbl受信ディレクトリー.Visible = True
                            txt受信ディレクトリー.Visible = True

                            lbl受信ディレクトリー.Text = mudt項目Data(i).mstrName
                            lbl受信ディレクトリー.Top = mudt項目Data(i).mintLine
                            txt受信ディレクトリー.Top = mudt項目Data(i).mintLine
                            lbl受信ディレクトリー.Left = mudt項目Data(i).mintPos1
                            txt受信ディレクトリー.Left = mudt項目Data(i).mintPos2

                            txt受信ディレクトリー.TabIndex = mudt項目Data(i).mintIndex
                            txt受信ディレクトリー.TabStop = mudt項目Data(i).mintTabStop
                            gobjRegmf.mbln有効(i) = True
                            mbln有効(i) = True
                        End If
                    End If
                Case 9
                    ' Index 9 belongs to the run of last-received rows, indexes 9 through 12, each
                    ' gated independently by its own table level.
                    lbl最終受信日.Visible = False
                    txt最終受信日.Visible = False
                    gobjRegmf.mbln有効(i) = False
                    mbln有効(i) = False
                    ' Rows are gated one by one, so a configuration can show the date row while
                    ' hiding the time row; nothing here ties neighbouring rows together.
                    If mudt項目Data(i).mintLevel > 0 Then
                        If mudt項目Data(i).mintLevel >= gintIni端末Level Or mudt項目Data(i).mintLevel >= gintIni担当Level Then
                            lbl最終受信日.Visible = True
                            txt最終受信日.Visible = True

                            lbl最終受信日.Text = mudt項目Data(i).mstrName
                            lbl最終受信日.Top = mudt項目Data(i).mintLine
                            txt最終受信日.Top = mudt項目Data(i).mintLine
                            lbl最終受信日.Left = mudt項目Data(i).mintPos1
                            txt最終受信日.Left = mudt項目Data(i).mintPos2

                            txt最終受信日.TabIndex = mudt項目Data(i).mintIndex
                            txt最終受信日.TabStop = mudt項目Data(i).mintTabStop
                            gobjRegmf.mbln有効(i) = True
                            mbln有効(i) = True
                        End If
                    End If
                Case 10
                    ' Index 10 uses the two-control pattern. When its level fails, its flags stay
                    ' False even if index 9 was enabled.
                    lbl最終受信時間.Visible = False
                    txt最終受信時間.Visible = False
                    gobjRegmf.mbln有効(i) = False
                    mbln有効(i) = False
                    If mudt項目Data(i).mintLevel > 0 Then
                        If mudt項目Data(i).mintLevel >= gintIni端末Level Or mudt項目Data(i).mintLevel >= gintIni担当Level Then
                            lbl最終受信時間.Visible = True
                            txt最終受信時間.Visible = True

                            lbl最終受信時間.Text = mudt項目Data(i).mstrName
                            lbl最終受信時間.Top = mudt項目Data(i).mintLine
                            txt最終受信時間.Top = mudt項目Data(i).mintLine
                            lbl最終受信時間.Left = mudt項目Data(i).mintPos1
                            txt最終受信時間.Left = mudt項目Data(i).mintPos2

                            txt最終受信時間.TabIndex = mudt項目Data(i).mintIndex
                            txt最終受信時間.TabStop = mudt項目Data(i).mintTabStop
                            gobjRegmf.mbln有効(i) = True
                            mbln有効(i) = True
                        End If
                    End If
                Case 11
                    ' Index 11 is a three-control row like index 5: status label, text box and a
                    ' comment label.
                    lbl最終受信ステータス.Visible = False
                    txt最終受信ステータス.Visible = False
                    ' The comment label shares the row's fate in both directions: it is hidden
                    ' with the pair and shown only when the pair is shown.
                    lbl最終受信ステータスコメント.Visible = False
                    gobjRegmf.mbln有効(i) = False
                    mbln有効(i) = False
                    If mudt項目Data(i).mintLevel > 0 Then
                        If mudt項目Data(i).mintLevel >= gintIni端末Level Or mudt項目Data(i).mintLevel >= gintIni担当Level Then
                            lbl最終受信ステータス.Visible = True
                            txt最終受信ステータス.Visible = True
                            lbl最終受信ステータスコメント.Visible = True

                            lbl最終受信ステータス.Text = mudt項目Data(i).mstrName
                            lbl最終受信ステータス.Top = mudt項目Data(i).mintLine
                            txt最終受信ステータス.Top = mudt項目Data(i).mintLine
                            ' The comment label is moved to the row's Top only; its Left keeps its
                            ' designer value.
                            lbl最終受信ステータスコメント.Top = mudt項目Data(i).mintLine
                            lbl最終受信ステータス.Left = mudt項目Data(i).mintPos1
                            txt最終受信ステータス.Left = mudt項目Data(i).mintPos2

                            ' The row's place in the tab order comes entirely from mintIndex, so
                            ' two entries sharing a value would give the same TabIndex to both
                            ' text boxes.
                            txt最終受信ステータス.TabIndex = mudt項目Data(i).mintIndex
                            txt最終受信ステータス.TabStop = mudt項目Data(i).mintTabStop
                            gobjRegmf.mbln有効(i) = True
                            mbln有効(i) = True
                        End If
                    End If
                Case 12
                    ' Index 12 closes the received block and uses the two-control pattern.
                    lbl最終受信ＣＮＴ.Visible = False
                    txt最終受信ＣＮＴ.Visible = False
                    gobjRegmf.mbln有効(i) = False
                    mbln有効(i) = False
                    If mudt項目Data(i).mintLevel > 0 Then
                        If mudt項目Data(i).mintLevel >= gintIni端末Level Or mudt項目Data(i).mintLevel >= gintIni担当Level Then
                            lbl最終受信ＣＮＴ.Visible = True
                            txt最終受信ＣＮＴ.Visible = True

                            lbl最終受信ＣＮＴ.Text = mudt項目Data(i).mstrName
                            lbl最終受信ＣＮＴ.Top = mudt項目Data(i).mintLine
                            txt最終受信ＣＮＴ.Top = mudt項目Data(i).mintLine
                            lbl最終受信ＣＮＴ.Left = mudt項目Data(i).mintPos1
                            txt最終受信ＣＮＴ.Left = mudt項目Data(i).mintPos2

                            txt最終受信ＣＮＴ.TabIndex = mudt項目Data(i).mintIndex
                            txt最終受信ＣＮＴ.TabStop = mudt項目Data(i).mintTabStop
                            gobjRegmf.mbln有効(i) = True
                            mbln有効(i) = True
                        End If
                    End If
                Case 13
                    ' Index 13 opens the run of end-of-day rows, indexes 13 through 16, gated the
                    ' same way as the received rows.
                    lbl最終ＥＯＤ日.Visible = False
                    txt最終ＥＯＤ日.Visible = False
                    gobjRegmf.mbln有効(i) = False
                    mbln有効(i) = False
                    If mudt項目Data(i).mintLevel > 0 Then
                        If mudt項目Data(i).mintLevel >= gintIni端末Level Or mudt項目Data(i).mintLevel >= gintIni担当Level Then
                            lbl最終ＥＯＤ日.Visible = True
                            txt最終ＥＯＤ日.Visible = True

                            lbl最終ＥＯＤ日.Text = mudt項目Data(i).mstrName
                            lbl最終ＥＯＤ日.Top = mudt項目Data(i).mintLine
                            txt最終ＥＯＤ日.Top = mudt項目Data(i).mintLine
                            lbl最終ＥＯＤ日.Left = mudt項目Data(i).mintPos1
                            txt最終ＥＯＤ日.Left = mudt項目Data(i).mintPos2

                            txt最終ＥＯＤ日.TabIndex = mudt項目Data(i).mintIndex
                            txt最終ＥＯＤ日.TabStop = mudt項目Data(i).mintTabStop
                            gobjRegmf.mbln有効(i) = True
                            mbln有効(i) = True
                        End If
                    End If
                Case 14
                    ' Index 14 uses the two-control pattern, with its own level from the table.
                    lbl最終ＥＯＤ時間.Visible = False
                    txt最終ＥＯＤ時間.Visible = False
                    gobjRegmf.mbln有効(i) = False
                    mbln有効(i) = False
                    If mudt項目Data(i).mintLevel > 0 Then
                        If mudt項目Data(i).mintLevel >= gintIni端末Level Or mudt項目Data(i).mintLevel >= gintIni担当Level Then
                            lbl最終ＥＯＤ時間.Visible = True
                            txt最終ＥＯＤ時間.Visible = True

                            lbl最終ＥＯＤ時間.Text = mudt項目Data(i).mstrName
                            lbl最終ＥＯＤ時間.Top = mudt項目Data(i).mintLine
                            txt最終ＥＯＤ時間.Top = mudt項目Data(i).mintLine
                            lbl最終ＥＯＤ時間.Left = mudt項目Data(i).mintPos1
                            txt最終ＥＯＤ時間.Left = mudt項目Data(i).mintPos2

                            txt最終ＥＯＤ時間.TabIndex = mudt項目Data(i).mintIndex
                            txt最終ＥＯＤ時間.TabStop = mudt項目Data(i).mintTabStop
                            gobjRegmf.mbln有効(i) = True
                            mbln有効(i) = True
                        End If
                    End If
                Case 15
                    ' Index 15 is another three-control row; its comment label is hidden and shown
                    ' together with the status box.
                    lbl最終ＥＯＤステータス.Visible = False
                    txt最終ＥＯＤステータス.Visible = False
                    lbl最終ＥＯＤステータスコメント.Visible = False
                    gobjRegmf.mbln有効(i) = False
                    mbln有効(i) = False
                    If mudt項目Data(i).mintLevel > 0 Then
                        If mudt項目Data(i).mintLevel >= gintIni端末Level Or mudt項目Data(i).mintLevel >= gintIni担当Level Then
                            lbl最終ＥＯＤステータス.Visible = True
                            txt最終ＥＯＤステータス.Visible = True
                            lbl最終ＥＯＤステータスコメント.Visible = True

                            lbl最終ＥＯＤステータス.Text = mudt項目Data(i).mstrName
                            lbl最終ＥＯＤステータス.Top = mudt項目Data(i).mintLine
                            txt最終ＥＯＤステータス.Top = mudt項目Data(i).mintLine
                            ' As with the other comment labels, only Top is taken from the table
                            ' here.
                            lbl最終ＥＯＤステータスコメント.Top = mudt項目Data(i).mintLine
                            lbl最終ＥＯＤステータス.Left = mudt項目Data(i).mintPos1
                            txt最終ＥＯＤステータス.Left = mudt項目Data(i).mintPos2

                            txt最終ＥＯＤステータス.TabIndex = mudt項目Data(i).mintIndex
                            txt最終ＥＯＤステータス.TabStop = mudt項目Data(i).mintTabStop
                            gobjRegmf.mbln有効(i) = True
                            mbln有効(i) = True
                        End If
                    End If
                Case 16
                    ' Index 16 closes the end-of-day block with the two-control pattern.
                    lbl最終ＥＯＤＣＮＴ.Visible = False
                    txt最終ＥＯＤＣＮＴ.Visible = False
                    gobjRegmf.mbln有効(i) = False
                    mbln有効(i) = False
                    ' A row with level zero, such as a count that a site does not use, is hidden
                    ' and flagged unused in both arrays.
                    If mudt項目Data(i).mintLevel > 0 Then
                        If mudt項目Data(i).mintLevel >= gintIni端末Level Or mudt項目Data(i).mintLevel >= gintIni担当Level Then
                            lbl最終ＥＯＤＣＮＴ.Visible = True
                            txt最終ＥＯＤＣＮＴ.Visible = True

                            lbl最終ＥＯＤＣＮＴ.Text = mudt項目Data(i).mstrName
                            lbl最終ＥＯＤＣＮＴ.Top = mudt項目Data(i).mintLine
                            txt最終ＥＯＤＣＮＴ.Top = mudt項目Data(i).mintLine
                            lbl最終ＥＯＤＣＮＴ.Left = mudt項目Data(i).mintPos1
                            txt最終ＥＯＤＣＮＴ.Left = mudt項目Data(i).mintPos2

                            txt最終ＥＯＤＣＮＴ.TabIndex = mudt項目Data(i).mintIndex
                            txt最終ＥＯＤＣＮＴ.TabStop = mudt項目Data(i).mintTabStop
                            gobjRegmf.mbln有効(i) = True
                            mbln有効(i) = True
                        End If
                    End If
                Case 17
                    ' Index 17 is a three-control row; its comment label follows the text box's
                    ' visibility.
                    lbl配信区分.Visible = False
                    txt配信区分.Visible = False
                    lbl配信区分コメント.Visible = False
                    gobjRegmf.mbln有効(i) = False
                    mbln有効(i) = False
                    If mudt項目Data(i).mintLevel > 0 Then
                        If mudt項目Data(i).mintLevel >= gintIni端末Level Or mudt項目Data(i).mintLevel >= gintIni担当Level Then
                            lbl配信区分.Visible = True
                            txt配信区分.Visible = True
                            lbl配信区分コメント.Visible = True
                            lbl配信区分.Text = mudt項目Data(i).mstrName
                            lbl配信区分.Top = mudt項目Data(i).mintLine
                            txt配信区分.Top = mudt項目Data(i).mintLine
                            ' Top only for this comment label; its Left is not taken from
                            ' mintPos3.
                            lbl配信区分コメント.Top = mudt項目Data(i).mintLine
                            lbl配信区分.Left = mudt項目Data(i).mintPos1
                            txt配信区分.Left = mudt項目Data(i).mintPos2
                            txt配信区分.TabIndex = mudt項目Data(i).mintIndex
                            txt配信区分.TabStop = mudt項目Data(i).mintTabStop
                            gobjRegmf.mbln有効(i) = True
                            mbln有効(i) = True
                        End If
                    End If
                Case 18
                    ' Index 18 opens the run of sent rows, indexes 18 through 22, and uses the
                    ' two-control pattern.
                    lbl送信ディレクトリー.Visible = False
                    txt送信ディレクトリー.Visible = False
                    gobjRegmf.mbln有効(i) = False
                    mbln有効(i) = False
                    If mudt項目Data(i).mintLevel > 0 Then

                        If mudt項目Data(i).mintLevel >= gintIni端末Level Or mudt項目Data(i).mintLevel >= gintIni担当Level Then
                            lbl送信ディレクトリー.Visible = True
                            txt送信ディレクトリー.Visible = True

                            lbl送信ディレクトリー.Text = mudt項目Data(i).mstrName
                            lbl送信ディレクトリー.Top = mudt項目Data(i).mintLine
                            txt送信ディレクトリー.Top = mudt項目Data(i).mintLine
                            lbl送信ディレクトリー.Left = mudt項目Data(i).mintPos1
                            txt送信ディレクトリー.Left = mudt項目Data(i).mintPos2

                            txt送信ディレクトリー.TabIndex = mudt項目Data(i).mintIndex
                            txt送信ディレクトリー.TabStop = mudt項目Data(i).mintTabStop
                            gobjRegmf.mbln有効(i) = True
                            mbln有効(i) = True
                        End If
                    End If
                Case 19
                    ' Index 19 uses the two-control, level-gated pattern.
                    lbl最終送信日.Visible = False
                    txt最終送信日.Visible = False
                    gobjRegmf.mbln有効(i) = False
                    mbln有効(i) = False
                    If mudt項目Data(i).mintLevel > 0 Then
                        If mudt項目Data(i).mintLevel >= gintIni端末Level Or mudt項目Data(i).mintLevel >= gintIni担当Level Then
                            lbl最終送信日.Visible = True
                            txt最終送信日.Visible = True

                            lbl最終送信日.Text = mudt項目Data(i).mstrName
                            lbl最終送信日.Top = mudt項目Data(i).mintLine
                            txt最終送信日.Top = mudt項目Data(i).mintLine
                            lbl最終送信日.Left = mudt項目Data(i).mintPos1
                            txt最終送信日.Left = mudt項目Data(i).mintPos2

                            txt最終送信日.TabIndex = mudt項目Data(i).mintIndex
                            txt最終送信日.TabStop = mudt項目Data(i).mintTabStop
                            gobjRegmf.mbln有効(i) = True
                            mbln有効(i) = True
                        End If
                    End If
                Case 20
                    ' Index 20 uses the two-control pattern. Its position and tab order are
                    ' applied only when the level test passes.
                    lbl最終送信時間.Visible = False
                    txt最終送信時間.Visible = False
                    gobjRegmf.mbln有効(i) = False
                    mbln有効(i) = False
                    If mudt項目Data(i).mintLevel > 0 Then
                        If mudt項目Data(i).mintLevel >= gintIni端末Level Or mudt項目Data(i).mintLevel >= gintIni担当Level Then
                            lbl最終送信時間.Visible = True
                            txt最終送信時間.Visible = True

                            lbl最終送信時間.Text = mudt項目Data(i).mstrName
                            lbl最終送信時間.Top = mudt項目Data(i).mintLine
                            txt最終送信時間.Top = mudt項目Data(i).mintLine
                            lbl最終送信時間.Left = mudt項目Data(i).mintPos1
                            txt最終送信時間.Left = mudt項目Data(i).mintPos2

                            txt最終送信時間.TabIndex = mudt項目Data(i).mintIndex
                            txt最終送信時間.TabStop = mudt項目Data(i).mintTabStop
                            gobjRegmf.mbln有効(i) = True
                            mbln有効(i) = True
                        End If
                    End If
                Case 21
                    ' Index 21 is a three-control status row; the comment label is hidden
                    ' alongside the pair.
                    lbl最終送信ステータス.Visible = False
                    txt最終送信ステータス.Visible = False
                    lbl最終送信ステータスコメント.Visible = False
                    gobjRegmf.mbln有効(i) = False
                    mbln有効(i) = False
                    If mudt項目Data(i).mintLevel > 0 Then
                        If mudt項目Data(i).mintLevel >= gintIni端末Level Or mudt項目Data(i).mintLevel >= gintIni担当Level Then
                            lbl最終送信ステータス.Visible = True
                            txt最終送信ステータス.Visible = True
                            lbl最終送信ステータスコメント.Visible = True

                            lbl最終送信ステータス.Text = mudt項目Data(i).mstrName
                            lbl最終送信ステータス.Top = mudt項目Data(i).mintLine
                            txt最終送信ステータス.Top = mudt項目Data(i).mintLine
                            ' This comment label also gets only Top from the table, the same
                            ' treatment as the other status rows.
                            lbl最終送信ステータスコメント.Top = mudt項目Data(i).mintLine
                            lbl最終送信ステータス.Left = mudt項目Data(i).mintPos1
                            txt最終送信ステータス.Left = mudt項目Data(i).mintPos2
                            txt最終送信ステータス.TabIndex = mudt項目Data(i).mintIndex
                            txt最終送信ステータス.TabStop = mudt項目Data(i).mintTabStop
                            gobjRegmf.mbln有効(i) = True
                            mbln有効(i) = True
                        End If
                    End If
                Case 22
                    ' Index 22 is the highest index handled. A larger mintMax_項目 loops past this
                    ' Case without effect.
                    lbl最終送信ＣＮＴ.Visible = False
                    txt最終送信ＣＮＴ.Visible = False
                    gobjRegmf.mbln有効(i) = False
                    mbln有効(i) = False
                    ' When this last row fails its level test, the loop simply ends with its flags
                    ' False and its controls hidden.
                    If mudt項目Data(i).mintLevel > 0 Then
                        If mudt項目Data(i).mintLevel >= gintIni端末Level Or mudt項目Data(i).mintLevel >= gintIni担当Level Then
                            lbl最終送信ＣＮＴ.Visible = True
                            txt最終送信ＣＮＴ.Visible = True

                            lbl最終送信ＣＮＴ.Text = mudt項目Data(i).mstrName
                            lbl最終送信ＣＮＴ.Top = mudt項目Data(i).mintLine
                            txt最終送信ＣＮＴ.Top = mudt項目Data(i).mintLine
                            lbl最終送信ＣＮＴ.Left = mudt項目Data(i).mintPos1
                            txt最終送信ＣＮＴ.Left = mudt項目Data(i).mintPos2

                            txt最終送信ＣＮＴ.TabIndex = mudt項目Data(i).mintIndex
                            txt最終送信ＣＮＴ.TabStop = mudt項目Data(i).mintTabStop
                            gobjRegmf.mbln有効(i) = True
                            mbln有効(i) = True
                        End If
                    End If
            End Select
        Next

        ' This call comes only after every flag from 2 up to mintMax_項目 has its final value for
        ' this pass. It has to stay after the loop so that it sees the finished set of shown
        ' fields. It only raises gintLastNns, so the last field of an earlier layout is cleared first.
        gintLastNns = 0
        ' Reached even when no level-gated row qualified. In that case, among the indexes the loop
        ' visited, only 2 and 3 are flagged as enabled when this call runs.
        sub最後のテキスト()


    End Sub
End Class
