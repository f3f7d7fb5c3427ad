' Handles item actions picked from ListView and DataGridView selections, and keeps the customer
' ratings for items. The Aciona*, MostraAplicacao and IncluirItemPedido methods read an internal
' item code from the current selection and pass it to the image, application or inclusion forms,
' while the *ItemPedido methods send codes and quantities to m_Pedido. Ratings live in two
' dictionaries keyed by item code. LoadHashVotos fills them once from the votes file and
' VotosTemp.dll, GravaVotoItem replaces the current client's vote in both and rewrites both files,
' and the Get* and CreateDatasourceVotos methods parse the stored text back. Each stored value is
' a run of "<+>client<;>rating<;>comment" records, and each file line is the item code, "<@>",
' then that value.
Imports System.IO

Public Class ClassEngine

    ''' <summary>
    ''' Maps each item code to the vote text of every client who rated it. The readers (the Get*
    ''' methods, CreateDatasourceVotos and ClienteJaVotouItem) look only here.
    ''' </summary>
    Private ReadOnly HashVotos As Dictionary(Of String, String)
    ''' <summary>
    ''' Has the same key and value shape as HashVotos and is filled from and written back to
    ''' VotosTemp.dll. GravaVotoItem stores the item's whole updated vote text here, not just the
    ''' newest vote.
    ''' </summary>
    Private ReadOnly HashVotosTemp As Dictionary(Of String, String)

    Public Sub New()

        Me.HashVotos = New Dictionary(Of String, String)
        Me.HashVotosTemp = New Dictionary(Of String, String)

    End Sub

    ''' <summary>
    ''' Opens an image window for the focused list item, using at most two windows through the
    ''' flags. When Imagem1Visivel is False it uses slot one, otherwise slot two, and once both
    ''' flags are True it does nothing. This method only ever sets the flags to True.
    ''' </summary>
    Public Sub AcionaListView(ByRef listView_Imagens As ListView)

        If listView_Imagens.Items.Count = 0 Then
            Exit Sub
        End If
        If listView_Imagens.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        ' The index comes from FocusedItem, not SelectedItems, so the window shows the focused
        ' item even when it differs from the selection checked above.
        Dim indice As Integer = listView_Imagens.FocusedItem.Index
        Dim linha As String = listView_Imagens.Items(indice).Text
        ' The list item text is "group - user code - description", and its image key is the
        ' internal code.
        Dim dados() As String = Tr.Split(linha, " - ")
        Dim grupo As String = dados(0)
        Dim codigoInterno As String = listView_Imagens.Items(indice).ImageKey

        Dim dadosVeiculo As New List(Of String)
        If Imagem1Visivel = False Then
            Dim frm As New frm_imagem
            frm.Show()
            frm.CarregaItem(codigoInterno)
            Imagem1Visivel = True
        Else
            If Imagem2Visivel = False Then
                Dim frm As New frm_imagem
                frm.Show()
                frm.CarregaItem(codigoInterno)
                Imagem2Visivel = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Grid counterpart of AcionaListView for grids that select whole rows. It takes the first
    ''' selected row, reads its GRUPO and COD_INTERNO cells by column name, and then opens an image
    ''' window under the same two-slot flag rule.
    ''' </summary>
    Public Sub AcionaGridPedido(ByRef dataGridView_Pedido As DataGridView)

        If dataGridView_Pedido.RowCount = 0 Then
            Exit Sub
        End If
        If dataGridView_Pedido.SelectedRows.Count = 0 Then
            Exit Sub
        End If

        Dim indice As Integer = dataGridView_Pedido.SelectedRows(0).Index

        ' A missing column or an empty cell makes the read throw. The catch swallows it, so no
        ' window opens and neither flag changes.
        Try

            Dim grupo As String = dataGridView_Pedido.Item("GRUPO", indice).Value.ToString()
            Dim codigoInterno As String = dataGridView_Pedido.Item("COD_INTERNO", indice).Value.ToString()

            If Imagem1Visivel = False Then
                Dim frm As New frm_imagem
                frm.Show()

                frm.CarregaItem(codigoInterno)
                Imagem1Visivel = True

            Else
                If Imagem2Visivel = False Then
                    Dim frm As New frm_imagem
                    frm.Show()
                    frm.CarregaItem(codigoInterno)
                    Imagem2Visivel = True
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Accepts grids in either selection mode and with either column naming, GRUPO/COD_INTERNO or
    ''' the PEDIDO_ prefixed names.
    ''' </summary>
    Public Sub AcionaGridConsulta(ByRef dataGridView_Consulta As DataGridView)


        If dataGridView_Consulta.RowCount = 0 Then
            Exit Sub
        End If
        ' In CellSelect mode SelectedRows stays empty, so both the selection check and the row
        ' index must come from SelectedCells; the first selected cell's row is used.
        If dataGridView_Consulta.SelectionMode = DataGridViewSelectionMode.CellSelect Then
            If dataGridView_Consulta.SelectedCells.Count = 0 Then
                Exit Sub
            End If
        Else
            If dataGridView_Consulta.SelectedRows.Count = 0 Then
                Exit Sub
            End If
        End If

        Dim indice As Integer
        If dataGridView_Consulta.SelectionMode = DataGridViewSelectionMode.CellSelect Then
            indice = dataGridView_Consulta.SelectedCells(0).RowIndex
        Else
            indice = dataGridView_Consulta.SelectedRows(0).Index
        End If

        Try

            Dim grupo As String = ""
            ' Columns.Contains picks the naming scheme. If neither name exists, Item throws and
            ' the catch below ends the call quietly.
            If dataGridView_Consulta.Columns.Contains("GRUPO") Then
                grupo = dataGridView_Consulta.Item("GRUPO", indice).Value.ToString()
            Else
                grupo = dataGridView_Consulta.Item("PEDIDO_GRUPO", indice).Value.ToString()
            End If

            Dim codigoInterno As String = ""
            If dataGridView_Consulta.Columns.Contains("COD_INTERNO") Then
                codigoInterno = dataGridView_Consulta.Item("COD_INTERNO", indice).Value.ToString()
            Else
                codigoInterno = dataGridView_Consulta.Item("PEDIDO_COD_INTERNO", indice).Value.ToString()
            End If

            If Imagem1Visivel = False Then
                Dim frm As New frm_imagem
                frm.Show()

                frm.CarregaItem(codigoInterno)
                Imagem1Visivel = True

            Else
                If Imagem2Visivel = False Then
                    Dim frm As New frm_imagem
                    frm.Show()
                    frm.CarregaItem(codigoInterno)
                    Imagem2Visivel = True
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Loads the item's details through ClassDados.CarregaInformacoesItem. Only when DeuCerto is
    ''' True does it fill the default Frm_incluir instance and show it; a failed load returns
    ''' silently.
    ''' </summary>
    Public Sub IncluirItemPedido(ByVal codigoInterno As String)

        Dim resultadoItem As ClassDados.ResultadoItem = ClassDados.CarregaInformacoesItem(codigoInterno)
        If Not resultadoItem.DeuCerto Then
            Exit Sub
        End If

        ' ShowDialog blocks until the inclusion form closes. Any exception from filling or showing
        ' it is swallowed.
        Try

            Frm_incluir.CarregaAplicacaoAndEquivalencias(resultadoItem, codigoInterno)
            Frm_incluir.ShowDialog()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Chooses where the item code comes from: with opcaoLista True, the grid row at
    ''' manipulatedRow, otherwise the first selected ListView item. Either helper returning False
    ''' ends the call. The group is read, but only the code reaches the single-argument overload.
    ''' </summary>
    Public Sub IncluirItemPedido(ByVal opcaoLista As Boolean, ByRef dataGridView_Consulta As DataGridView, manipulatedRow As Integer, ByRef listView_Imagens As ListView)

        Dim codigoInterno As String = ""
        Dim grupo As String = ""
        If opcaoLista Then
            If Not GetGrupoCodigoGrid(dataGridView_Consulta, grupo, codigoInterno, manipulatedRow) Then
                Exit Sub
            End If
        Else
            If Not GetGrupoCodigoListViewSelected(listView_Imagens, grupo, codigoInterno) Then
                Exit Sub
            End If
        End If

        Me.IncluirItemPedido(codigoInterno)

    End Sub

    ''' <summary>
    ''' Adds the grid row's item to m_Pedido with the given quantity as text. The group and access
    ''' reference come from the item's own loaded details, not from the grid's GRUPO cell, so the
    ''' grid only supplies the code.
    ''' </summary>
    Public Sub AtuatizaItemPedido(ByVal quantidade As Integer, ByRef dataGridView_Consulta As DataGridView, manipulatedRow As Integer)

        Dim codigoInterno As String = ""
        Dim grupo As String = ""
        If Not GetGrupoCodigoGrid(dataGridView_Consulta, grupo, codigoInterno, manipulatedRow) Then
            Exit Sub
        End If

        ' VB converts the Integer to its decimal text here; for example, 12 becomes "12".
        Dim quantidadeStr As String = quantidade
        If String.IsNullOrEmpty(quantidadeStr) Then
            Exit Sub
        End If

        Dim resultadoItem As ClassDados.ResultadoItem = ClassDados.CarregaInformacoesItem(codigoInterno)
        m_Pedido.AddItem(resultadoItem.Detalhes.Grupo,
                         codigoInterno,
                         quantidadeStr,
                         resultadoItem.Detalhes.RefAcesso,
                         True)

    End Sub

    Public Sub RemoveItemPedido(ByVal grupo As String, codigoItem As String)

        m_Pedido.RemoveItem(grupo, codigoItem)

    End Sub

    Public Sub AtuatizaItemPedido2(ByVal quantidade As Integer, ByVal auxGrupo As String, auxCodigo As String)

        ' A quantity of zero removes the item from the order instead of adding it. Both use the
        ' item's own group, since auxGrupo may hold the line shown in its place.
        If quantidade = 0 Then
            m_Pedido.RemoveItem(ClassDados.GetGrupoDoItem(auxCodigo), auxCodigo)
            Exit Sub
        End If

        ' Any non-zero quantity, including a negative one, reaches AddItem unchanged. Here the
        ' Integer is passed directly instead of being converted to text first.
        Dim resultadoItem As ClassDados.ResultadoItem = ClassDados.CarregaInformacoesItem(auxCodigo)
        m_Pedido.AddItem(resultadoItem.Detalhes.Grupo,
                         auxCodigo,
                         quantidade,
                         resultadoItem.Detalhes.RefAcesso,
                         True)

    End Sub


    ''' <summary>
    ''' Reads the votes file only once: a non-empty HashVotos means it was already loaded. When no
    ''' file exists at Cat.GetCaminhoArquivoVotos, only the temporary votes are loaded.
    ''' </summary>
    Public Sub LoadHashVotos()

        If Me.HashVotos.Count <> 0 Then
            Exit Sub
        End If

        Dim local As String = Cat.GetCaminhoArquivoVotos()
        If Not System.IO.File.Exists(local) Then
            LoadHashVotosTemp()
            Exit Sub
        End If

        ' Each line is the item code, "<@>", then the vote text, the same layout m_CriaStreamVotos
        ' writes. Blank lines, such as a trailing one, are skipped.
        Dim linhas() As String = System.IO.File.ReadAllLines(local)
        For Each linha As String In linhas
            If String.IsNullOrEmpty(linha) Then
                Continue For
            End If

            Dim dados() As String = Tr.Split(linha, "<@>")
            Dim codigoItemStr As String = dados(0)
            Dim conteudoVotosStr As String = dados(1)
            ' Dictionary.Add throws on a repeated key, so a file that lists the same item code on
            ' two lines stops the load with an exception.
            Me.HashVotos.Add(codigoItemStr, conteudoVotosStr)
        Next

        'Add votos não sincronizados com oServidor.
        LoadHashVotosTemp()

    End Sub

    ''' <summary>
    ''' Loads the file named VotosTemp.dll, combined with Tr.GetPath(), into HashVotosTemp only
    ''' once. It uses the same line layout as the main votes file, and a missing file leaves the
    ''' dictionary empty.
    ''' </summary>
    Public Sub LoadHashVotosTemp()

        If Me.HashVotosTemp.Count <> 0 Then
            Exit Sub
        End If

        Dim local As String = System.IO.Path.Combine(Tr.GetPath(), "VotosTemp.dll")
        If Not System.IO.File.Exists(local) Then
            Exit Sub
        End If

        Dim linhas() As String = System.IO.File.ReadAllLines(local)
        For Each linha As String In linhas
            If String.IsNullOrEmpty(linha) Then
                Continue For
            End If

            Dim dados() As String = Tr.Split(linha, "<@>")
            Dim codigoItemStr As String = dados(0)
            Dim conteudoVotosStr As String = dados(1)
            Me.HashVotosTemp.Add(codigoItemStr, conteudoVotosStr)
        Next

    End Sub

    ''' <summary>
    ''' Records the current client's rating for an item, replacing any earlier vote by that client.
    ''' It then rewrites both vote files, so the change is on disk at once.
    ''' </summary>
    Public Sub GravaVotoItem(codigoItem As String, classificacao As Integer, Optional comentario As String = "")

        'Como é realizado o preenchimento do txtDescricao_Voto apos o evento click da classificacao, é necessário
        'substituimos o "padrão" para "vazio"
        If comentario = "toque em uma estrela para classificar este item" Then
            comentario = ""
        End If
        ' CriaStreamConteudo must run before the removal below, because it reads the item's
        ' existing text from HashVotos to carry the other clients' votes over.
        Dim conteudo As String = Me.CriaStreamConteudo(codigoItem, classificacao, comentario)

        'Verifica se o item já foi avaliado pelo cliente.
        If Me.HashVotos.ContainsKey(codigoItem) Then
            Me.HashVotos.Remove(codigoItem)
        End If
        ' Example: existing text "<+>9<;>5<;>", with client 7 rating 3 and the comment "ok", gives
        ' "<+>9<;>5<;><+>7<;>3<;>ok" in both dictionaries.
        Me.HashVotos.Add(codigoItem, conteudo)

        'Medida paliativa para evitar acumulo de votos cujo servidor não foi atualizado.
        If Me.HashVotosTemp.ContainsKey(codigoItem) Then
            Me.HashVotosTemp.Remove(codigoItem)
        End If
        Me.HashVotosTemp.Add(codigoItem, conteudo)

        ' Both files are rebuilt in full from the dictionaries on every vote.
        Me.m_gravaArquivoVotos()

    End Sub

    ''' <summary>
    ''' Builds the item's full vote text with the current client's record last. If that client
    ''' already has a record, RemoveVotoClienteHash drops it from HashVotos first and the text is
    ''' read again, so the result holds one record for that client.
    ''' </summary>
    Private Function CriaStreamConteudo(ByVal codigoItem As String, ByVal classificacao As Integer, ByVal comentario As String) As String

        Dim conteudoVotosStr As String = ""
        If Me.HashVotos.TryGetValue(codigoItem, conteudoVotosStr) Then

            If Me.ClienteJaVotouItem(codigoItem) Then
                RemoveVotoClienteHash(codigoItem)
                Me.HashVotos.TryGetValue(codigoItem, conteudoVotosStr)
            End If

            ' The record layout is "<+>", client code, "<;>", rating, "<;>", comment. Readers take
            ' the fields by position: 0, 1 and 2.
            Dim itemStr As String = "<+>" & Cliente.CodigoCliente & "<;>" & classificacao & "<;>" & comentario
            Dim sb As New System.Text.StringBuilder()
            If Not String.IsNullOrEmpty(conteudoVotosStr) Then
                sb.Append(conteudoVotosStr)
            End If
            sb.Append(itemStr)

            Return sb.ToString()
        Else

            ' When the item has no earlier votes, the text is this single record; for example,
            ' "<+>7<;>4<;>" for rating 4 with no comment.
            Return "<+>" & Cliente.CodigoCliente & "<;>" & classificacao & "<;>" & comentario
        End If

    End Function

    ''' <summary>
    ''' Rebuilds the item's vote text, keeping every record whose client code, after
    ''' Tr.TransformaInteger, differs from Cliente.CodigoCliente. Kept records stay in their order
    ''' with the same separators; for example,
    ''' "&lt;+&gt;7&lt;;&gt;3&lt;;&gt;ok&lt;+&gt;9&lt;;&gt;5&lt;;&gt;" for client 7 becomes
    ''' "&lt;+&gt;9&lt;;&gt;5&lt;;&gt;".
    ''' </summary>
    Private Sub RemoveVotoClienteHash(ByVal codigoItem As String)

        Dim conteudoVotosStr As String = ""
        If Not Me.HashVotos.TryGetValue(codigoItem, conteudoVotosStr) Then
            Exit Sub
        End If

        Dim sb As New System.Text.StringBuilder()
        Dim votos() As String = Tr.Split(conteudoVotosStr, "<+>")
        For Each voto As String In votos

            ' Empty pieces are skipped before any field is read by position.
            If String.IsNullOrEmpty(voto) Then
                Continue For
            End If

            Dim conteudos() As String = Tr.Split(voto, "<;>")
            Dim codigoClienteStr As String = conteudos(0)

            'se o [Cliente já votou no item], seu voto anterior será excluido.
            If Cliente.CodigoCliente = Tr.TransformaInteger(codigoClienteStr) Then
                Continue For
            End If

            Dim classificacaoStr As String = conteudos(1)
            Dim comentarioStr As String = conteudos(2)
            sb.Append("<+>" & codigoClienteStr & "<;>" & classificacaoStr & "<;>" & comentarioStr)

        Next
        Dim novoConteudoVotosClienteStr As String = sb.ToString()

        'A modificação do valor num dicionário .Net só é permitida caso ela
        'seja removida e adicionada novamente.
        Me.HashVotos.Remove(codigoItem)
        Me.HashVotos.Add(codigoItem, novoConteudoVotosClienteStr)

    End Sub

    ''' <summary>
    ''' Counts the item's records as the non-empty pieces after splitting on "&lt;+&gt;"; an item
    ''' with no entry counts 0. Unlike GetMediaVotosItem, it does not load the votes first.
    ''' </summary>
    Public Function GetNumeroTotalVotos(ByVal codigoItem As String) As Integer

        Dim conteudoVotosStr As String = ""
        If Not Me.HashVotos.TryGetValue(codigoItem, conteudoVotosStr) Then
            Return 0 'Item não tem voto.
        End If

        Dim totalNumeroVotos As Integer = 0
        Dim votos() As String = Tr.Split(conteudoVotosStr, "<+>")

        For Each voto As String In votos
            If String.IsNullOrEmpty(voto) Then
                Continue For
            End If
            totalNumeroVotos += 1
        Next

        Return totalNumeroVotos

    End Function

    ''' <summary>
    ''' Loads the votes on first use when HashVotos is empty, then averages the rating field of
    ''' every record. Example: ratings 4 and 5 give soma 9 over 2 records and media 4.5, which
    ''' Tr.TransformaInteger turns into the returned Integer.
    ''' </summary>
    Public Function GetMediaVotosItem(ByVal codigoItem As String) As Integer

        If Me.HashVotos.Count = 0 Then
            Me.LoadHashVotos()
        End If

        Dim conteudoVotosStr As String = ""
        If Not Me.HashVotos.TryGetValue(codigoItem, conteudoVotosStr) Then
            Return 0 'Item sem voto algum.
        End If

        Dim inseridasVotos As Integer = 0
        Dim soma As Integer = 0
        Dim votos() As String = Tr.Split(conteudoVotosStr, "<+>")

        For Each voto As String In votos
            ' Pieces without "<;>" are not records, so they are left out of both the sum and the
            ' count.
            If Not voto.Contains("<;>") Then
                Continue For
            End If
            Dim conteudos() As String = Tr.Split(voto, "<;>")
            Dim classificacaoStr As String = conteudos(1)
            soma += Tr.TransformaInteger(classificacaoStr)
            inseridasVotos += 1
        Next

        Dim media As Double = (CDbl(soma) / CDbl(inseridasVotos))
        Return Tr.TransformaInteger(media)

    End Function

    ''' <summary>
    ''' Returns the rating of the first record that belongs to the current client. It returns 0 both
    ''' when the item has no votes and when none of its votes is from this client.
    ''' </summary>
    Public Function GetMeuVotoItem(ByVal codigoItem As String) As Integer

        Dim conteudoVotosStr As String = ""
        If Not Me.HashVotos.TryGetValue(codigoItem, conteudoVotosStr) Then
            Return 0  'Item sem voto algum do Cliente.
        End If

        Dim votos() As String = Tr.Split(conteudoVotosStr, "<+>")
        For Each voto As String In votos
            If Not voto.Contains("<;>") Then
                Continue For
            End If
            Dim conteudos() As String = Tr.Split(voto, "<;>")
            Dim codigoClienteStr As String = conteudos(0)

            If Cliente.CodigoCliente = Tr.TransformaInteger(codigoClienteStr) Then
                Dim classificacaoStr As String = conteudos(1)
                Dim classificacaoInt As Integer = Tr.TransformaInteger(classificacaoStr)
                Return classificacaoInt
            End If
        Next

        Return 0

    End Function

    ''' <summary>
    ''' Runs the same search as GetMeuVotoItem but returns the comment field. An empty string covers
    ''' three cases: no votes, no vote from this client, and a vote saved without a comment.
    ''' </summary>
    Public Function GetMeuComentarioItem(ByVal codigoItem As String) As String

        Dim conteudoVotosStr As String = ""
        If Not Me.HashVotos.TryGetValue(codigoItem, conteudoVotosStr) Then
            Return "" 'Item sem voto algum do Cliente.
        End If

        Dim votos() As String = Tr.Split(conteudoVotosStr, "<+>")
        For Each voto As String In votos
            If Not voto.Contains("<;>") Then
                Continue For
            End If
            Dim conteudos() As String = Tr.Split(voto, "<;>")
            Dim codigoClienteStr As String = conteudos(0)

            If Cliente.CodigoCliente = Tr.TransformaInteger(codigoClienteStr) Then
                Dim comentarioStr As String = conteudos(2)
                Return comentarioStr
            End If
        Next

        Return ""

    End Function

    ''' <summary>
    ''' Builds a three-column table of the item's votes: a star image, the rating text and the
    ''' comment. When the item has no votes, it returns the table with its columns and no rows.
    ''' </summary>
    Public Function CreateDatasourceVotos(ByVal codigoItem As String) As DataTable

        Dim dt As New DataTable()
        dt.Locale = System.Globalization.CultureInfo.GetCultureInfo("pt-BR")
        Using datatable As DataTable = dt
            datatable.Columns.Add(New DataColumn("CLASSIFICACAO", GetType(System.Drawing.Image)))
            datatable.Columns.Add(New DataColumn("NUM_CLASSIFICACAO"))
            datatable.Columns.Add(New DataColumn("OPINIAO"))

            Dim conteudoVotosStr As String = ""
            If Not Me.HashVotos.TryGetValue(codigoItem, conteudoVotosStr) Then
                Return datatable
            End If

            ' BeginLoadData suspends notifications, index upkeep and constraint checks while the
            ' rows are added; EndLoadData restores them.
            datatable.BeginLoadData()
            Dim votos() As String = Tr.Split(conteudoVotosStr, "<+>")
            For Each voto As String In votos
                If String.IsNullOrEmpty(voto) Then
                    Continue For
                End If
                Dim conteudos() As String = Tr.Split(voto, "<;>")
                Dim classificacaoStr As String = conteudos(1)
                Dim comentarioStr As String = conteudos(2)

                If String.IsNullOrEmpty(comentarioStr) Then
                    comentarioStr = "Nenhum comentário"
                End If
                Dim row As DataRow = datatable.NewRow()

                ' Only the ratings "1" to "5" get an image. Any other text leaves column 0 unset,
                ' so that row shows no stars but still lists its number and comment.
                Select Case classificacaoStr
                    Case "1"
                        row.Item(0) = My.Resources.rating1star
                    Case "2"
                        row.Item(0) = My.Resources.rating2star
                    Case "3"
                        row.Item(0) = My.Resources.rating3star
                    Case "4"
                        row.Item(0) = My.Resources.rating4star
                    Case "5"
                        row.Item(0) = My.Resources.rating5star
                End Select
                row.Item(1) = classificacaoStr
                row.Item(2) = comentarioStr

                datatable.Rows.Add(row)
            Next
            datatable.EndLoadData()

            Return datatable
        End Using

    End Function

    ''' <summary>
    ''' Returns True when any record in the item's text carries the current client's code. Unlike
    ''' the other readers, it does not skip empty pieces before reading field 0.
    ''' </summary>
    Private Function ClienteJaVotouItem(ByVal codigoItem As String) As Boolean

        Dim conteudoVotosStr As String = ""
        If Not Me.HashVotos.TryGetValue(codigoItem, conteudoVotosStr) Then
            Return False 'Item sem voto.
        End If

        Dim votos() As String = Tr.Split(conteudoVotosStr, "<+>")
        For Each voto As String In votos

            Dim conteudos() As String = Tr.Split(voto, "<;>")
            Dim codigoClienteStr As String = conteudos(0)

            'Caso já tenha um voto do cliente no arquivo, o mesmo é apagando antes de gravar o voto mais recente.
            If Cliente.CodigoCliente = Tr.TransformaInteger(codigoClienteStr) Then
                Return True
            End If

        Next

        Return False

    End Function

    ''' <summary>
    ''' Serializes both dictionaries and passes each text, with its path, to Tr.CriaArquivo. The
    ''' main votes go to Cat.GetCaminhoArquivoVotos and the temporary ones to VotosTemp.dll, the
    ''' same places the Load methods read.
    ''' </summary>
    Private Sub m_gravaArquivoVotos()

        Dim conteudoVotosStr As String = Me.m_CriaStreamVotos()
        Dim conteudoVotosTempStr As String = Me.m_CriaStreamVotosTemp()

        Dim localVotosCliente As String = Cat.GetCaminhoArquivoVotos()
        Dim localVotosClienteTemp As String = Path.Combine(Tr.GetPath(), "VotosTemp.dll")

        Tr.CriaArquivo(conteudoVotosStr, localVotosCliente)
        Tr.CriaArquivo(conteudoVotosTempStr, localVotosClienteTemp)

    End Sub

    ''' <summary>
    ''' Returns at once when ClassFtp reports no connection after its checks, or when VotosTemp.dll
    ''' does not exist.
    ''' </summary>
    Public Sub EnviaVotosCliente()

        Dim ftp As New ClassFtp()
        If Not ftp.VerificaSeTemInternetMultiplosTestes() Then
            Exit Sub
        End If

        Dim local As String = Path.Combine(Tr.GetPath(), "VotosTemp.dll")
        If Not System.IO.File.Exists(local) Then
            Exit Sub
        End If

        Dim linhas() As String = System.IO.File.ReadAllLines(local)
        Dim id As String = Tr.ToUpper(Cat.GetID_EMPRESA())

    End Sub

    ''' <summary>
    ''' Writes one line per item (code, "&lt;@&gt;", vote text, then a line break) in the
    ''' dictionary's enumeration order; an empty dictionary yields an empty string. The boxed
    ''' IDictionaryEnumerator exposes Key and Value as Object, hence the ToString calls.
    ''' </summary>
    Private Function m_CriaStreamVotos() As String

        Dim voto As New System.Text.StringBuilder()
        Dim dictionary As IDictionaryEnumerator = Me.HashVotos.GetEnumerator()
        Dim sb As System.Text.StringBuilder
        Dim codigoItem As String
        Dim conteudoVoto As String

        While (dictionary.MoveNext)
            sb = New System.Text.StringBuilder()
            codigoItem = dictionary.Key.ToString()
            conteudoVoto = dictionary.Value.ToString()

            sb.Append(codigoItem)
            sb.Append("<@>")
            sb.Append(conteudoVoto)
            voto.AppendLine(sb.ToString())
        End While

        Return voto.ToString()

    End Function

    ''' <summary>
    ''' Uses the same line format as m_CriaStreamVotos, applied to HashVotosTemp.
    ''' </summary>
    Private Function m_CriaStreamVotosTemp() As String

        Dim voto As New System.Text.StringBuilder()
        Dim dictionary As IDictionaryEnumerator = Me.HashVotosTemp.GetEnumerator()
        Dim sb As System.Text.StringBuilder
        Dim codigoItem As String
        Dim conteudoVoto As String

        While (dictionary.MoveNext)
            sb = New System.Text.StringBuilder()
            codigoItem = dictionary.Key.ToString()
            conteudoVoto = dictionary.Value.ToString()

            sb.Append(codigoItem)
            sb.Append("<@>")
            sb.Append(conteudoVoto)
            voto.AppendLine(sb.ToString())
        End While

        Return voto.ToString()

    End Function

    ''' <summary>
    ''' Takes the group from the text before the first " - " and the code from the image key of the
    ''' first selected item. It returns False, leaving grupo and codigo untouched, when the list is
    ''' empty or nothing is selected.
    ''' </summary>
    Private Function GetGrupoCodigoListViewSelected(ByRef listView_Imagens As ListView, ByRef grupo As String, ByRef codigo As String) As Boolean

        If listView_Imagens.Items.Count = 0 Then
            Return False
        End If
        If listView_Imagens.SelectedItems.Count = 0 Then
            Return False
        End If

        Dim indice As Integer = listView_Imagens.SelectedItems(0).Index
        Dim linha As String = listView_Imagens.Items(indice).Text
        Dim dados() As String = Tr.Split(linha, " - ")
        grupo = dados(0)

        Dim codigoIntItemVeiculo As String = listView_Imagens.Items(indice).ImageKey
        codigo = codigoIntItemVeiculo
        Return True

    End Function

    ''' <summary>
    ''' Fills grupo and codigoInterno from the row at indice, which the caller chooses; the check
    ''' only needs some row to be selected, not that one. A missing column, a bad index or an empty
    ''' cell returns False, possibly after grupo was already set.
    ''' </summary>
    Private Function GetGrupoCodigoGrid(ByRef dataGridView As DataGridView, ByRef grupo As String, ByRef codigoInterno As String, indice As Integer) As Boolean

        If dataGridView.RowCount = 0 Then
            Return False
        End If
        If dataGridView.SelectedRows.Count = 0 Then
            Return False
        End If

        Try
            grupo = dataGridView.Item("GRUPO", indice).Value.ToString()
            codigoInterno = dataGridView.Item("COD_INTERNO", indice).Value.ToString()
        Catch ex As Exception
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Opens the default Frm_aplicacao for the selected row's item, handling both selection modes
    ''' and both column namings as AcionaGridConsulta does. desabilitaQuantidade is passed on to
    ''' CarregaDadosTela, and any exception is swallowed.
    ''' </summary>
    Public Sub MostraAplicacao(ByRef dataGridView As DataGridView, Optional desabilitaQuantidade As Boolean = False)

        If dataGridView.RowCount = 0 Then
            Exit Sub
        End If
        If dataGridView.SelectionMode = DataGridViewSelectionMode.CellSelect Then
            If dataGridView.SelectedCells.Count = 0 Then
                Exit Sub
            End If
        Else
            If dataGridView.SelectedRows.Count = 0 Then
                Exit Sub
            End If
        End If

        Try

            Dim indice As Integer
            If dataGridView.SelectionMode = DataGridViewSelectionMode.CellSelect Then
                indice = dataGridView.SelectedCells(0).RowIndex
            Else
                indice = dataGridView.SelectedRows(0).Index
            End If
            Dim codigoInterno As String = ""
            If dataGridView.Columns.Contains("COD_INTERNO") Then
                codigoInterno = dataGridView.Item("COD_INTERNO", indice).Value.ToString()
            Else
                codigoInterno = dataGridView.Item("PEDIDO_COD_INTERNO", indice).Value.ToString()
            End If

            ' Show runs before CarregaDadosTela, and a minimized window is restored before Focus,
            ' so an already open window is brought forward with the new item.
            Frm_aplicacao.Show()
            Frm_aplicacao.CarregaDadosTela(codigoInterno, desabilitaQuantidade)
            If Frm_aplicacao.WindowState = FormWindowState.Minimized Then
                Frm_aplicacao.WindowState = FormWindowState.Normal
            End If
            Frm_aplicacao.Focus()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Runs the same show, load, restore and focus sequence for a given code, passing False for
    ''' desabilitaQuantidade.
    ''' </summary>
    Public Sub MostraAplicacao(ByVal codigo As String)

        Dim lista As New List(Of String)
        Frm_aplicacao.Show()
        Frm_aplicacao.CarregaDadosTela(codigo, False)
        If Frm_aplicacao.WindowState = FormWindowState.Minimized Then
            Frm_aplicacao.WindowState = FormWindowState.Normal
        End If
        Frm_aplicacao.Focus()

    End Sub

    ''' <summary>
    ''' As in AcionaListView, the code comes from FocusedItem's image key after the check that
    ''' something is selected.
    ''' </summary>
    Public Sub MostraAplicacao(ByRef listView_Imagens As ListView)

        If listView_Imagens.Items.Count = 0 Then
            Exit Sub
        End If
        If listView_Imagens.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        Dim indice As Integer = listView_Imagens.FocusedItem.Index
        Dim codigoInterno As String = listView_Imagens.Items(indice).ImageKey

        m_CarregaAplicacao(codigoInterno)

    End Sub

    ''' <summary>
    ''' Shows Frm_aplicacao for the code with False for desabilitaQuantidade, restoring and focusing
    ''' it like the other overloads.
    ''' </summary>
    Private Sub m_CarregaAplicacao(ByRef codigoInterno As String)

        Dim resultadoItem As ClassDados.ResultadoItem = ClassDados.CarregaInformacoesItem(codigoInterno)

        Frm_aplicacao.Show()
        Frm_aplicacao.CarregaDadosTela(codigoInterno, False)
        If Frm_aplicacao.WindowState = FormWindowState.Minimized Then
            Frm_aplicacao.WindowState = FormWindowState.Normal
        End If
        Frm_aplicacao.Focus()

    End Sub

    ''' <summary>
    ''' Returns False when m_Pedido.GeraArquivoCotacao reports failure, before any message is shown.
    ''' </summary>
    Public Function EnviaCotacao() As Boolean

        Dim id_cotacao As String = ""

        Dim conseguiuEnviar As Boolean = m_Pedido.GeraArquivoCotacao(id_cotacao)
        If Not conseguiuEnviar Then
            Return False
        End If

        Dim enviadoComSucesso As Boolean

        For counter As Integer = 1 To 3

            If enviadoComSucesso Then
                Exit For
            End If

        Next

        MessageBox.Show("Cotação enviada com sucesso!" & Environment.NewLine & Environment.NewLine & "O número da sua cotação é: ", "Envio Concluído", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions))

        Return enviadoComSucesso

    End Function

End Class
