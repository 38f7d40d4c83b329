Imports System.IO
Imports System.Reflection
Imports System.Text
Imports System.Xml.Serialization

''' <summary>
''' Edits the screen's item definitions in the layout file INI\MT1204_ﾚｼﾞﾏｽﾀﾒﾝﾃ.xml: a row per item
''' with its 14 definition fields. OK writes the file back; the screen reads it at its next start.
''' </summary>
Public Class FrmMT1204_設定
    Inherits FrmDialogBase

    ''' <summary>
    ''' The path starts from gstrAPL_PATH, so subSELVEVAN_Init must have run before this dialog is
    ''' created, since the constructor reads the file at once.
    ''' </summary>
    Private mstrFile As String = gstrAPL_PATH & "\INI\MT1204_ﾚｼﾞﾏｽﾀﾒﾝﾃ.xml"
    Private Shift_JIS As Encoding = Encoding.GetEncoding("Shift_JIS")
    Private serializer As New XmlSerializer(GetType(mFrmMT1204.XmlData))
    ''' <summary>
    ''' The deserialized object is held as a boxed ValueType so that FieldInfo.SetValue in
    ''' btnOK_Click writes into this one object, which is then serialized back.
    ''' </summary>
    Private mobjXml As ValueType
    ''' <summary>
    ''' Every public field except Xml名称 becomes one grid row, in the order GetFields returns them;
    ''' btnOK_Click relies on row i belonging to mfld項目(i).
    ''' </summary>
    Private mfld項目 As FieldInfo() = GetType(mFrmMT1204.XmlData).GetFields().Where(Function(f) f.Name <> "Xml名称").ToArray()

    Friend dgv項目 As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .RowHeadersWidth = 160}
    Friend WithEvents btnOK As New Button With {.Text = "OK", .Bounds = New Rectangle(820, 4, 80, 28)}
    Private btn取消 As New Button With {.Text = "取消", .DialogResult = DialogResult.Cancel, .Bounds = New Rectangle(906, 4, 80, 28)}

    Public Sub New()
        Text = "MT1204 画面定義 設定"
        Size = New Size(1010, 640)
        StartPosition = FormStartPosition.CenterScreen
        For Each strHead As String In {"名称", "レベル", "タグ", "行", "位置1", "位置2", "位置3", "位置4", "INDEX", "TAB停止", "HOME", "新規値", "メモ1", "メモ2"}
            ' Columns.Add returns the new column's index, which is used to set the width: 200 for
            ' the memo columns, 140 for the name and 50 for the rest.
            dgv項目.Columns(dgv項目.Columns.Add(strHead, strHead)).Width = If(strHead.StartsWith("メモ"), 200, If(strHead = "名称", 140, 50))
        Next
        Controls.Add(dgv項目)
        Dim pnlButton As New Panel With {.Dock = DockStyle.Bottom, .Height = 36}
        pnlButton.Controls.AddRange({btnOK, btn取消})
        Controls.Add(pnlButton)
        CancelButton = btn取消

        Using sr As New StreamReader(mstrFile, Shift_JIS)
            mobjXml = serializer.Deserialize(sr)
        End Using
        For Each fld As FieldInfo In mfld項目
            ' Each field holds one comma-separated string whose pieces fill the row's cells from
            ' the left, so "A,1,2" fills 名称, レベル and タグ.
            Dim intRow As Integer = dgv項目.Rows.Add(Split(CStr(fld.GetValue(mobjXml)), ","))
            ' The row header shows the field name without its first three characters.
            dgv項目.Rows(intRow).HeaderCell.Value = fld.Name.Substring(3)
        Next
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        For intRow As Integer = 0 To mfld項目.Length - 1
            Dim strCell As New List(Of String)
            For Each cell As DataGridViewCell In dgv項目.Rows(intRow).Cells
                ' A cell never filled holds Nothing and is written as an empty piece, so each row
                ' is joined back with one piece per column.
                strCell.Add(CStr(If(cell.Value, "")))
            Next
            mfld項目(intRow).SetValue(mobjXml, String.Join(",", strCell))
        Next
        ' The second argument, False, overwrites the file instead of appending to it.
        Using sw As New StreamWriter(mstrFile, False, Shift_JIS)
            serializer.Serialize(sw, mobjXml)
        End Using
        DialogResult = DialogResult.OK
    End Sub

End Class
