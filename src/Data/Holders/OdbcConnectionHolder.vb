Imports System.Data.Odbc
Namespace Data.Holders
''' <summary>
''' Holds one ODBC connection and one transaction, both starting as Nothing.
''' </summary>
Public Class OdbcConnectionHolder

    Dim db_con As OdbcConnection = Nothing
    Dim db_tra As OdbcTransaction = Nothing

End Class
End Namespace
