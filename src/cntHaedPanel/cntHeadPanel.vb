Namespace Global.cntHaedPanel

    ''' <summary>
    ''' The header: mcntHP_NAME 0 title, 1 system name, 2 version, 3/4 store caption and number,
    ''' 5/6 terminal caption and number, 7/8/9 operator caption, code and name.
    ''' </summary>
    Public Class cntHeadPanel
        Inherits UserControl

        Public mcntHP_NAME(9) As String
        Private mlblName(9) As Label

        Public Sub New()
            ' rect(i) places label i: title, system and version on the first row, the store and
            ' terminal pairs on the second, and the operator caption, code and name on the third.
            Dim rect() As Rectangle = {New Rectangle(4, 8, 500, 36), New Rectangle(520, 8, 300, 24), New Rectangle(830, 8, 178, 24),
                                       New Rectangle(520, 38, 80, 24), New Rectangle(600, 38, 70, 24),
                                       New Rectangle(680, 38, 80, 24), New Rectangle(760, 38, 70, 24),
                                       New Rectangle(520, 66, 80, 24), New Rectangle(600, 66, 70, 24), New Rectangle(680, 66, 328, 24)}
            For i As Integer = 0 To 9
                ' The title uses 20 point and the other labels 12.
                mlblName(i) = New Label With {.Bounds = rect(i), .Font = New Font(Font.FontFamily, If(i = 0, 20, 12))}
                Controls.Add(mlblName(i))
            Next
            BackColor = Color.SteelBlue
            ForeColor = Color.White
            mcntHP_Init()
        End Sub

        ''' <summary>
        ''' This clears the strings only; the labels keep their text until mcntHP_Disp runs.
        ''' </summary>
        Public Sub mcntHP_Init()
            For i As Integer = 0 To 9
                mcntHP_NAME(i) = ""
            Next
        End Sub

        ''' <summary>
        ''' Call this after setting mcntHP_NAME to copy all ten strings into their labels.
        ''' </summary>
        Public Sub mcntHP_Disp()
            For i As Integer = 0 To 9
                mlblName(i).Text = mcntHP_NAME(i)
            Next
        End Sub

    End Class

End Namespace
