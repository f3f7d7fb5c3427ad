' Stand-in for the distributor's server, check mode: reads the files installed in the program folder back
' with the program's own reader (ClassDados.ObtemConteudoArquivoMultiVersao) and item parser
' (CatalogoClass.GetInformacoesStruct), and compares their MD5 with what the server publishes.
Public Class Conferencia

    Public Shared Function Confere(pastaPrograma As String, publicacao As Publicacao, empresa As String) As Boolean
        Dim ok As Boolean = True
        Dim catalogo As New CatalogoClass
        Dim sigla As String = publicacao.SiglaMatriz(empresa)
        Dim raiz As String = "catalogo/" & empresa & "/"

        Dim grupo As String = Le(pastaPrograma, "CatalogoGrupo2.dll", publicacao, raiz & "CatalogoGrupo2.dll", ok)
        Dim info As String() = Tr.Split(grupo, "<INFO>" & Environment.NewLine)
        Confirma(info.Length = 2, "grupos: linha <INFO> seguida de quebra de linha", ok)
        Confirma(grupo.Contains("<FIM>"), "grupos: contem <FIM>", ok)
        Confirma(Tr.Zip(File.ReadAllBytes(Path.Combine(pastaPrograma, "CatalogoGrupo2.dll"))).Length >= 2000, "grupos: compactado com 2000 bytes ou mais", ok)
        If info.Length = 2 Then
            Confirma(catalogo.GetConteudoXML("<ID_CLI>", info(1)) = empresa, "grupos: <ID_CLI> = " & empresa, ok)
            Confirma(catalogo.GetConteudoXML("<SIGLA_MATRIZ>", info(1)) = sigla, "grupos: <SIGLA_MATRIZ> = " & sigla, ok)
        End If
        Dim clientes As String() = Tr.Split(grupo, "<CLIENTES>" & Environment.NewLine)
        Confirma(clientes.Length = 2, "grupos: secao <CLIENTES> seguida de quebra de linha", ok)
        If clientes.Length = 2 Then
            For Each entrada As String In Tr.Split(clientes(1), "<C>")
                If Not entrada.Contains("<P>") Then Continue For
                Dim codigo As String = entrada.Substring(0, entrada.IndexOf("<P>", StringComparison.Ordinal)).TrimStart("X"c)
                Console.WriteLine("  cliente " & entrada.Substring(0, entrada.IndexOf("<UF>", StringComparison.Ordinal)) & " filial=" & catalogo.GetSiglaFilialCliente(grupo, CInt(codigo)))
            Next
        End If

        Dim itens As String = Le(pastaPrograma, "Catalogo2.dll", publicacao, raiz & sigla & "/Catalogo2.dll", ok)
        Dim linhas As String() = Tr.Split(itens, Environment.NewLine)
        Dim validos As Integer = 0
        For Each linha As String In linhas
            If catalogo.GetInformacoesStruct(linha).Pesquisa IsNot Nothing Then validos += 1
        Next
        Confirma(validos >= 30 AndAlso validos = linhas.Length - 1, "itens: " & validos & " linhas validas de " & linhas.Length & " (a ultima vazia)", ok)
        Confirma(linhas(linhas.Length - 1) = "", "itens: ultima linha vazia (ConsisteLastRecord)", ok)

        Dim saldos As String = Le(pastaPrograma, "CatalogoSaldo.dll", publicacao, raiz & sigla & "/CatalogoSaldo.dll", ok)
        Confirma(Tr.Split(saldos, vbCrLf).Length >= validos, "saldos: " & Tr.Split(saldos, vbCrLf).Length - 1 & " linhas cod;saldo separadas por CRLF", ok)
        Confirma(File.GetLastWriteTime(Path.Combine(pastaPrograma, "CatalogoSaldo.dll")) > File.GetLastWriteTime(Path.Combine(pastaPrograma, "Catalogo2.dll")), "saldos: mais recente que os itens", ok)

        Console.WriteLine(If(ok, "CONFERIDO", "FALHOU"))
        Return ok
    End Function

    Private Shared Function Le(pastaPrograma As String, nome As String, publicacao As Publicacao, md5Publicado As String, ByRef ok As Boolean) As String
        Dim arquivo As String = Path.Combine(pastaPrograma, nome)
        If Not File.Exists(arquivo) Then
            Confirma(False, nome & ": existe", ok)
            Return ""
        End If
        Dim md5 As Byte() = Nothing
        publicacao.Arquivos.TryGetValue(md5Publicado, md5)
        Confirma(md5 IsNot Nothing AndAlso Tr.GeraHashMD5_Arquivo(arquivo) = Encoding.ASCII.GetString(md5), nome & ": MD5 local = " & md5Publicado, ok)
        Dim conteudo As String = ClassDados.ObtemConteudoArquivoMultiVersao(arquivo)
        Confirma(Not String.IsNullOrEmpty(conteudo), nome & ": decifrado (" & conteudo.Length & " caracteres)", ok)
        Return conteudo
    End Function

    Private Shared Sub Confirma(condicao As Boolean, descricao As String, ByRef ok As Boolean)
        Console.WriteLine(If(condicao, "  ok    ", "  FALHA ") & descricao)
        If Not condicao Then ok = False
    End Sub

End Class
