Imports System.Data.SqlClient

Partial Public Class Tr

    Public Shared Function GetDateNow() As String
        ' Formats today's date as two-digit day, two-digit month and four-digit year; the "/" in a
        ' custom format takes the current culture's date separator.
        Return Format(DateTime.Now, "dd/MM/yyyy")
    End Function

    Public Shared Function Format(data As DateTime, formato As String) As String
        Return data.ToString(formato)
    End Function


    Public Shared Function Format(data As String, formato As String) As String
        ' CDate parses the text with the current culture, and text it cannot parse throws
        ' InvalidCastException.
        Return CDate(data).ToString(formato)
    End Function

    ''' <summary>
    ''' An already open connection is reused as it is; otherwise a new connection is built from
    ''' connectionString and returned through ByRef, and any exception comes back as status False
    ''' with its message.
    ''' </summary>
    Public Shared Function AbreConexao(ByRef conexao As SqlConnection,
        ByVal connectionString As String) As ResultatoAbreConexao

        If conexao IsNot Nothing Then
            If conexao.State = ConnectionState.Open Then
                Dim resultadoConecta As ResultatoAbreConexao
                resultadoConecta.mensagem = ""
                Return New ResultatoAbreConexao With {.status = True}
            End If
        End If
        Try
            ' A connection that exists but is not open is replaced by a new object and is not
            ' reopened.
            conexao = New SqlConnection(connectionString)

            conexao.Open()
            Return New ResultatoAbreConexao With {.status = True}
        Catch ex As Exception
            Return New ResultatoAbreConexao With {.mensagem = ex.Message, .status = False}
        End Try

    End Function


End Class
