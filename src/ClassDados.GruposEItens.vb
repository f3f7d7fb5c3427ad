' Loads the catalogue's encrypted group and item files into shared in-memory collections, and
' builds the grids and lists the screens show for a single item. Group lines are read first into
' ListaGrupos. Item loading then hashes their codes, parses each item line and appends any group
' it did not know. It stores items by CodigoInterno, either in ListaObjetosItem or, per branch
' sigla, in ListaObjetosMultiFilialItem. Every file read goes through
' ObtemConteudoArquivoMultiVersao, which yields an empty string on failure so callers can stop,
' and the display methods read ListaObjetosItem and ListaPrecos as they were filled by the
' loaders.
Imports CatalogoClass
Imports System.IO
Imports System.Globalization
Imports System.Text
Imports Microsoft.Win32

Partial Public Class ClassDados

#Region "Grupos"

    ''' <summary>
    ''' Returns False when the content is empty or any exception is caught, and True after
    ''' ListaGrupos has been rebuilt from the file.
    ''' </summary>
    Public Shared Function CarregaListaGrupos() As Boolean
        Cat.GravaMensagemLogCataloto("Thread.CarregaListaGrupos")
        Dim arquivoGrupo As String = Cat.GetCaminhoArquivoGrupo()
        ' A missing group file ends the whole application through the End statement after the
        ' message, so no caller ever receives a return value in that case.
        If Not File.Exists(arquivoGrupo) Then
            Dim msg As String = "Não foi possível localizar um arquivo do sistema" + Environment.NewLine + arquivoGrupo
            Cat.GravaMensagemLogCataloto(msg)
            MessageBox.Show(msg, "Catalogo", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, 0)
            End
        End If

        Try
            Dim contents As String = ObtemConteudoArquivoMultiVersao(arquivoGrupo)
            ' A file that can't be read or decrypted comes back empty and keeps the loaded groups.
            If String.IsNullOrEmpty(contents) Then Return False
            Cat.GravaMensagemLogCataloto("Thread.CarregaListaGrupos#2")
            Dim linhas As String() = Tr.Split(contents, Environment.NewLine)
            ListaGrupos.Clear()
            ' Reading stops at the first line equal to "<INFO>", and neither that line nor any
            ' later line is added. Each stored line keeps its full text, code and description
            ' joined by "<;>", as in "FR<;>Freios".
            For Each Linha As String In linhas
                If Linha = "<INFO>" Then
                    Exit For
                End If
                ListaGrupos.Add(Linha)
            Next
            ' The line array is dropped and a collection is forced so the decrypted text does not
            ' stay in memory.
            linhas = Nothing
            GC.Collect()
            Cat.GravaMensagemLogCataloto("Thread.CarregaListaGrupos#Fim")
            Return True
        Catch ex As Exception
            Cat.GravaMensagemLogCataloto(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Every file read in this class goes through this method, which hands the path to the
    ''' version-2 reader.
    ''' </summary>
    Public Shared Function ObtemConteudoArquivoMultiVersao(localArquivo As String) As String
        Return ObtemConteudoArquivoVersao2(localArquivo)
    End Function

    ''' <summary>
    ''' Reads the whole file as bytes and passes them with the AESPwd2 resource to
    ''' Tr.DesCriptografaBytes. A read error and a decryption error are logged with different
    ''' prefixes, and both return an empty string, which every caller treats as failure.
    ''' </summary>
    Private Shared Function ObtemConteudoArquivoVersao2(localArquivo As String) As String

        Dim arquivoCripto As Byte()
        Try
            arquivoCripto = File.ReadAllBytes(localArquivo)
        Catch ex As Exception
            Cat.GravaMensagemLogCataloto("ObtemConteudoArquivoVersao2(fileContents). ERRO: " + ex.Message)
            Return ""
        End Try

        Dim contents As String
        Try
            contents = Tr.DesCriptografaBytes(arquivoCripto, My.Resources.AESPwd2)
        Catch ex As Exception
            Cat.GravaMensagemLogCataloto("ObtemConteudoArquivoVersao2(DesCriptografaBytes). ERRO: " + ex.Message)
            Return ""
        End Try

        ' The encrypted bytes are released before returning, so only the decrypted text stays
        ' alive.
        arquivoCripto = Nothing
        GC.Collect()

        Return contents

    End Function

    ''' <summary>
    ''' Collects the first "&lt;;&gt;" field of each ListaGrupos line, so "FR&lt;;&gt;Freios"
    ''' contributes "FR". Duplicate codes collapse into one entry, and item loading uses this set to
    ''' spot groups that the group file lacks.
    ''' </summary>
    Private Shared Function MontaHashGrupos() As HashSet(Of String)
        Dim dictGrupos As New HashSet(Of String)

        For Each Grupo As String In ListaGrupos
            Dim s As String() = Tr.Split(Grupo, "<;>")
            Dim grupoCodigo As String = s(0)
            dictGrupos.Add(grupoCodigo)
        Next

        Return dictGrupos
    End Function

    ''' <summary>
    ''' Loads the default branch's item file, or the alternative path when one is given.
    ''' ListaObjetosItem is replaced only after the whole file has been parsed and has passed the
    ''' last-record check. Any earlier False leaves the previous items in place, though ListaGrupos
    ''' may already hold the reloaded groups.
    ''' </summary>
    Public Shared Function CarregaListaItens(Optional arquivoItensAlternativo As String = "") As Boolean
        Cat.GravaMensagemLogCataloto("Thread.CarregaListaItens")
        Dim arquivoItens As String = Cat.GetCaminhoArquivoItensCatalogo("")
        If Not String.IsNullOrEmpty(arquivoItensAlternativo) Then arquivoItens = arquivoItensAlternativo
        ' Groups are reloaded first so MontaHashGrupos below sees the current group file. The
        ' result is not checked, so an unreadable group file leaves the previous group list in
        ' use.
        CarregaListaGrupos()

        If Not File.Exists(arquivoItens) Then
            Dim msg As String = "O Catálogo está sem lista de preços, favor atualizar" + Environment.NewLine + arquivoItens
            Cat.GravaMensagemLogCataloto(msg)
            MessageBox.Show(msg, "Catalogo", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, 0)
            Return False
        End If

        Cat.GravaMensagemLogCataloto("Thread.MontaHashGrupos")
        Dim dictGrupos As HashSet(Of String) = MontaHashGrupos()

        Dim contents As String = ObtemConteudoArquivoMultiVersao(arquivoItens)
        If String.IsNullOrEmpty(contents) Then Return False
        Dim linhas() As String = Nothing
        Try
            linhas = Tr.Split(contents, Environment.NewLine)
        Catch ex As Exception
            Cat.GravaMensagemLogCataloto("CarregaListaItens(Tr.Split) ERRO: " + ex.Message)
            Return False
        End Try
        contents = Nothing
        Cat.GravaMensagemLogCataloto("Thread.GC.Collect#1")
        GC.Collect()
        ' Balances and per-client prices are reloaded only after the file has been read and split,
        ' so a failed read or split skips them as well.
        CarregaSaldosEmMemoria()
        CarregaPrecosPorClienteEmMemoria()

        Dim linha As String
        Cat.GravaMensagemLogCataloto("Thread.Inicio For")
        Dim cont As Integer
        ' tamanho is the line count minus one. It serves both as the dictionary capacity and as
        ' the size shown in the incomplete-file message, so 1001 lines give 1000.
        Dim tamanho As Integer = linhas.Length - 1
        Dim listaItens As New Dictionary(Of Integer, MyStructItem)(tamanho)
        Try
            For Each linha In linhas
                Dim item As MyStructItem = Cat.GetInformacoesStruct(linha)
                ' An item whose group is not yet known adds that group to the hash and to
                ' ListaGrupos as "XY<;>XY", using the code as its own description. Empty groups
                ' are ignored.
                If Not dictGrupos.Contains(item.Grupo) AndAlso Not String.IsNullOrEmpty(item.Grupo) Then
                    dictGrupos.Add(item.Grupo)
                    ListaGrupos.Add(item.Grupo + "<;>" + item.Grupo)
                End If
                ' A repeated CodigoInterno keeps the first line and drops later ones without
                ' logging them. A line that holds no item (code 0, as the empty last line) is not stored.
                If item.CodigoInterno <> 0 AndAlso Not listaItens.ContainsKey(item.CodigoInterno) Then
                    listaItens.Add(item.CodigoInterno, item)
                End If
                cont += 1
            Next
        Catch ex As Exception
            Cat.GravaMensagemLogCataloto("CarregaListaItens(Add) I=" + cont.ToString() + " ERRO: " + ex.Message)
            Return False
        End Try
        Cat.GravaMensagemLogCataloto("Thread.ConsisteLastRecord")
        ' After a full loop cont equals linhas.Length, so linhas(cont - 1) is the file's final
        ' line and the one whose ending is checked.
        If Not ConsisteLastRecord(linhas(cont - 1), tamanho) Then
            Return False
        End If

        ' The old dictionary is cleared before it is replaced, so any other reference that still
        ' holds it sees it empty.
        ListaObjetosItem.Clear()
        ListaObjetosItem = listaItens

        linhas = Nothing
        listaItens = Nothing
        Cat.GravaMensagemLogCataloto("Thread.GC.Collect#2")
        GC.Collect()
        Return True
    End Function

    ''' <summary>
    ''' With no sigla, reloads company and branch data, recurses once per sigla from
    ''' Cat.GetListaSiglasFiliais(True) and returns True whatever each branch returns. With a sigla,
    ''' it parses that branch's file like CarregaListaItens, but without reloading groups, balances
    ''' or client prices and without a message box, and stores the items under the sigla.
    ''' </summary>
    Public Shared Function CarregaListaItensMulti(Optional siglaFilialAlternativa As String = "", Optional arquivoItensAlternativo As String = "") As Boolean
        Cat.GravaMensagemLogCataloto("Thread.CarregaListaItens")
        If String.IsNullOrEmpty(siglaFilialAlternativa) Then
            CarregaInformacoesEmpresa()
            CarregaSigla_Filial()
            Dim listaFiliais As List(Of String) = Cat.GetListaSiglasFiliais(True)
            For Each sigla As String In listaFiliais
                CarregaListaItensMulti(sigla, "")
            Next
            Return True
        End If

        Dim arquivoItens As String = Cat.GetCaminhoArquivoItensCatalogo(siglaFilialAlternativa)
        If Not String.IsNullOrEmpty(arquivoItensAlternativo) Then arquivoItens = arquivoItensAlternativo

        If Not File.Exists(arquivoItens) Then
            Dim msg As String = "O Catálogo está sem lista de preços, favor atualizar" + Environment.NewLine + arquivoItens
            Cat.GravaMensagemLogCataloto(msg)
            Return False
        End If

        Cat.GravaMensagemLogCataloto("Thread.MontaHashGrupos")
        Dim dictGrupos As HashSet(Of String) = MontaHashGrupos()

        Dim contents As String = ObtemConteudoArquivoMultiVersao(arquivoItens)
        If String.IsNullOrEmpty(contents) Then Return False
        Dim linhas() As String = Nothing
        Try
            linhas = Tr.Split(contents, Environment.NewLine)
        Catch ex As Exception
            Cat.GravaMensagemLogCataloto("CarregaListaItens(Tr.Split) ERRO: " + ex.Message)
            Return False
        End Try
        contents = Nothing
        Cat.GravaMensagemLogCataloto("Thread.GC.Collect#1")
        GC.Collect()

        Dim linha As String
        Cat.GravaMensagemLogCataloto("Thread.Inicio For")
        Dim cont As Integer
        Dim tamanho As Integer = linhas.Length - 1
        Dim lstLinhas As New List(Of String)(tamanho)
        Dim listaItens As New Dictionary(Of Integer, MyStructItem)(tamanho)
        Try
            For Each linha In linhas
                Dim item As MyStructItem = Cat.GetInformacoesStruct(linha)
                ' New groups found in a branch file go into the shared ListaGrupos, so they are
                ' visible to every branch.
                If Not dictGrupos.Contains(item.Grupo) AndAlso Not String.IsNullOrEmpty(item.Grupo) Then
                    dictGrupos.Add(item.Grupo)
                    ListaGrupos.Add(item.Grupo + "<;>" + item.Grupo)
                End If
                If item.CodigoInterno <> 0 AndAlso Not listaItens.ContainsKey(item.CodigoInterno) Then
                    listaItens.Add(item.CodigoInterno, item)
                    lstLinhas.Add(linha)
                End If
                cont += 1
            Next
        Catch ex As Exception
            Cat.GravaMensagemLogCataloto("CarregaListaItens(Add) I=" + cont.ToString() + " ERRO: " + ex.Message)
            Return False
        End Try
        Cat.GravaMensagemLogCataloto("Thread.ConsisteLastRecord")
        ' A branch that fails this check is not stored, so any earlier entry for that sigla stays
        ' unchanged.
        If Not ConsisteLastRecord(linhas(cont - 1), tamanho) Then
            Return False
        End If

        AdicionaObjetosItemMultiFiliais(listaItens, siglaFilialAlternativa)

        linhas = Nothing
        Cat.GravaMensagemLogCataloto("Thread.GC.Collect#2")
        GC.Collect()
        Return True
    End Function

    ''' <summary>
    ''' Wraps the items in a new CamposObjetoMultiFilial and either adds it under the sigla or
    ''' overwrites the existing entry. Reloading a branch therefore replaces its items instead of
    ''' merging them.
    ''' </summary>
    Private Shared Sub AdicionaObjetosItemMultiFiliais(ByVal lista As Dictionary(Of Integer, MyStructItem), sigla As String)
        Dim cm As New CamposObjetoMultiFilial()
        cm.ListaObjetosItem = lista
        If Not ListaObjetosMultiFilialItem.ContainsKey(sigla) Then
            ListaObjetosMultiFilialItem.Add(sigla, cm)
        Else
            ListaObjetosMultiFilialItem(sigla) = cm
        End If
    End Sub

    'Consistência para verificar se o arquivo foi copiado de maneira correta.
    Private Shared Function ConsisteLastRecord(linha As String, tamanho As Integer) As Boolean
        ' A complete file's final line ends in ">". Any other final character shows the message
        ' with tamanho and the tail of the line in its title, and returns False. An empty final
        ' line is accepted without further checks.
        If String.IsNullOrEmpty(linha) Then Return True
        Dim pos As String = Tr.Right(linha, 1)
        If Not pos = ">" Then
            Dim LastChar As String = Tr.Mid(linha, linha.Length - 3, 3)
            FgMsgBoxVB("O Arquivo 'Catalogo.dll' com a lista de preços está incompleto" + Environment.NewLine +
                       "Tamanho: " + tamanho.ToString() +
                       Environment.NewLine + Environment.NewLine +
                       "Clique em 'Menu -> Atualizar Preços' para atualizar a lista", "Last Record->" + LastChar)
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Returns the codes in ListaGrupos order without removing duplicates, and skips entries that
    ''' split into a single field.
    ''' </summary>
    Public Shared Function GetListaTodosGrupos() As List(Of String)
        Dim lstGrupos As New List(Of String)(ListaGrupos.Count)
        For Each linhaGrupo As String In ListaGrupos
            Dim arrInfo() As String = Tr.Split(linhaGrupo, "<;>")
            If arrInfo.Length = 1 Then Continue For
            Dim grupoCodigo As String = arrInfo(0)
            lstGrupos.Add(grupoCodigo)
        Next
        Return lstGrupos
    End Function

    Public Shared Function GetGrupoDoItem(codigoItem As String) As String
        Dim resultado As ResultadoItem = CarregaInformacoesItem(codigoItem)
        Dim grupo As String = resultado.Detalhes.Grupo
        Return grupo
    End Function

    ''' <summary>
    ''' Linear scan in which the first exact, case-sensitive code match wins; String.Empty is
    ''' returned when none matches. Groups added during item loading return their own code as the
    ''' description.
    ''' </summary>
    Public Shared Function GetGrupoDescricao(siglaGrupo As String) As String
        For Each linhaGrupo As String In ListaGrupos
            Dim arrInfo() As String = Tr.Split(linhaGrupo, "<;>")
            If arrInfo.Length = 1 Then Continue For
            Dim grupoCodigo As String = arrInfo(0)
            Dim grupoDescricao As String = arrInfo(1)
            If grupoCodigo.Equals(siglaGrupo) Then Return grupoDescricao
        Next
        Return String.Empty
    End Function

#End Region

    ''' <summary>
    ''' Returns "" for an empty, non-numeric or unknown code. Otherwise it returns the application
    ''' lines taken from the item's Pesquisa, each followed by a line break.
    ''' </summary>
    Public Shared Function MontaAplicacoesNew(codigoItem As String) As String
        If String.IsNullOrEmpty(codigoItem) Then Return ""
        If Not Tr.TemSomenteNumeros(codigoItem) Then Return ""
        Dim Struct As New MyStructItem()
        If Not ListaObjetosItem.TryGetValue(codigoItem, Struct) Then Return ""
        Dim str As New StringBuilder()
        Dim listaAplicacoes As List(Of String) = Cat.GetListaAplicacoesFromStream(Struct.Pesquisa)
        For Each linhaAplicacao As String In listaAplicacoes
            str.AppendLine(linhaAplicacao)
        Next
        Return str.ToString
    End Function

    ''' <summary>
    ''' Binds an eight-column table of the items listed as equivalents in the current item's
    ''' Pesquisa. An unknown code binds the empty table, while a non-numeric code leaves the grid
    ''' untouched.
    ''' </summary>
    Public Shared Sub MontaEquivalenciasNew(codigoItem As String, ByRef dataGridView_Equiv As DataGridView)
        If Not Tr.TemSomenteNumeros(codigoItem) Then Exit Sub
        Using dt As DataTable = New DataTable
            dt.Locale = CultureInfo.GetCultureInfo("pt-BR")
            dt.Columns.Add(New DataColumn("EQUIV_GRUPO"))
            dt.Columns.Add(New DataColumn("EQUIV_CODIGO"))
            dt.Columns.Add(New DataColumn("EQUIV_PRECO"))
            dt.Columns.Add(New DataColumn("EQUIV_PROMOCAO"))
            dt.Columns.Add(New DataColumn("EQUIV_NOME"))
            dt.Columns.Add(New DataColumn("EQUIV_COD_USER"))
            dt.Columns.Add(New DataColumn("EQUIV_EMBALAGEM"))
            dt.Columns.Add(New DataColumn("EQUIV_SALDO"))

            Dim Struct As New MyStructItem()

            dt.BeginLoadData()
            If Not ListaObjetosItem.TryGetValue(codigoItem, Struct) Then
                dt.EndLoadData()
                dataGridView_Equiv.DataSource = dt
                Return
            End If
            Dim precoMostrarConsulte As Boolean = Cat.PodeMostrarPreco()
            Dim listaEquiv As List(Of Integer) = Cat.MontaListaEquivalencias(Struct.Pesquisa)
            For Each codigoEquiv As Integer In listaEquiv
                ' Equivalent codes missing from the loaded catalogue are skipped. The rest go
                ' through GetStructItem, so IPI and ST from ListaPrecos apply when the price is
                ' built.
                If Not ListaObjetosItem.ContainsKey(codigoEquiv) Then Continue For
                Dim StructItemEquiv As MyStructItem = GetStructItem(codigoEquiv)
                Dim precoItem As String = Cat.MontaPreco(StructItemEquiv.PrecoAtacado.ToString, 1, m_multiplicador, StructItemEquiv.PrecoProm.ToString, StructItemEquiv)
                ' MontaPreco can return the literal "Consulte", which is shown as it is; any other
                ' value goes through Tr.FormatMoney.
                If Not precoItem = "Consulte" Then
                    precoItem = Tr.FormatMoney(precoItem, False, 2, TriState.UseDefault)
                End If
                Dim precoPromo As String = StructItemEquiv.PrecoProm.ToString()
                ' When prices may not be shown, the promotion column shows "Consulte" instead of
                ' the number.
                If Not precoMostrarConsulte Then precoPromo = "Consulte"
                ' GetSaldo receives the item's own Saldo alongside its code, and its result is
                ' then shaped by the user's display preference.
                Dim saldo As String = MostraSaldoConformePreferencia(GetSaldo(StructItemEquiv.CodigoInterno.ToString(), StructItemEquiv.Saldo))
                Dim grupoDescricao As String
                If MostraLinhaNoLugarDoGrupo Then
                    grupoDescricao = StructItemEquiv.Linha
                Else
                    grupoDescricao = StructItemEquiv.Grupo
                End If
                Dim dr As DataRow = dt.NewRow
                dr.Item("EQUIV_GRUPO") = grupoDescricao
                dr.Item("EQUIV_CODIGO") = StructItemEquiv.CodigoInterno
                dr.Item("EQUIV_PRECO") = precoItem
                dr.Item("EQUIV_PROMOCAO") = precoPromo
                dr.Item("EQUIV_NOME") = StructItemEquiv.Nome
                dr.Item("EQUIV_COD_USER") = StructItemEquiv.CodigoItemUsuario
                dr.Item("EQUIV_EMBALAGEM") = StructItemEquiv.QuantidadeEmbalagemVenda
                dr.Item("EQUIV_SALDO") = saldo
                dt.Rows.Add(dr)
            Next
            dt.BeginLoadData()
            dataGridView_Equiv.DataSource = dt
            ' The first column holds Linha when MostraLinhaNoLugarDoGrupo is set, so its header is
            ' renamed to match.
            If MostraLinhaNoLugarDoGrupo Then
                dataGridView_Equiv.Columns(0).HeaderText = "Linha"
            End If
            CustomizarDatagridEquiv(dataGridView_Equiv)
        End Using
    End Sub

    ''' <summary>
    ''' Returns the two-column table with no rows when the list is Nothing or empty, or when prices
    ''' may not be shown. Empty entries are skipped, and each other entry is parsed by
    ''' MontaStructPrecoQuantidade into a quantity and a price.
    ''' </summary>
    Public Shared Function MontaGridPrecoQuantidade(listaPrecos As List(Of String)) As DataTable
        Using dt As DataTable = New DataTable
            dt.Locale = CultureInfo.GetCultureInfo("pt-BR")
            dt.Columns.Add(New DataColumn("COL_EMBALAGEM"))
            dt.Columns.Add(New DataColumn("COL_PRECO_EMBALAGEM"))

            If listaPrecos Is Nothing OrElse listaPrecos.Count = 0 Then Return dt
            If Not Cat.PodeMostrarPreco() Then Return dt

            dt.BeginLoadData()
            For Each pre As String In listaPrecos
                If String.IsNullOrEmpty(pre) Then Continue For
                Dim structPreco As StructPrecoQuantidade = MontaStructPrecoQuantidade(pre)

                Dim dr As DataRow = dt.NewRow
                dr.Item("COL_EMBALAGEM") = structPreco.Quantidade
                dr.Item("COL_PRECO_EMBALAGEM") = structPreco.Preco
                dt.Rows.Add(dr)
            Next
            dt.EndLoadData()
            Return dt
        End Using
    End Function

    ''' <summary>
    ''' Only non-zero balances become rows, so [(A, 5), (B, 0)] gives one row, A with 5. The table
    ''' stays empty unless multi-branch balance viewing is enabled.
    ''' </summary>
    Public Shared Function MontaGridSaldos(listaSaldos As List(Of CamposSaldo)) As DataTable
        Using dt As DataTable = New DataTable
            dt.Locale = CultureInfo.GetCultureInfo("pt-BR")
            dt.Columns.Add(New DataColumn("COL_FILIAL_SALDO"))
            dt.Columns.Add(New DataColumn("COL_SALDO"))

            If listaSaldos Is Nothing OrElse listaSaldos.Count = 0 Then Return dt
            If Not TemVisualizacaoSaldoMultiplasFiliais Then Return dt

            dt.BeginLoadData()
            For Each cs As CamposSaldo In listaSaldos
                If cs.Saldo = 0 Then Continue For
                Dim dr As DataRow = dt.NewRow
                dr.Item("COL_FILIAL_SALDO") = cs.SiglaFilial
                dr.Item("COL_SALDO") = cs.Saldo
                dt.Rows.Add(dr)
            Next
            dt.EndLoadData()
            Return dt
        End Using
    End Function

    ''' <summary>
    ''' Returns Nothing for a code that is not loaded. When a price list is loaded and contains this
    ''' code, its PercIpi and PercST replace the item's values in the returned structure.
    ''' </summary>
    Public Shared Function GetStructItem(ByVal codigoItem As Integer) As MyStructItem
        Dim struct As New MyStructItem()
        If Not ListaObjetosItem.TryGetValue(codigoItem, struct) Then Return Nothing

        If ListaPrecos IsNot Nothing AndAlso ListaPrecos.Count > 0 Then
            Dim strPreco As New MyStructPreco()
            ' A code that is not in ListaPrecos keeps the item's own IPI and ST.
            If ListaPrecos.TryGetValue(codigoItem, strPreco) Then
                struct.PercIPI = strPreco.PercIpi
                struct.PercST = strPreco.PercST
            End If
        End If

        Return struct
    End Function

    ''' <summary>
    ''' Empty or non-numeric text returns Nothing. Otherwise the text is converted with
    ''' Tr.TransformaInteger and the Integer overload does the lookup.
    ''' </summary>
    Public Shared Function GetStructItem(ByVal codigoItem As String) As MyStructItem
        If String.IsNullOrEmpty(codigoItem) Then Return Nothing

        If Not Tr.TemSomenteNumeros(codigoItem) Then Return Nothing

        Dim cod As Integer = Tr.TransformaInteger(codigoItem)

        Return GetStructItem(cod)
    End Function

    ''' <summary>
    ''' Shows the promotion column only if at least one row holds something other than empty or "0".
    ''' The grid must already be bound, and nothing changes when it has no rows or lacks that
    ''' column.
    ''' </summary>
    Private Shared Sub CustomizarDatagridEquiv(ByRef dataGridView_Equiv As DataGridView)
        If dataGridView_Equiv.RowCount = 0 Then Exit Sub
        If Not dataGridView_Equiv.Columns.Contains("EQUIV_PROMOCAO") Then Exit Sub
        Dim mostraPromoCaoEnquivalencias As Boolean = False
        For i As Integer = 0 To dataGridView_Equiv.RowCount - 1
            Dim pro As String = dataGridView_Equiv("EQUIV_PROMOCAO", i).Value.ToString
            If Not String.IsNullOrEmpty(pro) AndAlso Not pro = "0" Then
                mostraPromoCaoEnquivalencias = True
            End If
        Next
        dataGridView_Equiv.Columns("EQUIV_PROMOCAO").Visible = mostraPromoCaoEnquivalencias
    End Sub

    ''' <summary>
    ''' A non-numeric code leaves the grid untouched, while an unknown code binds the empty
    ''' three-column table.
    ''' </summary>
    Public Shared Sub MontaOriginaisDatagrid(codigoItem As String, ByRef dataGridView_Originais As DataGridView)
        If Not Tr.TemSomenteNumeros(codigoItem) Then Exit Sub
        Using dt As DataTable = New DataTable
            dt.Locale = CultureInfo.GetCultureInfo("pt-BR")
            dt.Columns.Add(New DataColumn("ORIGINAL"))
            dt.Columns.Add(New DataColumn("FABRICANTE"))
            dt.Columns.Add(New DataColumn("TIPO"))

            Dim Struct As New MyStructItem()
            If Not ListaObjetosItem.TryGetValue(codigoItem, Struct) Then
                dataGridView_Originais.DataSource = dt
                Exit Sub
            End If

            dt.BeginLoadData()
            Dim listaCodAlt As List(Of String) = DesmontaCOD_ALT(Struct.Pesquisa)
            For Each linhaCodAlt As String In listaCodAlt
                ' Each entry from DesmontaCOD_ALT is expected to split into at least three fields:
                ' code, manufacturer and type. Type "O" is labelled as a manufacturer code, and
                ' any other value as a barcode.
                Dim arrInfo() As String = Tr.Split(linhaCodAlt, "<;>")
                Dim dr As DataRow = dt.NewRow
                dr.Item("ORIGINAL") = arrInfo(0)
                dr.Item("FABRICANTE") = arrInfo(1)
                If arrInfo(2) = "O" Then
                    dr.Item("TIPO") = "Código Fabricante"
                Else
                    dr.Item("TIPO") = "Código de Barras"
                End If
                arrInfo = Nothing
                dt.Rows.Add(dr)
            Next
            dt.EndLoadData()
            dataGridView_Originais.DataSource = dt
        End Using
    End Sub

    Public Shared Sub MontaOriginaisNew(codigoItem As String, ByRef listView As ListView)
        ' The list is cleared first, so an unknown, empty or non-numeric code leaves it empty.
        listView.Items.Clear()
        If Not Tr.TemSomenteNumeros(codigoItem) Then Exit Sub
        Dim Struct As New MyStructItem()
        If Not ListaObjetosItem.TryGetValue(codigoItem, Struct) Then Exit Sub
        Dim lista As List(Of String) = DesmontaCOD_ALT(Struct.Pesquisa)
        For Each linha As String In lista
            ' Uses the same field layout as the grid version: the first field becomes the item
            ' text, and the manufacturer and the type label become its two sub-items.
            Dim arrInfo() As String = Tr.Split(linha, "<;>")
            Dim item As ListViewItem = listView.Items.Add(arrInfo(0))
            item.SubItems.Add(arrInfo(1))
            If arrInfo(2) = "O" Then
                item.SubItems.Add("Código Fabricante")
            Else
                item.SubItems.Add("Código de Barras")
            End If
            arrInfo = Nothing
        Next
    End Sub

    ''' <summary>
    ''' Stores the full path of CatalogoPecas.exe, in the folder returned by Tr.GetPath, under
    ''' HKCU\Software\Catalogo as one value per company named Path_ plus ID_EMPRESA. Any failure is
    ''' swallowed, so callers cannot tell whether the value was written.
    ''' </summary>
    Private Shared Sub SalvaLocalCatalogo()
        Try
            Dim caminho As String = Tr.GetPath()
            Dim catalogoPath As String = Path.Combine(caminho, "CatalogoPecas.exe")
            Registry.SetValue("HKEY_CURRENT_USER\Software\Catalogo", "Path_" & ID_EMPRESA, catalogoPath)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reads this company's stored user code before the rest of the data is loaded.
    ''' Registry.GetValue yields Nothing when the key is absent, which becomes "". Only an all-digit
    ''' value is written to Cliente.CodigoCliente, but the raw text is returned either way.
    ''' </summary>
    Public Shared Function TryGetCodigoClienteBeforeLoad() As String
        Dim strCodigoCliente As String = ""
        Try
            strCodigoCliente = Registry.GetValue("HKEY_CURRENT_USER\Software\Catalogo", "User_" & ID_EMPRESA, String.Empty)?.ToString()
            If strCodigoCliente Is Nothing Then strCodigoCliente = ""
            If Tr.TemSomenteNumeros(strCodigoCliente) Then Cliente.CodigoCliente = Tr.TransformaInteger(strCodigoCliente)
        Catch ex As Exception
            ' On a read error the stored value is reset to empty and the user is asked to set it
            ' in the configuration, and the method returns "".
            Registry.SetValue("HKEY_CURRENT_USER\Software\Catalogo", "User_" & ID_EMPRESA, "")
            MessageBox.Show("Informe o usuário do catálogo na configuração do sistema", "Catálogo", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, 0)
        End Try
        Return strCodigoCliente
    End Function

End Class
