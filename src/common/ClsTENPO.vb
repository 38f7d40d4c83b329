Imports Npgsql

Namespace Global.common.ClsTENPO

    ''' <summary>The store master (table tenpo).</summary>
    Public Class mclsTENPO

        Public Structure Data
            Public mintKAISYA As Integer
            Public mintCD As Integer
            Public mstrNM As String
        End Structure

        Public mudtTENPO() As Data
        Private mobjDB As clsCommDB

        Public Sub New(ByVal objDB As clsCommDB)
            mobjDB = objDB
        End Sub

        ''' <summary>Reads the name of mudtTENPO(0)'s company and store; True when found.</summary>
        Public Function fnc店舗_get() As Boolean
            ' mudtTENPO must already hold element 0 with its company and store set, because this
            ' class never creates the array.
            Using cmd As NpgsqlCommand = mobjDB.fncCommand("SELECT nm FROM tenpo WHERE kaisya = @kaisya AND cd = @cd",
                                                           "kaisya", mudtTENPO(0).mintKAISYA, "cd", mudtTENPO(0).mintCD)
                Dim obj As Object = cmd.ExecuteScalar()
                ' With no row, ExecuteScalar gives Nothing, so the method returns False and mstrNM
                ' keeps its old value.
                If obj Is Nothing Then Return False
                mudtTENPO(0).mstrNM = CStr(obj)
                Return True
            End Using
        End Function

    End Class

End Namespace
