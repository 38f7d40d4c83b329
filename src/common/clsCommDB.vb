Imports Npgsql

Namespace Global.common

    ''' <summary>
    ''' The database connection opened at start from the settings, shared by the master classes,
    ''' and the message master.
    ''' </summary>
    Public Class clsCommDB

        Public mConn As NpgsqlConnection
        Public mstrMsg_1 As String

        Public Sub New(ByVal strConnect As String)
            mConn = New NpgsqlConnection(strConnect)
            mConn.Open()
        End Sub

        ''' <summary>A command on the open connection; objParams holds name, value, name, value, ...</summary>
        Public Function fncCommand(ByVal strSQL As String, ByVal ParamArray objParams() As Object) As NpgsqlCommand
            Dim cmd As New NpgsqlCommand(strSQL, mConn)
            For i As Integer = 0 To objParams.Length - 1 Step 2
                cmd.Parameters.AddWithValue(CStr(objParams(i)), objParams(i + 1))
            Next
            Return cmd
        End Function

        ''' <summary>Reads message major/minor into mstrMsg_1; True when found.</summary>
        Public Function FncGET_MSG(ByVal intMajor As Integer, ByVal intMinor As Integer) As Boolean
            Using cmd As NpgsqlCommand = fncCommand("SELECT msg FROM msg WHERE major = @major AND minor = @minor",
                                                    "major", intMajor, "minor", intMinor)
                Dim obj As Object = cmd.ExecuteScalar()
                If obj Is Nothing Then Return False
                mstrMsg_1 = CStr(obj)
                Return True
            End Using
        End Function

    End Class

End Namespace
