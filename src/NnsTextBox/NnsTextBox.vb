Imports System.Text

Namespace Global.NnsTextBox

    ''' <summary>
    ''' The program's input field. Leaving it checks the text by NnsMode (before the form's own
    ''' LostFocus handlers run): a wrong value sets NnsErrValue and NnsErrValueSh, shows NnsMsg
    ''' and keeps the focus; a right value clears both and is shown in NnsFormat.
    ''' </summary>
    Public Class NnsTextBox
        Inherits TextBox

        Public Enum CHAR_MODE
            STANDARD
        End Enum

        Public Enum USE_MODE
            NANIMO
            NUMERIC
            DATEFORMAT
            TIME_HM
        End Enum

        ''' <summary>True while the last field checked holds a wrong value.</summary>
        Public Shared NnsErrValueSh As Boolean

        ''' <summary>
        ''' NnsMaxByte is counted in Shift_JIS bytes, where a half-width character counts one byte
        ''' and a full-width character two.
        ''' </summary>
        Private Shared ReadOnly mencSJIS As Encoding = Encoding.GetEncoding("Shift_JIS")

        Public Property NnsCharMode As CHAR_MODE
        Public Property NnsDecimal As Integer
        Public Property NnsDefault As String = ""
        Public Property NnsErrValue As Boolean
        ''' <summary>
        ''' When this is False, leaving the field skips the check, leaves NnsErrValue and
        ''' NnsErrValueSh as they are, and shows no message.
        ''' </summary>
        Public Property NnsExitCheck As Boolean = True
        Public Property NnsFormat As String = ""
        Public Property NnsMaxByte As Integer
        Public Property NnsMinValue As Decimal
        Public Property NnsMaxValue As Decimal
        Public Property NnsMode As USE_MODE
        Public Property NnsMsg As String = ""
        Public Property NnsNextFocus As Boolean = True
        Public Property NnsOnlyChar As String = ""
        Public Property NnsSelAll As Boolean = True
        Public Property Nnsﾏｲﾅｽ As Boolean

        ''' <summary>
        ''' True when strText suits NnsMode and NnsMaxByte; strValue then holds it as NnsFormat shows it.
        ''' </summary>
        Public Function fncCheck(ByVal strText As String, ByRef strValue As String) As Boolean
            ' dates and times are checked without their / and :
            Dim strDigits As String = strText
            If NnsMode = USE_MODE.DATEFORMAT Then strDigits = strText.Replace("/", "")
            If NnsMode = USE_MODE.TIME_HM Then strDigits = strText.Replace(":", "")
            strValue = strText
            ' The byte limit counts strDigits, so a date typed with slashes counts as its eight
            ' digits.
            If NnsMaxByte > 0 AndAlso mencSJIS.GetByteCount(strDigits) > NnsMaxByte Then Return False

            Dim decValue As Decimal
            Select Case NnsMode
                Case USE_MODE.NUMERIC
                    ' Only a leading sign is allowed, so "1.5" and "1,000" fail. NnsDecimal is not
                    ' consulted here.
                    If Not Decimal.TryParse(strText, Globalization.NumberStyles.AllowLeadingSign, Nothing, decValue) Then Return False
                    If decValue < 0 AndAlso Not Nnsﾏｲﾅｽ Then Return False
                    ' NnsMinValue and NnsMaxValue both default to 0, so a numeric field that sets
                    ' neither accepts only 0.
                    If decValue < NnsMinValue OrElse decValue > NnsMaxValue Then Return False
                    ' NnsOnlyChar is a comma list of the only allowed values, compared with
                    ' decValue as text, so "1,2,9" accepts 1, 2 and 9 only.
                    If NnsOnlyChar <> "" AndAlso Array.IndexOf(NnsOnlyChar.Split(","c), decValue.ToString()) < 0 Then Return False

                Case USE_MODE.DATEFORMAT
                    Dim dtm As Date
                    ' Exactly eight digits with no sign are required, and an all-zero value is let
                    ' through without a calendar check.
                    If strDigits.Length <> 8 OrElse Not Decimal.TryParse(strDigits, Globalization.NumberStyles.None, Nothing, decValue) Then Return False
                    ' 0000/00/00 stands for no date
                    If decValue <> 0 AndAlso Not Date.TryParseExact(strDigits, "yyyyMMdd", Nothing, Globalization.DateTimeStyles.None, dtm) Then Return False

                Case USE_MODE.TIME_HM
                    If Not Decimal.TryParse(strDigits, Globalization.NumberStyles.None, Nothing, decValue) Then Return False
                    ' "12:30" becomes 1230 and passes, while 2400 or 1260 fail. The length is not
                    ' checked, so "930" stands for 9:30.
                    If decValue > 2359 OrElse decValue Mod 100 >= 60 Then Return False

                Case Else
                    ' NANIMO passes any text within the byte limit and returns before NnsFormat is
                    ' applied.
                    Return True
            End Select

            ' The checked number is shown in NnsFormat, so a NUMERIC 1234 with "#,##0" becomes
            ' "1,234".
            If NnsFormat <> "" Then strValue = Format(decValue, NnsFormat)
            Return True
        End Function

        Protected Overrides Sub OnLostFocus(ByVal e As EventArgs)
            If NnsExitCheck Then
                Dim strValue As String = ""
                ' An empty field always counts as right and is left empty.
                If Text = "" OrElse fncCheck(Text, strValue) Then
                    NnsErrValue = False
                    If Text <> "" Then Text = strValue
                Else
                    NnsErrValue = True
                End If
                ' The shared copy lets the form's handlers see the last result without knowing
                ' which field was left.
                NnsErrValueSh = NnsErrValue
                If NnsErrValue Then
                    MsgBox(NnsMsg, MsgBoxStyle.OkOnly, "注意")
                    ' The focus is put back after the message, so the user cannot leave until the
                    ' value is corrected or emptied.
                    Focus()
                End If
            End If
            ' The base is called last so that the form's LostFocus handlers run after the check
            ' and see NnsErrValue already set.
            MyBase.OnLostFocus(e)
        End Sub

        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            If NnsSelAll Then SelectAll()
            MyBase.OnGotFocus(e)
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            If e.KeyCode = Keys.Enter AndAlso NnsNextFocus Then
                e.SuppressKeyPress = True
                ' Enter moves to the next tab stop forward, nested controls included, wrapping at
                ' the end. SuppressKeyPress keeps the key from reaching the text box.
                FindForm().SelectNextControl(Me, True, True, True, True)
            End If
            MyBase.OnKeyDown(e)
        End Sub

    End Class

End Namespace
