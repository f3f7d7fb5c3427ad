Imports System.IO
Imports Xunit

''' <summary>
''' The catalogue, program and stock refreshes against the stand-in server, as the
''' program starts them (its threads), and the rules they rest on: an equal MD5 downloads nothing, a
''' group file without &lt;FIM&gt; or an item file under the size check is refused.
''' </summary>
Public Class AtualizacaoTests

    ''' <summary>
    ''' The installed item and group files in the program folder; the tests read their MD5 and last
    ''' write time to tell whether a refresh replaced them.
    ''' </summary>
    Private Shared ReadOnly ArquivoItens As String = Path.Combine(Tr.GetPath(), "Catalogo2.dll")
    Private Shared ReadOnly ArquivoGrupo As String = Path.Combine(Tr.GetPath(), "CatalogoGrupo2.dll")

    ''' <summary>
    ''' The sample installed and loaded as at the start, for a client of the given branch.
    ''' </summary>
    Private Shared Sub Prepara(siglaFilial As String, codigoCliente As Integer)
        ' The program's state lives in shared Module1 fields, so every test sets the branch,
        ' client and price list afresh here rather than trusting what an earlier test left.
        ServidorDeTeste.IniciaServidor()
        Tr.DefineCultura()
        ClassDados.CarregaId_Cli()
        ClassDados.CarregaInformacoesEmpresa()
        SIGLA_FILIAL = siglaFilial
        Cliente = New StructCliente With {.CodigoCliente = codigoCliente, .UserOK = True, .ExibePreco = True}
        ListaPrecos = New Dictionary(Of Integer, CatalogoClass.MyStructPreco)
        ' The sample must load before any refresh runs, so a failure here is kept apart from a
        ' refresh failure.
        Assert.True(ClassDados.CarregaListaItens(""))
    End Sub

    ''' <summary>Publishes a changed source of the stand-in; returns the original text to put back.</summary>
    Private Shared Function Publica(fonte As String, alteracao As Func(Of String, String)) As String
        Dim caminho As String = Path.Combine(ServidorDeTeste.PastaDados, ServidorDeTeste.Empresa, fonte)
        Dim original As String = File.ReadAllText(caminho)
        File.WriteAllText(caminho, alteracao(original))
        Return original
    End Function

    Private Shared Sub Restaura(fonte As String, original As String)
        ' Putting the text back is not enough: the catalogue is reinstalled and reloaded so the
        ' installed files and ListaObjetosItem match the sample again.
        File.WriteAllText(Path.Combine(ServidorDeTeste.PastaDados, ServidorDeTeste.Empresa, fonte), original)
        ServidorDeTeste.InstalaCatalogo()
        ClassDados.CarregaListaItens("")
    End Sub

    Private Shared Sub AtualizaCatalogo()
        ' Join blocks until the refresh thread ends, so the asserts see its finished result. Since
        ' a Thread can be started only once, the second call in the first test needs this member
        ' to hand back a new thread each time.
        Dim atualizacao As Threading.Thread = Cat.ThreadAtualizaDadosCatalogo
        atualizacao.Start()
        atualizacao.Join()
    End Sub

    <Fact>
    Public Sub AtualizaCatalogo_BaixaPrecoAlteradoEItemNovo()
        Prepara("MTZ", 1001)
        ' Every item priced 18.90 goes to 20.50, and a new line for item 199 is appended in the
        ' same field layout.
        Dim original As String = Publica("MTZ/itens.txt", Function(t) t.Replace("<;>PC<;>18.90<;>", "<;>PC<;>20.50<;>") &
            "FLT<;>199<;>FILTRO DE AR ESPORTIVO<;>PC<;>99.00<;>0<;>20261214<;>0<;>1<;>35<;>84213100<;>FM-ESP199<;><E><;>ESP199<;>FE199<;>5<;>0<;>N<;><;>7<;>0100500<;><;><;><;><;><;><;><;><;>LV<;>" & vbLf)
        Try
            AtualizaCatalogo()

            Assert.Equal(20.5D, ListaObjetosItem(101).PrecoAtacado)
            Assert.Equal("FILTRO DE AR ESPORTIVO", ListaObjetosItem(199).Nome)
            ' Reloading the group list keeps one entry per group.
            Assert.Equal(ClassDados.GetListaTodosGrupos().Distinct().Count(), ClassDados.GetListaTodosGrupos().Count)

            ' The 4-hour refresh starts it again.
            AtualizaCatalogo()
            ' The second run finds the server unchanged, so item 101 keeps 20.50.
            Assert.Equal(20.5D, ListaObjetosItem(101).PrecoAtacado)
        Finally
            Restaura("MTZ/itens.txt", original)
        End Try
    End Sub

    <Fact>
    Public Sub AtualizaCatalogo_MD5IgualNaoBaixaNada()
        Prepara("MTZ", 1001)
        Dim antigo As New Date(2020, 1, 1)
        ' An old write time is the marker: if either file were downloaded and rewritten, its write
        ' time would move away from 1 January 2020.
        File.SetLastWriteTime(ArquivoItens, antigo)
        File.SetLastWriteTime(ArquivoGrupo, antigo)

        AtualizaCatalogo()

        Assert.Equal(antigo, File.GetLastWriteTime(ArquivoItens))
        Assert.Equal(antigo, File.GetLastWriteTime(ArquivoGrupo))
    End Sub

    <Fact>
    Public Sub AtualizaCatalogo_RecusaGrupoSemFimEItensPequenosDemais()
        Prepara("MTZ", 1001)
        Dim md5Grupo As String = Tr.GeraHashMD5_Arquivo(ArquivoGrupo)
        Dim md5Itens As String = Tr.GeraHashMD5_Arquivo(ArquivoItens)
        ' These three values are taken before the bad sources are published; a refused download
        ' must leave all of them unchanged.
        Dim totalItens As Integer = ListaObjetosItem.Count

        ' The group source loses its <FIM> marker, and the forced user refresh must refuse it and
        ' keep the installed group file.
        Dim original As String = Publica("grupos.txt", Function(t) t.Replace("<FIM>", ""))
        Try
            Cat.ThreadAtualizaUsuariosForcado()
            Assert.Equal(md5Grupo, Tr.GeraHashMD5_Arquivo(ArquivoGrupo))
        Finally
            Restaura("grupos.txt", original)
        End Try

        ' Only the "#" lines and item 101's line stay, which puts the downloaded file under the
        ' size check, so both the installed items file and the item count stay as they were.
        original = Publica("MTZ/itens.txt", Function(t) String.Join(vbLf, t.Split(ChrW(10)).Where(Function(l) l.StartsWith("#") OrElse l.StartsWith("FLT<;>101<;>"))))
        Try
            AtualizaCatalogo()
            Assert.Equal(md5Itens, Tr.GeraHashMD5_Arquivo(ArquivoItens))
            Assert.Equal(totalItens, ListaObjetosItem.Count)
        Finally
            Restaura("MTZ/itens.txt", original)
        End Try
    End Sub

    <Fact>
    Public Sub AtualizaCatalogo_PrecosPorCliente()
        Dim pastaPrecos As String = Path.Combine(ServidorDeTeste.PastaDados, ServidorDeTeste.Empresa, "MTZ", "Files")
        Directory.CreateDirectory(pastaPrecos)
        ' Enough records for the size check of the downloaded file.
        ' Item 102 is left out of the table.
        File.WriteAllLines(Path.Combine(pastaPrecos, "1001.txt"), Enumerable.Range(101, 100).Where(Function(codigo) codigo <> 102).Select(Function(codigo) codigo & ";" & (codigo - 90) & ",34;5;0"))
        Dim original As String = Publica("grupos.txt", Function(t) t.Replace("<PRECO_POR_CLIENTE>N", "<PRECO_POR_CLIENTE>S"))
        Try
            ' Prepara runs only after the group source says S, unlike the other tests.
            Prepara("MTZ", 1001)

            AtualizaCatalogo()

            Assert.True(Cat.TemPrecoDiferentePorCliente())
            Assert.Equal(11.34D, ListaPrecos(101).PrecoItem)
            Assert.Equal(5D, ListaPrecos(101).PercIpi)
            ' Item 102 has no line in the client's table, so its shown price falls back to the
            ' catalogue's wholesale price.
            Assert.Equal(ListaObjetosItem(102).PrecoAtacado.ToString, ClassDados.CarregaInformacoesItem("102").preco)
            Assert.Equal(5D, ClassDados.GetStructItem(102).PercIPI)
        Finally
            Directory.Delete(pastaPrecos, True)
            ' Besides the server folder, the price file the refresh downloaded is deleted and
            ' ListaPrecos emptied, so no later test sees per-client prices.
            File.Delete(Cat.GetCaminhoArquivoPrecos())
            ListaPrecos = New Dictionary(Of Integer, CatalogoClass.MyStructPreco)
            Restaura("grupos.txt", original)
        End Try
    End Sub

    <Fact>
    Public Sub AtualizaVersao_SoSubstituiComPacotePublicado()
        ServidorDeTeste.IniciaServidor()
        Dim programa As String = Path.Combine(Tr.GetPath(), "CatalogoPecas.exe")
        Dim copia As String = programa & ".old"
        Dim md5Programa As String = Tr.GeraHashMD5_Arquivo(programa)
        Dim pastaVersao As String = Path.Combine(ServidorDeTeste.PastaDados, "Update")

        ' With no Update folder on the server, nothing is replaced and no .old copy appears.
        ClassDados.AtualizaVersao(Nothing)
        Assert.Equal(md5Programa, Tr.GeraHashMD5_Arquivo(programa))
        Assert.False(File.Exists(copia))

        Directory.CreateDirectory(pastaVersao)
        Dim pacote As String = Path.Combine(pastaVersao, "CatalogoPecas.exe")
        ' The package is the current program with bytes appended, so its MD5 differs while it
        ' stays a valid copy.
        File.WriteAllBytes(pacote, File.ReadAllBytes(programa).Concat(Text.Encoding.ASCII.GetBytes("NOVA VERSAO")).ToArray())
        Try
            ClassDados.AtualizaVersao(Nothing)

            Assert.Equal(Tr.GeraHashMD5_Arquivo(pacote), Tr.GeraHashMD5_Arquivo(programa))
            ' The replaced program survives as the .old copy, which the Finally copies back.
            Assert.Equal(md5Programa, Tr.GeraHashMD5_Arquivo(copia))
        Finally
            Directory.Delete(pastaVersao, True)
            If File.Exists(copia) Then
                File.Copy(copia, programa, True)
                File.Delete(copia)
            End If
        End Try
    End Sub

    <Fact>
    Public Sub AtualizaSaldos_MostraONovoSaldo()
        Prepara("MTZ", 1001)
        Dim original As String = Publica("MTZ/saldos.txt", Function(t) t.Replace("101;120", "101;999"))
        Try
            Dim atualizacao As Threading.Thread = Cat.ThreadAtualizaSaldos
            atualizacao.Start()
            atualizacao.Join()

            ' The stock refresh must carry the new 999 for item 101 into what GetSaldo reports.
            Assert.Equal(999D, ClassDados.GetSaldo("101", 0))
        Finally
            Restaura("MTZ/saldos.txt", original)
            ' The stock held in memory is reloaded from the restored file, since the program keeps
            ' it apart from the item list.
            ClassDados.CarregaSaldosEmMemoria()
        End Try
    End Sub

    ''' <summary>
    ''' After a login Frm_idu checks it locally, refreshes the clients and starts the forced refresh:
    ''' a client of another branch gets that branch's items and branch information.
    ''' </summary>
    <Fact>
    Public Sub Login_AtualizaOsDadosDaFilialDoNovoCliente()
        Prepara("MTZ", 1001)
        Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\Software\Catalogo", "User_" & ID_EMPRESA, "1002")
        ' User 1002 and its encrypted password go under names suffixed with ID_EMPRESA;
        ' ValidaLogin, given empty arguments, still succeeds from these stored values.
        Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\Software\Catalogo", "Type_" & ID_EMPRESA & "_new", Tr.Criptografa("PECA22"))
        Try
            Assert.True(ClassDados.ValidaLogin("", ""))
            Cat.ThreadAtualizaUsuariosForcado()
            ' The thread goes into the shared ThreadAtualizaForcado field and is joined, so the
            ' asserts see the finished forced refresh.
            ThreadAtualizaForcado = New Threading.Thread(AddressOf Cat.ThreadAtualizaItensAndGruposForcado)
            ThreadAtualizaForcado.Start()
            ThreadAtualizaForcado.Join()

            Assert.Equal("SUL", SIGLA_FILIAL)
            Assert.Equal(19.66D, ListaObjetosItem(101).PrecoAtacado)
            ' Client 1002 belongs to branch SUL, whose list has its own price for 101 and lacks
            ' item 102.
            Assert.False(ListaObjetosItem.ContainsKey(102))
            Assert.Contains("FILIAL CURITIBA", ClassDados.ObtemConteudoArquivoMultiVersao(Cat.GetCaminhoArquivoInformacoesFilial()))
        Finally
            Using chave As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Catalogo", True)
                chave.DeleteValue("User_" & ID_EMPRESA, False)
                chave.DeleteValue("Type_" & ID_EMPRESA & "_new", False)
            End Using
            File.Delete(Cat.GetCaminhoArquivoInformacoesFilial())
            ' Branch, catalogue and items go back to MTZ because the next test's shared state
            ' starts from them.
            SIGLA_FILIAL = "MTZ"
            ServidorDeTeste.InstalaCatalogo()
            ClassDados.CarregaListaItens("")
        End Try
    End Sub

End Class
