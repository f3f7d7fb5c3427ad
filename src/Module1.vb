' Holds the application's shared state and general helpers. That covers module-wide instances,
' feature flags, dictionaries for items, prices and balances, and the logged-in Cliente, along
' with boleto parsing, message-box and progress-bar wrappers, and HTTP download routines. Image
' sync runs AtualizaImagensPorGrupo once per group: MontaListaImagensClientePorGrupo lists local
' .dlz files with their sizes, PreparaDownloadImagensPorGrupo sends that list compressed to the
' server and gets back the codes to fetch, and FazDownloadImagens calls
' RecebeImagensBinarioFromSqlite for each code. DownloadAsync runs DownloadNovoFromWebService on a
' worker thread and reads the outcome from HashRetornoDownloads by URL, while Download streams a
' response itself. UsuarioCancelou is the shared flag the image steps check to stop early.
Imports CatalogoPecas.ClassDados
Imports System.IO
Imports CatalogoPecas.Tr
Imports System.Net
Imports System.Data.SqlClient
Imports Microsoft.Win32
Imports CatalogoPecas.RotinasCompartilhadas

Module Module1
    ''' <summary>
    ''' Module-level instances shared by every caller; the two Thread fields further down are bound
    ''' to methods of these same Engine and Cat objects, so those threads work on this shared state
    ''' rather than on private copies.
    ''' </summary>
    Public fg As New FgClass
    Public Cat As New CatalogoClass
    Public Api As New RotinasCompartilhadas
    Public Tr As New Tr
    Public Engine As New ClassEngine
    Public Imagem As New ClassImagem
    Public Param As New ClassDados.Parametros
    Public Const ArquivoItens2 As String = "Catalogo2.dll"
    Public Const ArquivoGrupo2 As String = "CatalogoGrupo2.dll"
    Public Const ArquivoSaldos As String = "CatalogoSaldo.dll"
    Public Const PrefixoHttpHostGator As String = "http://203.0.113.10"
    Public Const PrefixoHttpsWebLocaweb As String = "https://ssl.hospedagem.example/empresa"
    Public Const PrefixoHttpAlternativoLocaweb As String = "http://empresa.hospedagem-alternativa.example"
    ''' <summary>
    ''' This web-service address is the one written into PreparaDownloadImagensPorGrupo's final
    ''' failure log, so the user can test whether a firewall lets it through.
    ''' </summary>
    Public Const EnderecoServicoLocaweb As String = "http://www.empresa.example/aspnet/ServiceCatalogo/WebService1.asmx"
    Public Const EnderecoServicoLocawebHttps As String = "https://ssl.hospedagem.example/empresa/aspnet/ServiceCatalogo/WebService1.asmx"
    Public Const EnderecoServicoAzure As String = "https://empresa-nuvem.example/WebService1.asmx"
    Public Const EnderecoDatacenterHostGator As String = "http://203.0.113.10/WebService1.asmx"
    Public Const ArquivoPedido As String = "Pedido.dll"
    Public Const HistoricoPedidos As String = "HistoricoPedidos.dll"
    Public Const HistoricoConsultas As String = "Historico.dll"
    Public Const ArquivoVotos As String = "Votos.dll"
    Public Const ArquivoItensOcultos As String = "ItensOcultos.dll"
    Public Const ArquivoInformacoesFilial2 As String = "CatalogoFilial2.dll"
    Public Const ArquivoVotosTemp As String = "VotosTemp.dll"
    Public SIGLA_FILIAL As String
    Public Imagem1Visivel As Boolean
    Public Imagem2Visivel As Boolean
    Public m_Pedido As ClassPedido
    Public Interromper As Boolean
    Public EhPesquisa As Boolean
    Public ID_EMPRESA As String
    Public m_tipoPreco As MyPreco
    Public m_multiplicador As Double
    Public EstaAtualizandoCatalogo As Boolean
    Public MensagemLoginInvalido As String
    Public MostrarItensOcultos As Boolean
    Public Property Moeda As String
    ''' <summary>
    ''' Both threads are only created here, not started. A .NET Thread object can be started once,
    ''' so running either job a second time needs a new Thread instance.
    ''' </summary>
    Public ThreadAtualizaVotos As New Threading.Thread(New Threading.ThreadStart(AddressOf Engine.EnviaVotosCliente))
    Public ThreadAtualizaForcado As New Threading.Thread(New Threading.ThreadStart(AddressOf Cat.ThreadAtualizaItensAndGruposForcado))
    Public HashItensOcultos As New HashSet(Of String)
    ''' <summary>
    ''' These are plain Dictionary and List instances with no locking. Access from the worker
    ''' threads above and from the UI thread has to be coordinated by the callers.
    ''' </summary>
    Public ListaObjetosItem As New Dictionary(Of Integer, CatalogoClass.MyStructItem)
    Public ListaObjetosMultiFilialItem As New Dictionary(Of String, CamposObjetoMultiFilial)
    Public ListaSaldos As New Dictionary(Of Integer, Decimal)
    Public ListaPrecos As New Dictionary(Of Integer, CatalogoClass.MyStructPreco)
    Public ListaDestaquesManualmenteEscolhidos As New List(Of Integer)
    Public ListaTitulos As New List(Of StructCamposBoleto)
    Public myBuffer As String 'para guardar o retorno das funções que não tem valor de retorno (datagridview) buffer
    Public m_funcionaComparacaoBinaria As Boolean
    ''' <summary>
    ''' FazDownloadImagens checks this before and during its loop, and
    ''' PreparaDownloadImagensPorGrupo checks it on entry. Once it is set, the first reports success
    ''' and the second returns False, which makes AtualizaImagensPorGrupo stop before the next
    ''' group.
    ''' </summary>
    Public UsuarioCancelou As Boolean
    Public ListaCluster As New Dictionary(Of String, StructCluster)
    ''' <summary>
    ''' DownloadNovoFromWebService writes the proxy user and password typed at its prompt into this
    ''' module field, so they are kept for later requests.
    ''' </summary>
    Public Cliente As StructCliente

    Public Structure CamposLimitador
        Dim Grupo As String
        Dim CodigoItem As Integer
        Dim Percentual As Decimal
    End Structure

    ''' <summary>
    ''' Describes one local image: CodigoItem is the file name without extension and Tamanho is its
    ''' length in bytes. MontaListaImagensClientePorGrupo fills it and
    ''' ConverteStructEmCompressBase64 serializes it for the server.
    ''' </summary>
    Public Structure CamposImagem
        Dim CodigoItem As String
        Dim Tamanho As Long
    End Structure

    ''' <summary>
    ''' Wraps an item dictionary so ListaObjetosMultiFilialItem can keep one per string key. Being a
    ''' Structure, a copy read out of the outer dictionary still points to the same inner
    ''' Dictionary.
    ''' </summary>
    Public Structure CamposObjetoMultiFilial
        Dim ListaObjetosItem As Dictionary(Of Integer, CatalogoClass.MyStructItem)
    End Structure

    Public Structure StructCluster
        Dim Markup As Decimal
    End Structure

    ''' <summary>
    ''' A value type: copying Cliente into a local copies the fields, but ListaDescontoGrupo,
    ''' ListaGruposOcultos and Limitadores are references that stay shared. They are Nothing until
    ''' something assigns them.
    ''' </summary>
    Public Structure StructCliente
        Dim UserOK As Boolean
        Dim CodigoCliente As Integer
        Dim UF_Cliente As String
        Dim RepresentanteCliente As Integer
        Dim OpcaoSaldoCliente As TipoVisualizacaoSaldo
        Dim OpcaoDescontoFixo As String
        Dim ProxyUser As String
        Dim ProxyPwd As String
        Dim ProxyIP As String
        Dim ProxyPorta As String
        Dim RazaoSocial As String
        Dim ExibePromocao As Boolean
        Dim TemPromocao As Boolean
        Dim Inativo As Boolean
        Dim ExibePreco As Boolean
        Dim SiglaFilialCliente As String
        Dim TelevendasCliente As Integer
        Dim LetraCluster As String
        Dim PercentualAdicionalSobrePreco As Decimal
        Dim ListaDescontoGrupo As Dictionary(Of String, Decimal)
        Dim ListaGruposOcultos As HashSet(Of String)
        Dim Limitadores As List(Of CamposLimitador)
    End Structure

    Public Structure StructRepresentanteTelevendas
        Dim Codigo As String
        Dim Nome As String
        Dim Telefone As String
        Dim Celular As String
        Dim Email As String
        Dim Skype As String
    End Structure

    Public Representante As StructRepresentanteTelevendas
    Public Televendas As StructRepresentanteTelevendas

    Public Const PossuiImagens As Boolean = True 'SELECAO PARA VER SE ESCOLHE O CATALOGO DE FOTOS OU DE TEXTO
    Public TemDestaqueImpostosForaPreco As Boolean = False 'no item ativo tem que mostrar o preco dos impostos fora do campo valor?
    Public TemPromocoes As Boolean = True
    Public TemSegundaViaSicredi As Boolean = False
    Public TemSegundaViaBoletoRest As Boolean = False
    Public TemSegundaViaBelterel As Boolean = False
    Public TemST As Boolean = False
    ''' <summary>
    ''' Const flags are fixed at compile time, while the Public fields around them can be changed at
    ''' run time.
    ''' </summary>
    Public Const TemEquivalencias As Boolean = True
    Public TemPrecoPorQuantidade As Boolean = False
    Public Const TemCodigoOriginais As Boolean = True
    Public TemWaterMark As Boolean = False
    Public TemNaoConter As Boolean = True
    Public MostraPrecoCotacaoImpressa As Boolean = True
    Public TemVendasCatalogoParaEmpresa As Boolean = False
    Public TemLinhas As Boolean = False
    Public MostraLinhaNoLugarDoGrupo As Boolean = False

    ''' <summary>
    ''' Members are numbered from 0 in declaration order. Inserting one in the middle shifts the
    ''' value of every member after it wherever these are stored as integers.
    ''' </summary>
    Public Enum IdCli
        Ralriren
        Cunhados
        Diferencial
        Generico
        VALVAFEN
        JaltaFen
        VelleTo
        Javali
        Sysavex
        CalnomexMotoPecas
        LanneFen
        Pegasus
        RA
        RA2
        TalbeTo
        Dormelix
        Welvedex
        Roso
        WelneTra
        ElvoRia
        Weldato
        Shark
        PrivaLin
        PriviMexDistr
        Brateto
        TalreNix
        SomaDistr
        TotalMotos
        Jaltetra
        LanvazaDistr
    End Enum

    Public Enum MyOpcaoCodigo
        CodigoInterno = 0
        ReferenciaAcesso = 1
        CodigoFabricante = 2
        CodigoUsuario = 3
    End Enum


    ''' <summary>
    ''' NaoConfigurado is 0, so a fresh StructCliente has OpcaoSaldoCliente at NaoConfigurado until
    ''' it is assigned.
    ''' </summary>
    Public Enum TipoVisualizacaoSaldo
        NaoConfigurado = 0
        NuncaMostrarSaldo = 1
        MostrarSeTemOuNaoEmEstoque = 2
        MostrarSaldoCompleto = 3
    End Enum


    Public Enum MyOpcaoOrdenacao
        Descricao = 0
        Fabricante = 1
        CodigoItem = 2
    End Enum

    Public Enum SegurancaCatalogo
        ConsultaSomenteComLogin
        ConsultaLiberadaSemPrecos
        ConsultaLiberadaComPrecosAposLogin_SemLoginMostraSemPrecos
    End Enum

    ''' <summary>
    ''' ValorBruto is member 0, so m_tipoPreco reads as ValorBruto until something sets it.
    ''' </summary>
    Public Enum MyPreco
        ValorBruto
        ValorLiquido
        ValorConsumidor
        ValorFixo
        ValorPorCliente
    End Enum

    Public Enum IdSistema
        Alimentos
        Auto_Center
        Grupo_Cybenix
        Lite
        Loja
        Estoque_Default
        MateriaPrima
        Medicamentos
        Fabrica
        Optica
        OpticaTorradex
        Som
        Representacao
        Midanor
        Vestuario
    End Enum

    Public Property P0232_InstalacaoCatalogo As SegurancaCatalogo = SegurancaCatalogo.ConsultaSomenteComLogin

    Public ExibeMensagemAoFinalizarAtualizacaoAutomatica As Boolean = False

    Public MostrarSomenteItensComImagem As Boolean = False

    Public TemRepresentanteSmartphone As Boolean = False

    Public FiltroSomenteCodigoExato As Boolean = False
    Public MostraDefaultCodigoInterno As Boolean = False

    Public TemComponentes As Boolean = True

    Public TemResumoCarrinhoTelaGeral As Boolean = True

    Public Const TemMisto As Boolean = True

    Public TemBanner As Boolean = True

    Public OpcaoCodigoUsuario As MyOpcaoCodigo = MyOpcaoCodigo.CodigoFabricante
    Public MostrarCodigoInternoImpressaoPedido As Boolean

    Public TemIpi As Boolean = False
    Public TemAutenticacao2Fatores As Boolean = False
    Public TemReEnvioPedido As Boolean = True
    Public TemVisualizacaoSaldo As Boolean = True
    Public TemVisualizacaoSaldoMultiplasFiliais As Boolean
    Public TemItensBloqueados As Boolean = True
    Public ExibeMotivoBloqueioItensBloqueados As Boolean = True


    Public FiltrarSomenteInicio As Boolean
    Public Formulario As String
    Public OpcaoOrdenacao As MyOpcaoOrdenacao
    Public JaTentouFazerDownloadImagemRepresentante As Boolean = False
    ''' <summary>
    ''' Until assigned this holds Ralriren, the first IdCli member, value 0.
    ''' </summary>
    Public id_cli As IdCli

    ''' <summary>
    ''' Win32 GetVolumeInformationA. DriveSerialNumber reads only the serial number output; the two
    ''' name buffers are 260-character strings of spaces for the call to fill.
    ''' </summary>
    Private Declare Function GetVolumeInformation Lib "kernel32" Alias "GetVolumeInformationA" (ByVal lpRootPathName As String, ByVal lpVolumeNameBuffer As String, ByVal nVolumeNameSize As Integer, ByRef lpVolumeSerialNumber As Integer, ByRef lpMaximumComponentLength As Integer, ByRef lpFileSystemFlags As Integer, ByVal lpFileSystemNameBuffer As String, ByVal nFileSystemNameSize As Integer) As Integer

    ''' <summary>
    ''' One bank slip. MontaStructCamposBoleto fills it from positional fields; the PRINTER_ fields,
    ''' linhaAtual, the two check-digit fields, codigoCedente, numeroPosto, aceite,
    ''' numeroModalidade, TemPropaganda and ImagemPropagandaBase64 are not set there and keep their
    ''' defaults.
    ''' </summary>
    Public Structure StructCamposBoleto
        Dim CnpjEmitente As String
        Dim vencto As String
        Dim notaFiscal As String
        Dim valor As Decimal
        Dim juros As String
        Dim parcela As Integer
        Dim cliente As String
        Dim ende As String
        Dim bai As String
        Dim cid As String
        Dim uf As String
        Dim nossoNumero As String
        Dim coment As String
        Dim cep As String
        Dim cart As String
        Dim agenc As String
        Dim ANO As String
        Dim n_banco As Integer
        Dim conta As String
        Dim cense As String
        Dim cip As String
        Dim DATA_NF As String
        Dim dig1 As String
        Dim dig2 As String
        Dim dig3 As String
        Dim dias_protesto As String
        Dim CPF As String
        Dim prazo_receber As String
        Dim PRINTER_WIDTH As String
        Dim PRINTER_HEIGHT As String
        Dim PRINTER_FONT As String
        Dim linhaAtual As String
        Dim cedente As String
        Dim convenio As String
        Dim variacao As String
        Dim listaObservacoes As List(Of String)
        Dim agencia_digitoVerificador As String
        Dim conta_digitoVerificador As String
        Dim codigoCedente As String
        Dim numeroPosto As String
        Dim aceite As String
        Dim numeroModalidade As String
        Dim TemPropaganda As Boolean
        Dim ImagemPropagandaBase64 As String
        Dim StreamBoletoBase64 As String
    End Structure

    ''' <summary>
    ''' Splits the record on "&lt;;&gt;" and maps positions 0 to 35 onto fields by index. The input
    ''' must have at least 36 fields or an IndexOutOfRangeException is thrown; any fields beyond
    ''' position 35 are ignored.
    ''' </summary>
    Public Function MontaStructCamposBoleto(ByVal camposBoleto As String, ByVal streamCamposBase64 As String) As StructCamposBoleto
        Dim vetCampos() As String
        vetCampos = Split(camposBoleto, "<;>")
        Dim myStruct As New StructCamposBoleto
        myStruct.CnpjEmitente = vetCampos(0)
        myStruct.vencto = vetCampos(1)
        myStruct.notaFiscal = vetCampos(2)
        ' Only valor, parcela and n_banco go through Tr conversions; every other field keeps the
        ' raw text of its position.
        myStruct.valor = Tr.TransformaCurrency(vetCampos(3))
        myStruct.juros = vetCampos(4)
        myStruct.parcela = Tr.TransformaInteger(vetCampos(5))
        myStruct.cliente = vetCampos(6)
        myStruct.ende = vetCampos(7)
        myStruct.bai = vetCampos(8)
        myStruct.cid = vetCampos(9)
        myStruct.uf = vetCampos(10)
        ' Every "X" is removed and then the ends are trimmed. For example, " 12X34 " first becomes
        ' " 1234 " and then "1234".
        myStruct.nossoNumero = vetCampos(11)?.Replace("X", "")?.Trim
        myStruct.coment = vetCampos(12)
        myStruct.cep = vetCampos(13)
        myStruct.cart = vetCampos(14)
        myStruct.agenc = vetCampos(15)
        myStruct.ANO = vetCampos(16)
        myStruct.n_banco = Tr.TransformaInteger(vetCampos(17))
        myStruct.conta = vetCampos(18)
        myStruct.cense = vetCampos(19)
        myStruct.cip = vetCampos(20)
        myStruct.DATA_NF = vetCampos(21)
        myStruct.dig1 = vetCampos(22)
        myStruct.dig2 = vetCampos(23)
        myStruct.dig3 = vetCampos(24)
        myStruct.dias_protesto = vetCampos(25)
        myStruct.CPF = vetCampos(26)
        myStruct.prazo_receber = vetCampos(27)
        myStruct.cedente = vetCampos(28)
        myStruct.convenio = vetCampos(29)
        myStruct.variacao = vetCampos(30)
        ' The Base64 stream comes from the second argument, not from the split fields.
        myStruct.StreamBoletoBase64 = streamCamposBase64

        ' Positions 31 to 35 carry up to five observation lines. Blank or whitespace-only ones are
        ' dropped, so the list has 0 to 5 entries and later lines move up; with obs1 empty and
        ' obs2 "A" the list is just "A".
        Dim obs1 As String = vetCampos(31)
        Dim obs2 As String = vetCampos(32)
        Dim obs3 As String = vetCampos(33)
        Dim obs4 As String = vetCampos(34)
        Dim obs5 As String = vetCampos(35)
        Dim listaObservacoes As New List(Of String)
        If Not String.IsNullOrWhiteSpace(obs1) Then
            listaObservacoes.Add(obs1)
        End If
        If Not String.IsNullOrWhiteSpace(obs2) Then
            listaObservacoes.Add(obs2)
        End If
        If Not String.IsNullOrWhiteSpace(obs3) Then
            listaObservacoes.Add(obs3)
        End If
        If Not String.IsNullOrWhiteSpace(obs4) Then
            listaObservacoes.Add(obs4)
        End If
        If Not String.IsNullOrWhiteSpace(obs5) Then
            listaObservacoes.Add(obs5)
        End If
        myStruct.listaObservacoes = listaObservacoes
        Return myStruct
    End Function


    ''' <summary>
    ''' Builds a table whose CODIGO and NOME columns both hold the same code from
    ''' Cat.GetListaSiglasFiliais(False), one row per code. It returns a copy sorted by NOME made
    ''' through DefaultView.ToTable.
    ''' </summary>
    Public Function MostraComboFiliais() As DataTable
        Dim table As New DataTable
        ' DataTable.Locale controls string comparison for sorting, so the NOME sort follows pt-BR
        ' collation.
        table.Locale = System.Globalization.CultureInfo.GetCultureInfo("pt-BR")

        Using table
            table.Columns.Add(New DataColumn("CODIGO"))
            table.Columns.Add(New DataColumn("NOME"))
            ' BeginLoadData suspends notifications and index upkeep while rows are added;
            ' EndLoadData restores them before the sort is applied.
            table.BeginLoadData()
            For Each myString As String In Cat.GetListaSiglasFiliais(False)
                Dim pRow As DataRow = table.NewRow
                pRow.Item(0) = myString
                pRow.Item(1) = myString
                table.Rows.Add(pRow)
            Next
            table.EndLoadData()
            table.DefaultView.Sort = "NOME"
            Using view As DataTable = table.DefaultView.ToTable
                Return view
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Wraps dados in a CDATA section, appends it and returns the same builder for chaining.
    ''' Nothing is escaped, so dados must not contain "]]&gt;", which would end the section early.
    ''' </summary>
    Public Function AppendCData(ByVal sb As System.Text.StringBuilder, ByVal dados As String) As System.Text.StringBuilder
        sb.Append(String.Format("<![CDATA[{0}]]>", dados))
        Return sb
    End Function

    ''' <summary>
    ''' Returns the volume serial of a root path such as "C:\" in uppercase hex without leading
    ''' zeros. For example, 305419896 gives "12345678", and a negative serial such as -1 gives all
    ''' eight digits, "FFFFFFFF". The API's return value is not read; only an exception yields "".
    ''' </summary>
    Public Function DriveSerialNumber(ByRef strDrive As String) As String
        Dim serial As Integer
        Dim MaxFileNameLen As Integer
        Dim FileSysFlags As Integer
        Dim sVolNameBuffer As String = Space(260)
        Dim sFileSysBuffer As String = Space(260)
        Try
            GetVolumeInformation(strDrive, sVolNameBuffer,
       260, serial, MaxFileNameLen, FileSysFlags,
       sFileSysBuffer, 260)
            Return Hex(serial)
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Stores each column width in column order, each followed by "&lt;;&gt;", so widths 80 and 120
    ''' give "80&lt;;&gt;120&lt;;&gt;". The value name is the entry assembly name, the form name and
    ''' the grid name joined by dots, under a fixed HKEY_CURRENT_USER key, which SetValue creates if
    ''' absent.
    ''' </summary>
    Public Sub GuardaDimensoesDatagrid(ByRef dataGridView As System.Windows.Forms.DataGridView, ByVal formName As String)
        Dim larguras As String = ""
        Dim chave As String
        For i As Integer = 0 To dataGridView.Columns.Count - 1
            larguras = larguras & dataGridView.Columns(i).Width & "<;>"
        Next
        chave = System.Reflection.Assembly.GetEntryAssembly().GetName().Name & "." & formName & "." & dataGridView.Name
        Registry.SetValue("HKEY_CURRENT_USER\Software\Dordetec", chave, larguras)
    End Sub

    ''' <summary>
    ''' Shows an OK-only information box. The title defaults to "Atenção" only when the argument is
    ''' omitted, whereas FgMsgBox replaces an empty title with "ATENÇÃO".
    ''' </summary>
    Public Sub FgMsgBoxVB(ByVal texto As String, Optional ByVal titulo As String = "Atenção")
        MessageBox.Show(texto, titulo, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Syncs one image folder group by group, listing local files, asking the server what to fetch,
    ''' then downloading. It returns False when the folder cannot be created or
    ''' PreparaDownloadImagensPorGrupo fails, leaving later groups untouched. Download errors never
    ''' cause False here, because FazDownloadImagens returns True on every path.
    ''' </summary>
    Public Function AtualizaImagensPorGrupo(ByVal diretorioImagens As String, ByRef lbl_MENSAGEM As Windows.Forms.Label, ByRef progressBar1 As ToolStripProgressBar, ByVal numeroImagem As Integer) As Boolean
        Try
            If Not Directory.Exists(diretorioImagens) Then
                Directory.CreateDirectory(diretorioImagens)
            End If
        Catch ex As Exception
            Cat.GravaMensagemLogCataloto("Erro ao tentar criar a pasta de imagens: " & diretorioImagens & System.Environment.NewLine & ex.Message)
            Return False
        End Try
        ' Runs once before the loop and only removes top-level *.docx files, so the .dlz files
        ' listed next are kept.
        DeletaArquivosTemporariosDownload(diretorioImagens)
        Dim listaTodosGrupos As List(Of String) = GetListaTodosGrupos()
        For Each group As String In listaTodosGrupos
            If lbl_MENSAGEM IsNot Nothing Then lbl_MENSAGEM.Text = "Montando as imagens existentes..."
            ' The local list covers only this group, so the server compares one group at a time.
            ' vetStructImagemLocal is set to Nothing right after use so the list can be reclaimed
            ' before downloading.
            Dim vetStructImagemLocal As List(Of CamposImagem) = MontaListaImagensClientePorGrupo(diretorioImagens, group)
            Dim listaDownload As New List(Of String)
            If Not PreparaDownloadImagensPorGrupo(diretorioImagens, group, listaDownload, vetStructImagemLocal, lbl_MENSAGEM) Then
                vetStructImagemLocal = Nothing
                Return False
            End If
            vetStructImagemLocal = Nothing
            If listaDownload.Count = 0 Then
                'JA ESTA ATUALIZADO
            Else
                If Not FazDownloadImagens(diretorioImagens, listaDownload, lbl_MENSAGEM, progressBar1, numeroImagem) Then
                    Return False
                End If
            End If
        Next
        listaTodosGrupos = Nothing
        ' A full collection runs once after all groups. AtualizaDataHoraRecebimento is reached
        ' only when no group returned False.
        System.GC.Collect()
        AtualizaDataHoraRecebimento()
        Return True
    End Function

    ''' <summary>
    ''' Downloads each code in vetDownload through RecebeImagensBinarioFromSqlite, logging failures
    ''' and moving on. The receiver is given only the folder name, for example "Imagens2" for
    ''' "C:\App\Imagens2", and combines it with its own base path.
    ''' </summary>
    Private Function FazDownloadImagens(ByVal diretorioImagens As String, ByVal vetDownload As List(Of String), ByRef lbl_MENSAGEM As Windows.Forms.Label, ByRef progressBar1 As ToolStripProgressBar, ByVal numeroImagem As Integer) As Boolean
        If UsuarioCancelou Then Return True

        Dim msg As String = String.Format("Fazendo download das imagens na pasta {0}. Aguarde...", diretorioImagens)
        If lbl_MENSAGEM IsNot Nothing Then lbl_MENSAGEM.Text = msg
        Cat.GravaMensagemLogCataloto(msg)

        Try
            ' Any error while switching the bar style is ignored, and downloading continues
            ' without it.
            If progressBar1 IsNot Nothing Then progressBar1.Style = ProgressBarStyle.Continuous
        Catch ex As Exception

        End Try
        Try
            If Not System.IO.Directory.Exists(diretorioImagens) Then
                System.IO.Directory.CreateDirectory(diretorioImagens)
            End If
        Catch ex As Exception
            Cat.GravaMensagemLogCataloto(String.Format("FazDownloadImagens: Falha ao criar o diretorio das imagens {0} => ", diretorioImagens) & ex.Message)
        End Try

        'PEGA SOMENTE O NOME DA PASTA, NAO O PATH
        Dim pathArquivo As String = System.IO.Path.GetFileName(diretorioImagens)

        Try
            For i As Integer = 0 To vetDownload.Count - 1
                If UsuarioCancelou Then
                    Exit For
                End If
                Dim arquivoRemoto As String = vetDownload(i)
                fg.FgDoevents()
                ' Entries equal to "VAZIO" are skipped without any request.
                If arquivoRemoto = "VAZIO" Then
                    Continue For
                End If

                ' Passes Count - 1 as the total and i as the position, so with 10 codes the label
                ' runs from (0/9) to (9/9). With a single code the total is 0, and the receiver
                ' shows the code instead of a counter.
                Dim resultadoRecebeImagem As ResultadoRecebeImagens = RecebeImagensBinarioFromSqlite(pathArquivo, arquivoRemoto, numeroImagem, lbl_MENSAGEM, vetDownload.Count - 1, i)
                If Not resultadoRecebeImagem.DeuCerto Then
                    Cat.GravaMensagemLogCataloto(String.Format("Falha ao receber a figura {0} na pasta {1} => {2}", arquivoRemoto, pathArquivo, resultadoRecebeImagem.MensagemErro))
                    'continua baixando as demais mesmo com problema na rede
                Else
                    ' After each saved image, a forced collection and a wait for finalizers
                    ' release the decoded byte arrays before the next request.
                    System.GC.Collect()
                    System.GC.WaitForPendingFinalizers()
                End If
            Next
        Catch ex As Exception
            ' An exception escaping the loop abandons the remaining codes for this folder but is
            ' only logged.
            Cat.GravaMensagemLogCataloto(String.Format("FazDownloadImagens: Erro ao receber o {0} => ", diretorioImagens) & ex.Message)
        End Try
        Return True 'sempre acha que deu certo
    End Function

    ''' <summary>
    ''' DeuCerto is False with MensagemErro describing the failed step; on success MensagemErro is
    ''' left Nothing.
    ''' </summary>
    Private Structure ResultadoRecebeImagens
        Dim DeuCerto As Boolean
        Dim MensagemErro As String
    End Structure

    ''' <summary>
    ''' Outcome of DownloadNovoFromWebService, stored per URL in HashRetornoDownloads and returned
    ''' by DownloadAsync.
    ''' </summary>
    Public Structure RetornoDownload
        Dim DeuCerto As Boolean
        Dim MensagemErro As String
    End Structure

    ''' <summary>
    ''' Fetches one image by URL, trying each provider until a reply passes IsBase64String, then
    ''' passes the bytes through Tr.UnzipAsBytes. The URL is prefix + "/Catalogo/" + company id +
    ''' "/" + folder + "/" + name.doc. For example, folder "Imagens" with code "123" requests
    ''' ".../Imagens/123.doc" and saves Imagens\123.dlz under Tr.GetPath.
    ''' </summary>
    Private Function RecebeImagensBinario(ByVal pathArquivo As String, ByVal arquivoRemoto As String, ByRef lbl_MENSAGEM As Windows.Forms.Label, Optional ByVal numeroTotalArquivos As Integer = -1, Optional ByVal numeroAtualArquivo As Integer = -1) As ResultadoRecebeImagens


        If System.IO.Path.GetExtension(arquivoRemoto) <> ".doc" Then
            arquivoRemoto = arquivoRemoto & ".doc"
        End If

        Dim url As String = ""
        Dim httpString As String = ""
        Dim arquivoLocal As String = System.IO.Path.Combine(Tr.GetPath & pathArquivo, arquivoRemoto.Replace(".doc", ".dlz"))

        ' Providers are tried in the order GetListaProvedores gives them, and the first Base64
        ' reply ends the loop.
        For Each opc In CatalogoClass.GetListaProvedores
            Dim httpPrefix As String = CatalogoClass.GetPrefixoHttpWebCatalogo(opc)
            url = httpPrefix & "/Catalogo/" & Cat.GetID_EMPRESA
            If Not String.IsNullOrEmpty(pathArquivo) Then
                url = url & "/" & pathArquivo
            End If
            url = url & "/" & arquivoRemoto

            If lbl_MENSAGEM IsNot Nothing Then
                If numeroTotalArquivos > 0 Then
                    lbl_MENSAGEM.Text = "Atualizando Imagem (" & numeroAtualArquivo & "/" & numeroTotalArquivos & ")"
                Else
                    lbl_MENSAGEM.Text = "Atualizando Imagem " & arquivoRemoto.Replace(".doc", "")
                End If
            End If

            ' Before each attempt, a leftover local file with the .doc name is deleted.
            Dim arquivoTemporario As String = System.IO.Path.Combine(Tr.GetPath & pathArquivo, arquivoRemoto)
            If System.IO.File.Exists(arquivoTemporario) Then
                System.IO.File.Delete(arquivoTemporario)
            End If

            'BASE64
            httpString = ClassDados.GetConteudoBase64CompactadoDatacenter(url)

            If ClassDados.IsBase64String(httpString) Then
                Exit For
            End If
        Next

        Dim mensagemErro As String = ""
        ' When every provider failed, url holds the last address tried and httpString its reply;
        ' both go into the message.
        If Not ClassDados.IsBase64String(httpString) Then
            mensagemErro = String.Format("Nao conseguiu realizar o download da imagem pela url {0} -> ", url) & httpString
            Return New ResultadoRecebeImagens With {.DeuCerto = False, .MensagemErro = mensagemErro}
        End If
        Dim arrayBase64 As Byte() = Convert.FromBase64String(httpString)
        Dim arrayDescompactado As Byte() = Tr.UnzipAsBytes(arrayBase64)

        Try
            ' Results under 1000 bytes are treated as corrupt and not written, so any existing
            ' .dlz stays as it was.
            If arrayDescompactado.Length < 1000 Then
                mensagemErro = "Imagem corrompida -> " & httpString
                Return New ResultadoRecebeImagens With {.DeuCerto = False, .MensagemErro = mensagemErro}
            End If
            System.IO.File.WriteAllBytes(arquivoLocal, arrayDescompactado)
        Catch ex As Exception
            Return New ResultadoRecebeImagens With {.DeuCerto = False, .MensagemErro = ex.Message}
        End Try
        Return New ResultadoRecebeImagens With {.DeuCerto = True}

    End Function

    ''' <summary>
    ''' Fetches image number numeroImagem of one item through Cat.FazDownloadImagemComRest, using
    ''' the group from GetGrupoDoItem, and retries across providers until PathArquivoDownload passes
    ''' IsBase64String. The decoded bytes go with the AESPwd2 resource through
    ''' Tr.CriptografaComoByte, and the result is written as code.dlz in the folder under
    ''' Tr.GetPath.
    ''' </summary>
    Private Function RecebeImagensBinarioFromSqlite(ByVal pathArquivo As String, ByVal codigoItem As String, ByVal numeroImagem As Integer, ByRef lbl_MENSAGEM As Windows.Forms.Label, Optional ByVal numeroTotalArquivos As Integer = -1, Optional ByVal numeroAtualArquivo As Integer = -1) As ResultadoRecebeImagens

        ' The bare code is kept for the server request and the group lookup, because codigoItem
        ' below gains ".doc" and then a folder path.
        Dim codigoItemOriginal As String = codigoItem
        If System.IO.Path.GetExtension(codigoItem) <> ".doc" Then
            codigoItem = codigoItem & ".doc"
        End If

        Dim httpString As String = ""
        Dim codigoEmpresa As String = Cat.GetID_EMPRESA
        Dim arquivoLocal As String = System.IO.Path.Combine(Tr.GetPath & pathArquivo, codigoItem.Replace(".doc", ".dlz"))

        For Each opc In CatalogoClass.GetListaProvedores

            If lbl_MENSAGEM IsNot Nothing Then
                If numeroTotalArquivos > 0 Then
                    lbl_MENSAGEM.Text = "Atualizando Imagem (" & numeroAtualArquivo & "/" & numeroTotalArquivos & ")"
                Else
                    lbl_MENSAGEM.Text = "Atualizando Imagem " & codigoItem.Replace(".doc", "")
                End If
            End If

            ' Before each request, any leftover code.doc file in the target folder is deleted.
            codigoItem = System.IO.Path.Combine(Tr.GetPath & pathArquivo, codigoItem)
            If System.IO.File.Exists(codigoItem) Then
                System.IO.File.Delete(codigoItem)
            End If

            Dim myGroup As String = GetGrupoDoItem(codigoItemOriginal)
            'do sqlite
            httpString = Cat.FazDownloadImagemComRest(codigoItemOriginal, numeroImagem, myGroup).PathArquivoDownload

            If ClassDados.IsBase64String(httpString) Then
                Exit For
            End If
        Next

        If Not ClassDados.IsBase64String(httpString) Then
            Dim mensagemErro As String = "Nao conseguiu receber o download da imagem -> " & httpString
            Return New ResultadoRecebeImagens With {.DeuCerto = False, .MensagemErro = mensagemErro}
        End If
        Dim arrayBase64 As Byte() = Convert.FromBase64String(httpString)

        Try

            If arrayBase64 Is Nothing Then
                Dim mensagemErro As String = "Imagem Nula -> " & httpString
                Return New ResultadoRecebeImagens With {.DeuCerto = False, .MensagemErro = mensagemErro}
            End If

            Dim arrayDescriptografado As Byte() = Tr.CriptografaComoByte(arrayBase64, My.Resources.AESPwd2)
            ' Large buffers are dropped as soon as they are no longer needed so they can be
            ' reclaimed before the file write.
            arrayBase64 = Nothing
            ' Nothing or fewer than 1000 bytes is rejected, and the existing local file is not
            ' touched.
            If arrayDescriptografado Is Nothing OrElse arrayDescriptografado.Length < 1000 Then
                Dim mensagemErro As String = "Imagem corrompida -> " & httpString
                Return New ResultadoRecebeImagens With {.DeuCerto = False, .MensagemErro = mensagemErro}
            End If
            httpString = Nothing

            System.IO.File.WriteAllBytes(arquivoLocal, arrayDescriptografado)
        Catch ex As Exception
            Return New ResultadoRecebeImagens With {.DeuCerto = False, .MensagemErro = "Erro ao salvar a imagem: " & ex.Message}
        End Try
        Return New ResultadoRecebeImagens With {.DeuCerto = True}

    End Function

    ''' <summary>
    ''' Sends one group's local list to the server and fills vetDownload with the codes to fetch.
    ''' The folder name picks the image number: "Imagens2" gives 2, "Imagens3" gives 3, and any
    ''' other name gives 1. It returns False on cancel or after three failed attempts, otherwise
    ''' True.
    ''' </summary>
    Public Function PreparaDownloadImagensPorGrupo(ByVal diretorioImagens As String, ByVal group As String, ByRef vetDownload As List(Of String), ByVal listaImagensLocal As List(Of CamposImagem), ByRef lbl_MENSAGEM As Windows.Forms.Label) As Boolean

        If UsuarioCancelou Then Return False
        Dim msg As String = "Procurando novas imagens na internet. Aguarde..."
        If lbl_MENSAGEM IsNot Nothing Then lbl_MENSAGEM.Text = msg
        Cat.GravaMensagemLogCataloto(msg)

        Dim retryNumber As Integer = 1
        Do
            Try
                Application.DoEvents() 'abril2013

                Dim codigoEmpresa As String = Cat.GetID_EMPRESA
                ' The compressed list is rebuilt from the same listaImagensLocal on every attempt.
                Dim compress As String = ConverteStructEmCompressBase64(listaImagensLocal)
                Cat.GravaMensagemLogCataloto(String.Format("Lista de imagens locais p/({0}) na pasta {1}: ", codigoEmpresa, diretorioImagens) & listaImagensLocal.Count)
                Cat.GravaMensagemLogCataloto(String.Format("Montou a lista de imagens {0} para enviar ao datacenter", diretorioImagens))

                Dim pathArquivo As String = System.IO.Path.GetFileName(diretorioImagens)
                Dim listaDadosComprimidos As String
                ' A failing web-service call is caught inside its own Case and leaves "", which
                ' then goes to ConverteCompressBase64EmLista. Only exceptions outside those inner
                ' handlers reach the retry logic below.
                Select Case pathArquivo
                    Case "Imagens2"
                        Try
                            listaDadosComprimidos = ClassDados.GetListaImagensCatalogoPorGrupoCompress3WebService(codigoEmpresa, compress, 2, group)
                        Catch ex As Exception
                            Cat.GravaMensagemLogCataloto(String.Format("Erro no PreparaDownloadImagensPorGrupo Imagens2 => {0}", ex.Message))
                            listaDadosComprimidos = ""
                        End Try
                    Case "Imagens3"
                        Try
                            listaDadosComprimidos = ClassDados.GetListaImagensCatalogoPorGrupoCompress3WebService(codigoEmpresa, compress, 3, group)
                        Catch ex As Exception
                            Cat.GravaMensagemLogCataloto(String.Format("Erro no PreparaDownloadImagensPorGrupo Imagens3 => {0}", ex.Message))
                            listaDadosComprimidos = ""
                        End Try
                    Case Else
                        Try
                            listaDadosComprimidos = ClassDados.GetListaImagensCatalogoPorGrupoCompress3WebService(codigoEmpresa, compress, 1, group)
                        Catch ex As Exception
                            Cat.GravaMensagemLogCataloto(String.Format("Erro no PreparaDownloadImagensPorGrupo Imagens => {0}", ex.Message))
                            listaDadosComprimidos = ""
                        End Try
                End Select
                Cat.GravaMensagemLogCataloto(String.Format("Gerou a lista de imagens {0} e vai descompactar", diretorioImagens))
                vetDownload = ConverteCompressBase64EmLista(listaDadosComprimidos)
                Cat.GravaMensagemLogCataloto(String.Format("Terminou de Preparar as imagens {0} para download", diretorioImagens))
                Exit Do
            Catch ex As Exception
                ' Expect100Continue is a process-wide ServicePointManager setting, so turning it
                ' off here affects every later request, not just the retry.
                System.Net.ServicePointManager.Expect100Continue = False
                msg = "Procurando novas imagens na internet. Tentativa " & retryNumber & "..."
                If lbl_MENSAGEM IsNot Nothing Then lbl_MENSAGEM.Text = msg
                Cat.GravaMensagemLogCataloto(msg)
                Cat.GravaMensagemLogCataloto("Erro em PreparaDownloadImagensPorGrupo => " & ex.Message)
                retryNumber += 1
                Application.DoEvents()
                ' The sleep blocks the calling thread for 3 seconds; the DoEvents calls around it
                ' let the label update show. retryNumber goes 2, 3, 4, so the third failure
                ' returns False.
                Threading.Thread.Sleep(3000)
                Application.DoEvents()
                If retryNumber > 3 Then
                    Dim msgErro As String = "Falha ao comunicar com a internet" & System.Environment.NewLine & "Tente novamente mais tarde" & System.Environment.NewLine & System.Environment.NewLine & ex.Message & System.Environment.NewLine & System.Environment.NewLine
                    msgErro = msgErro & "Tente acessar o link abaixo para verificar se o firewall está permitindo acesso" & System.Environment.NewLine
                    msgErro = msgErro & EnderecoServicoLocaweb
                    Cat.GravaMensagemLogCataloto(msgErro)
                    Return False
                End If
            End Try
        Loop
        Return True
    End Function

    ''' <summary>
    ''' A bare file name, so it resolves against the process's current directory.
    ''' </summary>
    Private Const NomeArquivoMarcadorPastaSemImagens As String = "Vazio.dat"
    ''' <summary>
    ''' Results of DownloadNovoFromWebService keyed by URL and read by DownloadAsync. A newer
    ''' download of the same URL replaces the entry.
    ''' </summary>
    Private ReadOnly HashRetornoDownloads As New Dictionary(Of String, RetornoDownload)

    ''' <summary>
    ''' A missing file is not an error; a failed delete is only logged.
    ''' </summary>
    Public Sub ExcluiArquivoMarcadorPastaSemImagens()
        If Not System.IO.File.Exists(NomeArquivoMarcadorPastaSemImagens) Then
            Exit Sub
        End If
        Try
            System.IO.File.Delete(NomeArquivoMarcadorPastaSemImagens)
        Catch ex As Exception
            Cat.GravaMensagemLogCataloto(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Decodes the Base64 text and returns Tr.Unzip of the bytes. Text that is not valid Base64
    ''' makes Convert.FromBase64String throw FormatException to the caller.
    ''' </summary>
    Public Function DescompactaBase64(ByVal textoCompactadoBase64 As String) As String
        Dim arrayBase64 As Byte() = Convert.FromBase64String(textoCompactadoBase64)
        Return Tr.Unzip(arrayBase64)
    End Function

    ''' <summary>
    ''' Turns a server reply into codes. Replies containing "NULO + " or "NADA + " give an empty
    ''' list; otherwise the Base64 bytes go through Tr.Unzip, the text is split on "&lt;;&gt;" and
    ''' empty pieces are dropped, so "101&lt;;&gt;102&lt;;&gt;" gives 101 and 102.
    ''' </summary>
    Private Function ConverteCompressBase64EmLista(ByVal streamItensCompressBase64 As String) As List(Of String)
        If streamItensCompressBase64.Contains("NULO + ") OrElse streamItensCompressBase64.Contains("NADA + ") Then
            Return New List(Of String)
        End If

        Dim arrayBase64 As Byte() = Convert.FromBase64String(streamItensCompressBase64)
        Dim textoDescompactado As String = Tr.Unzip(arrayBase64)
        Dim minhaLista As New List(Of String)
        Dim vetArquivos() As String
        vetArquivos = Split(textoDescompactado, "<;>")
        For Each campo In vetArquivos
            If Not String.IsNullOrEmpty(campo) Then
                minhaLista.Add(campo)
            End If
        Next
        Return minhaLista
    End Function


    ''' <summary>
    ''' Writes each entry as code#size followed by ";", so 101 at 2048 bytes and 102 at 512 bytes
    ''' give "101#2048;102#512;". That text goes through Tr.Zip and is returned as Base64.
    ''' </summary>
    Private Function ConverteStructEmCompressBase64(ByVal vetItens As List(Of CamposImagem)) As String
        Dim sb As New System.Text.StringBuilder
        For Each Item In vetItens
            Dim linha As String = Item.CodigoItem & "#" & Item.Tamanho & ";"
            sb.Append(linha)
        Next
        Dim zipBytes As Byte() = Tr.Zip(sb.ToString)
        Return Convert.ToBase64String(zipBytes)
    End Function

    ''' <summary>
    ''' Removes only top-level *.docx files. A missing folder or any delete error ends the sub
    ''' silently, so some files may remain.
    ''' </summary>
    Public Sub DeletaArquivosTemporariosDownload(ByVal diretorioImagens As String)
        Try
            If Not System.IO.Directory.Exists(diretorioImagens) Then
                Exit Sub
            End If
            Dim vet() As String
            vet = System.IO.Directory.GetFiles(diretorioImagens, "*.docx", IO.SearchOption.TopDirectoryOnly)
            For Each arquivo As String In vet
                System.IO.File.Delete(arquivo)
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Lists the top-level .dlz files whose code (file name without extension) maps to group
    ''' through GetGrupoDoItem, with each file's size in bytes. Any exception ends the scan and
    ''' returns what was collected so far, possibly an empty list.
    ''' </summary>
    Public Function MontaListaImagensClientePorGrupo(ByVal diretorioImagens As String, ByVal group As String) As List(Of CamposImagem)
        Dim myList As New List(Of CamposImagem)
        Try
            If Not Directory.Exists(diretorioImagens) Then
                Directory.CreateDirectory("Imagens")
            End If
            Dim fileEntries As String() = Directory.GetFiles(diretorioImagens, "*.dlz", SearchOption.TopDirectoryOnly)
            For Each fileName As String In fileEntries

                Dim codigoItem As String = System.IO.Path.GetFileNameWithoutExtension(fileName)
                'Checa Grupo
                Dim myGroup As String = GetGrupoDoItem(codigoItem)
                If myGroup <> group Then
                    Continue For
                End If

                Dim info As New IO.FileInfo(fileName)
                Dim tamanho As Long = info.Length
                Dim myImagem As New CamposImagem
                myImagem.CodigoItem = codigoItem
                myImagem.Tamanho = tamanho
                myList.Add(myImagem)
            Next

        Catch ex As Exception
        End Try
        Return myList
    End Function

    ''' <summary>
    ''' Starts DownloadNovoFromWebService on a new thread but does not return until that thread
    ''' ends, checking every 100 ms and calling Tr.FgDoevents in between. If no entry exists for the
    ''' URL, the result has DeuCerto False and MensagemErro Nothing.
    ''' </summary>
    Public Function DownloadAsync(ByVal downloadHttpUrl As String, ByVal pathFileDestino As String, Optional ByVal username As String = Nothing, Optional ByVal pwd As String = Nothing, Optional ByVal numeroTentativas As Integer = 1) As RetornoDownload
        Dim myStructParametros As New ParametrosDownload
        myStructParametros.downloadHttpUrl = downloadHttpUrl
        myStructParametros.pathFileDestino = pathFileDestino
        myStructParametros.username = username
        myStructParametros.pwd = pwd
        myStructParametros.numeroTentativas = numeroTentativas
        Dim th As New Threading.Thread(AddressOf DownloadNovoFromWebService)
        th.Start(myStructParametros)
        Do While th.IsAlive
            Threading.Thread.Sleep(100)
            Tr.FgDoevents()
        Loop
        ' The loop has already waited for the thread to finish, so Join returns immediately.
        th.Join()

        Dim structRetorno As New RetornoDownload
        ' DownloadNovoFromWebService writes the entry for this URL before it ends, including
        ' after a non-Base64 reply, so TryGetValue reads the result of this call.
        HashRetornoDownloads.TryGetValue(downloadHttpUrl, structRetorno)
        Return structRetorno


    End Function

    ''' <summary>
    ''' A Class rather than a Structure, so DownloadNovoFromWebService changes username and pwd on
    ''' the same object it received through Thread.Start.
    ''' </summary>
    Private Class ParametrosDownload
        Public downloadHttpUrl As String
        Public pathFileDestino As String
        Public username As String
        Public pwd As String
        Public numeroTentativas As Integer
    End Class

    ''' <summary>
    ''' Worker for DownloadAsync: gets the URL content from
    ''' ClassDados.GetConteudoBase64CompactadoDatacenter, requires a Base64 reply, passes the bytes
    ''' through Tr.UnzipAsBytes and writes them to pathFileDestino. Exceptions are retried, and a
    ''' proxy-authentication error prompts for credentials. It ends by storing DeuCerto and the
    ''' error text in HashRetornoDownloads under the URL.
    ''' </summary>
    Public Sub DownloadNovoFromWebService(ByVal parametros As Object)
        Dim myStructParametros As ParametrosDownload = parametros
        Dim deuCerto As Boolean = False
        Dim responseStream As IO.Stream = Nothing
        Dim sr1 As IO.FileStream = Nothing
        Dim reader As IO.StreamReader = Nothing

        Dim mstr_Error As String = ""
        Dim retryNumber As Integer = 0
        Do
            retryNumber += 1

            Try
                Dim httpString As String
                httpString = ClassDados.GetConteudoBase64CompactadoDatacenter(myStructParametros.downloadHttpUrl)
                ' Exit Do still runs the Finally block, and the result bookkeeping at the end of
                ' this sub records the failure.
                If Not ClassDados.IsBase64String(httpString) Then
                    mstr_Error = httpString
                    Exit Do
                End If
                ' deuCerto is only set once pathFileDestino was written. A write error is kept in
                ' mstr_Error.
                Dim arrayBase64 As Byte() = Convert.FromBase64String(httpString)
                Dim arrayDescompactado As Byte() = Tr.UnzipAsBytes(arrayBase64)
                Try
                    System.IO.File.WriteAllBytes(myStructParametros.pathFileDestino, arrayDescompactado)
                    deuCerto = True
                Catch ex As Exception
                    mstr_Error = ex.Message
                End Try

            Catch ex As Exception
                GravaArquivoLog("Falha no Download do " & myStructParametros.downloadHttpUrl & " -> " & ex.Message)
                ' With numeroTentativas = 3, the first two exceptions loop again and the third
                ' falls through; the default of 1 means no retry. After a proxy prompt the count
                ' is no longer below the limit, so each further failure prompts again until the
                ' user answers No or leaves the user name empty.
                If retryNumber < myStructParametros.numeroTentativas Then
                    System.GC.Collect()
                    Continue Do
                End If
                deuCerto = False
                mstr_Error = ex.Message
                ' Recognized by the text "Proxy Authentication Required" in the message. Answering
                ' No, or entering no user name, leaves the loop with deuCerto False and this
                ' message recorded.
                If mstr_Error.Contains("Proxy Authentication Required") Then
                    If Not String.IsNullOrEmpty(myStructParametros.username) Then
                        Dim pergunta As My_MessageBoxResult = FgMsgBox("O usuário e senha do proxy estão incorretos" & System.Environment.NewLine & "Deseja informá-los novamente ?", "Proxy Authentication Required", My_MessageBoxButtons.YesNo, My_MessageBoxIcon.Question)
                        If pergunta = My_MessageBoxResult.No Then Exit Do
                    Else
                        Dim pergunta As My_MessageBoxResult = FgMsgBox("É necessário informar o usuário e senha do proxy" & System.Environment.NewLine & "Deseja informá-los agora ?", "Proxy Authentication Required", My_MessageBoxButtons.YesNo, My_MessageBoxIcon.Question)
                        If pergunta = My_MessageBoxResult.No Then Exit Do
                    End If
                    myStructParametros.username = InputBox("Informe o usuário do proxy:", "Proxy Authentication")
                    If String.IsNullOrEmpty(myStructParametros.username) Then Exit Do
                    myStructParametros.pwd = InputBox("Informe a senha do proxy:", "Proxy Authentication")
                    ' ClassFtp.GetProxy gives these to the requests of the next attempt.
                    Cliente.ProxyUser = myStructParametros.username
                    Cliente.ProxyPwd = myStructParametros.pwd
                    Continue Do
                End If
            Finally
                'Fecha o buffer para que o arquivo não fique em sua máquina bloqueado
                If reader IsNot Nothing Then
                    reader.Close()
                ElseIf responseStream IsNot Nothing Then
                    responseStream.Close()
                End If
                If sr1 IsNot Nothing Then sr1.Close()
            End Try
            ' Reached after success, after a write error, or after a non-proxy failure on the last
            ' attempt, so the normal case is a single pass.
            Exit Do
        Loop

        ' The old entry for this URL is removed first so Add does not hit a duplicate key; the Try
        ' around Add ignores any failure anyway.
        If HashRetornoDownloads.ContainsKey(myStructParametros.downloadHttpUrl) Then
            HashRetornoDownloads.Remove(myStructParametros.downloadHttpUrl)
        End If
        Dim retorno As New RetornoDownload
        retorno.DeuCerto = deuCerto
        retorno.MensagemErro = mstr_Error
        Try
            HashRetornoDownloads.Add(myStructParametros.downloadHttpUrl, retorno)
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Synchronous HTTP download that sends a no-cache header. With an empty pathFileDestino it
    ''' only opens a StreamReader on the response; otherwise it copies the body into a new file
    ''' chunk by chunk, updating the bar. Retries and the proxy prompt work as in
    ''' DownloadNovoFromWebService, but the new credentials stay local and are applied to the next
    ''' request and its proxy.
    ''' </summary>
    Public Function Download(ByVal downloadHttpUrl As String, ByVal pathFileDestino As String, ByRef mensagemErro As String, ByRef progressbarStrip As ToolStripProgressBar, Optional ByVal username As String = Nothing, Optional ByVal pwd As String = Nothing, Optional ByVal numeroTentativas As Integer = 1) As Boolean
        Dim deuCerto As Boolean = False
        Dim responseStream As IO.Stream = Nothing
        Dim sr1 As IO.FileStream = Nothing
        Dim reader As IO.StreamReader = Nothing

        Dim ContentLength As Long
        Dim BytesReceived As Integer

        Dim myRequest As HttpWebRequest
        Dim myResponse As HttpWebResponse
        Dim fisProgress As Boolean = False
        Dim retryNumber As Integer = 0
        Do
            retryNumber += 1

            Try
                myRequest = DirectCast(WebRequest.Create(downloadHttpUrl), System.Net.HttpWebRequest)
                ' Credentials are set only when both the user name and the password are non-empty.
                If Not String.IsNullOrEmpty(username) AndAlso Not String.IsNullOrEmpty(pwd) Then
                    myRequest.Credentials = New NetworkCredential(username, pwd)
                    If myRequest.Proxy IsNot Nothing Then myRequest.Proxy.Credentials = New NetworkCredential(username, pwd)
                End If
                Dim headers As WebHeaderCollection = myRequest.Headers
                headers.Set("Cache-Control", "no-cache")
                myResponse = DirectCast(myRequest.GetResponse(), System.Net.HttpWebResponse)
                Using myResponse
                    responseStream = myResponse.GetResponseStream
                    If progressbarStrip IsNot Nothing Then
                        Try
                            fisProgress = True
                            ' fisProgress is set before the length is read, so if assigning
                            ' Maximum throws, for example with a ContentLength of -1 when the
                            ' server sends no length, the copy loop still tries to update Value,
                            ' each time inside its own Try.
                            ContentLength = myResponse.ContentLength
                            progressbarStrip.Minimum = 0
                            progressbarStrip.Value = 0
                            progressbarStrip.Maximum = ContentLength
                        Catch ex As Exception
                        End Try
                    End If

                    If pathFileDestino.Length = 0 Then

                        reader = New IO.StreamReader(responseStream)
                    Else

                        sr1 = IO.File.Create(pathFileDestino)
                        ' byteBuffer(1024) has indexes 0 to 1024, so each Read asks for up to 1025
                        ' bytes.
                        Dim byteBuffer(1024) As Byte
                        Dim bytesRead As Integer
                        Do
                            bytesRead = responseStream.Read(byteBuffer, 0, byteBuffer.Length)
                            If fisProgress Then
                                BytesReceived += bytesRead
                                Try
                                    If progressbarStrip IsNot Nothing Then progressbarStrip.Value = BytesReceived
                                Catch
                                    'tem erro no progress bar. desconsidera
                                End Try
                            End If
                            ' A zero-byte read marks the end of the stream; the progress update
                            ' above runs before this check and adds 0.
                            If bytesRead = 0 Then Exit Do
                            sr1.Write(byteBuffer, 0, bytesRead)
                            fg.FgDoevents()
                        Loop
                    End If
                    deuCerto = True
                End Using
            Catch ex As Exception
                GravaArquivoLog("Falha no Download do " & downloadHttpUrl & " -> " & ex.Message)
                If retryNumber < numeroTentativas Then
                    System.GC.Collect()
                    Continue Do
                End If
                deuCerto = False
                mensagemErro = ex.Message
                If mensagemErro.Contains("Proxy Authentication Required") Then
                    If Not String.IsNullOrEmpty(username) Then
                        Dim pergunta As My_MessageBoxResult = FgMsgBox("O usuário e senha do proxy estão incorretos" & System.Environment.NewLine & "Deseja informá-los novamente ?", "Proxy Authentication Required", My_MessageBoxButtons.YesNo, My_MessageBoxIcon.Question)
                        If pergunta = My_MessageBoxResult.No Then Exit Do
                    Else
                        Dim pergunta As My_MessageBoxResult = FgMsgBox("É necessário informar o usuário e senha do proxy" & System.Environment.NewLine & "Deseja informá-los agora ?", "Proxy Authentication Required", My_MessageBoxButtons.YesNo, My_MessageBoxIcon.Question)
                        If pergunta = My_MessageBoxResult.No Then Exit Do
                    End If
                    username = InputBox("Informe o usuário do proxy:", "Proxy Authentication")
                    If String.IsNullOrEmpty(username) Then Exit Do
                    pwd = InputBox("Informe a senha do proxy:", "Proxy Authentication")
                    Continue Do
                End If
            Finally
                'Fecha o buffer para que o arquivo não fique em sua máquina bloqueado
                Try
                    ' Runs after every attempt, successful or not, putting the bar back to 0.
                    If fisProgress Then
                        progressbarStrip.Value = 0
                    End If
                Catch
                End Try
                ' Closing reader also closes the responseStream it wraps, which is why the stream
                ' is closed directly only when no reader was created.
                If reader IsNot Nothing Then
                    reader.Close()
                ElseIf responseStream IsNot Nothing Then
                    responseStream.Close()
                End If
                If sr1 IsNot Nothing Then sr1.Close()
            End Try
            Exit Do
        Loop
        Return deuCerto
    End Function

    Public Sub CarregaDimensoesDatagrid(ByRef dataGridView As System.Windows.Forms.DataGridView, ByVal formName As String)
    End Sub


    ''' <summary>
    ''' Binds the grid to an empty DataView whose table has one column per grid column, named after
    ''' DataPropertyName. A name that cannot be added, such as a duplicate, skips that column. The
    ''' grid is left with no rows.
    ''' </summary>
    Public Sub LimpaDataSource(ByRef myDatagrid As DataGridView)
        If myDatagrid Is Nothing Then Exit Sub
        Dim table As New DataTable
        table.Locale = System.Globalization.CultureInfo.GetCultureInfo("pt-BR")

        Using table
            For i As Integer = 0 To myDatagrid.ColumnCount - 1
                Try
                    table.Columns.Add(New DataColumn(myDatagrid.Columns(i).DataPropertyName))
                Catch ex As Exception
                End Try
            Next
            Try
                myDatagrid.DataSource = (New DataView(table))
            Catch ex As Exception
            End Try


        End Using
    End Sub

    ''' <summary>
    ''' Only OK, Cancel, No and Yes are mapped; Abort, Retry, Ignore, None and any other result
    ''' become No.
    ''' </summary>
    Private Function ConverteBotaoMsgboxResultado(ByVal botoes As DialogResult) As My_MessageBoxResult
        Select Case botoes
            Case DialogResult.OK
                Return My_MessageBoxResult.OK
            Case DialogResult.Cancel
                Return My_MessageBoxResult.Cancel
            Case DialogResult.No
                Return My_MessageBoxResult.No
            Case DialogResult.Yes
                Return My_MessageBoxResult.Yes
        End Select
        Return My_MessageBoxResult.No
    End Function

    ''' <summary>
    ''' Any button set not listed falls back to OK.
    ''' </summary>
    Private Function ConverteBotaoMsgbox(ByVal botoes As My_MessageBoxButtons) As MessageBoxButtons
        'OK = 0
        'OKCancel = 1
        'YesNo = 4
        'YesNoCancel = 3
        Select Case botoes
            Case My_MessageBoxButtons.OK
                Return MessageBoxButtons.OK
            Case My_MessageBoxButtons.OKCancel
                Return MessageBoxButtons.OKCancel
            Case My_MessageBoxButtons.YesNo
                Return MessageBoxButtons.YesNo
            Case My_MessageBoxButtons.YesNoCancel
                Return MessageBoxButtons.YesNoCancel
        End Select
        Return MessageBoxButtons.OK
    End Function

    ''' <summary>
    ''' Only m_Error, Exclamation and Question have their own mapping; every other value shows the
    ''' Information icon.
    ''' </summary>
    Private Function ConverteIconeMsgbox(ByVal icone As My_MessageBoxIcon) As MessageBoxIcon
        'Critical = 16
        'Information = 64
        'Exclamation = 48
        'Question = 32
        Select Case icone
            Case My_MessageBoxIcon.m_Error
                Return MessageBoxIcon.Error
            Case My_MessageBoxIcon.Exclamation
                Return MessageBoxIcon.Exclamation
            Case My_MessageBoxIcon.Question
                Return MessageBoxIcon.Question
        End Select
        Return MessageBoxIcon.Information
    End Function


    ''' <summary>
    ''' Builds the box from the converters above. defaultButton2 makes the second button the
    ''' default, for example No in a YesNo box, so pressing Enter does not confirm.
    ''' </summary>
    Public Function FgMsgBox(ByVal texto As String, ByVal titulo As String, ByVal botoes As My_MessageBoxButtons, ByVal icone As My_MessageBoxIcon, Optional ByVal defaultButton2 As Boolean = False) As My_MessageBoxResult

        Dim flags1 As MessageBoxButtons = ConverteBotaoMsgbox(botoes)
        Dim flags2 As MessageBoxIcon = ConverteIconeMsgbox(icone)
        If String.IsNullOrEmpty(titulo) Then titulo = "ATENÇÃO"
        Dim myDefaultButton As MessageBoxDefaultButton = MessageBoxDefaultButton.Button1
        If defaultButton2 Then
            myDefaultButton = MessageBoxDefaultButton.Button2
        End If
        ' CType(0, MessageBoxOptions) passes no extra options.
        Dim result As DialogResult = MessageBox.Show(texto, titulo, flags1, flags2, myDefaultButton, CType(0, MessageBoxOptions))
        Return ConverteBotaoMsgboxResultado(result)
    End Function

    ''' <summary>
    ''' A maximum below 1 leaves the bar unchanged. Otherwise the bar is reset to the range 0 to
    ''' valorMaximo with continuous style, and errors from the control are ignored.
    ''' </summary>
    Public Sub FgProgress(ByRef progressBar As ToolStripProgressBar, ByVal valorMaximo As Integer)
        If progressBar Is Nothing Then Exit Sub
        Try
            If valorMaximo < 1 Then Exit Sub
            progressBar.Maximum = valorMaximo
            progressBar.Minimum = 0
            progressBar.Value = 0
            progressBar.Style = ProgressBarStyle.Continuous
        Catch ex As Exception
            'erro
        End Try

    End Sub

    ''' <summary>
    ''' Unlike the ToolStrip overload, this one makes the bar visible and accepts any maximum. A
    ''' negative one throws inside the Try after Visible is already True, and the error is ignored.
    ''' </summary>
    Public Sub FgProgress(ByRef progressBar As ProgressBar, ByVal valorMaximo As Integer)
        If progressBar Is Nothing Then Exit Sub
        Try
            progressBar.Visible = True
            progressBar.Maximum = valorMaximo
            progressBar.Minimum = 0
            progressBar.Value = 0
        Catch ex As Exception
            'erro
        End Try

    End Sub

    ''' <summary>
    ''' Switches to continuous style first, and gives up silently if that fails. If Increment
    ''' throws, Maximum is raised by 10 instead and this call's increment is not applied.
    ''' </summary>
    Public Sub ProgressbarIncrement(ByRef progressBar1 As ToolStripProgressBar, Optional ByVal numeroIncremento As Integer = 1)
        If progressBar1 Is Nothing Then Exit Sub
        Try
            If progressBar1.Style <> ProgressBarStyle.Continuous Then
                progressBar1.Style = ProgressBarStyle.Continuous
            End If
        Catch ex As Exception
            Exit Sub
        End Try
        Try
            progressBar1.Increment(numeroIncremento)
        Catch ex As Exception
            progressBar1.Maximum += 10
        End Try

    End Sub

    ''' <summary>
    ''' A value outside Minimum..Maximum, or a Nothing bar, throws in the setter; the error is
    ''' ignored and the bar keeps its previous value.
    ''' </summary>
    Public Sub ProgressbarAtribuiValor(ByRef progressBar1 As ToolStripProgressBar, ByVal valor As Integer)
        Try
            progressBar1.Value = valor
        Catch ex As Exception
        End Try

    End Sub

    Public Sub ProgressbarAtribuiValor(ByRef progressBar1 As ProgressBar, ByVal valor As Integer)
        Try
            progressBar1.Value = valor
        Catch ex As Exception
        End Try

    End Sub


    Public Sub GravaArquivoLog(ByVal comando As String)
    End Sub


End Module
