' Stand-in for the distributor's server (SOAP web service WebService1.asmx): answers the methods the
' program calls (shared/docs/servidor.md, "SOAP methods") from what the stand-in holds. The reply carries
' the unprefixed <Metodo>Result element the program looks for (ClassDados.GetConteudoFromSoapResultString);
' a refusal is a SOAP fault (HTTP 500), which the program takes as a failed call. Orders, usage counters
' and viewed-items history are kept as files under pastaRecebidos.
Public Class MetodosSoap

    Private Const NamespaceSoap As String = "http://schemas.xmlsoap.org/soap/envelope/"
    Private ReadOnly m_Servidor As ServidorHttp
    Private ReadOnly m_PastaRecebidos As String
    Private Shared ReadOnly TravaArquivos As New Object
    Private Shared ReadOnly RecursosDoPrograma As New Resources.ResourceManager("CatalogoPecas.Resources", GetType(Tr).Assembly)

    Private Class FalhaSoap
        Inherits Exception
        Public Sub New(mensagem As String)
            MyBase.New(mensagem)
        End Sub
    End Class

    Public Sub New(servidor As ServidorHttp, pastaRecebidos As String)
        m_Servidor = servidor
        m_PastaRecebidos = pastaRecebidos
    End Sub

    ''' <summary>A string resource of the program (the values it sends: SenhaMestre, Token).</summary>
    Public Shared Function RecursoDoPrograma(nome As String) As String
        Return RecursosDoPrograma.GetString(nome)
    End Function

    Public Function Executa(envelope As String, ByRef status As Integer) As String
        Dim nomeMetodo As String = "Desconhecido"
        Try
            Dim documento As New XmlDocument With {.XmlResolver = Nothing}
            documento.LoadXml(envelope)
            Dim corpo As XmlNode = documento.GetElementsByTagName("Body", NamespaceSoap).Item(0)
            Dim metodo As XmlElement = Nothing
            If corpo IsNot Nothing Then
                For Each filho As XmlNode In corpo.ChildNodes
                    If TypeOf filho Is XmlElement Then
                        metodo = DirectCast(filho, XmlElement)
                        Exit For
                    End If
                Next
            End If
            If metodo Is Nothing Then Throw New FalhaSoap("Envelope sem metodo")
            nomeMetodo = metodo.LocalName
            Dim parametros As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each filho As XmlNode In metodo.ChildNodes
                If TypeOf filho Is XmlElement Then parametros(filho.LocalName) = filho.InnerText
            Next
            Dim resultado As String = ExecutaMetodo(nomeMetodo, parametros)
            status = 200
            Return "<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:soap=""" & NamespaceSoap & """ xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema""><soap:Body>" &
                   "<" & nomeMetodo & "Response xmlns=""http://www.dordetec.com.br/""><" & nomeMetodo & "Result>" & Security.SecurityElement.Escape(resultado) &
                   "</" & nomeMetodo & "Result></" & nomeMetodo & "Response></soap:Body></soap:Envelope>"
        Catch ex As Exception
            ServidorHttp.Registra("SOAP " & nomeMetodo & " recusado: " & ex.Message)
            status = 500
            Return "<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:soap=""" & NamespaceSoap & """><soap:Body><soap:Fault><faultcode>soap:" &
                   If(TypeOf ex Is FalhaSoap, "Client", "Server") & "</faultcode><faultstring>" & Security.SecurityElement.Escape(ex.Message) & "</faultstring></soap:Fault></soap:Body></soap:Envelope>"
        End Try
    End Function

    Private Function ExecutaMetodo(metodo As String, p As Dictionary(Of String, String)) As String
        Select Case metodo
            Case "HelloWorld"
                Return "Hello World"

            Case "ValidaLoginCatalogo"
                ConfereMestre(Parametro(p, "pin"))
                Dim resultado As String = SituacaoCliente(EmpresaDoId(Parametro(p, "idEmpresa")), Parametro(p, "codigoCliente"), Tr.ToUpper(Parametro(p, "senha")))
                ServidorHttp.Registra("login " & Parametro(p, "idEmpresa") & "/" & Parametro(p, "codigoCliente") & ": " & resultado)
                Return resultado

            Case "SalvaClienteCatalogoEletronicoNew"
                ConfereMestre(Parametro(p, "mestre"))
                AcrescentaRecebido("contador", EmpresaDoId(Parametro(p, "idEmpresa")) & ".txt",
                                   String.Join(";", {Date.Now.ToString("yyyy-MM-dd HH:mm:ss"), Parametro(p, "codigoCliente"), Parametro(p, "serial"),
                                                     Parametro(p, "nomeComputador"), Parametro(p, "versao"), Parametro(p, "cta"), Parametro(p, "consultas")}))
                Return "OK"

            Case "SalvaHistoricoCatalogoEletronico"
                ConfereMestre(Parametro(p, "mestre"))
                GuardaRecebido("historico", EmpresaDoId(Parametro(p, "idEmpresa")) & "_" & Parametro(p, "codigoCliente"), Parametro(p, "streamHistorico"))
                Return "True"

            Case "EnviaPedidoCatalogoEletronico"
                ConfereMestre(Parametro(p, "pin"))
                Return GuardaPedido(p, "empresa", Parametro(p, "streamPedido"))

            Case "EnviaPedidoCatalogoEletronicoDiretoParaRepresentante"
                ConfereMestre(Parametro(p, "pin"))
                Dim grupo As String = ConteudoGrupo(EmpresaDoId(Parametro(p, "idEmpresa")))
                Dim secoes As String() = Tr.Split(grupo, "<REPRESENTANTES>")
                Dim representantes As String = If(secoes.Length > 1, Tr.Split(secoes(1), "<CLIENTES>")(0), "")
                If Not ("<L>" & representantes).Contains("<L>" & Parametro(p, "numeroRepresentante") & "<;>") Then Throw New FalhaSoap("Representante " & Parametro(p, "numeroRepresentante") & " nao cadastrado")
                ' The representative's order comes as Base64 of the gzip'ed UTF-8 stream.
                Return GuardaPedido(p, "representante_" & Parametro(p, "numeroRepresentante"), Tr.Unzip(Convert.FromBase64String(Parametro(p, "streamPedido").Trim())))

            Case "Catalogo_GetConteudo"
                ConfereMestre(Parametro(p, "pin"))
                Return Encoding.UTF8.GetString(ArquivoDoLink(Parametro(p, "link")))

            Case "Catalogo_GetConteudoCompactaBase64"
                ConfereMestre(Parametro(p, "pin"))
                Return Convert.ToBase64String(Tr.Zip(ArquivoDoLink(Parametro(p, "link"))))
        End Select
        Throw New FalhaSoap("Metodo " & metodo & " nao disponivel")
    End Function

    Private Shared Function Parametro(p As Dictionary(Of String, String), nome As String) As String
        Dim valor As String = ""
        If p.TryGetValue(nome, valor) Then Return valor
        Return ""
    End Function

    Private Shared Sub ConfereMestre(valor As String)
        If valor <> RecursoDoPrograma("SenhaMestre") Then Throw New FalhaSoap("Acesso negado")
    End Sub

    ''' <summary>The distributor folder of an idEmpresa (ID_EMPRESA, its database name, or "MOVEL_" + that).</summary>
    Private Shared Function EmpresaDoId(idEmpresa As String) As String
        Dim id As String = Tr.ToUpper(idEmpresa.Trim())
        If id.StartsWith("MOVEL_") Then id = id.Substring("MOVEL_".Length)
        Return Tr.ToUpper(ClassDados.GetPastaClienteCatalogo(id))
    End Function

    Private Function ConteudoGrupo(empresa As String) As String
        Dim grupo As String = Nothing
        If Not m_Servidor.PublicacaoAtual().ConteudoGrupo.TryGetValue(empresa, grupo) Then Throw New FalhaSoap("Empresa " & empresa & " nao cadastrada")
        Return grupo
    End Function

    ''' <summary>
    ''' "OK" for an active client with that password; otherwise why not. The same entries the program
    ''' reads: &lt;C&gt;cod&lt;P&gt;SENHA for active clients, &lt;C&gt;Xcod&lt;P&gt; for inactive ones.
    ''' </summary>
    Private Function SituacaoCliente(empresa As String, codigo As String, senha As String) As String
        Dim partes As String() = Tr.Split(ConteudoGrupo(empresa), "<CLIENTES>")
        Dim clientes As String = If(partes.Length > 1, partes(1), "")
        If Not Tr.TemSomenteNumeros(codigo) OrElse codigo = "" Then Return "CLIENTE NAO CADASTRADO"
        If Not String.IsNullOrEmpty(senha) AndAlso clientes.Contains("<C>" & codigo & "<P>" & senha & "<") Then Return "OK"
        If clientes.Contains("<C>X" & codigo & "<P>") Then Return "CLIENTE " & codigo & " INATIVO"
        If clientes.Contains("<C>" & codigo & "<P>") Then Return "SENHA INVALIDA"
        Return "CLIENTE " & codigo & " NAO CADASTRADO"
    End Function

    Private Function GuardaPedido(p As Dictionary(Of String, String), destino As String, stream As String) As String
        Dim empresa As String = EmpresaDoId(Parametro(p, "idEmpresa"))
        Dim codigo As String = Parametro(p, "codigoCliente")
        Dim grupo As String = ConteudoGrupo(empresa)
        If Not grupo.Contains("<C>" & codigo & "<P>") AndAlso Not grupo.Contains("<C>X" & codigo & "<P>") Then Throw New FalhaSoap("Cliente " & codigo & " nao cadastrado")
        If Not stream.Contains("<PEDIDO!>") Then Throw New FalhaSoap("Pedido sem cabecalho")
        Dim texto As New StringBuilder
        For Each nome As String In {"idEmpresa", "codigoCliente", "siglaFilial", "numeroRepresentante", "chavePedido", "versao"}
            If p.ContainsKey(nome) Then texto.Append(nome).Append("=").Append(p(nome)).Append(vbLf)
        Next
        texto.Append("destino=").Append(destino).Append(vbLf).Append("streamPedido=").Append(stream).Append(vbLf)
        Dim arquivo As String = GuardaRecebido(Path.Combine("pedidos", empresa), codigo & "_" & Parametro(p, "chavePedido") & "_" & destino, texto.ToString())
        ServidorHttp.Registra("pedido " & Parametro(p, "chavePedido") & " do cliente " & codigo & " (" & destino & ") guardado em " & arquivo)
        Return "OK"
    End Function

    Private Function ArquivoDoLink(link As String) As Byte()
        Dim dados As Byte() = m_Servidor.ObtemArquivo(link.Trim())
        If dados Is Nothing Then Throw New FalhaSoap("Arquivo nao encontrado: " & link)
        Return dados
    End Function

    ''' <summary>Writes what was received as a new file pastaRecebidos/pasta/yyyyMMdd_HHmmss_fff_nome.txt.</summary>
    Public Function GuardaRecebido(pasta As String, nome As String, conteudo As String) As String
        SyncLock TravaArquivos
            Dim destino As String = Path.Combine(m_PastaRecebidos, pasta)
            Directory.CreateDirectory(destino)
            Dim arquivo As String = Path.Combine(destino, Date.Now.ToString("yyyyMMdd_HHmmss_fff") & "_" & NomeSeguro(nome) & ".txt")
            File.WriteAllText(arquivo, conteudo, New UTF8Encoding(False))
            Return arquivo
        End SyncLock
    End Function

    Private Sub AcrescentaRecebido(pasta As String, nome As String, linha As String)
        SyncLock TravaArquivos
            Dim destino As String = Path.Combine(m_PastaRecebidos, pasta)
            Directory.CreateDirectory(destino)
            File.AppendAllText(Path.Combine(destino, NomeSeguro(nome)), linha & vbLf, New UTF8Encoding(False))
        End SyncLock
    End Sub

    Private Shared Function NomeSeguro(nome As String) As String
        For Each caractere As Char In Path.GetInvalidFileNameChars()
            nome = nome.Replace(caractere, "_"c)
        Next
        Return nome
    End Function

End Class
