Partial Public Class Tr

    ''' <summary>
    ''' Se contém SQL Express
    ''' </summary>
    Public Shared Function GetEhSQLExpress() As Boolean

        Return False

    End Function

End Class
