' Maintains one register's collection and delivery settings record, using element 0 of
' gobjRegmf.mudtREGMF both as the lookup key and as the buffer that is written back. A staff code
' entered in header slot 8 is checked by subTANTO_Get, which may ask for a password. On success
' subTANTO_OK stores the staff globals and moves on to field entry. sub実行処理 asks for confirmation,
' re-reads the record by company, store and register number, and then sends the request to the
' insert, update or delete routine according to mint処理区分. Those routines fill element 0 from the
' text boxes, while subレジ集配信内容表示 formats element 0 back into them.
Partial Public Class mFrmMT1204

    Inherits System.Windows.Forms.Form
    Public Structure 項目
        Public mstrName As String
        Public mintLevel As Integer
        Public mintTag As Integer
        Public mintLine As Integer   '制御位置
        Public mintPos1 As Integer
        Public mintPos2 As Integer
        Public mintPos3 As Integer
        Public mintPos4 As Integer
        Public mintIndex As Integer     'INDEX
        Public mintTabStop As Integer    'TAB停止
        Public mintHome As Integer    'HOME/
        Public mstrNewSet As String
        Public mstrMemo1 As String
        Public mstrMemo2 As String

    End Structure
    ''' <summary>
    ''' Holds every displayed register setting as a string, grouped the same way as the screen:
    ''' identity, then receive, then end-of-day, then send.
    ''' </summary>
    Public Structure XmlData

        Public Xml名称 As String
        Public Xml会社コード As String
        Public Xml店舗コード As String
        Public Xmlレジ番号 As String
        Public Xmlレジ名_漢字 As String
        Public Xml送受信休止 As String
        Public Xmlコンピューター名 As String
        Public Xml端末タイプ As String

        Public Xml受信ディレクトリー As String
        Public Xml最終受信日 As String
        Public Xml最終受信時間 As String
        Public Xml最終受信ステータス As String
        Public Xml最終受信CNT As String

        Public Xml最終EOD日 As String
        Public Xml最終EOD時間 As String
        Public Xml最終EODステータス As String
        Public Xml最終EODCNT As String

        Public Xml配信区分 As String
        Public Xml送信ディレクトリー As String
        Public Xml最終送信日 As String
        Public Xml最終送信時間 As String
        Public Xml最終送信ステータス As String
        Public Xml最終送信CNT As String

    End Structure

    '処理区分取得

    '各項目の処理区分　新規(等)/変更/削除　編集


    '機能キー
    '----------------------------------------------------------------------------
    '  レジ集配信内容表示
    Private Sub subレジ集配信内容表示()
        ' Reads element 0 only, so the record must already be loaded into it. Numeric fields are
        ' turned into text with custom numeric formats, in which the slash and colon are copied as
        ' literal characters.
        With gobjRegmf
            txtレジ名_漢字.Text = .mudtREGMF(0).mstrNM
            txt送受信休止.Text = Format(.mudtREGMF(0).mintOPEN_SW, "0")
            txtコンピューター名.Text = .mudtREGMF(0).mstrPC_IP
            txt端末タイプ.Text = .mudtREGMF(0).mstrTANMATU

            txt受信ディレクトリー.Text = .mudtREGMF(0).mstrJYUSIN_DIR
            ' Stored dates are integers in yyyymmdd form, so 20051025 with "0000/00/00" shows as
            ' "2005/10/25", and a zero date shows as "0000/00/00".
            txt最終受信日.Text = Format(.mudtREGMF(0).mintRECVDATE, "0000/00/00")
            ' Times are stored as hhmm integers, so 930 with "00:00" shows as "09:30".
            txt最終受信時間.Text = Format(.mudtREGMF(0).mintRECVTIME, "00:00")
            txt最終受信ステータス.Text = Format(.mudtREGMF(0).mintRECV, "0")
            ' With "###0", a count has no leading zeros but still shows a single "0" for zero.
            txt最終受信ＣＮＴ.Text = Format(.mudtREGMF(0).mintRECV_CNT, "###0")

            txt最終ＥＯＤ日.Text = Format(.mudtREGMF(0).mintEODDATE, "0000/00/00")
            txt最終ＥＯＤ時間.Text = Format(.mudtREGMF(0).mintEODTIME, "00:00")
            txt最終ＥＯＤステータス.Text = Format(.mudtREGMF(0).mintEOD, "0")
            txt最終ＥＯＤＣＮＴ.Text = Format(.mudtREGMF(0).mintEOD_CNT, "###0")

            txt配信区分.Text = Format(.mudtREGMF(0).mintSEND_SW, "0")
            txt送信ディレクトリー.Text = .mudtREGMF(0).mstrSOSIN_DIR
            txt最終送信日.Text = Format(.mudtREGMF(0).mintSENDDATE, "0000/00/00")
            txt最終送信時間.Text = Format(.mudtREGMF(0).mintSENDTIME, "00:00")
            txt最終送信ステータス.Text = Format(.mudtREGMF(0).mintSEND, "0")
            txt最終送信ＣＮＴ.Text = Format(.mudtREGMF(0).mintSEND_CNT, "###0")

        End With

    End Sub

    ''' <summary>
    ''' Looks up the staff code from header slot 8 for the company in gintIni会社. When blnCheck is
    ''' True and the staff member has a nonzero password, the password dialog must match before
    ''' subTANTO_OK accepts the code. Every rejection leaves mblnERR_On set and sends the Home key
    ''' action with 0.
    ''' </summary>
    Private Sub subTANTO_Get(ByVal blnCheck As Boolean)

        Dim lngTANTO As Long
        Dim blnFound As Boolean

        ' The flag starts as an error, and only subTANTO_OK clears it. Callers can therefore treat
        ' any path that returns without accepting the code as a failure.
        mblnERR_On = True   'ERROR フラグを事前に ON にする

        ' When a cancel is pending, the lookup is skipped completely, but the header is still
        ' redrawn and the cancel flag is reset below.
        If mblnChk_Cancel = False Then
            ' CLng raises an exception if slot 8 holds text that is not numeric.
            lngTANTO = CLng(CntHP.mcntHP_NAME(8))
            With gobjTanto
                .mintKAISYA = gintIni会社
                .mlngCD = lngTANTO
                blnFound = gobjTanto.fncTANTO_Check()
            End With
            If blnFound = True Then
                If blnCheck = False Then
                    Call subTANTO_OK(lngTANTO)
                Else
                    ' A stored password of 0 means no password is set, so the code is accepted
                    ' without showing the dialog.
                    If gobjTanto.mintPassWord = 0 Then
                        Call subTANTO_OK(lngTANTO)
                    Else
                        ' The dialog is modal, so the comparison on the next line reads the value
                        ' the user entered before closing it.
                        gobjPassWord.ShowDialog()

                        If gobjTanto.mintPassWord = gobjPassWord.mintPassWord Then
                            Call subTANTO_OK(lngTANTO)
                        Else
                            MsgBox("パスワードが違います。担当者入力できません")
                            mblnERR_On = True
                            subHome_Key_Down(0)
                        End If
                    End If
                End If
            Else
                ' Slot 9 is the staff name slot. On failure it shows the not-registered message in
                ' place of a name.
                CntHP.mcntHP_NAME(9) = "担当者未登録"
                mblnERR_On = True
                subHome_Key_Down(0)
            End If
        End If
        CntHP.mcntHP_Disp()         '2004 01 13  挿入ヘッダー及び効用キーにはこの方法しか反応しません
        ' Resetting the flag here means the next call performs the lookup again unless a cancel is
        ' raised anew.
        mblnChk_Cancel = False
    End Sub

    ''' <summary>
    ''' Publishes the accepted staff code and name to header slots 8 and 9, and copies the code and
    ''' level into the program-wide globals used by the save routines. It then clears the error flag
    ''' and moves input to the register number field.
    ''' </summary>
    Private Sub subTANTO_OK(ByVal lngTANTO As Long)
        CntHP.mcntHP_NAME(8) = CStr(lngTANTO)
        CntHP.mcntHP_NAME(9) = gobjTanto.mstrTANTO_Name
        glngIni担当者 = lngTANTO
        gintIni担当Level = gobjTanto.mintLevel
        mblnERR_On = False

        If txtレジ番号.Enabled = True Then
            txtレジ番号.Focus()
        Else
            ' When the register number box is disabled, focus goes to the next tab stop after it.
            ' The arguments mean forward order, tab stops only, nested controls included, and wrap
            ' around at the end.
            SelectNextControl(txtレジ番号, True, True, True, True)
        End If

        Call sub画面項目セット処理()
    End Sub

    ''' <summary>
    ''' Creates the receive folder named in the text box and a BACKUP subfolder inside it, only when
    ''' nothing exists at that path yet. For example, C:\RECV gives C:\RECV and C:\RECV\BACKUP.
    ''' Errors are shown in a warning box and the routine just returns, so the caller gets no
    ''' failure signal.
    ''' </summary>
    Private Sub sub受信ディレクトリー作成処理()
        Dim strパス As String = ""
        Dim strファイル名前 As String

        strファイル名前 = ""

        strパス = txt受信ディレクトリー.Text.Trim
        ' Dir returns an empty string when no file or folder matches the path.
        strファイル名前 = Dir(strパス, FileAttribute.Directory)

        If strファイル名前 = vbNullString Then
            '   ファイルが存在しない時
            '---------------------------------------------
            '   ディレクトリー作成   --- 2005 10 25
            '---------------------------------------------

            Try
                ' BACKUP is created only after its parent has been made. A failure at the parent
                ' level therefore skips both folders.
                MkDir(strパス)
                Try
                    MkDir(strパス & "\BACKUP")
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.OkOnly, "警告")
                    Exit Sub
                End Try
            Catch ex1 As Exception
                MsgBox(ex1.Message, MsgBoxStyle.OkOnly, "警告")
                Exit Sub
            End Try
        End If
    End Sub
    '----------------------------------------------------------------------------
    Private Sub sub実行処理()
        ' Runs the insert, update or delete selected by mint処理区分 for the key made of company,
        ' mintTenpo and mintRegmf. It reports the outcome and always reinitialises the screen at
        ' the end, including after a failure.
        Dim blnExists As Boolean
        Dim blnRtn As Boolean
        Dim strMsg As String    '2004 02 13  Case別にするためADD
        Dim vbResult As DialogResult

        strMsg = ""

        '実行確認が必要な場合のみ確認する
        If gblnIni実行chk = True Then
            ' If mint処理区分 matches none of the three modes, strMsg stays empty and an empty
            ' confirmation box is still shown.
            If mint処理区分 = 新規 Then
                strMsg = "　新規登録処理　" & "を実行してもいいですか？　"
            ElseIf mint処理区分 = 変更 Then
                strMsg = "　変更登録処理　" & "を実行してもいいですか？　"
            ElseIf mint処理区分 = 削除 Then
                strMsg = "　削除処理　" & "を実行してもいいですか？　"
            End If

            vbResult = MessageBox.Show(strMsg, "確認", MessageBoxButtons.YesNo)
            ' Choosing No returns before any lookup or write, and the screen is left as it is.
            If vbResult = DialogResult.No Then
                Exit Sub
            End If
        End If


        '再度チェックし処理選択区分
        '同じレジ番号は上記でチェックしているので形式のみ
        With gobjRegmf
            ' The key is placed in element 0 before the lookup because the get routine reads its
            ' key from there. Each handler below rewrites element 0 afterwards, so the fetched
            ' values serve only the existence check.
            .mudtREGMF(0).mintKAISYA = gintIni会社
            .mudtREGMF(0).mintTENPO = mintTenpo
            .mudtREGMF(0).mintCD = mintRegmf
            blnExists = gobjRegmf.fncレジ集配信_get()
        End With

        ' This rechecks existence just before writing, because another terminal may have added or
        ' removed the same register since it was first checked. An insert needs the record to be
        ' absent; an update or delete needs it to be present.
        If mint処理区分 = 新規 Then
            If blnExists = True Then
                MsgBox("すでに登録されています。" & vbCrLf & vbCrLf & _
                       "メンテナンス中に他で登録されたと思われます。", Nothing, "警告")
                blnRtn = False
            Else
                ' The folder step runs only when the insert succeeded.
                blnRtn = fnc新規登録処理()
                '新規登録時のみ 受信ディレクトリ作成
                If blnRtn Then Call sub受信ディレクトリー作成処理()
            End If

        Else
            If blnExists = False Then
                MsgBox("まだ登録されていません。" & vbCrLf & vbCrLf & _
                       "メンテナンス中に他で削除されたと思われます。", Nothing, "警告")
                blnRtn = False
            Else
                If mint処理区分 = 変更 Then
                    blnRtn = fnc変更処理()
                Else
                    blnRtn = fnc削除処理()
                End If
            End If
        End If

        ' On success the message is put into the function panel and panel 5 is redisplayed, so the
        ' result stays visible after the screen is reset.
        If blnRtn Then          '正常処理  処理した旨をMessageとして表示
            If mint処理区分 = 新規 Then
                CntFP.mcntFPstrMsg = "レジ番号 : " & mintRegmf & " を新規登録しました。"
            ElseIf mint処理区分 = 変更 Then
                CntFP.mcntFPstrMsg = "レジ番号 : " & mintRegmf & " を変更登録しました。"
            ElseIf mint処理区分 = 削除 Then
                CntFP.mcntFPstrMsg = "レジ番号 : " & mintRegmf & " を削除しました。"
            End If
            '処理終了の場合はF5（新規登録） ファンクションパネルにMessageを表示
            Call CntFP.cntsubFP_Disp(5)

        Else          '異常処理   2004 02 13
            MsgBox("レジ番号 : " & mintRegmf & " の登録(削除)に失敗しました。")
        End If

        ' Reinitialising runs on every path past the confirmation, so the inputs are cleared even
        ' when saving failed.
        sub画面初期化()
    End Sub

    '----------------------------------------------------------------------------
    Private Function fnc新規登録処理() As Boolean

        ' Clearing first means that any field whose mbln有効 flag is off is inserted with the
        ' cleared value, not with whatever the existence check loaded. Flags 4 to 22 follow the
        ' screen fields in order.
        gobjRegmf.subレジ集配信_Clear_All()
        gobjRegmf.mlngTANTO = glngIni担当者

        With gobjRegmf

            .mudtREGMF(0).mintKAISYA = gintIni会社
            .mudtREGMF(0).mintTENPO = mintTenpo
            .mudtREGMF(0).mintCD = mintRegmf

            If mbln有効(4) Then .mudtREGMF(0).mstrNM = txtレジ名_漢字.Text.Trim
            If mbln有効(5) Then .mudtREGMF(0).mintOPEN_SW = CInt(txt送受信休止.Text.Trim)

            If mbln有効(6) Then .mudtREGMF(0).mstrPC_IP = txtコンピューター名.Text.Trim
            If mbln有効(7) Then .mudtREGMF(0).mstrTANMATU = txt端末タイプ.Text.Trim

            If mbln有効(8) Then .mudtREGMF(0).mstrJYUSIN_DIR = txt受信ディレクトリー.Text.Trim
            If mbln有効(9) Then
                ' An empty box is stored as 0. Otherwise the separators are removed before
                ' conversion, so "2005/10/25" becomes 20051025, matching the display format.
                If txt最終受信日.Text = "" Then
                    .mudtREGMF(0).mintRECVDATE = 0
                Else
                    .mudtREGMF(0).mintRECVDATE = CInt(Replace(txt最終受信日.Text.Trim, "/", ""))
                End If
            End If
            If mbln有効(10) Then
                If txt最終受信時間.Text = "" Then
                    .mudtREGMF(0).mintRECVTIME = 0
                Else
                    ' Removing the colon turns "09:30" into "0930", which CInt reads as 930, the
                    ' same hhmm form the display expects.
                    .mudtREGMF(0).mintRECVTIME = CInt(Replace(txt最終受信時間.Text.Trim, ":", ""))
                End If
            End If
            If mbln有効(11) Then
                If txt最終受信ステータス.Text = "" Then
                    .mudtREGMF(0).mintRECV = 0
                Else
                    .mudtREGMF(0).mintRECV = CInt(txt最終受信ステータス.Text.Trim)
                End If
            End If
            If mbln有効(12) Then
                If txt最終受信ＣＮＴ.Text = "" Then
                    .mudtREGMF(0).mintRECV_CNT = 0
                Else
                    .mudtREGMF(0).mintRECV_CNT = CInt(txt最終受信ＣＮＴ.Text.Trim)
                End If
            End If


            If mbln有効(13) Then
                If txt最終ＥＯＤ日.Text = "" Then
                    .mudtREGMF(0).mintEODDATE = 0
                Else
                    .mudtREGMF(0).mintEODDATE = CInt(Replace(txt最終ＥＯＤ日.Text.Trim, "/", ""))
                End If
            End If
            If mbln有効(14) Then
                If txt最終ＥＯＤ時間.Text = "" Then
                    .mudtREGMF(0).mintEODTIME = 0
                Else
                    .mudtREGMF(0).mintEODTIME = CInt(Replace(txt最終ＥＯＤ時間.Text.Trim, ":", ""))
                End If
            End If
            If mbln有効(15) Then
                If txt最終ＥＯＤステータス.Text = "" Then
                    .mudtREGMF(0).mintEOD = 0
                Else
                    .mudtREGMF(0).mintEOD = CInt(txt最終ＥＯＤステータス.Text.Trim)
                End If
            End If
            If mbln有効(16) Then
                If txt最終ＥＯＤＣＮＴ.Text = "" Then
                    .mudtREGMF(0).mintEOD_CNT = 0
                Else
                    .mudtREGMF(0).mintEOD_CNT = CInt(txt最終ＥＯＤＣＮＴ.Text.Trim)
                End If
            End If

            If mbln有効(17) Then
                If txt配信区分.Text = "" Then
                    .mudtREGMF(0).mintSEND_SW = 0
                Else
                    .mudtREGMF(0).mintSEND_SW = CInt(txt配信区分.Text.Trim)
                End If
            End If
            If mbln有効(18) Then .mudtREGMF(0).mstrSOSIN_DIR = txt送信ディレクトリー.Text.Trim
            If mbln有効(19) Then
                If txt最終送信日.Text = "" Then
                    .mudtREGMF(0).mintSENDDATE = 0
                Else
                    .mudtREGMF(0).mintSENDDATE = CInt(Replace(txt最終送信日.Text.Trim, "/", ""))
                End If
            End If
            If mbln有効(20) Then
                If txt最終送信時間.Text = "" Then
                    .mudtREGMF(0).mintSENDTIME = 0
                Else
                    .mudtREGMF(0).mintSENDTIME = CInt(Replace(txt最終送信時間.Text.Trim, ":", ""))
                End If
            End If
            If mbln有効(21) Then
                If txt最終送信ステータス.Text = "" Then
                    .mudtREGMF(0).mintSEND = 0
                Else
                    .mudtREGMF(0).mintSEND = CInt(txt最終送信ステータス.Text.Trim)
                End If
            End If
            If mbln有効(22) Then
                If txt最終送信ＣＮＴ.Text = "" Then
                    .mudtREGMF(0).mintSEND_CNT = 0
                Else
                    .mudtREGMF(0).mintSEND_CNT = CInt(txt最終送信ＣＮＴ.Text.Trim)
                End If
            End If

            ' The terminal number and program ID are set whatever the flags say, so every insert
            ' records where it came from.
            .mudtREGMF(0).mintTNMTNO = gintIni端末              'Root情報として必要最低限の項目のみセット
            .mudtREGMF(0).mstrPGMID = gstrPGMID

            ' The function returns the insert routine's result directly. The caller creates the
            ' receive folder only when this is True.
            fnc新規登録処理 = gobjRegmf.fncレジ集配信_新規()

        End With

    End Function

    '----------------------------------------------------------------------------
    Private Function fnc変更処理() As Boolean

        '画面項目をクラスに写して、クラスにて更新()

        gobjRegmf.mlngTANTO = glngIni担当者

        ' Unlike the insert, nothing is cleared here and the mbln有効 flags are ignored: every field
        ' is overwritten from its text box. Empty numeric boxes become 0, and dates and times lose
        ' their separators as in the insert.
        With gobjRegmf

            .mudtREGMF(0).mintKAISYA = gintIni会社
            .mudtREGMF(0).mintTENPO = mintTenpo
            .mudtREGMF(0).mintCD = mintRegmf
            .mudtREGMF(0).mstrNM = txtレジ名_漢字.Text.Trim

            If txt送受信休止.Text = "" Then
                .mudtREGMF(0).mintOPEN_SW = 0
            Else
                .mudtREGMF(0).mintOPEN_SW = CInt(txt送受信休止.Text.Trim)
            End If

            .mudtREGMF(0).mstrPC_IP = txtコンピューター名.Text.Trim
            .mudtREGMF(0).mstrTANMATU = txt端末タイプ.Text.Trim

            .mudtREGMF(0).mstrJYUSIN_DIR = txt受信ディレクトリー.Text.Trim
            If txt最終受信日.Text = "" Then
                .mudtREGMF(0).mintRECVDATE = 0
            Else
                .mudtREGMF(0).mintRECVDATE = CInt(Replace(txt最終受信日.Text.Trim, "/", ""))
            End If
            If txt最終受信時間.Text = "" Then
                .mudtREGMF(0).mintRECVTIME = 0
            Else
                .mudtREGMF(0).mintRECVTIME = CInt(Replace(txt最終受信時間.Text.Trim, ":", ""))
            End If
            If txt最終受信ステータス.Text = "" Then
                .mudtREGMF(0).mintRECV = 0
            Else
                .mudtREGMF(0).mintRECV = CInt(txt最終受信ステータス.Text.Trim)
            End If
            If txt最終受信ＣＮＴ.Text = "" Then
                .mudtREGMF(0).mintRECV_CNT = 0
            Else
                .mudtREGMF(0).mintRECV_CNT = CInt(txt最終受信ＣＮＴ.Text.Trim)
            End If

            If txt最終ＥＯＤ日.Text = "" Then
                .mudtREGMF(0).mintEODDATE = 0
            Else
                .mudtREGMF(0).mintEODDATE = CInt(Replace(txt最終ＥＯＤ日.Text.Trim, "/", ""))
            End If
            If txt最終ＥＯＤ時間.Text = "" Then
                .mudtREGMF(0).mintEODTIME = 0
            Else
                .mudtREGMF(0).mintEODTIME = CInt(Replace(txt最終ＥＯＤ時間.Text.Trim, ":", ""))
            End If
            If txt最終ＥＯＤステータス.Text = "" Then
                .mudtREGMF(0).mintEOD = 0
            Else
                .mudtREGMF(0).mintEOD = CInt(txt最終ＥＯＤステータス.Text.Trim)
            End If
            If txt最終ＥＯＤＣＮＴ.Text = "" Then
                .mudtREGMF(0).mintEOD_CNT = 0
            Else
                .mudtREGMF(0).mintEOD_CNT = CInt(txt最終ＥＯＤＣＮＴ.Text.Trim)
            End If

            If txt配信区分.Text = "" Then
                .mudtREGMF(0).mintSEND_SW = 0
            Else
                .mudtREGMF(0).mintSEND_SW = CInt(txt配信区分.Text.Trim)
            End If
            .mudtREGMF(0).mstrSOSIN_DIR = txt送信ディレクトリー.Text.Trim
            If txt最終送信日.Text = "" Then
                .mudtREGMF(0).mintSENDDATE = 0
            Else
                .mudtREGMF(0).mintSENDDATE = CInt(Replace(txt最終送信日.Text.Trim, "/", ""))
            End If
            If txt最終送信時間.Text = "" Then
                .mudtREGMF(0).mintSENDTIME = 0
            Else
                .mudtREGMF(0).mintSENDTIME = CInt(Replace(txt最終送信時間.Text.Trim, ":", ""))
            End If
            If txt最終送信ステータス.Text = "" Then
                .mudtREGMF(0).mintSEND = 0
            Else
                .mudtREGMF(0).mintSEND = CInt(txt最終送信ステータス.Text.Trim)
            End If
            If txt最終送信ＣＮＴ.Text = "" Then
                .mudtREGMF(0).mintSEND_CNT = 0
            Else
                .mudtREGMF(0).mintSEND_CNT = CInt(txt最終送信ＣＮＴ.Text.Trim)
            End If

            ' As with the insert, the terminal number and program ID are stamped on every update.
            .mudtREGMF(0).mintTNMTNO = gintIni端末              'Root情報として必要最低限の項目のみセット
            .mudtREGMF(0).mstrPGMID = gstrPGMID

            fnc変更処理 = gobjRegmf.fncレジ集配信_変更()

        End With

    End Function

    '----------------------------------------------------------------------------
    Private Function fnc削除処理() As Boolean

        'その前に画面項目をクラスに写して、クラスにて削除() Keyはセット

        gobjRegmf.mlngTANTO = glngIni担当者

        ' Only the key is needed for a delete, so the record is cleared and just company, store
        ' and register number are set before the call.
        gobjRegmf.subレジ集配信_Clear_All()

        With gobjRegmf

            .mudtREGMF(0).mintKAISYA = gintIni会社
            .mudtREGMF(0).mintTENPO = mintTenpo
            .mudtREGMF(0).mintCD = mintRegmf

            ' The delete routine's success flag becomes this function's result, and sub実行処理 uses
            ' it to choose between the panel message and the failure box.
            fnc削除処理 = gobjRegmf.fncレジ集配信_削除()

        End With

    End Function

    '----------------------------------------------------------------------------
    Private Sub subTextBox_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Selects the whole text when the box is clicked, so typing replaces the value. The sender
        ' is cast to TextBox, so attaching this handler to any other kind of control would raise
        ' an exception.
        CType(sender, TextBox).SelectAll()

    End Sub



End Class
