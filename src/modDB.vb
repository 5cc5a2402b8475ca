Imports System.Reflection

''' <summary>
''' SQL of the data classes, each value passed as a parameter @p0, @p1, ... in the order given.
''' A record's fields are named after its table's columns with a four-letter prefix: mintKAISYA is
''' the column KAISYA.
''' </summary>
Friend Module modDB

    Friend Function fncSQL_Command(ByVal cnn As NpgsqlConnection, ByVal strSQL As String,
                                   ByVal ParamArray objValues() As Object) As NpgsqlCommand
        Dim cmd As New NpgsqlCommand(strSQL, cnn)
        For i As Integer = 0 To objValues.Length - 1
            cmd.Parameters.AddWithValue("p" & i, If(objValues(i), ""))
        Next
        Return cmd
    End Function

    ''' <summary>True when the statement wrote a row; False, not a throw, when it failed.</summary>
    Friend Function fncSQL_Execute(ByVal cnn As NpgsqlConnection, ByVal strSQL As String,
                                   ByVal ParamArray objValues() As Object) As Boolean
        Try
            Using cmd As NpgsqlCommand = fncSQL_Command(cnn, strSQL, objValues)
                Return 0 < cmd.ExecuteNonQuery()
            End Using
        Catch ex As NpgsqlException
            Return False
        End Try
    End Function

    ''' <summary>Empties dtb and fills it with the rows of the query. Returns their count.</summary>
    Friend Function fncSQL_Fill(ByVal dtb As DataTable, ByVal cnn As NpgsqlConnection, ByVal strSQL As String,
                                ByVal ParamArray objValues() As Object) As Integer
        dtb.Clear()
        Using adp As New NpgsqlDataAdapter(fncSQL_Command(cnn, strSQL, objValues))
            Return adp.Fill(dtb)
        End Using
    End Function

    ''' <summary>
    ''' Loads the first row of the query into the record's fields. False when there is none.
    ''' </summary>
    Friend Function fncSQL_Record(Of T As Structure)(ByRef udtRecord As T, ByVal cnn As NpgsqlConnection, ByVal strSQL As String,
                                        ByVal ParamArray objValues() As Object) As Boolean
        Dim dtb As New DataTable
        If fncSQL_Fill(dtb, cnn, strSQL, objValues) = 0 Then Return False
        ' Boxed as ValueType, not Object, so that VB passes the box itself to SetValue, not a copy.
        Dim objRecord As ValueType = udtRecord
        For Each fld As FieldInfo In GetType(T).GetFields()
            fld.SetValue(objRecord, Convert.ChangeType(dtb.Rows(0)(fld.Name.Substring(4)), fld.FieldType))
        Next
        udtRecord = CType(objRecord, T)
        Return True
    End Function

    ''' <summary>Inserts the record into the table, every field into its column.</summary>
    Friend Function fncSQL_Insert(ByVal cnn As NpgsqlConnection, ByVal strTable As String, ByVal udtRecord As Object) As Boolean
        Dim flds() As FieldInfo = udtRecord.GetType().GetFields()
        Dim strSQL As String = "INSERT INTO " & strTable & " (" &
            String.Join(", ", flds.Select(Function(fld) fld.Name.Substring(4))) & ") VALUES (" &
            String.Join(", ", flds.Select(Function(fld, i) "@p" & i)) & ")"
        Return fncSQL_Execute(cnn, strSQL, flds.Select(Function(fld) fld.GetValue(udtRecord)).ToArray())
    End Function
End Module
