Namespace Global.cntFkeyPanel

    ''' <summary>
    ''' The function-key panel: a message line and twelve buttons. Page 1 shows keys 1-12, page 2
    ''' (while Shift is held) keys 13-24. An enabled key, pressed or clicked, raises cntFkey_Down.
    ''' </summary>
    Public Class cntFkeyPanel
        Inherits UserControl

        ''' <summary>
        ''' Carries the key number, 1 to 24.
        ''' </summary>
        Public Event cntFkey_Down(ByVal e As Integer)
        ''' <summary>
        ''' True on mouse enter and False on leave, with the key number on the current page.
        ''' </summary>
        Public Event cntFkey_Mouse(ByVal e As Boolean, ByVal intI As Integer)

        ''' <summary>
        ''' These arrays run 0 to 24 and are indexed by key number; the buttons never use index 0.
        ''' </summary>
        Public mcntFPintF_FUNC(24) As Boolean
        Public mcntFPstrL_NAME(24) As String
        Public mcntFPstrB_NAME(24) As String
        Public mcntFPcolBColor(24) As Color
        Public mcntFPcolFColor(24) As Color
        Public mcntFPstrMsg As String = ""

        Private mintPage As Integer = 1
        ''' <summary>
        ''' Buttons 1 to 12 are used; element 0 stays empty.
        ''' </summary>
        Private mbtnKey(12) As Button
        Private mlblMsg As New Label

        Public Sub New()
            mlblMsg.SetBounds(4, 2, 1004, 24)
            mlblMsg.Font = New Font(Font.FontFamily, 12)
            Controls.Add(mlblMsg)
            For i As Integer = 1 To 12
                mbtnKey(i) = New Button
                ' Buttons are 80 pixels wide and placed every 84 pixels, so button 12 starts at x
                ' = 928.
                mbtnKey(i).SetBounds(4 + (i - 1) * 84, 28, 80, 68)
                mbtnKey(i).TabStop = False
                ' Tag holds the button's position, 1 to 12, which fncKey turns into a key number
                ' for the current page.
                mbtnKey(i).Tag = i
                AddHandler mbtnKey(i).Click, AddressOf subKey_Click
                AddHandler mbtnKey(i).MouseEnter, AddressOf subKey_MouseEnter
                AddHandler mbtnKey(i).MouseLeave, AddressOf subKey_MouseLeave
                Controls.Add(mbtnKey(i))
            Next
            ' A new panel starts with every key disabled until the caller fills the arrays and
            ' calls cntsubFP_Disp.
            mcntFP_Init()
        End Sub

        ''' <summary>
        ''' This resets the arrays only; the buttons and the message line keep what they show until
        ''' cntsubFP_Disp runs.
        ''' </summary>
        Public Sub mcntFP_Init()
            For i As Integer = 0 To 24
                mcntFPintF_FUNC(i) = False
                mcntFPstrL_NAME(i) = ""
                mcntFPstrB_NAME(i) = ""
                mcntFPcolBColor(i) = SystemColors.Control
                mcntFPcolFColor(i) = SystemColors.ControlText
            Next
            mcntFPstrMsg = ""
        End Sub

        ''' <summary>1: show keys 1-12, 2: show keys 13-24, 5: show the message line.</summary>
        Public Sub cntsubFP_Disp(ByVal intMode As Integer)
            ' Mode 5 refreshes the message line only and leaves the page unchanged.
            If intMode = 5 Then
                mlblMsg.Text = mcntFPstrMsg
                Return
            End If
            ' Any other mode becomes the page, and pages 1 and 2 map the buttons to keys 1-12 and
            ' 13-24.
            mintPage = intMode
            For i As Integer = 1 To 12
                Dim intKey As Integer = fncKey(i)
                mbtnKey(i).Text = mcntFPstrL_NAME(intKey) & vbCrLf & mcntFPstrB_NAME(intKey)
                mbtnKey(i).BackColor = mcntFPcolBColor(intKey)
                mbtnKey(i).ForeColor = mcntFPcolFColor(intKey)
                mbtnKey(i).Enabled = mcntFPintF_FUNC(intKey)
            Next
        End Sub

        ''' <summary>F-key n (1-24) was pressed: on page 2, F1-F12 stand for keys 13-24.</summary>
        Public Sub cntFkey_Down_Chk(ByVal intFkey As Integer)
            ' On page 2, F3 becomes key 15. Numbers above 12 are taken as they are on either page.
            Dim intKey As Integer = If(intFkey <= 12, fncKey(intFkey), intFkey)
            ' A disabled key raises nothing.
            If mcntFPintF_FUNC(intKey) Then RaiseEvent cntFkey_Down(intKey)
        End Sub

        Public Sub cntsubFP_Focus(ByVal intKey As Integer)
            ' Key 15 focuses button 3, the same button as key 3.
            mbtnKey((intKey - 1) Mod 12 + 1).Focus()
        End Sub

        Private Function fncKey(ByVal intButton As Integer) As Integer
            ' Button 3 on page 2 gives 3 + 12 = 15.
            Return intButton + (mintPage - 1) * 12
        End Function

        Private Sub subKey_Click(ByVal sender As Object, ByVal e As EventArgs)
            cntFkey_Down_Chk(CInt(DirectCast(sender, Button).Tag))
        End Sub

        Private Sub subKey_MouseEnter(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent cntFkey_Mouse(True, fncKey(CInt(DirectCast(sender, Button).Tag)))
        End Sub

        Private Sub subKey_MouseLeave(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent cntFkey_Mouse(False, fncKey(CInt(DirectCast(sender, Button).Tag)))
        End Sub

    End Class

End Namespace
