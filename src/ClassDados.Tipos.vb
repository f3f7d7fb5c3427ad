' Declares the nested enums, structures and classes that ClassDados uses for item results, grid
' column flags, search filters, stock balances, web requests and settings, plus one method that
' picks the price option the catalog shows. CarregaConfiguracaoPreco checks a fixed-discount
' setting first, then per-customer pricing, then which price kinds exist. Only then does it read
' the user's choice from HKEY_CURRENT_USER. It copies a company-independent value into a
' per-company value when needed. The availability flags in the returned RespostaConfiguracaoPreco
' are filled only in that last case; FIXO, PRECO_CLI and NENHUM carry all three as False.
Imports VB = Microsoft.VisualBasic
Imports System
Imports Microsoft.VisualBasic.FileIO


Imports System.Net
Imports System.Text
Imports System.IO

Imports System.Drawing
Imports System.Data.OleDb

Imports Microsoft.Win32


Partial Public Class ClassDados

#Region "Declarações"

    ''' <summary>
    ''' Three display choices for an item without stock balance: a different colour, no price, or
    ''' shown as usual.
    ''' </summary>
    Enum EnumAcaoSemSaldo
        MostrarCorDiferente
        DeixarSemPreco
        MostrarNormal
    End Enum

    Enum EnumAcaoInativos
        BloquearUtilizacaoCatalogo
        CatalogoLiberadoMasSemPreco
    End Enum

#End Region

#Region "Structs/Classes"

    ''' <summary>
    ''' Prices, packaging, the user item code and balance are held as strings. ListaSaldos can hold
    ''' several balances, each paired with a SiglaFilial code, and DeuCerto tells whether the lookup
    ''' produced a result.
    ''' </summary>
    Public Structure ResultadoItem
        Public Detalhes As CatalogoClass.MyStructItem
        Public DeuCerto As Boolean
        Public preco As String
        Public precoBruto As String
        Public precoPromocao As String
        Public embalagemVenda As String
        Public codigoItemUsuario As String
        Public saldo As String
        Public ListaSaldos As List(Of CamposSaldo)
    End Structure


#Region "Vars para filtro de Pesquisa"



    ''' <summary>
    ''' Each Boolean records whether the matching column of the search grid is in use.
    ''' </summary>
    Structure ColunasGridConsulta
        'Apenas as do CAT_ITEM
        Dim COLUNA_APLICACAO As Boolean
        Dim COLUNA_CODIGO As Boolean
        Dim COLUNA_NOME As Boolean
        Dim COLUNA_DT_PRECO As Boolean

        'Demais campos
        Dim COLUNA_GRUPO As Boolean
        Dim COLUNA_PERC_IPI As Boolean
        Dim COLUNA_LINHA As Boolean
        Dim COLUNA_MVA As Boolean
        Dim COLUNA_NCM As Boolean
        Dim COLUNA_PRECO As Boolean
        Dim COLUNA_PROMOCAO As Boolean
        Dim COLUNA_REF_ACESSO As Boolean
        Dim COLUNA_SALDO As Boolean
        Dim COLUNA_UNIDADE As Boolean
        Dim COLUNA_COD_INTERNO As Boolean
        Dim COLUNA_EMBALAGEM_VENDA As Boolean
    End Structure

#End Region

