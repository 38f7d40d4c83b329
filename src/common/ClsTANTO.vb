Imports Npgsql

Namespace Global.common

    ''' <summary>The operator master (table tanto).</summary>
    Public Class ClsTANTO

        Public mintKAISYA As Integer
        Public mlngCD As Long
        Public mstrTANTO_Name As String
        Public mintLevel As Integer
        Public mintPassWord As Integer
        Private mobjDB As clsCommDB

        Public Sub New(ByVal objDB As clsCommDB)
            mobjDB = objDB
        End Sub

        ''' <summary>Reads operator mlngCD of company mintKAISYA: name, level and password; True when found.</summary>
        Public Function fncTANTO_Check() As Boolean
            ' The caller sets mintKAISYA and mlngCD first. When no row is found, the name, level
            ' and password keep their previous values.
            Using cmd As NpgsqlCommand = mobjDB.fncCommand("SELECT nm, level, password FROM tanto WHERE kaisya = @kaisya AND cd = @cd",
                                                           "kaisya", mintKAISYA, "cd", mlngCD)
                Using rdr As NpgsqlDataReader = cmd.ExecuteReader()
                    If Not rdr.Read() Then Return False
                    ' GetString and GetInt32 need non-null values in the nm, level and password
                    ' columns.
                    mstrTANTO_Name = rdr.GetString(0)
                    mintLevel = rdr.GetInt32(1)
                    mintPassWord = rdr.GetInt32(2)
                    Return True
                End Using
            End Using
        End Function

    End Class

End Namespace
