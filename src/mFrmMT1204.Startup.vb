' Sets up the registers master maintenance screen when the form is first shown and drives its
' focus and function-key behaviour. On Shown, the text boxes are put into cntTextBox and given
' shared handlers, and the head and function-key panels are filled. The key enable flags are saved
' in Fkey, and the XML screen definition is parsed into mudt項目Data. Startup ends by waiting for a
' positive staff number and then settling the store code box. The GotFocus handler reads
' mudt項目Data by the box's Tag, and the Leave handler indexes cntTextBox by TabIndex, so both
' depend on the definition and the slot numbering matching.
Partial Public Class mFrmMT1204
    Inherits System.Windows.Forms.Form

    Private Sub FrmMT1204_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' The loop below reads slots 2 through mintMax_項目, so every slot in that range must be
        ' assigned here. Row 1 of mudt項目Data (company code) has no box in cntTextBox.
        cntTextBox(2) = txt店舗ｺｰﾄﾞ
        cntTextBox(3) = txtレジ番号
        cntTextBox(4) = txtレジ名_漢字
        cntTextBox(5) = txt送受信休止
        cntTextBox(6) = txtコンピューター名
        cntTextBox(7) = txt端末タイプ
        cntTextBox(8) = txt受信ディレクトリー
        cntTextBox(9) = txt最終受信日
        cntTextBox(10) = txt最終受信時間
        cntTextBox(11) = txt最終受信ステータス
        cntTextBox(12) = txt最終受信ＣＮＴ
        cntTextBox(13) = txt最終ＥＯＤ日
        cntTextBox(14) = txt最終ＥＯＤ時間
        cntTextBox(15) = txt最終ＥＯＤステータス
        cntTextBox(16) = txt最終ＥＯＤＣＮＴ
        cntTextBox(17) = txt配信区分
        cntTextBox(18) = txt送信ディレクトリー
        cntTextBox(19) = txt最終送信日
        cntTextBox(20) = txt最終送信時間
        cntTextBox(21) = txt最終送信ステータス
        cntTextBox(22) = txt最終送信ＣＮＴ

        ' Handlers are attached once per form instance, since Shown is raised only the first time
        ' the form is displayed.
        For i As Integer = 2 To mintMax_項目

            AddHandler cntTextBox(i).Leave, AddressOf subTextBox_Leave
            AddHandler cntTextBox(i).GotFocus, AddressOf subTextBox_GotFocus
            AddHandler cntTextBox(i).MouseClick, AddressOf subTextBox_MouseClick

        Next i

        '編集中のフォームのタイトル
        CntHP.mcntHP_Init()         'ヘッドパネル初期処理
        CntFP.mcntFP_Init()

        'ヘッドパネル文字列セット
        CntHP.mcntHP_NAME(0) = "ﾚｼﾞ集配信ﾏｽﾀ ﾒﾝﾃﾅﾝｽ"
        CntHP.mcntHP_NAME(1) = gstrName
        CntHP.mcntHP_NAME(2) = gstrVER
        '店舗
        CntHP.mcntHP_NAME(3) = "店舗番号:"
        CntHP.mcntHP_NAME(4) = gintIni店舗
        '端末
        CntHP.mcntHP_NAME(5) = "端末番号:"
        CntHP.mcntHP_NAME(6) = gintIni端末
        '担当者
        CntHP.mcntHP_NAME(7) = "担当者:"
        CntHP.mcntHP_NAME(8) = glngIni担当者
        CntHP.mcntHP_Disp()

        'ファンクションキーパネル
        'ファンクションキーの文字列セット
        CntFP.mcntFPintF_FUNC(0) = True
        'F1 終了
        CntFP.mcntFPintF_FUNC(F終了) = True
        CntFP.mcntFPstrL_NAME(F終了) = "F1"
        CntFP.mcntFPstrB_NAME(F終了) = "終了"
        CntFP.mcntFPcolBColor(F終了) = Color.LightCoral
        CntFP.mcntFPcolFColor(F終了) = Color.Black
        'F3 中止
        CntFP.mcntFPintF_FUNC(F中止) = False
        CntFP.mcntFPstrL_NAME(F中止) = "F3"
        CntFP.mcntFPstrB_NAME(F中止) = "中止"
        CntFP.mcntFPcolBColor(F中止) = Color.LightPink
        CntFP.mcntFPcolFColor(F中止) = Color.Red
        'F5 ﾌﾘｰ
        CntFP.mcntFPintF_FUNC(Fフリー) = True
        CntFP.mcntFPstrL_NAME(Fフリー) = "F5"
        CntFP.mcntFPstrB_NAME(Fフリー) = "フリー"
        CntFP.mcntFPcolBColor(Fフリー) = gcolBフリー
        CntFP.mcntFPcolFColor(Fフリー) = gcolFフリー
        'F6 新規
        CntFP.mcntFPintF_FUNC(F新規) = True
        CntFP.mcntFPstrL_NAME(F新規) = "F6"
        CntFP.mcntFPstrB_NAME(F新規) = "新規"
        CntFP.mcntFPcolBColor(F新規) = gcolB新規
        CntFP.mcntFPcolFColor(F新規) = gcolF新規
        'F7 変更
        CntFP.mcntFPintF_FUNC(F変更) = True
        CntFP.mcntFPstrL_NAME(F変更) = "F7"
        CntFP.mcntFPstrB_NAME(F変更) = "変更"
        CntFP.mcntFPcolBColor(F変更) = gcolB変更
        CntFP.mcntFPcolFColor(F変更) = gcolF変更
        'F8 削除
        CntFP.mcntFPintF_FUNC(F削除) = True
        CntFP.mcntFPstrL_NAME(F削除) = "F8"
        CntFP.mcntFPstrB_NAME(F削除) = "削除"
        CntFP.mcntFPcolBColor(F削除) = gcolB削除
        CntFP.mcntFPcolFColor(F削除) = gcolF削除
        'F9 出力
        CntFP.mcntFPintF_FUNC(F出力) = True
        CntFP.mcntFPstrL_NAME(F出力) = "F9"
        CntFP.mcntFPstrB_NAME(F出力) = "出力"
        CntFP.mcntFPcolBColor(F出力) = gcolB印字
        CntFP.mcntFPcolFColor(F出力) = gcolF印字
        'F11 検索   Shift+F7
        CntFP.mcntFPintF_FUNC(F検索) = False
        CntFP.mcntFPstrL_NAME(F検索) = "F11"
        CntFP.mcntFPstrB_NAME(F検索) = "検索"
        CntFP.mcntFPcolBColor(F検索) = Color.LightGray
        CntFP.mcntFPcolFColor(F検索) = Color.Black
        'F12 実行
        CntFP.mcntFPintF_FUNC(F実行) = False
        CntFP.mcntFPstrL_NAME(F実行) = "F12"
        CntFP.mcntFPstrB_NAME(F実行) = "実行"
        CntFP.mcntFPcolBColor(F実行) = Color.WhiteSmoke
        CntFP.mcntFPcolFColor(F実行) = Color.DarkGreen
        'F担当
        CntFP.mcntFPintF_FUNC(F担当) = True
        ' F担当 and F設定 use the labels "F1 " and "F5 " with a trailing space, so their text differs
        ' from the F終了 and Fフリー keys.
        CntFP.mcntFPstrL_NAME(F担当) = "F1 "
        CntFP.mcntFPstrB_NAME(F担当) = "担当者"
        CntFP.mcntFPcolBColor(F担当) = Color.LightGray
        CntFP.mcntFPcolFColor(F担当) = Color.Black
        'F設定
        CntFP.mcntFPintF_FUNC(F設定) = True
        CntFP.mcntFPstrL_NAME(F設定) = "F5 "
        CntFP.mcntFPstrB_NAME(F設定) = "設定"
        CntFP.mcntFPcolBColor(F設定) = Color.LightGray
        CntFP.mcntFPcolFColor(F設定) = Color.Black

        ' Saves the enable flags of slots 1 to 24 so that subFkey_Function can put them back
        ' later.
        For intI As Integer = 1 To 24
            '一旦退避
            Fkey(intI) = CntFP.mcntFPintF_FUNC(intI)
        Next intI
        CntFP.cntsubFP_Disp(1)     'ファンクションキーパネル表示設定
        'コントロールにフォーカスをセット

        mconCONTROL = txt店舗ｺｰﾄﾞ
        ' The mode is set to フリー before sub処理区分画面設定 runs, so the screen settings are applied for
        ' that mode.
        mint処理区分 = フリー
        Call sub処理区分画面設定()
        ' Fills mudt項目Data before sub画面初期化 runs. If reading fails, a message is shown and
        ' mudt項目Data keeps whatever it held before.
        Call subXml_画面定義_Read()  '1204での追加
        '画面初期化
        Call sub画面初期化()        '1204での追加
        mblnChk_Cancel = False
        subTANTO_Get(False)
        CntHP.mcntHP_NAME(8) = glngIni担当者

        ' Startup cannot finish until subTANTO_Get leaves a staff number above zero. CLng raises
        ' if the stored value is not numeric.
        Do While CLng(CntHP.mcntHP_NAME(8)) <= 0
            subTANTO_Get(False)
            CntHP.mcntHP_NAME(8) = glngIni担当者
        Loop
        CntHP.mcntHP_Disp()
        ' Runs last because it may move focus to txt店舗ｺｰﾄﾞ or disable it.
        Call sub処理店舗chk()        '1204での追加

    End Sub

    ''' <summary>
    ''' A processing store of 99999 leaves the store code open for the user to type. Any other value
    ''' fills the box, looks up its name and disables the box so the store cannot change.
    ''' </summary>
    Private Sub sub処理店舗chk()
        'ログインした処理店舗を取得
        If gintIni処理店舗 = 99999 Then
            '処理店舗指定なし
            txt店舗ｺｰﾄﾞ.Focus()             '１番目の入力先へ移動
            txt店舗ｺｰﾄﾞ.Enabled = True     'ロック解除
        Else
            '事前設定有
            txt店舗ｺｰﾄﾞ.Text = gintIni処理店舗

            ' ReDim leaves a single element, so fnc店舗_get looks up only this company and store
            ' pair. If it returns False, lbl店舗名称 keeps its previous text.
            ReDim gobjTenpo.mudtTENPO(0)
            With gobjTenpo
                .mudtTENPO(0).mintKAISYA = gintIni会社
                .mudtTENPO(0).mintCD = gintIni処理店舗

                If gobjTenpo.fnc店舗_get Then
                    lbl店舗名称.Text = .mudtTENPO(0).mstrNM
                End If

            End With

            txt店舗ｺｰﾄﾞ.Enabled = False     'ロック

        End If
    End Sub

    ''' <summary>
    ''' Depends on Fkey having been filled in the Shown handler; before that, every restored flag is
    ''' the array's default.
    ''' </summary>
    Private Sub subFkey_Function()

        'ファンクションキーパネル
        '一旦退避してある初期Fkeyを戻して
        'コントロールの入力可否に
        'ファンクションキーの使用可否をチェック
        For intI As Integer = 1 To 24
            CntFP.mcntFPintF_FUNC(intI) = Fkey(intI)
        Next intI
        CntFP.cntsubFP_Disp(1)

    End Sub

    Private Sub subTextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim txt As NnsTextBox.NnsTextBox

        txt = DirectCast(sender, NnsTextBox.NnsTextBox)
        ' Tag must hold a numeric row index into mudt項目Data. The help text shown is the Memo1
        ' field read from the XML definition.
        lblMemo1.Text = mudt項目Data(CInt(txt.Tag)).mstrMemo1

    End Sub

    Private Sub subTextBox_Leave(ByVal sender As Object, ByVal e As EventArgs)

        Dim Index As Integer
        ' TabIndex is used as the cntTextBox slot, so each box's TabIndex must equal its slot
        ' number for the lookup below to hit the same box.
        Index = DirectCast(sender, NnsTextBox.NnsTextBox).TabIndex

        '1204追加
        mconCONTROL = Me.ActiveControl

        ' Only when leaving the box numbered gintLastNns is NnsNextFocus switched off while
        ' subFocus実行 runs; it is switched back on afterwards.
        If gintLastNns = Index Then
            cntTextBox(Index).NnsNextFocus = False
            Call subFocus実行()
            cntTextBox(Index).NnsNextFocus = True
        End If

    End Sub

    Private Sub subXml_画面定義_Read()

        '開くファイル名
        mstrXml画面定義_File = gstrAPL_PATH & mstr画面定義_File

        Dim sr As New System.IO.StreamReader(mstrXml画面定義_File, Shift_JIS)
        Try
            ' subXml_to_項目Data sits inside the Try, so a short or non-numeric field list in the
            ' XML also ends in message 90,90.
            mXml画面定義 = CType(serializer.Deserialize(sr), XmlData)
            '閉じる
            sr.Close()
            '読込データを項目へ変換
            Call subXml_to_項目Data()

        Catch ex As Exception
            With gobjCommDB
                If .FncGET_MSG(90, 90) = True Then
                    MsgBox(.mstrMsg_1)
                End If
            End With
            sr.Close()
        End Try

    End Sub

    Private Sub subXml_to_項目Data()

        ' Row 0 is not read from the XML; only its Home value is set.
        mudt項目Data(0).mintHome = 14
        Dim strData() As String

        ' Each property is one comma-separated record of at least 14 fields, and the second
        ' argument is the row in mudt項目Data. For example, a record with 14 fields gives strData(0)
        ' to strData(13) for that row.
        strData = Split(mXml画面定義.Xml会社コード, ",")
        Call sub各項目定義変換処理(strData, 1)
        strData = Split(mXml画面定義.Xml店舗コード, ",")
        Call sub各項目定義変換処理(strData, 2)
        strData = Split(mXml画面定義.Xmlレジ番号, ",")
        Call sub各項目定義変換処理(strData, 3)
        strData = Split(mXml画面定義.Xmlレジ名_漢字, ",")
        Call sub各項目定義変換処理(strData, 4)
        strData = Split(mXml画面定義.Xml送受信休止, ",")
        Call sub各項目定義変換処理(strData, 5)
        strData = Split(mXml画面定義.Xmlコンピューター名, ",")
        Call sub各項目定義変換処理(strData, 6)
        strData = Split(mXml画面定義.Xml端末タイプ, ",")
        Call sub各項目定義変換処理(strData, 7)
        strData = Split(mXml画面定義.Xml受信ディレクトリー, ",")
        Call sub各項目定義変換処理(strData, 8)
        strData = Split(mXml画面定義.Xml最終受信日, ",")
        Call sub各項目定義変換処理(strData, 9)
        strData = Split(mXml画面定義.Xml最終受信時間, ",")
        Call sub各項目定義変換処理(strData, 10)
        strData = Split(mXml画面定義.Xml最終受信ステータス, ",")
        Call sub各項目定義変換処理(strData, 11)
        strData = Split(mXml画面定義.Xml最終受信CNT, ",")
        Call sub各項目定義変換処理(strData, 12)
        strData = Split(mXml画面定義.Xml最終EOD日, ",")
        Call sub各項目定義変換処理(strData, 13)
        strData = Split(mXml画面定義.Xml最終EOD時間, ",")
        Call sub各項目定義変換処理(strData, 14)
        strData = Split(mXml画面定義.Xml最終EODステータス, ",")
        Call sub各項目定義変換処理(strData, 15)
        strData = Split(mXml画面定義.Xml最終EODCNT, ",")
        Call sub各項目定義変換処理(strData, 16)
        strData = Split(mXml画面定義.Xml配信区分, ",")
        Call sub各項目定義変換処理(strData, 17)
        strData = Split(mXml画面定義.Xml送信ディレクトリー, ",")
        Call sub各項目定義変換処理(strData, 18)
        strData = Split(mXml画面定義.Xml最終送信日, ",")
        Call sub各項目定義変換処理(strData, 19)
        strData = Split(mXml画面定義.Xml最終送信時間, ",")
        Call sub各項目定義変換処理(strData, 20)
        strData = Split(mXml画面定義.Xml最終送信ステータス, ",")
        Call sub各項目定義変換処理(strData, 21)
        strData = Split(mXml画面定義.Xml最終送信CNT, ",")
        Call sub各項目定義変換処理(strData, 22)

    End Sub

    ''' <summary>
    ''' Field order is: name, level, tag, line, four positions, index, tab stop, home, new-set text,
    ''' memo1 and memo2. Fields 1 to 10 go through CInt, so "1,2" style values must be integers.
    ''' Fewer than 14 fields raises an index error, and the caller's Catch reports it. Any fields
    ''' after the fourteenth are ignored.
    ''' </summary>
    Private Sub sub各項目定義変換処理(ByVal strData() As String, ByVal intI As Integer)
        mudt項目Data(intI).mstrName = strData(0)
        mudt項目Data(intI).mintLevel = CInt(strData(1))
        mudt項目Data(intI).mintTag = CInt(strData(2))
        mudt項目Data(intI).mintLine = CInt(strData(3))
        mudt項目Data(intI).mintPos1 = CInt(strData(4))
        mudt項目Data(intI).mintPos2 = CInt(strData(5))
        mudt項目Data(intI).mintPos3 = CInt(strData(6))
        mudt項目Data(intI).mintPos4 = CInt(strData(7))
        mudt項目Data(intI).mintIndex = CInt(strData(8))
        mudt項目Data(intI).mintTabStop = CInt(strData(9))
        mudt項目Data(intI).mintHome = CInt(strData(10))
        mudt項目Data(intI).mstrNewSet = strData(11)
        mudt項目Data(intI).mstrMemo1 = strData(12)
        mudt項目Data(intI).mstrMemo2 = strData(13)

    End Sub


End Class
