' Handles the catalog's display settings and picks the featured items, working from the in-memory
' item dictionary Module1.ListaObjetosItem. Grid column visibility comes from configuration tags,
' with a fixed default for each column. Stored action codes map to enum values, and the logo and
' banner are held as Base64 text and loaded into picture boxes. The featured list puts the manual
' picks first, then fills with filtered random draws; if the list ends up empty, a simpler picker
' is used instead. CarregaInformacoesItem assembles an item's prices, codes and per-branch stock,
' and CriaIcone stores the icon file and can create a desktop shortcut.
Option Explicit On

Imports System.Windows.Forms
Imports CatalogoPecas.Module1
Imports Microsoft.Win32
Imports System.Globalization

Partial Public Class ClassDados
#Region "DECLARACAO DE VARIAVEIS"

#End Region

    ''' <summary>
    ''' Each column flag takes the parsed value when its opening tag appears in the configuration
    ''' text, and a fixed default when it does not. Application, code, name, group, price and unit
    ''' default to visible, and the rest default to hidden. Only the opening tag is tested, so a tag
    ''' that is present always wins over the default, whatever its value.
    ''' </summary>
    Private Shared Sub CarregaConfigColunasGridConsulta(conteudoConfig As String)

        If conteudoConfig.Contains("<COLUNA_APLICACAO>") Then m_ColunasGridConsulta.COLUNA_APLICACAO = Tr.TransformaBoolean(Module1.Cat.GetConteudoXML("<COLUNA_APLICACAO>", conteudoConfig), False) Else m_ColunasGridConsulta.COLUNA_APLICACAO = True
        If conteudoConfig.Contains("<COLUNA_CODIGO>") Then m_ColunasGridConsulta.COLUNA_CODIGO = Tr.TransformaBoolean(Module1.Cat.GetConteudoXML("<COLUNA_CODIGO>", conteudoConfig), False) Else m_ColunasGridConsulta.COLUNA_CODIGO = True
        If conteudoConfig.Contains("<COLUNA_NOME>") Then m_ColunasGridConsulta.COLUNA_NOME = Tr.TransformaBoolean(Module1.Cat.GetConteudoXML("<COLUNA_NOME>", conteudoConfig), False) Else m_ColunasGridConsulta.COLUNA_NOME = True
        If conteudoConfig.Contains("<COLUNA_DT_PRECO>") Then m_ColunasGridConsulta.COLUNA_DT_PRECO = Tr.TransformaBoolean(Module1.Cat.GetConteudoXML("<COLUNA_DT_PRECO>", conteudoConfig), False) Else m_ColunasGridConsulta.COLUNA_DT_PRECO = False
        If conteudoConfig.Contains("<COLUNA_GRUPO>") Then m_ColunasGridConsulta.COLUNA_GRUPO = Tr.TransformaBoolean(Module1.Cat.GetConteudoXML("<COLUNA_GRUPO>", conteudoConfig), False) Else m_ColunasGridConsulta.COLUNA_GRUPO = True
        If conteudoConfig.Contains("<COLUNA_PERC_IPI>") Then m_ColunasGridConsulta.COLUNA_PERC_IPI = Tr.TransformaBoolean(Module1.Cat.GetConteudoXML("<COLUNA_PERC_IPI>", conteudoConfig), False) Else m_ColunasGridConsulta.COLUNA_PERC_IPI = False
        If conteudoConfig.Contains("<COLUNA_LINHA>") Then m_ColunasGridConsulta.COLUNA_LINHA = Tr.TransformaBoolean(Module1.Cat.GetConteudoXML("<COLUNA_LINHA>", conteudoConfig), False) Else m_ColunasGridConsulta.COLUNA_LINHA = False
        If conteudoConfig.Contains("<COLUNA_MVA>") Then m_ColunasGridConsulta.COLUNA_MVA = Tr.TransformaBoolean(Module1.Cat.GetConteudoXML("<COLUNA_MVA>", conteudoConfig), False) Else m_ColunasGridConsulta.COLUNA_MVA = False
        If conteudoConfig.Contains("<COLUNA_NCM>") Then m_ColunasGridConsulta.COLUNA_NCM = Tr.TransformaBoolean(Module1.Cat.GetConteudoXML("<COLUNA_NCM>", conteudoConfig), False) Else m_ColunasGridConsulta.COLUNA_NCM = False
        If conteudoConfig.Contains("<COLUNA_PRECO>") Then m_ColunasGridConsulta.COLUNA_PRECO = Tr.TransformaBoolean(Module1.Cat.GetConteudoXML("<COLUNA_PRECO>", conteudoConfig), False) Else m_ColunasGridConsulta.COLUNA_PRECO = True

        ' This default is the only one that is not a constant. With no <COLUNA_PROMOCAO> tag, the
        ' column shows exactly when Module1.TemPromocoes is true at the time this runs.
        If conteudoConfig.Contains("<COLUNA_PROMOCAO>") Then m_ColunasGridConsulta.COLUNA_PROMOCAO = Tr.TransformaBoolean(Module1.Cat.GetConteudoXML("<COLUNA_PROMOCAO>", conteudoConfig), False) Else m_ColunasGridConsulta.COLUNA_PROMOCAO = Module1.TemPromocoes

        If conteudoConfig.Contains("<COLUNA_REF_ACESSO>") Then m_ColunasGridConsulta.COLUNA_REF_ACESSO = Tr.TransformaBoolean(Module1.Cat.GetConteudoXML("<COLUNA_REF_ACESSO>", conteudoConfig), False) Else m_ColunasGridConsulta.COLUNA_REF_ACESSO = False
        If conteudoConfig.Contains("<COLUNA_SALDO>") Then m_ColunasGridConsulta.COLUNA_SALDO = Tr.TransformaBoolean(Module1.Cat.GetConteudoXML("<COLUNA_SALDO>", conteudoConfig), False) Else m_ColunasGridConsulta.COLUNA_SALDO = False
        If conteudoConfig.Contains("<COLUNA_UNIDADE>") Then m_ColunasGridConsulta.COLUNA_UNIDADE = Tr.TransformaBoolean(Module1.Cat.GetConteudoXML("<COLUNA_UNIDADE>", conteudoConfig), False) Else m_ColunasGridConsulta.COLUNA_UNIDADE = True
        If conteudoConfig.Contains("<COLUNA_COD_INTERNO>") Then m_ColunasGridConsulta.COLUNA_COD_INTERNO = Tr.TransformaBoolean(Module1.Cat.GetConteudoXML("<COLUNA_COD_INTERNO>", conteudoConfig), False) Else m_ColunasGridConsulta.COLUNA_COD_INTERNO = False
        If conteudoConfig.Contains("<COLUNA_EMBALAGEM_VENDA>") Then m_ColunasGridConsulta.COLUNA_EMBALAGEM_VENDA = Tr.TransformaBoolean(Module1.Cat.GetConteudoXML("<COLUNA_EMBALAGEM_VENDA>", conteudoConfig), False) Else m_ColunasGridConsulta.COLUNA_EMBALAGEM_VENDA = False
    End Sub

