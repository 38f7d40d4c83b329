Imports System.Reflection
Imports Npgsql

Namespace Global.common.ClsREGMF

    ''' <summary>
    ''' The register send/receive master (table regmf), keyed by company, store and register
    ''' number. Each field of Data is the column of its name without the type prefix
    ''' (mintOPEN_SW is open_sw); the writing operator goes to column tanto.
    ''' </summary>
    Public Class mclsREGMF

        ''' <summary>
        ''' The field order is the column order of every statement and the reader index in
        ''' fncレジ集配信_get.
        ''' </summary>
        Public Structure Data
            Public mintKAISYA As Integer
            Public mintTENPO As Integer
            Public mintCD As Integer
            Public mstrNM As String
            Public mintOPEN_SW As Integer
            Public mstrPC_IP As String
            Public mstrTANMATU As String
            Public mstrJYUSIN_DIR As String
            Public mintRECVDATE As Integer
            Public mintRECVTIME As Integer
            Public mintRECV As Integer
            Public mintRECV_CNT As Integer
            Public mintEODDATE As Integer
            Public mintEODTIME As Integer
            Public mintEOD As Integer
            Public mintEOD_CNT As Integer
            Public mintSEND_SW As Integer
            Public mstrSOSIN_DIR As String
            Public mintSENDDATE As Integer
            Public mintSENDTIME As Integer
            Public mintSEND As Integer
            Public mintSEND_CNT As Integer
            Public mintTNMTNO As Integer
            Public mstrPGMID As String
        End Structure

        ''' <summary>
        ''' Every method works on element 0 only; subレジ集配信_Clear_All creates that element, so it
        ''' must run before the others.
        ''' </summary>
        Public mudtREGMF() As Data
        Public mbln有効(50) As Boolean
        Public mlngTANTO As Long
        Private mobjDB As clsCommDB

        Private Shared ReadOnly mfldData() As FieldInfo = GetType(Data).GetFields()
        ''' <summary>
        ''' Dropping the first four characters removes the "mint" or "mstr" prefix, so mintOPEN_SW
        ''' gives open_sw and mstrPC_IP gives pc_ip.
        ''' </summary>
        Private Shared ReadOnly mstrColumn() As String = mfldData.Select(Function(f) f.Name.Substring(4).ToLower()).ToArray()
        Private Shared ReadOnly mstrColumns As String = String.Join(", ", mstrColumn)
        ''' <summary>
        ''' The key values come from the parameters of the same names added by fncCommand, so the
        ''' key is that of mudtREGMF(0).
        ''' </summary>
        Private Const KEY_WHERE As String = " WHERE kaisya = @kaisya AND tenpo = @tenpo AND cd = @cd"

        Public Sub New(ByVal objDB As clsCommDB)
            mobjDB = objDB
        End Sub

        ''' <summary>A command with every field of mudtREGMF(0) and the operator as parameters.</summary>
        Private Function fncCommand(ByVal strSQL As String) As NpgsqlCommand
            ' The command gets the tanto parameter first, then one parameter per field named after
            ' its column; each statement uses only the names it mentions.
            Dim cmd As NpgsqlCommand = mobjDB.fncCommand(strSQL, "tanto", mlngTANTO)
            For i As Integer = 0 To mfldData.Length - 1
                ' A string field left as Nothing is sent as an empty string.
                cmd.Parameters.AddWithValue(mstrColumn(i), If(mfldData(i).GetValue(mudtREGMF(0)), CObj("")))
            Next
            Return cmd
        End Function

        ''' <summary>Reads the row of mudtREGMF(0)'s key into mudtREGMF(0); True when found.</summary>
        Public Function fncレジ集配信_get() As Boolean
            Using cmd As NpgsqlCommand = fncCommand("SELECT " & mstrColumns & " FROM regmf" & KEY_WHERE)
                Using rdr As NpgsqlDataReader = cmd.ExecuteReader()
                    If Not rdr.Read() Then Return False
                    ' The row is boxed so that SetValue changes this copy; setting fields on the
                    ' array element directly would change only a temporary copy. The box is then
                    ' copied back.
                    Dim objRow As ValueType = mudtREGMF(0)
                    For i As Integer = 0 To mfldData.Length - 1
                        ' Reader column i belongs to field i because the SELECT lists mstrColumns
                        ' in field order; each database value must fit its field's type, or
                        ' SetValue throws.
                        mfldData(i).SetValue(objRow, rdr.GetValue(i))
                    Next
                    mudtREGMF(0) = CType(objRow, Data)
                    Return True
                End Using
            End Using
        End Function

        Public Function fncレジ集配信_新規() As Boolean
            Using cmd As NpgsqlCommand = fncCommand("INSERT INTO regmf (" & mstrColumns & ", tanto) VALUES (@" &
                                                    String.Join(", @", mstrColumn) & ", @tanto)")
                ' True only when exactly one row was inserted; the same check holds for the update
                ' and the delete.
                Return cmd.ExecuteNonQuery() = 1
            End Using
        End Function

        Public Function fncレジ集配信_変更() As Boolean
            Dim strSet As String = String.Join(", ", mstrColumn.Select(Function(c) c & " = @" & c))
            ' Every column is set, the key columns to their own values, and tanto is set to the
            ' writing operator.
            Using cmd As NpgsqlCommand = fncCommand("UPDATE regmf SET " & strSet & ", tanto = @tanto" & KEY_WHERE)
                Return cmd.ExecuteNonQuery() = 1
            End Using
        End Function

        Public Function fncレジ集配信_削除() As Boolean
            Using cmd As NpgsqlCommand = fncCommand("DELETE FROM regmf" & KEY_WHERE)
                Return cmd.ExecuteNonQuery() = 1
            End Using
        End Function

        ''' <summary>Leaves one empty entry: texts "", numbers 0.</summary>
        Public Sub subレジ集配信_Clear_All()
            ' ReDim without Preserve drops earlier entries and leaves one with numbers at 0 and
            ' strings at Nothing, which the loop turns into "".
            ReDim mudtREGMF(0)
            Dim objRow As ValueType = mudtREGMF(0)
            For Each fld As FieldInfo In mfldData
                If fld.FieldType Is GetType(String) Then fld.SetValue(objRow, "")
            Next
            mudtREGMF(0) = CType(objRow, Data)
        End Sub

    End Class

End Namespace