#Region "Funções que api chama"

    Structure CamposSaldo
        Dim Saldo As Decimal
        Dim SiglaFilial As String

    End Structure

    ''' <summary>
    ''' Search criteria passed around as one value: text filters, an exclusion text, an item code,
    ''' and flags for promotions, novelties since dataNovidade, start-only matching and
    ''' in-stock-only results.
    ''' </summary>
    Structure CamposPesquisa
        Dim grupo As String
        Dim descricao As String
        Dim multiplicador As Double
        Dim filtroPromocao As Boolean
        Dim filtroNovidades As Boolean
        Dim dataNovidade As Date
        Dim naoConter As String
        Dim codigoItem As String
        Dim somenteInicio As Boolean
        Dim somenteComSaldo As Boolean
    End Structure

#End Region

#Region "Usado para pular neste produto"

    ''' <summary>
    ''' Holds a filter in ready-to-test form: word lists with their counts and tem* flags saying
    ''' which filters apply, so a product can be skipped without re-parsing the criteria.
    ''' </summary>
    Structure MyStructPularPesquisa
        Dim temGrupo As Boolean
        Dim siglaGrupo As String
        Dim numPalavras As Integer
        Dim codigoItem As String
        Dim filtroNovidades As Boolean
        Dim filtroDescricao As String
        Dim palavras As Generic.List(Of String)
        Dim m_dataNovidade As String
        Dim filtroPromocao As Boolean
        Dim temExcessao As Boolean
        Dim numPalavrasExcessao As Integer
        Dim palavrasExcessao() As String
        Dim temFiltroCodigo As Boolean
        Dim temFiltroBloqueadosOpcao As Boolean
        Dim temFiltroSomenteInicio As Boolean
        Dim temFiltroSomenteComSaldo As Boolean
    End Structure

#End Region

#Region "Classes de WebRequest"

    ''' <summary>
    ''' Groups a WebRequest, its response and response stream with a read buffer and a
    ''' StringBuilder, so one object carries all of that request's state.
    ''' </summary>
    Public Class RequestState
        Inherits Object
        Public requestData As StringBuilder
        Public bufferRead() As Byte

        Public request As WebRequest
        Public response As WebResponse
        Public responseStream As Stream
        Public Sub New()
            ' VB array bounds are inclusive, so Byte(1023) gives a 1024-byte buffer.
            bufferRead = New Byte(1023) {}
            requestData = New StringBuilder("")
            request = Nothing
            responseStream = Nothing
        End Sub
    End Class

    ''' <summary>
    ''' DeuCerto flags success; Retorno and TextoRetorno carry returned content and DetalhesErro the
    ''' failure text.
    ''' </summary>
    Public Structure RetornoWebRequest
        Dim DeuCerto As Boolean
        Dim Retorno As String
        Dim TextoRetorno As String
        Dim DetalhesErro As String
    End Structure

#End Region

    Private Structure StructPrecoQuantidade
        Dim Preco As Decimal
        Dim Quantidade As Decimal
    End Structure

    Private Structure CamposImagem
        Dim CodigoItem As String
        Dim Tamanho As Long
    End Structure

#End Region

#Region "Métodos da Classe"

    ''' <summary>
    ''' Same filter fields as CamposPesquisa, plus tipoPreco and two PictureBox references.
    ''' </summary>
    Public Structure MyStructListaImagens
        Dim grupo As String
        Dim descricao As String
        Dim tipoPreco As Integer
        Dim multiplicador As Double
        Dim filtroPromocao As Boolean
        Dim filtroNovidades As Boolean
        Dim dataNovidade As Date
        Dim naoConter As String
        Dim picImagem As PictureBox
        Dim picMarcaDagua As PictureBox
        Dim codigoItem As String
        Dim somenteInicio As Boolean
        Dim somenteComSaldo As Boolean
    End Structure