#Region "ACAO SEM SALDO"

    Public Shared ReadOnly Property ACAO_SEM_SALDO As EnumAcaoSemSaldo
        Get
            Return m_ACAO_SEM_SALDO
        End Get
    End Property
    ''' <summary>
    ''' Matches the stored text exactly. "1" gives DeixarSemPreco and "2" gives MostrarNormal. Null,
    ''' empty and any other text, including " 1" with a space, give MostrarCorDiferente.
    ''' </summary>
    Private Shared Function GetEnumAcaoSemSaldo(conteudo As String) As EnumAcaoSemSaldo
        If String.IsNullOrEmpty(conteudo) Then
            Return EnumAcaoSemSaldo.MostrarCorDiferente
        End If
        Select Case conteudo
            Case "1"
                Return EnumAcaoSemSaldo.DeixarSemPreco
            Case "2"
                Return EnumAcaoSemSaldo.MostrarNormal
            Case Else
                Return EnumAcaoSemSaldo.MostrarCorDiferente
        End Select
    End Function

#End Region

#Region "ACAO CLIENTE INATIVO"
    Public Shared ReadOnly Property ACAO_CLI_INATIVOS As EnumAcaoInativos
        Get
            Return m_ACAO_CLI_INATIVOS
        End Get
    End Property
    ''' <summary>
    ''' Only the exact text "1" leaves the catalog usable without prices. Null, empty and every
    ''' other value give BloquearUtilizacaoCatalogo.
    ''' </summary>
    Private Shared Function GetEnumAcaoInativos(conteudo As String) As EnumAcaoInativos
        If String.IsNullOrEmpty(conteudo) Then
            Return EnumAcaoInativos.BloquearUtilizacaoCatalogo
        End If
        Select Case conteudo
            Case "1"
                Return EnumAcaoInativos.CatalogoLiberadoMasSemPreco
            Case Else
                Return EnumAcaoInativos.BloquearUtilizacaoCatalogo
        End Select
    End Function
