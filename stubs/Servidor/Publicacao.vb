' Stand-in for the distributor's server: builds the files the server publishes (and an installer puts in
' the program folder) from the plain sources of stubs/dados, with the program's own functions
' (Tr.CriptografaComoByte with Tr.GetAESPwd2, Tr.GeraHashMD5, Tr.Zip, Tr.CompactaBase64), so both sides
' agree by construction. Each data file <nome> is published as <nome>.doc (the data) and <nome>.dll (its
' MD5), under the paths the program asks for (shared/docs/servidor.md, "Files").
Public Class Publicacao

    Public ReadOnly PastaDados As String
    ''' <summary>Path after the host ("catalogo/VALVAFEN/MTZ/Catalogo2.doc") -> bytes served.</summary>
    Public ReadOnly Arquivos As New Dictionary(Of String, Byte())(StringComparer.OrdinalIgnoreCase)
    ''' <summary>Distributor -> plain text of its group file (clients, representatives).</summary>
    Public ReadOnly ConteudoGrupo As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    ''' <summary>"VALVAFEN/101/1" -> plain image file of item 101, picture 1.</summary>
    Public ReadOnly Imagens As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Public ReadOnly Avisos As New List(Of String)

    ' From the first of these tags on, the group file is written one line per section (rows split on <L>).
    Private Shared ReadOnly TagsSecao As String() = {"<LINHAS>", "<REPRESENTANTES>", "<CLIENTES>", "<TELEVENDAS>", "<TITULOS>", "<DESTAQUE>", "<CLUSTER>", "<FIM>"}
    Private Shared ReadOnly TagsArquivo As String() = {"<LOGO>", "<BANNER>", "<ICONE>"}
    Private Const PastaVersao As String = "Update"
    Private Const CamposBoleto As Integer = 36

    Public Sub New(pastaDados As String)
        Me.PastaDados = pastaDados
        For Each pastaEmpresa As String In Directory.GetDirectories(pastaDados)
            Dim empresa As String = Path.GetFileName(pastaEmpresa)
            If empresa.Equals(PastaVersao, StringComparison.OrdinalIgnoreCase) Then Continue For
            If Not File.Exists(Path.Combine(pastaEmpresa, "grupos.txt")) Then Continue For
            PublicaEmpresa(empresa.ToUpperInvariant(), pastaEmpresa)
        Next
        PublicaVersao(Path.Combine(pastaDados, PastaVersao, "CatalogoPecas.exe"))
    End Sub

    ''' <summary>
    ''' The sources of the distributor: grupos.txt, one folder per branch (itens.txt, saldos.txt,
    ''' filial.txt, Files/&lt;cliente&gt;.txt) and imagens/ (&lt;codigo&gt;_&lt;n&gt;.png|jpg item photos, REPR&lt;n&gt; photos).
    ''' </summary>
    Private Sub PublicaEmpresa(empresa As String, pastaEmpresa As String)
        Dim raiz As String = "catalogo/" & empresa & "/"
        Dim grupo As String = MontaArquivoGrupo(LeFonte(Path.Combine(pastaEmpresa, "grupos.txt")), pastaEmpresa)
        ConteudoGrupo(empresa) = grupo
        AdicionaDados(raiz & "CatalogoGrupo2", Criptografa(grupo))

        Dim grupoDoItem As New Dictionary(Of String, String)
        For Each pastaFilial As String In Directory.GetDirectories(pastaEmpresa)
            Dim sigla As String = Path.GetFileName(pastaFilial)
            If sigla.Equals("imagens", StringComparison.OrdinalIgnoreCase) Then Continue For
            Dim fonteItens As String = Path.Combine(pastaFilial, "itens.txt")
            If File.Exists(fonteItens) Then
                Dim linhas As List(Of String) = LinhasFonte(LeFonte(fonteItens))
                For Each linha As String In linhas
                    Dim campos As String() = Tr.Split(linha, "<;>")
                    If campos.Length < 30 Then Avisos.Add(sigla & "/itens.txt: linha com " & campos.Length & " campos: " & linha)
                    If campos.Length > 1 AndAlso Not grupoDoItem.ContainsKey(campos(1)) Then grupoDoItem.Add(campos(1), campos(0))
                Next
                ' One item per line, LF (the program splits on Environment.NewLine); the empty last
                ' line is what ConsisteLastRecord accepts.
                AdicionaDados(raiz & sigla & "/Catalogo2", Criptografa(String.Join(vbLf, linhas) & vbLf))
            End If
            Dim fonteSaldos As String = Path.Combine(pastaFilial, "saldos.txt")
            If File.Exists(fonteSaldos) Then
                ' CarregaSaldosEmMemoria splits the stock file on vbCrLf.
                AdicionaDados(raiz & sigla & "/CatalogoSaldo", Criptografa(String.Join(vbCrLf, LinhasFonte(LeFonte(fonteSaldos))) & vbCrLf))
            End If
            Dim fonteFilial As String = Path.Combine(pastaFilial, "filial.txt")
            If File.Exists(fonteFilial) Then
                AdicionaDados(raiz & sigla & "/CatalogoFilial2", Criptografa(MontaArquivoGrupo(LeFonte(fonteFilial), pastaEmpresa)))
            End If
            ' Per-client prices (used when the group file has <PRECO_POR_CLIENTE>S): Files/<cliente>.txt,
            ' one "cod;preco;ipi;st" per line, published as records ending in "#".
            Dim pastaPrecos As String = Path.Combine(pastaFilial, "Files")
            If Directory.Exists(pastaPrecos) Then
                For Each fontePrecos As String In Directory.GetFiles(pastaPrecos, "*.txt")
                    Dim registros As New StringBuilder
                    For Each linha As String In LinhasFonte(LeFonte(fontePrecos))
                        registros.Append(linha).Append("#")
                    Next
                    AdicionaDados(raiz & sigla & "/Files/" & Path.GetFileNameWithoutExtension(fontePrecos), Criptografa(registros.ToString()))
                Next
            End If
        Next

        Dim pastaImagens As String = Path.Combine(pastaEmpresa, "imagens")
        If Not Directory.Exists(pastaImagens) Then Exit Sub
        ' Per picture number and group: the codes that have a photo (INDEX) and the size of the
        ' encrypted copy the program keeps of it (SIZE), both as Base64(gzip(text)).
        Dim indices As New SortedDictionary(Of String, StringBuilder)
        Dim tamanhos As New SortedDictionary(Of String, StringBuilder)
        For Each arquivo As String In Directory.GetFiles(pastaImagens)
            Dim nome As String = Path.GetFileNameWithoutExtension(arquivo)
            If nome.StartsWith("REPR", StringComparison.OrdinalIgnoreCase) Then
                ' Representative photo: kept on the server already encrypted (.doc).
                AdicionaDados(raiz & "Imagens/" & nome.ToUpperInvariant(), Criptografa(File.ReadAllBytes(arquivo)))
                Continue For
            End If
            Dim partes As String() = nome.Split("_"c)
            If partes.Length <> 2 OrElse Not grupoDoItem.ContainsKey(partes(0)) OrElse Array.IndexOf({"1", "2", "3"}, partes(1)) < 0 Then Continue For
            Imagens(empresa & "/" & partes(0) & "/" & partes(1)) = arquivo
            Dim pasta As String = raiz & "Imagens" & If(partes(1) = "1", "", partes(1))
            Dim chave As String = pasta & "/" & grupoDoItem(partes(0))
            If Not indices.ContainsKey(chave) Then
                indices.Add(chave, New StringBuilder)
                tamanhos.Add(chave, New StringBuilder)
            End If
            indices(chave).Append(partes(0) & ";")
            tamanhos(chave).Append(partes(0) & "=" & Criptografa(File.ReadAllBytes(arquivo)).Length & ";")
        Next
        For Each chave As String In indices.Keys
            Dim pasta As String = chave.Substring(0, chave.LastIndexOf("/"c))
            Dim grupoImagem As String = chave.Substring(chave.LastIndexOf("/"c) + 1)
            Arquivos(pasta & "/INDEX_" & grupoImagem & ".docx") = Encoding.ASCII.GetBytes(Tr.CompactaBase64(indices(chave).ToString()))
            Arquivos(pasta & "/SIZE_" & grupoImagem & ".docx") = Encoding.ASCII.GetBytes(Tr.CompactaBase64(tamanhos(chave).ToString()))
        Next
    End Sub

    ''' <summary>
    ''' The program update: PackageCatalogoNew.exe = gzip of the program, .dll = MD5 of the program
    ''' (compared with the local CatalogoPecas.exe). Published only when the file is there.
    ''' </summary>
    Private Sub PublicaVersao(executavel As String)
        If Not File.Exists(executavel) Then Exit Sub
        Dim bytes As Byte() = File.ReadAllBytes(executavel)
        Arquivos(PastaVersao & "/PackageCatalogoNew.exe") = Tr.Zip(bytes)
        Arquivos(PastaVersao & "/PackageCatalogoNew.dll") = Encoding.ASCII.GetBytes(Tr.GeraHashMD5(bytes))
    End Sub

    ''' <summary>
    ''' The group file (and the branch file, same format): group lines and &lt;INFO&gt; tags one per
    ''' line; from the first section tag on, each section on one line, with the line break after
    ''' &lt;CLIENTES&gt; that ValidaLogin splits on; &lt;TITULOS&gt; rows packed as
    ''' cod&lt;;&gt;Base64(gzip(fields)); "arquivo:" values of LOGO/BANNER/ICONE replaced by the file's Base64.
    ''' </summary>
    Private Function MontaArquivoGrupo(fonte As String, pastaEmpresa As String) As String
        Dim saida As New StringBuilder
        Dim secao As String = ""
        For Each linha As String In LinhasFonte(fonte)
            For Each tag As String In TagsArquivo
                If linha.StartsWith(tag & "arquivo:") Then
                    linha = tag & Convert.ToBase64String(File.ReadAllBytes(Path.Combine(pastaEmpresa, linha.Substring(tag.Length + 8))))
                End If
            Next
            Dim tagSecao As String = Array.Find(TagsSecao, Function(t) linha.StartsWith(t))
            If tagSecao IsNot Nothing Then
                secao = tagSecao
            ElseIf secao = "" Then
                saida.Append(linha).Append(vbLf)
                Continue For
            ElseIf secao = "<TITULOS>" Then
                linha = CompactaTitulo(linha)
            End If
            saida.Append(linha)
            If linha = "<CLIENTES>" Then saida.Append(vbLf)
        Next
        If secao <> "" Then saida.Append(vbLf)
        Return saida.ToString()
    End Function

    ''' <summary>"cod&lt;;&gt;f0&lt;;&gt;...&lt;;&gt;f35&lt;L&gt;" -> "cod&lt;;&gt;Base64(gzip("f0...f35"))&lt;L&gt;" (CarregaTitulos).</summary>
    Private Function CompactaTitulo(linha As String) As String
        Dim fim As String = If(linha.EndsWith("<L>"), "<L>", "")
        Dim registro As String = linha.Substring(0, linha.Length - fim.Length)
        Dim posicao As Integer = registro.IndexOf("<;>", StringComparison.Ordinal)
        If posicao < 0 Then Return linha
        Dim campos As String = registro.Substring(posicao + 3)
        Dim quantidade As Integer = Tr.Split(campos, "<;>").Length
        If quantidade < CamposBoleto Then Avisos.Add("Titulo com " & quantidade & " campos (minimo " & CamposBoleto & "): " & linha)
        Return registro.Substring(0, posicao) & "<;>" & Tr.CompactaBase64(campos) & fim
    End Function

    Private Sub AdicionaDados(caminhoSemExtensao As String, dados As Byte())
        Arquivos(caminhoSemExtensao & ".doc") = dados
        Arquivos(caminhoSemExtensao & ".dll") = Encoding.ASCII.GetBytes(Tr.GeraHashMD5(dados))
    End Sub

    Public Shared Function Criptografa(texto As String) As Byte()
        Return Criptografa(Encoding.UTF8.GetBytes(texto))
    End Function

    Public Shared Function Criptografa(bytes As Byte()) As Byte()
        Return Tr.CriptografaComoByte(bytes, Tr.GetAESPwd2())
    End Function

    Private Shared Function LeFonte(arquivo As String) As String
        Return File.ReadAllText(arquivo, Encoding.UTF8)
    End Function

    ''' <summary>The lines of a source without comment lines ("#") and without empty lines.</summary>
    Private Shared Function LinhasFonte(fonte As String) As List(Of String)
        Dim linhas As New List(Of String)
        For Each linha As String In fonte.Replace(vbCr, "").Split(ChrW(10))
            If linha = "" OrElse linha.StartsWith("#") Then Continue For
            linhas.Add(linha)
        Next
        Return linhas
    End Function

    ''' <summary>Branch of the head office (&lt;SIGLA_MATRIZ&gt; of the group file).</summary>
    Public Function SiglaMatriz(empresa As String) As String
        Dim grupo As String = ""
        If Not ConteudoGrupo.TryGetValue(empresa, grupo) Then Return ""
        Dim marca As Integer = grupo.IndexOf("<SIGLA_MATRIZ>", StringComparison.Ordinal)
        If marca < 0 Then Return ""
        Dim inicio As Integer = marca + "<SIGLA_MATRIZ>".Length
        Return grupo.Substring(inicio, grupo.IndexOf("<", inicio, StringComparison.Ordinal) - inicio).Trim()
    End Function

    ''' <summary>
    ''' Installs the head office's files into the program folder as an installer would: the group file,
    ''' the item file and then the stock file (it must be newer than the item file to be loaded,
    ''' ClassDados.DataArquivoSaldoEhMaisRecenteQueArquivoItens).
    ''' </summary>
    Public Function Instala(pastaPrograma As String, empresa As String) As List(Of String)
        Dim instalados As New List(Of String)
        Dim sigla As String = SiglaMatriz(empresa)
        Dim raiz As String = "catalogo/" & empresa & "/"
        Dim itens As String = Path.Combine(pastaPrograma, "Catalogo2.dll")
        For Each par As String() In {New String() {raiz & "CatalogoGrupo2.doc", "CatalogoGrupo2.dll"},
                                     New String() {raiz & sigla & "/Catalogo2.doc", "Catalogo2.dll"},
                                     New String() {raiz & sigla & "/CatalogoSaldo.doc", "CatalogoSaldo.dll"}}
            Dim dados As Byte() = Nothing
            If Not Arquivos.TryGetValue(par(0), dados) Then Continue For
            Dim destino As String = Path.Combine(pastaPrograma, par(1))
            File.WriteAllBytes(destino, dados)
            If par(1) = "CatalogoSaldo.dll" AndAlso File.Exists(itens) Then File.SetLastWriteTime(destino, File.GetLastWriteTime(itens).AddSeconds(1))
            instalados.Add(destino & " (" & dados.Length & " bytes, MD5 " & Tr.GeraHashMD5(dados) & ")")
        Next
        Return instalados
    End Function

End Class
