Imports System.Data.Odbc
Namespace Data.Holders
Public Class OdbcConnectionHolder

    ''' <summary>
    ''' Both fields start as Nothing, and Dim keeps them private here.
    ''' </summary>
    Dim db_con As OdbcConnection = Nothing
    Dim db_tra As OdbcTransaction = Nothing

End Class
End Namespace