#End Region

    ''' <summary>
    ''' When no logo text is held, the picture box is left untouched and keeps whatever image it
    ''' already had.
    ''' </summary>
    Public Shared Sub CarregaLogotipoStream(ByRef PictureBox As PictureBox)
        If String.IsNullOrEmpty(m_LogotipoBase64) = False Then
            Module1.Cat.CarregaPictureboxFromStream(PictureBox, m_LogotipoBase64)
        End If
    End Sub


    ''' <summary>
    ''' True when banner text is held, so callers can decide whether to show a banner area before
    ''' calling CarregaBannerStream, which does nothing when the text is empty.
    ''' </summary>
    Public Shared Function TemBanner() As Boolean
        Return String.IsNullOrEmpty(m_BannerBase64) = False
    End Function

    Public Shared Sub CarregaBannerStream(ByRef PictureBox As PictureBox)
        If String.IsNullOrEmpty(m_BannerBase64) = False Then
            Module1.Cat.CarregaPictureboxFromStream(PictureBox, m_BannerBase64)
        End If
    End Sub


    ''' <summary>
    ''' Reads the group file and takes from it the branch acronym for the current client's code,
    ''' storing it in SIGLA_FILIAL.
    ''' </summary>
    Public Shared Sub CarregaSigla_Filial()
        Try
            Dim Caminho As String = Module1.Cat.GetCaminhoArquivoGrupo
            ' A missing group file is fatal: after the message, End terminates the whole
            ' application. Any exception later in the method is swallowed, and SIGLA_FILIAL keeps
            ' its previous value.
            If IO.File.Exists(Caminho) = False Then
                Module1.FgMsgBoxVB("Não foi possível localizar o arquivo '" & Caminho & "'", "Atenção")
                End
            End If
            Dim RetornoGrupo As String = ObtemConteudoArquivoMultiVersao(Caminho)
            SIGLA_FILIAL = Module1.Cat.GetSiglaFilialCliente(RetornoGrupo, Cliente.CodigoCliente)
            RetornoGrupo = Nothing
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Recomputes the items and images update message and stores it in m_MensagemRotativa2. The
    ''' shown text only changes when this is called again.
    ''' </summary>
    Public Shared Sub AtualizaDataHoraRecebimento()
        m_MensagemRotativa2 = GetMensagemDataHoraAtualizacao()
    End Sub

    ''' <summary>
    ''' Formats the items file's last write time with the pt-BR culture. Any exception yields "Não
    ''' disponível".
    ''' </summary>
    Public Shared Function GetDataHoraAtualizacaoItens() As String
        Try
            Dim fInfo As New IO.FileInfo(Module1.Cat.GetCaminhoArquivoItensCatalogo(""))
            Return fInfo.LastWriteTime.ToString(CultureInfo.GetCultureInfo("pt-BR"))
        Catch ex As Exception
            Return "Não disponível"
        End Try
    End Function

    ''' <summary>
    ''' Looks for the latest change in the images folder and stops at the first change made on the
    ''' current day. Such a hit returns a full pt-BR date and time. Otherwise the latest day string
    ''' found is returned as is, without a time.
    ''' </summary>
    Public Shared Function GetDataHoraAtualizacaoImagens() As String
        Try
            If IO.Directory.Exists(Module1.Imagem.DiretorioImagens1) = False Then
                Return "Não disponível"
            End If
            Dim dataAtual As String = Tr.Format(Date.Now, "yyyyMMdd")
            ' The folder's own write time is checked first; when it falls on the current day, the
            ' scan of every file is skipped.
            Dim dataArquivos As Date = IO.Directory.GetLastWriteTime(Module1.Imagem.DiretorioImagens1)
            If Tr.Format(dataArquivos, "yyyyMMdd") = dataAtual Then
                Return dataArquivos.ToString(CultureInfo.GetCultureInfo("pt-BR"))
            End If
            Dim ultimaData As String = Tr.Format(dataArquivos, "yyyyMMdd")

            ' Files are checked in the order GetFiles returns them, and the first one written
            ' today ends the search. ultimaData starts from the folder's day and is raised to any
            ' later day string, compared as text.
            Dim files() As String = IO.Directory.GetFiles(Module1.Imagem.DiretorioImagens1)
            For Each fname As String In files
                Dim fInfo As New IO.FileInfo(fname)
                Dim dataArquivo As String = Tr.Format(fInfo.LastWriteTime, "yyyyMMdd")
                If dataArquivo = dataAtual Then
                    Return fInfo.LastWriteTime.ToString(CultureInfo.GetCultureInfo("pt-BR"))
                End If
                If dataArquivo > ultimaData Then
                    ultimaData = dataArquivo
                End If
            Next
            Return ultimaData
        Catch ex As Exception
            Return "Não disponível"
        End Try
    End Function

    ''' <summary>
    ''' Builds up to nine entries of the form "Grupo&lt;;&gt;CodigoInterno&lt;;&gt;" and sorts them
    ''' as strings, so entries with the same Grupo text end up together. The HashSet of internal
    ''' codes keeps random draws from repeating a manual pick or an earlier draw.
    ''' </summary>
    Public Shared ReadOnly Property GetItensDestaque As List(Of String)
        Get
            Dim listaControleDuplos As New HashSet(Of Integer)
            Dim itensDestaque As New List(Of String)

            ' Manual picks are taken in list order, skipping codes missing from ListaObjetosItem.
            ' Unlike random picks, they are not checked for blocked orders, photos, stock or
            ' hidden groups.
            Dim itensDest As List(Of Integer) = Module1.ListaDestaquesManualmenteEscolhidos
            For Each itemCodigoInternoInt As Integer In itensDest
                Dim ObjetoItem As New CatalogoClass.MyStructItem
                If Module1.ListaObjetosItem.TryGetValue(itemCodigoInternoInt, ObjetoItem) = False Then
                Else
                    listaControleDuplos.Add(itemCodigoInternoInt)
                    Dim itemCompleto As String = ObjetoItem.Grupo & "<;>" & ObjetoItem.CodigoInterno & "<;>"
                    itensDestaque.Add(itemCompleto)
                End If
            Next

            ' Both skip budgets come from the same rule: 500 each when the catalog has more than
            ' 500 items, otherwise 0, which turns the photo and stock checks off. Both are passed
            ' by reference, so one budget is spent across all draws of this call.
            Dim numeroCadastrosIgnoradosSemFoto As Integer = GetNumeroCadastrosIgnoradosSemFotoAndSaldo()
            Dim numeroCadastrosIgnoradosSemSaldo As Integer = GetNumeroCadastrosIgnoradosSemFotoAndSaldo()
            Dim totalItensCadastrados As Integer = ListaObjetosItem.Count
            Dim generator As New Random
            Dim numeroMaximoItensDestaque As Integer = GetNumeroMaximoItensDestaque(totalItensCadastrados)
            ' The loop starts after the manual picks. With 3 manual picks and a maximum of nine,
            ' it covers slots 4 to 9, which is six draws; with nine or more manual picks, nothing
            ' is drawn.
            For itens As Integer = itensDestaque.Count + 1 To numeroMaximoItensDestaque
                ' Stops when the list holds one fewer entry than the catalog. With 5 items it ends
                ' at 4 entries; with a single item it ends before any draw.
                If totalItensCadastrados - 1 = itensDestaque.Count Then
                    Exit For
                End If
                AdicionaItemDestaque(totalItensCadastrados, generator, listaControleDuplos, itensDestaque, numeroCadastrosIgnoradosSemFoto, numeroCadastrosIgnoradosSemSaldo)
            Next
            ' An empty result hands over to GetItensDestaqueSemPromocao, which applies only the
            ' blocked-order check.
            If itensDestaque.Count = 0 Then : Return GetItensDestaqueSemPromocao()
            End If
            itensDestaque.Sort()
            Return itensDestaque
        End Get
    End Property

    ''' <summary>
    ''' Caps the count at nine; a catalog of 4 items gives 4. GetItensDestaqueSemPromocao repeats
    ''' the same rule inline.
    ''' </summary>
    Private Shared Function GetNumeroMaximoItensDestaque(totalItensCadastrados As Integer) As Integer
        Dim numeroMaximoItensDestaque As Integer = 9
        If totalItensCadastrados < 9 Then
            numeroMaximoItensDestaque = totalItensCadastrados
        End If
        Return numeroMaximoItensDestaque
    End Function

    Private Shared Function GetNumeroCadastrosIgnoradosSemFotoAndSaldo() As Integer
        Dim totalItensCadastrados As Integer = ListaObjetosItem.Count
        If totalItensCadastrados > 500 Then
            Return 500
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Draws random positions until a candidate passes every check, then appends it, so each call
    ''' adds one entry. Duplicates, missing keys and rejected items just lead to another draw.
    ''' </summary>
    Private Shared Sub AdicionaItemDestaque(totalItensCadastrados As Integer, ByRef generator As Random, ByRef listaControleDuplos As HashSet(Of Integer), ByRef listaFinal As List(Of String), ByRef numeroCadastrosIgnoradosSemFoto As Integer, ByRef numeroCadastrosIgnoradosSemSaldo As Integer)
        Do
            Dim numeroItemSorteado As Integer = SorteiaIndiceItem(totalItensCadastrados, generator)

            ' Turning a position into a key walks the dictionary from the start, so each attempt
            ' costs time in proportion to the drawn position.
            Dim codigoInternoInt As Integer = LocalizaItemSorteadoNaHash(numeroItemSorteado)

            If listaControleDuplos.Contains(codigoInternoInt) Then
                Continue Do
            End If

            Dim ObjetoItem As New CatalogoClass.MyStructItem
            If Module1.ListaObjetosItem.TryGetValue(codigoInternoInt, ObjetoItem) = False Then
                Continue Do
            End If
            If PrecisaPularItemDestaque(ObjetoItem, numeroCadastrosIgnoradosSemFoto, numeroCadastrosIgnoradosSemSaldo) Then
                Continue Do
            End If
            listaControleDuplos.Add(codigoInternoInt)

            Dim itemCompleto As String = ObjetoItem.Grupo & "<;>" & ObjetoItem.CodigoInterno & "<;>"
            listaFinal.Add(itemCompleto)
            Return
        Loop
    End Sub

    ''' <summary>
    ''' Returns the key at a 1-based position in the dictionary's enumeration order. The counter is
    ''' raised before the comparison, so position 1 is the first entry, and position 0 or a position
    ''' past the end falls through to -1.
    ''' </summary>
    Private Shared Function LocalizaItemSorteadoNaHash(numeroItemSorteado As Integer) As Integer
        Dim numeroEncontrados As Integer = 0
        Dim objecthashtable1 As IDictionaryEnumerator = Module1.ListaObjetosItem.GetEnumerator
        Try
            ' Percorro todos os objetos Item e GrupoItem até encontrar o item sorteado
            While objecthashtable1.MoveNext()
                numeroEncontrados += 1
                If numeroEncontrados = numeroItemSorteado Then
                    ' The key's text is converted back to Integer through the function's return
                    ' type.
                    Return objecthashtable1.Key.ToString
                End If
            End While
        Catch
            Threading.Thread.Sleep(500)
            LocalizaItemSorteadoNaHash(numeroItemSorteado)
        End Try

        Return -1
    End Function

    ''' <summary>
    ''' Random.Next excludes its upper bound, so positions run from 1 to totalItens. With 10 items
    ''' the draw is 1 to 10. Fewer than 2 items gives 0.
    ''' </summary>
    Private Shared Function SorteiaIndiceItem(totalItens As Integer, ByRef generator As Random) As Integer
        Dim somatorio As Integer = totalItens - 1
        If somatorio < 1 Then
            Return 0
        End If
        Dim numeroItemSorteado As Integer = generator.Next(1, totalItens + 1)
        Return numeroItemSorteado
    End Function

    ''' <summary>
    ''' True means the candidate is rejected. Items blocked for orders and items in the client's
    ''' hidden groups are always rejected. A missing first photo, or stock at or below zero, rejects
    ''' only while the matching budget is above zero, and each such rejection spends one unit, so
    ''' after 500 photo-less rejections photos stop being required.
    ''' </summary>
    Private Shared Function PrecisaPularItemDestaque(objetoItem As CatalogoClass.MyStructItem, ByRef numeroCadastrosIgnoradosSemFoto As Integer, ByRef numeroCadastrosIgnoradosSemSaldo As Integer) As Boolean
        If objetoItem.BloqPedido Then : Return True
        End If

        If numeroCadastrosIgnoradosSemFoto > 0 Then
            ' Os itens destaques devem ter foto
            Dim PathFoto As String = Module1.Imagem.GetPathImagemCatalogo(objetoItem.CodigoInterno.ToString, 1)
            If IO.File.Exists(PathFoto) = False Then
                numeroCadastrosIgnoradosSemFoto -= 1
                Return True
            End If
        End If

        If numeroCadastrosIgnoradosSemSaldo > 0 Then
            ' Os itens destaques devem ter saldo
            If objetoItem.Saldo <= 0 Then
                numeroCadastrosIgnoradosSemSaldo -= 1
                Return True
            End If

        End If

        ' With no hidden-group list, the null-conditional yields Nothing, which If treats as
        ' False, so the item is kept.
        If Module1.Cliente.ListaGruposOcultos?.Contains(objetoItem.Grupo) Then Return True

        Return False

    End Function

    ''' <summary>
    ''' Fallback picker: draws 0-based positions, walks the dictionary to that entry, and adds it
    ''' unless its code was already drawn or it is blocked for orders. It never checks photos, stock
    ''' or hidden groups. It stops at nine entries or at one fewer than the catalog size, and sorts
    ''' the result like GetItensDestaque.
    ''' </summary>
    Public Shared Function GetItensDestaqueSemPromocao() As List(Of String)
        Dim totalItensCadastrados As Integer = ListaObjetosItem.Count
        Dim listaControleDuplos As New Dictionary(Of Integer, CatalogoClass.MyStructItem)
        Dim generator As New Random
        Dim numeroMaximoItensDestaque As Integer = 9
        If totalItensCadastrados < 9 Then
            numeroMaximoItensDestaque = totalItensCadastrados
        End If

        Dim itens As Integer
        Dim itensDestaque As New List(Of String)
        For itens = 1 To numeroMaximoItensDestaque
            If totalItensCadastrados - 1 = itensDestaque.Count Then
                Exit For
            End If
            ' A single-item catalog forces position 0. Otherwise Next(0, total) gives 0 to
            ' total-1, for example 0 to 9 for ten items.
            Dim somatorio As Integer = totalItensCadastrados - 1
            If somatorio < 1 Then
                somatorio = 0
            Else
                somatorio = generator.Next(0, totalItensCadastrados)
            End If

            Dim contador As Integer = 0
            Dim objecthashtable1 As IDictionaryEnumerator = Module1.ListaObjetosItem.GetEnumerator
            While objecthashtable1.MoveNext()
                If contador <> somatorio Then
                    contador += 1
                    Continue While
                End If
                ' Percorro todos os objetos Item e GrupoItem até encontrar o item sorteado
                Dim codigoInternoInt As Integer = objecthashtable1.Key.ToString
                ' Decrementing the For variable makes the loop redo this slot, so duplicates and
                ' blocked items do not use up one of the places.
                If listaControleDuplos.ContainsKey(codigoInternoInt) Then
                    itens -= 1
                    Exit While
                End If
                ' The code is recorded before the blocked check, so a blocked item drawn again is
                ' rejected as a duplicate without another lookup.
                listaControleDuplos.Add(codigoInternoInt, New CatalogoClass.MyStructItem)
                Dim ObjetoItem As New CatalogoClass.MyStructItem
                Module1.ListaObjetosItem.TryGetValue(codigoInternoInt, ObjetoItem)
                If ObjetoItem.BloqPedido Then
                    itens -= 1
                    Exit While
                End If
                Dim itemCompleto As String = ObjetoItem.Grupo & "<;>" & ObjetoItem.CodigoInterno & "<;>"
                itensDestaque.Add(itemCompleto)
                Exit While
            End While
        Next
        itensDestaque.Sort()
        Return itensDestaque
    End Function


    ''' <summary>
    ''' Joins the items part and the images part into one line; each part falls back to "Não
    ''' disponível" on its own.
    ''' </summary>
    Private Shared Function GetMensagemDataHoraAtualizacao() As String
        Dim mensagem As String
        mensagem = "Última Atualização Itens: " & GetDataHoraAtualizacaoItens()
        mensagem += "  - Imagens: " & GetDataHoraAtualizacaoImagens()
        Return mensagem
    End Function

    ''' <summary>
    ''' Saves the decoded icon as CatalogoNew.ico in the program folder and then, when the registry
    ''' setting allows, creates a desktop shortcut to CatalogoPecas.exe in that same folder with
    ''' that icon. A failure in either step returns False.
    ''' </summary>
    Private Shared Function CriaIcone(stringImagem As String) As Boolean
        Dim pathIcone As String = ""
        Try
            ' With no icon text, the file step is skipped and the shortcut step still runs, with
            ' an empty icon path.
            If String.IsNullOrEmpty(stringImagem) Then
                GoTo REGISTRO_ICONE_GRUPO
            End If
            pathIcone = IO.Path.Combine(Tr.GetPath, "CatalogoNew.ico")
            Dim dataFavico As Byte()
            Try
                ' Text that is not valid Base64 throws here and returns False. Decoded data under
                ' 1000 bytes is logged and rejected.
                dataFavico = Convert.FromBase64String(stringImagem)
                If dataFavico Is Nothing Then
                    Cat.GravaMensagemLogCataloto("TAMANHO DO ARQUIVO BAIXADO ESTA NOTHING")
                    Return False
                End If
                If dataFavico.Length < 1000 Then
                    Cat.GravaMensagemLogCataloto("TAMANHO DO ARQUIVO ICONE BAIXADO ESTA INCORRETO=>" & dataFavico.Length)
                    Return False
                End If
            Catch ex As Exception
                Return False
            End Try
            Try
                If IO.File.Exists(pathIcone) = True Then
                    ' Any earlier backup is removed first, so the later File.Replace can write a
                    ' fresh .old copy.
                    If IO.File.Exists(pathIcone & ".old") = True Then IO.File.Delete(pathIcone & ".old")
                    Dim data As Byte() = IO.File.ReadAllBytes(pathIcone)
                    ' An equal byte length is treated as the same icon, so the file is left alone
                    ' and only the shortcut step runs.
                    If data.Length = dataFavico.Length Then
                        GoTo REGISTRO_ICONE_GRUPO
                    End If
                    ' The new bytes go to a .tmp file, which File.Replace then swaps in, keeping
                    ' the previous icon as .old.
                    Dim arquivoNovo As String = pathIcone & ".tmp"
                    IO.File.WriteAllBytes(arquivoNovo, dataFavico)
                    GC.Collect()
                    fg.FgDoevents()
                    Dim fInfo As New IO.FileInfo(arquivoNovo)
                    IO.File.Replace(arquivoNovo, pathIcone, pathIcone & ".old")
                Else
                    IO.File.WriteAllBytes(pathIcone, dataFavico)
                End If

            Catch ex As Exception
                Return False
            End Try
