''' <summary>
''' The base of the list dialogs (FrmMs_Get, mFrmREGMF_OUT): the master, company and conditions 1
''' and 2 handed in by the caller (a condition whose flag is set is shown as a range for the user
''' to change) and the picked code.
''' </summary>
Public Class FrmCondBase
    Inherits FrmDialogBase

    Public mintInMaster As Integer
    Public mintInKaisya As Integer
    Public mblnInCond1_Flag As Boolean
    Public mstrInCond1_Name As String
    Public mlngInCond1_From As Long
    Public mlngInCond1_To As Long
    Public mblnInCond2_Flag As Boolean
    Public mstrInCond2_Name As String
    Public mlngInCond2_From As Long
    Public mlngInCond2_To As Long

    Public mblnOutFlag As Boolean
    Public mlngOutCD As Long

    Friend txtFrom() As TextBox = {New TextBox, New TextBox}
    Friend txtTo() As TextBox = {New TextBox, New TextBox}
    Private lblCond() As Label = {New Label, New Label}
    Private pnlCond() As Panel = {New Panel, New Panel}

    ''' <summary>Adds the two condition rows, docked at the bottom above what is added after them.</summary>
    Protected Sub subCond_Add()
        For i As Integer = 0 To 1
            pnlCond(i).SetBounds(0, 0, 400, 26)
            pnlCond(i).Dock = DockStyle.Bottom
            lblCond(i).SetBounds(4, 4, 120, 20)
            txtFrom(i).SetBounds(130, 2, 80, 20)
            txtTo(i).SetBounds(230, 2, 80, 20)
            pnlCond(i).Controls.AddRange({lblCond(i), txtFrom(i), New Label With {.Text = "～", .Bounds = New Rectangle(212, 4, 18, 20)}, txtTo(i)})
            Controls.Add(pnlCond(i))
        Next
    End Sub

    ''' <summary>Shows the conditions handed in; an empty name shows strDefault of that condition.</summary>
    Protected Sub subCond_Disp(ByVal ParamArray strDefault() As String)
        Dim blnFlag() As Boolean = {mblnInCond1_Flag, mblnInCond2_Flag}
        Dim strName() As String = {mstrInCond1_Name, mstrInCond2_Name}
        Dim lngFrom() As Long = {mlngInCond1_From, mlngInCond2_From}
        Dim lngTo() As Long = {mlngInCond1_To, mlngInCond2_To}
        For i As Integer = 0 To 1
            pnlCond(i).Visible = blnFlag(i)
            lblCond(i).Text = If(strName(i) = "", strDefault(i), strName(i))
            txtFrom(i).Text = CStr(lngFrom(i))
            txtTo(i).Text = CStr(lngTo(i))
        Next
    End Sub

    Protected Function fncFrom(ByVal i As Integer) As Long
        Return CLng(Val(txtFrom(i).Text))
    End Function

    Protected Function fncTo(ByVal i As Integer) As Long
        Return CLng(Val(txtTo(i).Text))
    End Function

End Class
