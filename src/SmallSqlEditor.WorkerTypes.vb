Partial Public Class SmallSqlEditor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Argument of bgwSQL and bgwSQL2: the statement, the table name the result is stored under and
    ''' the connection it runs on.
    ''' </summary>
    Private Structure BGW_SQL
        Public tConnection As DB_Connection
        Public sSQL As String
        Public sTableName As String
    End Structure

    ''' <summary>
    ''' Result of bgwSQL and bgwSQL2: the rows touched by the statement and its error text ("" = OK).
    ''' </summary>
    Private Structure BGW_SQL_Return
        Public nRows As Integer
        Public sError As String
    End Structure

End Class