REGISTRO_ICONE_GRUPO:
        Catch ex As Exception
            Return False
        End Try
        Try

            ' GetValue returns Nothing when the Software\Catalogo key is absent and String.Empty
            ' when only the value is missing; the null-conditional passes Nothing on instead of
            ' throwing.
            Dim cria_icone_desktop As Boolean = Tr.TransformaBoolean(Registry.GetValue("HKEY_CURRENT_USER\Software\Catalogo", "ICONE_DESKTOP", String.Empty)?.ToString, True)

            If cria_icone_desktop Then
                ' The company id goes into the shortcut name, so ID_EMPRESA 12 gives "Catalogo
                ' 12".
                Dim nomeAtalho As String = "Catalogo " & Module1.ID_EMPRESA

                Dim catminho As String = IO.Path.Combine(Tr.GetPath, "CatalogoPecas.exe")
                Dim Shortcut As New ClassShortcut
                Shortcut.CriaAtalho(nomeAtalho, catminho, pathIcone)
            End If
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Uses the first four parts of the &lt;COR_FUNDO&gt; text as alpha, red, green and blue, in
    ''' that order. Fewer parts or non-numeric text throw, the exception is swallowed, and the
    ''' function returns the default Color value.
    ''' </summary>
    Private Shared Function GetCorFundo(auxLinha As String) As Color
        Try
            Dim corfundo As String = Module1.Cat.GetConteudoXML("<COR_FUNDO>", auxLinha)
            Dim partes As String() = Tr.Split(corfundo, ",")
            Return System.Drawing.Color.FromArgb(partes(0), partes(1), partes(2), partes(3))
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Looks up an item by internal code and bundles its display data into a ResultadoItem.
    ''' DeuCerto False means the code was empty, was rejected by Tr.TemSomenteNumeros, or is not in
    ''' ListaObjetosItem, and no other field is set.
    ''' </summary>
    Public Shared Function CarregaInformacoesItem(codigoInterno As String) As ResultadoItem
        If String.IsNullOrEmpty(codigoInterno) OrElse Tr.TemSomenteNumeros(codigoInterno) = False Then
            Return New ResultadoItem With {.DeuCerto = False}
        End If

        ' The text is converted implicitly, which is only reached after the check above.
        Dim codigoInternoInt As Integer = codigoInterno
        Dim ObjetoItem As New CatalogoClass.MyStructItem
        If Module1.ListaObjetosItem.TryGetValue(codigoInternoInt, ObjetoItem) = False Then
            Return New ResultadoItem With {.DeuCerto = False}
        End If

        Dim preco As String
        ' The price is hidden as "Consulte" in the mode that releases searching without prices,
        ' and in the mode that shows prices only after login when the client is not logged in.
        If Module1.P0232_InstalacaoCatalogo = SegurancaCatalogo.ConsultaLiberadaSemPrecos OrElse
            (Module1.P0232_InstalacaoCatalogo = SegurancaCatalogo.ConsultaLiberadaComPrecosAposLogin_SemLoginMostraSemPrecos AndAlso Module1.Cliente.UserOK = False) Then
            preco = "Consulte"
        Else
            preco = ObjetoItem.PrecoAtacado.ToString
        End If

        Dim precoPromocao As String = ""
        ' The promotional price stays empty unless the client has promotions.
        If Module1.Cliente.TemPromocao Then precoPromocao = ObjetoItem.PrecoProm.ToString

        Dim embalagemVenda As String = ObjetoItem.QuantidadeEmbalagemVenda.ToString
        ' A sales package quantity of 0 is shown as 1.
        If embalagemVenda = "0" Then embalagemVenda = "1"

        Dim saldo = GetSaldo(codigoInterno, ObjetoItem.Saldo).ToString
        Dim codigoItemUsuario As String = FormataCodigoItemUsuario(codigoInterno, ObjetoItem.CodigoFabricante, ObjetoItem.RefAcesso)

        ' Per-branch stock; the list is empty when the multi-branch view is off.
        Dim listaSaldos As List(Of CamposSaldo) = MontaListaSaldoMulti(codigoInternoInt)

        Dim precoBruto As String

        ' A loaded price table replaces the wholesale price of the items it lists. The "Consulte"
        ' check keeps a hidden price hidden. With a table loaded, the promotion price never becomes
        ' precoBruto.
        If (Module1.ListaPrecos IsNot Nothing) AndAlso (Module1.ListaPrecos.Count > 0) AndAlso (preco <> "Consulte") Then
            Dim EstruturaPreco As New CatalogoClass.MyStructPreco
            If Module1.ListaPrecos.TryGetValue(codigoInternoInt, EstruturaPreco) Then
                preco = EstruturaPreco.PrecoItem.ToString
            End If
            precoBruto = preco

        ElseIf Tr.TransformaCurrency(precoPromocao) <> 0 AndAlso Module1.TemPromocoes AndAlso Module1.Cliente.TemPromocao = True Then
            precoBruto = precoPromocao
        Else
            precoBruto = preco
        End If


        Return New ResultadoItem With {
        .DeuCerto = True,
        .Detalhes = ObjetoItem,
        .preco = preco,
        .precoPromocao = precoPromocao,
        .precoBruto = precoBruto,
        .codigoItemUsuario = codigoItemUsuario,
        .embalagemVenda = embalagemVenda,
        .saldo = saldo,
        .ListaSaldos = listaSaldos
}


    End Function

    ''' <summary>
    ''' Branches follow the order of GetListaSiglasFiliais(True). A branch with no loaded data, or
    ''' without this item, is left out, so the list can be shorter than the branch list.
    ''' </summary>
    Private Shared Function MontaListaSaldoMulti(codigoInternoInt As Integer) As List(Of CamposSaldo)
        If Module1.TemVisualizacaoSaldoMultiplasFiliais = False Then Return New List(Of CamposSaldo)
        Dim listaSaldos As New List(Of CamposSaldo)
        Dim objetoItemMulti As New CatalogoClass.MyStructItem
        Dim listaSiglas As List(Of String) = Module1.Cat.GetListaSiglasFiliais(True)
        For Each siglaFilial As String In listaSiglas
            Dim itemMultiFilial As New Module1.CamposObjetoMultiFilial
            If Module1.ListaObjetosMultiFilialItem.TryGetValue(siglaFilial, itemMultiFilial) = False Then Continue For
            ' objetoItemMulti is reused across branches; TryGetValue overwrites it, so each added
            ' entry carries only the current branch's stock.
            If itemMultiFilial.ListaObjetosItem.TryGetValue(codigoInternoInt, objetoItemMulti) = False Then
                Continue For
            End If
            Dim campos As ClassDados.CamposSaldo
            campos = New CamposSaldo
            campos.SiglaFilial = siglaFilial
            campos.Saldo = objetoItemMulti.Saldo
            listaSaldos.Add(campos)
        Next
        Return listaSaldos
    End Function
    ''' <summary>
    ''' Picks which code the user sees according to Module1.OpcaoCodigoUsuario; any other option
    ''' value falls back to the internal code.
    ''' </summary>
    Public Shared Function FormataCodigoItemUsuario(codigoInterno As String, codigoFabricante As String, refAcesso As String) As String
        Select Case Module1.OpcaoCodigoUsuario
            Case MyOpcaoCodigo.CodigoInterno : Return codigoInterno
            Case MyOpcaoCodigo.CodigoFabricante : Return codigoFabricante
            Case MyOpcaoCodigo.ReferenciaAcesso : Return refAcesso
        End Select
        Return codigoInterno
    End Function

End Class
