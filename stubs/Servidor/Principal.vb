' Stand-in for the distributor's catalogue server, which is not to be had (console program):
'   Servidor.exe publicar <pastaDoPrograma> [pastaDados] [empresa]  installs the sample catalogue in the program folder
'   Servidor.exe servir <porta> [pastaDados] [pastaRecebidos]        serves the catalogue on 127.0.0.1:<porta>
' pastaDados defaults to stubs/dados, pastaRecebidos (orders, counters, history received) to stubs/recebidos.
' The program reaches the server through http_proxy=http://127.0.0.1:<porta>.
Module Principal

    Function Main(args As String()) As Integer
        Dim modo As String = If(args.Length > 0, args(0).ToLowerInvariant(), "")
        Try
            Select Case modo
                Case "publicar"
                    If args.Length < 2 Then Return Uso()
                    Dim pastaPrograma As String = Path.GetFullPath(args(1))
                    Dim publicacao As New Publicacao(PastaDados(args, 2))
                    MostraAvisos(publicacao)
                    Dim empresa As String = If(args.Length > 3, args(3).ToUpperInvariant(), publicacao.ConteudoGrupo.Keys.First())
                    For Each instalado As String In publicacao.Instala(pastaPrograma, empresa)
                        Console.WriteLine("instalado " & instalado)
                    Next
                    Return 0
                Case "servir"
                    If args.Length < 2 Then Return Uso()
                    Dim pastaDadosServidor As String = PastaDados(args, 2)
                    Dim pastaRecebidos As String = If(args.Length > 3, Path.GetFullPath(args(3)), Path.GetFullPath(Path.Combine(pastaDadosServidor, "..", "recebidos")))
                    Dim servidor As New ServidorHttp(Integer.Parse(args(1)), pastaDadosServidor, pastaRecebidos)
                    servidor.Executa()
                    Return 0
            End Select
        Catch ex As Exception
            Console.Error.WriteLine("ERRO: " & ex.ToString())
            Return 2
        End Try
        Return Uso()
    End Function

    Private Function PastaDados(args As String(), indice As Integer) As String
        If args.Length > indice Then Return Path.GetFullPath(args(indice))
        ' stubs/Servidor/bin/<Configuration>/net48/ -> stubs/dados
        Return Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "dados"))
    End Function

    Private Sub MostraAvisos(publicacao As Publicacao)
        For Each aviso As String In publicacao.Avisos
            Console.Error.WriteLine("AVISO: " & aviso)
        Next
    End Sub

    Private Function Uso() As Integer
        Console.Error.WriteLine("uso: Servidor.exe publicar <pastaDoPrograma> [pastaDados] [empresa]")
        Console.Error.WriteLine("     Servidor.exe servir <porta> [pastaDados] [pastaRecebidos]")
        Return 1
    End Function

End Module
