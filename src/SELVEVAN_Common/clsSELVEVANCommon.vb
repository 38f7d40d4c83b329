Imports System.IO

Namespace Global.SELVEVAN_Common

    ''' <summary>
    ''' The program's globals: its folder, name and version, the settings of INI\MT1204.ini, the
    ''' operator's level, the colours and labels of each mode, and the objects shared by its screens.
    ''' </summary>
    Public Class clsSELVEVANCommon

        Public Shared gstrAPL_PATH As String
        Public Shared gstrName As String
        Public Shared gstrVER As String
        Public Shared gstrPGMID As String = "MT1204"

        Public Shared gintIni会社 As Integer
        Public Shared gintIni店舗 As Integer
        Public Shared gintIni端末 As Integer
        Public Shared glngIni担当者 As Long
        Public Shared gintIni端末Level As Integer
        ''' <summary>
        ''' 99999 stays only until the ini file is read; a missing 処理店舗 key throws rather than
        ''' keeping it.
        ''' </summary>
        Public Shared gintIni処理店舗 As Integer = 99999
        Public Shared gintIniメンテMode As Integer
        Public Shared gintIni検索 As Integer
        Public Shared gblnIni実行chk As Boolean

        Public Shared gintIni担当Level As Integer
        Public Shared gintLastNns As Integer

        ''' <summary>
        ''' Back (B) and fore (F) colours and captions for each mode: free, new, change, delete and
        ''' print.
        ''' </summary>
        Public Shared gcolBフリー As Color = Color.FromArgb(224, 224, 224)
        Public Shared gcolFフリー As Color = Color.Black
        Public Shared gcolB新規 As Color = Color.LightCyan
        Public Shared gcolF新規 As Color = Color.Blue
        Public Shared gcolB変更 As Color = Color.LightGreen
        Public Shared gcolF変更 As Color = Color.DarkGreen
        Public Shared gcolB削除 As Color = Color.MistyRose
        Public Shared gcolF削除 As Color = Color.Red
        Public Shared gcolB印字 As Color = Color.Lavender
        Public Shared gcolF印字 As Color = Color.Purple
        Public Shared gstrフリー処理 As String = "フリー"
        Public Shared gstr新規処理 As String = "新規登録"
        Public Shared gstr変更処理 As String = "変更登録"
        Public Shared gstr削除処理 As String = "削除処理"
        Public Shared gstr印字処理 As String = "印字処理"

        Public Shared gobjCommDB As clsCommDB
        Public Shared gobjTenpo As ClsTENPO.mclsTENPO
        Public Shared gobjRegmf As ClsREGMF.mclsREGMF
        Public Shared gobjTanto As ClsTANTO
        Public Shared gFrmMs_Get As MT1204.FrmMs_Get
        Public Shared gobjPassWord As MT1204.FrmPassWord

        ''' <summary>
        ''' Reads INI\MT1204.ini beside the program, opens the database and creates the shared
        ''' objects. Sub Main and the tests start the program through here.
        ''' </summary>
        Public Shared Sub subSELVEVAN_Init()
            ' BaseDirectory normally ends with a separator; trimming it lets callers append
            ' "\INI\..." without doubling it.
            gstrAPL_PATH = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c, "\"c)
            gstrVER = "Ver " & GetType(clsSELVEVANCommon).Assembly.GetName().Version.ToString()

            Dim ini As New Dictionary(Of String, String)
            ' Each "key=value" line is stored with both sides trimmed. Lines starting with ";",
            ' lines without "=" and lines starting with "=" are skipped. A later duplicate key
            ' overwrites the earlier one.
            For Each strLine As String In File.ReadAllLines(Path.Combine(gstrAPL_PATH, "INI", "MT1204.ini"))
                Dim intEq As Integer = strLine.IndexOf("="c)
                If intEq > 0 AndAlso Not strLine.StartsWith(";") Then
                    ini(strLine.Substring(0, intEq).Trim) = strLine.Substring(intEq + 1).Trim
                End If
            Next

            ' A missing key throws KeyNotFoundException and a non-numeric value throws on
            ' conversion, so the file must hold every key read here.
            gstrName = ini("Name")
            gintIni会社 = CInt(ini("会社"))
            gintIni店舗 = CInt(ini("店舗"))
            gintIni端末 = CInt(ini("端末"))
            glngIni担当者 = CLng(ini("担当者"))
            gintIni端末Level = CInt(ini("端末Level"))
            gintIni処理店舗 = CInt(ini("処理店舗"))
            gintIniメンテMode = CInt(ini("メンテMode"))
            gintIni検索 = CInt(ini("検索"))
            ' Only the exact value "1" turns the check on; anything else gives False.
            gblnIni実行chk = (ini("実行chk") = "1")

            ' Host, Port, Database, Username and Password together form the Npgsql connection
            ' string.
            gobjCommDB = New clsCommDB("Host=" & ini("Host") & ";Port=" & ini("Port") & ";Database=" & ini("Database") &
                                       ";Username=" & ini("Username") & ";Password=" & ini("Password"))
            ' All three master objects share the one clsCommDB.
            gobjTenpo = New ClsTENPO.mclsTENPO(gobjCommDB)
            gobjRegmf = New ClsREGMF.mclsREGMF(gobjCommDB)
            gobjTanto = New ClsTANTO(gobjCommDB)
            ' The two dialogs are created once and reused; each resets itself whenever it is
            ' shown.
            gFrmMs_Get = New MT1204.FrmMs_Get
            gobjPassWord = New MT1204.FrmPassWord
        End Sub

    End Class

End Namespace
