''' <summary>
''' The database the program works on: one open connection, shared by the data classes.
''' </summary>
Public Class clsCommDB
    Public mcnnMate As NpgsqlConnection
End Class
