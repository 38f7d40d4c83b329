' Declares the form's construction and disposal, together with its shared settings. The settings
' are function-key and processing-mode codes, a 51-slot item table with matching enable flags, and
' a Shift_JIS XmlSerializer for the XmlData screen definition.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization
Imports System.Text
Imports common.clsCommDB
Imports common.ClsTENPO
Imports common.ClsREGMF
Imports common.ClsTANTO
Imports SELVEVAN_Common.clsSELVEVANCommon

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class mFrmMT1204
    Inherits System.Windows.Forms.Form

    Public Sub New()
        'この呼び出しは、Windows フォーム デザイナーで必要です。
        InitializeComponent()
    End Sub

    'Form は Dispose をオーバーライドして、コンポーネント一覧をクリーンアップします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit Dispose call, not during finalization, and
        ' is skipped when no designer components exist.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

#Region "定数宣言"
    ''' <summary>
    ''' Each value is a function-key number from 1 to 24, so it fits within the Fkey bounds.
    ''' </summary>
    Private Const F終了 As Integer = 1 '終了   F1
    Private Const F中止 As Integer = 3 '中止   F3
    Private Const Fフリー As Integer = 5 'フリー F5

    Private Const F新規 As Integer = 6 '新規   F6
    Private Const F変更 As Integer = 7 '変更   F7
    Private Const F削除 As Integer = 8 '削除   F8
    Private Const F出力 As Integer = 9 '出力   F9

    Private Const F検索 As Integer = 11 '検索   F11
    Private Const F実行 As Integer = 12 '実行   F12
    Private Const F担当 As Integer = 13 '担当   F13
    Private Const F設定 As Integer = 17 '設定   F17

    '処理区分
    Private mint処理区分 As Integer
    ''' <summary>
    ''' Because フリー is 0, the Integer default, mint処理区分 starts in this mode until code assigns
    ''' another.
    ''' </summary>
    Private Const フリー As Integer = 0
    Private Const 新規 As Integer = 1
    Private Const 変更 As Integer = 2
    Private Const 削除 As Integer = 3
    Private Const 出力 As Integer = 4
    Private Const 印字 As Integer = 5
    Private Const 設定 As Integer = 6

    '項目データ(定義＋データ)
    Private mudt項目Data(50) As 項目
    ''' <summary>
    ''' A bound of 50 gives 51 slots, indexes 0 through 50.
    ''' </summary>
    Public mbln有効(50) As Boolean 'True=有効 , False=無効
    ''' <summary>
    ''' This number of items is used, and it also sets the cntTextBox upper bound, giving indexes 0
    ''' to 22.
    ''' </summary>
    Private mintMax_項目 As Integer = 22

    '画面定義(XML)ファイル関連
    Private mstr画面定義_File As String = "\INI\MT1204_ﾚｼﾞﾏｽﾀﾒﾝﾃ.xml"
    Private mstrXml画面定義_File As String '初期化時にセット
    Private Shift_JIS As Encoding = Encoding.GetEncoding("Shift_JIS")
    Public mXml画面定義 As XmlData = New XmlData()
    ''' <summary>
    ''' The serializer is built once per form and bound only to the XmlData type.
    ''' </summary>
    Private serializer As XmlSerializer = New XmlSerializer(GetType(XmlData))

    '項目Object 
    Dim cntTextBox(mintMax_項目) As NnsTextBox.NnsTextBox 'NNS TextBoxコントロール
    Dim Fkey(24) As Boolean '利用するファンクションキー=True

    Private mblnChk_Cancel As Boolean
    Private mblnERR_On As Boolean
    Private mblnFButton_On As Boolean

    Private mconCONTROL As New Control
    Private mlbl処理区分 As New Label

    Private mintTenpo As Integer '店マスタと紐付いてなくてはいけないマスタを継承する画面で呼び出し元の店マスタ件数
    Private mintRegmf As Integer 'レジマスタと紐付いてなくてはいけないマスタを継承する画面で呼び出し元のレジマスタ件数

#End Region

End Class