#End Region

    Public Class Parametros
        Public Property NOME_USUARIO As String
        Public Property EhConexaoRemota As Boolean
        Public Property CodMunicipioEmpresa As String
        Public Property TemSistemaProprio As Boolean
        Public Property Moeda As String
        Public Property Sigla_Filial As String
        Public Property EmailAutenticacaoSegura As Boolean
        Public Property EmailSsl As Boolean
        Public Property EmailCredencialPadrao As Boolean
        Public Property TemImagemND As Boolean
        Public Property EmailPorta As String
        Public Property Smtp As String
        Public Property Email_UserName As String
        Public Property EmailPassword As String
        Public Property EmailEmpresaCopiaXml As String
        Public Property OcultaCodigoProprio As Boolean
        Public Property TemGrupoNaChave As Boolean
        Public Property TemCodigoBigintBD As Boolean
        Public Property MigrouTabelaImagens As Boolean
        Public Property EhUsuDordetec As Boolean

        ''' <summary>
        ''' Returns False unconditionally.
        ''' </summary>
        Public Function TemConexao() As Boolean
            Return False
        End Function
    End Class

    Public Structure CamposAtualizacaoMD5
        Dim PrecisaAtualizar As Boolean
        Dim MD5Local As String
        Dim MD5Web As String
    End Structure

    ''' <summary>
    ''' OpcaoPreco is one of FIXO, PRECO_CLI, NENHUM or a registry-derived option. The three flags
    ''' say which price kinds are available.
    ''' </summary>
    Public Class RespostaConfiguracaoPreco
        Public OpcaoPreco As String
        Public TemOpcaoBruto As Boolean
        Public TemOpcaoLiquido As Boolean
        Public TemOpcaoConsumidor As Boolean

        Public Sub New(opcaoPreco As String, temOpcaoBruto As Boolean, temOpcaoLiquido As Boolean, temOpcaoConsumidor As Boolean)
            Me.OpcaoPreco = opcaoPreco
            Me.TemOpcaoBruto = temOpcaoBruto
            Me.TemOpcaoLiquido = temOpcaoLiquido
            Me.TemOpcaoConsumidor = temOpcaoConsumidor
        End Sub
    End Class

    Public Shared Function CarregaConfiguracaoPreco() As RespostaConfiguracaoPreco


        ' A fixed discount takes precedence over every other setting and skips the registry
        ' entirely.
        If Not String.IsNullOrEmpty(Cliente.OpcaoDescontoFixo) Then
            '<!MANDAR DIRETO PARA O BRUTO, ENTÃO (Fixo + Bruto)-->
            Return New RespostaConfiguracaoPreco("FIXO", False, False, False)

        ElseIf Cat.TemPrecoDiferentePorCliente() Then

            Return New RespostaConfiguracaoPreco("PRECO_CLI", False, False, False)

        Else

            Dim tempLiquido As Boolean = TemPrecoLiquido
            Dim tempBruto As Boolean = TemPrecoBruto
            Dim tempConsumidor As Boolean = TemPrecoConsumidor


            ' With no price kind available, the registry is not read at all.
            If Not tempLiquido AndAlso Not tempBruto AndAlso Not tempConsumidor Then

                Return New RespostaConfiguracaoPreco("NENHUM", False, False, False)

            Else


                ' Set to True only when the whole registry block finishes without an exception.
                Dim PEGOU_REGISTRY As Boolean = False

                Dim opcaoPreco As String
                Try

                    ' The per-company value name is "PRECO" followed by ID_EMPRESA. The
                    ' null-conditional ToString turns a missing key into Nothing, replaced by ""
                    ' below.
                    opcaoPreco = Registry.GetValue("HKEY_CURRENT_USER\Software\VB and VBA Program Settings\Estoque\Catalogo", "PRECO" + ID_EMPRESA, String.Empty)?.ToString()

                    If opcaoPreco Is Nothing Then
                        opcaoPreco = ""
                    End If

                    ' A stored LIQUIDO is returned as BRUTO when net prices are unavailable, but
                    ' the registry keeps LIQUIDO. For example, a stored LIQUIDO with
                    ' TemPrecoLiquido False yields BRUTO here.
                    If opcaoPreco = "LIQUIDO" AndAlso Not tempLiquido Then
                        opcaoPreco = "BRUTO"
                    End If

                    ' No per-company value, so the older value named just "PRECO" is read as a
                    ' fallback.
                    If String.IsNullOrEmpty(opcaoPreco) Then

                        opcaoPreco = Registry.GetValue("HKEY_CURRENT_USER\Software\VB and VBA Program Settings\Estoque\Catalogo", "PRECO", String.Empty)?.ToString()

                        If opcaoPreco Is Nothing Then
                            opcaoPreco = ""
                        End If

                        If opcaoPreco = "LIQUIDO" AndAlso Not tempLiquido Then
                            opcaoPreco = "BRUTO"
                        End If

                        ' The value is stored per company and this call returns what was stored,
                        ' as later calls read it; later calls find it and skip this branch.
                        If opcaoPreco = "LIQUIDO" OrElse opcaoPreco = "BRUTO" Then
                            'Grava a configuração para ficar por usuário
                            Registry.SetValue("HKEY_CURRENT_USER\Software\VB and VBA Program Settings\Estoque\Catalogo", "PRECO" + ID_EMPRESA, opcaoPreco)
                        Else

                            ' Anything other than LIQUIDO or BRUTO, including an empty string, is
                            ' split with Tr.Split. The comma is used when
                            ' Tr.m_SeparatorDecimalEhVirgula is set, otherwise the dot.
                            Dim partes As String()

                            If Tr.m_SeparatorDecimalEhVirgula Then
                                partes = Tr.Split(opcaoPreco, ",")
                            Else
                                partes = Tr.Split(opcaoPreco, ".")
                            End If

                            ' With two or more elements, the second becomes the option and is also
                            ' stored per company.
                            If partes.Length > 1 Then
                                Dim preco As String = partes(1)

                                Registry.SetValue("HKEY_CURRENT_USER\Software\VB and VBA Program Settings\Estoque\Catalogo", "PRECO" + ID_EMPRESA, preco)
                                opcaoPreco = preco
                            Else    'pode ter valores inválidos gravados
                                ' LIQUIDO is written even when net prices are unavailable. The
                                ' check above turns it into BRUTO on the next read, as here.
                                Registry.SetValue("HKEY_CURRENT_USER\Software\VB and VBA Program Settings\Estoque\Catalogo", "PRECO" + ID_EMPRESA, "LIQUIDO")
                                opcaoPreco = If(tempLiquido, "LIQUIDO", "BRUTO")
                            End If

                        End If


                    End If

                    PEGOU_REGISTRY = True

                Catch ex As Exception
                    ' This value never reaches the caller. PEGOU_REGISTRY is still False, so the
                    ' block below replaces it.
                    opcaoPreco = "BRUTO"
                End Try


                ' Reached only after an exception. The choice is then rebuilt from
                ' OpcaoPrecoDefault: CONSUMIDOR needs consumer prices, LIQUIDO needs net prices,
                ' and everything else falls back to BRUTO.
                If Not PEGOU_REGISTRY Then


                    If tempConsumidor AndAlso OpcaoPrecoDefault = "Preço Consumidor" Then
                        opcaoPreco = "CONSUMIDOR"
                    ElseIf tempLiquido AndAlso OpcaoPrecoDefault = "Preço Líquido (45%)" Then
                        opcaoPreco = "LIQUIDO"
                    Else
                        opcaoPreco = "BRUTO"
                    End If
                End If

                ' Flags follow the constructor order (bruto, liquido, consumidor). Example: no
                ' per-company value, legacy BRUTO, net prices available. PRECO+ID_EMPRESA is set
                ' to BRUTO, and the method returns ("BRUTO", tempBruto, True, tempConsumidor).
                Return New RespostaConfiguracaoPreco(opcaoPreco, tempBruto, tempLiquido, tempConsumidor)

            End If

        End If

    End Function

End Class
