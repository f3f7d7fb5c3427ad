' Keeps a sales cart of catalog items keyed by group and code, saves it as an encrypted text
' stream on disk, and turns it into a grid table, an HTML quotation page, a plain quotation string
' and transmissions to a representative or to the company. Every change through AddItem,
' RemoveItem or Clear rewrites the cart file through myCriaStreamPedido and GravaPedidoArquivo.
' The constructor reads that file back, so the items and ChavePedidoAtual survive restarts. A
' successful first send appends the stream to the order history file, deletes the cart file,
' empties the cart and draws a new key whose six-digit sequence follows the last one in history.
' The shared field m_item is scratch space that AddItem and several loops overwrite, so its value
' carries no meaning between calls.
Imports System.Text

Public Class ClassPedido

    ''' <summary>
    ''' Chooses the font size of the style4 class in GeraPedidoHtml: Pequeno gives xx-small, and any
    ''' other value gives small.
    ''' </summary>
    Public Enum Tamanho
        Pequeno
        Medio
    End Enum

    ''' <summary>
    ''' Joins group and code into the dictionary key. It also separates the fields of every item
    ''' line in the cart, history and quotation streams, and the entries of the consultation
    ''' history.
    ''' </summary>
    Private Const SeparadorCampo As String = "<;>"

    ''' <summary>
    ''' Cart contents keyed by group &amp; SeparadorCampo &amp; code. A group "G1" and code "123"
    ''' give the key "G1&lt;;&gt;123", so the same code under two groups makes two entries.
    ''' </summary>
    Private Lista As Dictionary(Of String, MyStructItemPed) = New Dictionary(Of String, MyStructItemPed)

    ''' <summary>
    ''' Working copy of the current cart entry. AddItem fills it before storing it, and the loops
    ''' over Lista reassign it for each entry.
    ''' </summary>
    Private m_item As MyStructItemPed

    ''' <summary>
    ''' Set as a side effect of GetQuantidadePedido. AumentaItem and DiminuiItem read it right after
    ''' that call instead of using its return value.
    ''' </summary>
    Public Property Quanti As Integer

    ''' <summary>
    ''' Holds the last quantity computed by AumentaItem or DiminuiItem. CreateDataSource_Pedido also
    ''' overwrites it from m_item.
    ''' </summary>
    Public Property NovaQuant As Integer

    ''' <summary>
    ''' Key of the order being built. It is written into the header of every stream and renewed
    ''' after each successful first send.
    ''' </summary>
    Private Property ChavePedidoAtual As String

    Public ReadOnly Property Count As Integer
        Get
            Return Lista.Count
        End Get
    End Property


    ''' <summary>
    ''' One cart entry as stored in Lista and written to the cart file. Quantidade is the ordered
    ''' amount, and Ref_Acesso is copied into the grid row.
    ''' </summary>
    Public Structure MyStructItemPed
        Dim Grupo, Codigo As String
        Dim Quantidade, quanti As Integer
        Dim Ref_Acesso As String
    End Structure

    ''' <summary>
    ''' Builds a fresh 20-column table with one row per cart entry. Each row is filled from current
    ''' item data looked up by the entry's code, not from values stored in the cart. Columns are
    ''' filled by name, so their order matters only to the grid that shows them.
    ''' </summary>
    Public Function CreateDataSource_Pedido() As DataTable
        NovaQuant = m_item.Quantidade

        Using dt As New DataTable
            ' Fixes the culture on the table so values kept as strings and decimals follow the
            ' pt-BR number format used by the price strings.
            dt.Locale = Globalization.CultureInfo.GetCultureInfo("pt-BR")

            With dt

                '1
                .Columns.Add(New DataColumn("PEDIDO_GRUPO"))
                '2
                .Columns.Add(New DataColumn("PEDIDO_CODIGO"))
                '3
                .Columns.Add(New DataColumn("PEDIDO_NOME"))
                '4
                .Columns.Add(New DataColumn("PEDIDO_UNIDADE"))
                '5
                .Columns.Add(New DataColumn("PEDIDO_PRECO", Type.GetType("System.Decimal")))
                '6
                .Columns.Add(New DataColumn("PEDIDO_MENOS"))
                '7
                .Columns.Add(New DataColumn("QUANTIDADE", Type.GetType("System.Decimal")))
                '8
                .Columns.Add(New DataColumn("PEDIDO_MAIS"))
                '9
                .Columns.Add(New DataColumn("TOTAL", Type.GetType("System.Decimal")))
                '10
                .Columns.Add(New DataColumn("PEDIDO_PROMOCAO"))
                '11
                .Columns.Add(New DataColumn("PEDIDO_REF_ACESSO"))
                '12
                .Columns.Add(New DataColumn("PEDIDO_PATH_IMAGEM"))
                '13
                .Columns.Add(New DataColumn("REMOVER", GetType(Image)))
                '14
                .Columns.Add(New DataColumn("DETALHES"))
                '15
                .Columns.Add(New DataColumn("PEDIDO_EMBALAGEM"))
                '16
                .Columns.Add(New DataColumn("PEDIDO_COD_INTERNO"))
                '17
                .Columns.Add(New DataColumn("PEDIDO_IMAGEM_ITEM", GetType(Image)))
                '18
                .Columns.Add(New DataColumn("PEDIDO_PERC_IPI"))
                '19
                .Columns.Add(New DataColumn("PEDIDO_PERC_ST"))
                '20
                .Columns.Add(New DataColumn("PEDIDO_SALDO"))
            End With

            ' BeginLoadData suspends notifications and constraint checks while the rows are added.
            ' EndLoadData after the loop turns them back on.
            dt.BeginLoadData()

            Dim MostraSaldo As Boolean = True
            ' Comparing the enum with Nothing tests its default (zero) value, so both an unset
            ' option and NuncaMostrarSaldo leave the balance column empty.
            If Cliente.OpcaoSaldoCliente = Nothing OrElse Cliente.OpcaoSaldoCliente = TipoVisualizacaoSaldo.NuncaMostrarSaldo Then
                MostraSaldo = False
            End If

            ' Dictionary enumeration order decides the row order. No sorting is applied.
            For Each kvp As KeyValuePair(Of String, MyStructItemPed) In Lista

                m_item = kvp.Value

                Dim itemResult As ClassDados.ResultadoItem = ClassDados.CarregaInformacoesItem(m_item.Codigo)

                ' An item that no longer loads still gets a row, with a placeholder name, so the
                ' user can see it and remove it.
                If Not itemResult.DeuCerto Then
                    itemResult.Detalhes.Nome = "<<EXCLUIDO>>"
                End If

                Dim itemFromBD As CatalogoClass.MyStructItem = ClassDados.GetStructItem(m_item.Codigo)


                ' The promotional price string may be empty. MontaPreco receives it together with
                ' the wholesale price formatted to two decimals.
                Dim PrecoPromocional As String = ClassDados.GetPrecoPromocional(itemFromBD)

                ' The quantity of 1 makes this the unit price shown in PEDIDO_PRECO.
                Dim formattedPreco As String = Cat.MontaPreco(Tr.FormatMoney(itemFromBD.PrecoAtacado, False, 2), 1, m_multiplicador, PrecoPromocional, itemResult.Detalhes)

                ' SE O PRECO DA PROMOCAO FOR MAIOR QUE O PRECO ATACADO ELE NAO MOSTRA PREÇO DE PROMOCAO
                Dim dblPreco As Decimal = Tr.TransformaCurrency(formattedPreco)
                Dim dblPromo As Decimal = Tr.TransformaCurrency(PrecoPromocional)
                If dblPromo > dblPreco Then
                    PrecoPromocional = ""
                End If

                ' The line total uses the real cart quantity and the promotional price after the
                ' check above. The quantity shown in the QUANTIDADE column can differ from it.
                Dim PrecoTotal As String = Cat.MontaPreco(Tr.FormatMoney(itemFromBD.PrecoAtacado, False, 2), m_item.Quantidade, m_multiplicador, PrecoPromocional, itemResult.Detalhes)

                ' Rounds the shown quantity up to the sale package when they don't match. With 5
                ' in the cart and a package of 6, the column shows 6. With 12 and 6 it shows 12.
                Dim embalagemVenda As Integer = ConsisteQuantidade(m_item.Quantidade, itemResult.embalagemVenda)

                Dim nomeGrupoLinha As String
                ' The same setting picks the header text LINHA or GRUPO in GeraPedidoHtml, so both
                ' views label this column alike.
                If MostraLinhaNoLugarDoGrupo Then
                    nomeGrupoLinha = itemResult.Detalhes.Linha
                Else
                    nomeGrupoLinha = itemResult.Detalhes.Grupo
                End If

                ' The balance is computed for every row, even when MostraSaldo later keeps it out
                ' of the table.
                Dim Saldo As String = ClassDados.MostraSaldoConformePreferencia(ClassDados.GetSaldo(m_item.Codigo, itemFromBD.Saldo))

                Dim dr As DataRow = dt.NewRow()
                dr("PEDIDO_GRUPO") = nomeGrupoLinha
                dr("PEDIDO_CODIGO") = itemResult.codigoItemUsuario
                dr("PEDIDO_NOME") = itemResult.Detalhes.Nome
                dr("PEDIDO_UNIDADE") = itemResult.Detalhes.Unidade
                ' A price string that is not numeric is left out, so the Decimal column stays
                ' DBNull instead of failing on conversion.
                If Tr.IsNumeric(formattedPreco) Then
                    dr("PEDIDO_PRECO") = formattedPreco
                End If
                dr("PEDIDO_MENOS") = "-"
                dr("QUANTIDADE") = embalagemVenda
                dr("PEDIDO_MAIS") = "+"

                If Tr.IsNumeric(PrecoTotal) Then
                    dr("TOTAL") = PrecoTotal
                End If

                dr("PEDIDO_PROMOCAO") = itemResult.precoPromocao
                dr("PEDIDO_REF_ACESSO") = m_item.Ref_Acesso
                dr("PEDIDO_PATH_IMAGEM") = ""
                dr("DETALHES") = "Detalhes"
                dr("PEDIDO_EMBALAGEM") = itemResult.embalagemVenda
                dr("PEDIDO_COD_INTERNO") = m_item.Codigo
                ' The IPI and ST percentages are filled only when the catalog has those taxes
                ' enabled. CZeroToEmpty turns a zero percentage into an empty cell.
                If TemIpi Then
                    dr("PEDIDO_PERC_IPI") = Tr.CZeroToEmpty(itemFromBD.PercIPI)
                End If

                If TemST Then
                    dr("PEDIDO_PERC_ST") = Tr.CZeroToEmpty(itemFromBD.PercST)
                End If
                If MostraSaldo Then
                    dr("PEDIDO_SALDO") = Saldo
                End If

                dt.Rows.Add(dr)

            Next
            dt.EndLoadData()

            Return dt
        End Using
    End Function

    ''' <summary>
    ''' Returns the package size when the quantity is not a multiple of it, and otherwise the
    ''' quantity unchanged. A package of 0 or 1, or a text that converts to such a value, keeps the
    ''' quantity as it is.
    ''' </summary>
    Private Function ConsisteQuantidade(quantidade As Integer, embalagemVenda As String) As Integer
        Dim ev = Tr.TransformaInteger(embalagemVenda)
        ' Checking for a package above 1 first keeps Mod away from a zero divisor.
        If ev > 1 Then
            If (quantidade Mod ev) <> 0 Then
                Return ev
            End If
        End If
        Return quantidade
    End Function

    ''' <summary>
    ''' Scans the cart in a straight line by item code, ignoring the group part of the key, and
    ''' returns the first match's quantity or 0. It leaves the same value in Quanti, which
    ''' AumentaItem and DiminuiItem depend on.
    ''' </summary>
    Public Function GetQuantidadePedido(ByVal codigoInternoItem As String) As Integer

        For Each kvp As KeyValuePair(Of String, MyStructItemPed) In Lista
            m_item = kvp.Value

            Quanti = m_item.Quantidade

            ' Quanti was already set to this entry's quantity before the comparison. Without a
            ' match, it is reset to 0 after the loop.
            If codigoInternoItem = m_item.Codigo Then
                Return Quanti
            End If
        Next

        Quanti = 0
        Return Quanti
    End Function

    ''' <summary>
    ''' Only sets Quanti. The cart entry keeps its quantity until AddItem is called.
    ''' </summary>
    Public Sub AtualizaQuantidadeItem(novaQuantidade As Integer)
        Quanti = novaQuantidade
    End Sub

    ''' <summary>
    ''' Returns the current quantity plus one package without changing the cart. With 6 in the cart
    ''' and a package of 6, it returns 12. An item not in the cart returns one package. The caller
    ''' must store the result through AddItem.
    ''' </summary>
    Public Function AumentaItem(ByVal codigoItem As String, embalagemVenda As Integer) As Integer
        Quanti = 0

        GetQuantidadePedido(codigoItem)

        NovaQuant = Quanti + embalagemVenda

        Return NovaQuant
    End Function

    ''' <summary>
    ''' Returns the current quantity minus one package, never below 0, without changing the cart.
    ''' With 6 in the cart and a package of 6, it returns 0. With 4 and 6, the result of -2 is
    ''' clamped to 0. An absent item returns 0 at once.
    ''' </summary>
    Public Function DiminuiItem(ByVal codigoItem As String, embalagemVenda As Integer) As Integer
        Quanti = 0

        GetQuantidadePedido(codigoItem)


        ' A missing item stops here, so NovaQuant keeps its previous value in that case.
        If Quanti = 0 Then
            Return 0
        End If

        NovaQuant = Quanti - embalagemVenda

        If NovaQuant <= 0 Then
            NovaQuant = 0
        End If

        Return NovaQuant
    End Function


    ''' <summary>
    ''' Builds the item lines in the same shape as the cart stream, but without a header, price or
    ''' promotion flag. It returns the text through the ByRef argument and always reports success.
    ''' </summary>
    Public Function GeraArquivoCotacao(ByRef conteudoGerado As String) As Boolean

        Dim sb As New StringBuilder()

        Dim sbLinha As StringBuilder
        For Each kvp As KeyValuePair(Of String, MyStructItemPed) In Lista

            m_item = kvp.Value

            sbLinha = New StringBuilder()

            ' A leading separator makes the group the second field after splitting. This matches
            ' the indexes that CarregaPedidoArquivo reads.
            sbLinha.Append(SeparadorCampo)
            sbLinha.Append(m_item.Grupo & SeparadorCampo)
            sbLinha.Append(m_item.Codigo & SeparadorCampo)
            sbLinha.Append(m_item.Quantidade & SeparadorCampo)

            sb.Append(sbLinha.ToString() & "<LINHA>")
        Next

        conteudoGerado = sb.ToString()

        Return True


    End Function

    ''' <summary>
    ''' Shows a message box and returns False, so callers get no file.
    ''' </summary>
    Public Function GeraPedidoExcel() As Boolean

        FgMsgBoxVB("ROTINA EM DESENVOLVIMENTO", "Atenção")

        Return False

    End Function

    ''' <summary>
    ''' Copies the whole cart into a list and renders it at the Medio size, with the current
    ''' representative's code in the footer.
    ''' </summary>
    Public Function GeraPedidoHtml() As Boolean
        Dim listaItens As New List(Of MyStructItemPed)
        For Each kvp As KeyValuePair(Of String, MyStructItemPed) In Lista
            listaItens.Add(kvp.Value)
        Next

        Return GeraPedidoHtml(listaItens, Tamanho.Medio, Representante.Codigo)
    End Function

    ''' <summary>
    ''' Tells GeraPedidoHtml whether to add the ST and IPI columns. Each flag is set only when the
    ''' tax is enabled and at least one item has a non-zero percentage.
    ''' </summary>
    Private Structure Conteudos
        Dim TemConteudoST As Boolean
        Dim TemConteudoIPI As Boolean
    End Structure

    ''' <summary>
    ''' Looks up each listed item's catalog data and checks its ST and IPI percentages against the
    ''' two catalog switches.
    ''' </summary>
    Private Function PossuiTiposConteudo(listaItens As List(Of MyStructItemPed)) As Conteudos

        ' With both taxes off, no item data is read at all.
        If Not TemIpi AndAlso Not TemST Then
            Return New Conteudos With {.TemConteudoIPI = False, .TemConteudoST = False}
        End If

        Dim TemConteudoIPI As Boolean = False
        Dim TemConteudoST As Boolean = False

        For Each item As MyStructItemPed In listaItens
            Dim itemFromBD As CatalogoClass.MyStructItem = ClassDados.GetStructItem(item.Codigo)

            If TemST Then
                If itemFromBD.PercST > 0 Then
                    TemConteudoST = True
                End If
            End If


            If TemIpi Then
                If itemFromBD.PercIPI > 0 Then
                    TemConteudoIPI = True
                End If
            End If
        Next

        Return New Conteudos With {.TemConteudoIPI = TemConteudoIPI, .TemConteudoST = TemConteudoST}
    End Function

    ''' <summary>
    ''' Writes a complete HTML quotation for the given items to a temporary .html file and opens it
    ''' with AbreLinkBrowser. The page has a header table (logo, title with today's date, company
    ''' name and homepage link), an item table, and a footer with the total and, when given, the
    ''' representative number. It returns True on every path that reaches the end.
    ''' </summary>
    Public Function GeraPedidoHtml(ByVal listaItens As List(Of MyStructItemPed), size As Tamanho, numeroRepr As String) As Boolean

        ' Character 34 is the double quote. It wraps every HTML attribute value in the strings
        ' below.
        Dim sep As String = Tr.GetChar(34)

        Dim conteudo As New StringBuilder()

        conteudo.AppendLine("<head>")
        conteudo.AppendLine("<style type=" & sep & "text/css" & sep & ">")
        conteudo.AppendLine(".style1 {")
        conteudo.AppendLine("	color: #FFFFFF;")
        conteudo.AppendLine("	font-family: Arial;")
        conteudo.AppendLine("	font-size: x-small;")
        conteudo.AppendLine("	background-color: #808080;")
        conteudo.AppendLine("}")
        conteudo.AppendLine(".style2 {")
        conteudo.AppendLine("	color: #FFFFFF;")
        conteudo.AppendLine("	font-family: Arial;")
        conteudo.AppendLine("	font-size: x-small;")
        conteudo.AppendLine("	text-align: center;")
        conteudo.AppendLine("	background-color: #808080;")
        conteudo.AppendLine("}")
        conteudo.AppendLine(".style3 {")
        conteudo.AppendLine("	font-family: Arial;")
        conteudo.AppendLine("	font-size: x-large;")
        conteudo.AppendLine("	color: #808080;")
        conteudo.AppendLine("}")
        conteudo.AppendLine(".style4 {")
        ' Only style4, the class of the item cells and homepage link, changes with the size
        ' argument.
        If size = Tamanho.Pequeno Then
            conteudo.AppendLine("	font-size: xx-small;")
        Else
            conteudo.AppendLine("	font-size: small;")
        End If
        conteudo.AppendLine("}")
        conteudo.AppendLine("a {")
        conteudo.AppendLine("	color: #808080;")
        conteudo.AppendLine("}")
        conteudo.AppendLine("a:visited {")
        conteudo.AppendLine("	color: #808080;")
        conteudo.AppendLine("}")
        conteudo.AppendLine("a:active {")
        conteudo.AppendLine("	color: #808080;")
        conteudo.AppendLine("}")
        conteudo.AppendLine("a:hover {")
        conteudo.AppendLine("	color: #808080;")
        conteudo.AppendLine("}")
        conteudo.AppendLine(".style5 {")
        conteudo.AppendLine("	text-align: right;")
        conteudo.AppendLine("}")
        conteudo.AppendLine("</style>")
        conteudo.AppendLine("</head>")
        conteudo.AppendLine("")
        conteudo.AppendLine("<body>")
        conteudo.AppendLine("<table BORDER=" & sep & "1" & sep & " CELLSPACING=" & sep & "0" & sep & " CELLPADDING=" & sep & "7" & sep & " WIDTH=" & sep & "100%" & sep & " height=" & sep & "1" & sep _
        & ">")
        conteudo.AppendLine("  <tr>")
        conteudo.AppendLine("    <td WIDTH=" & sep & "183" & sep & " VALIGN=" & sep & "top" & sep & " BGCOLOR=" & sep & "#FFFFFF" & sep & " height=" & sep & "1" & sep)
        conteudo.AppendLine("    style=" & sep & "background-color: rgb(202,202,202)" & sep & ">")

        ' Picks a logo image for the running client setting. A value matching none of the cases
        ' leaves the cell empty.
        Select Case id_cli
            Case IdCli.Cunhados
                conteudo.AppendLine("<img alt=" & sep & sep & " src=" & sep & "https://imagens.example/logos/cliente1.jpg" & sep & " width=" & sep & "143" & sep & " height=" & sep & "42" & sep & ">")
            Case IdCli.Pegasus
                conteudo.AppendLine("<img alt=" & sep & sep & " src=" & sep & "https://imagens.example/logos/cliente2.png" & sep & " width=" & sep & "96" & sep & " height=" & sep & "75" & sep & ">")
            Case IdCli.PrivaLin
                conteudo.AppendLine("<img alt=" & sep & sep & " src=" & sep & "https://imagens.example/logos/cliente3.jpg" & sep & " width=" & sep & "130" & sep & " height=" & sep & "37" & sep & ">")
            Case IdCli.Javali
                conteudo.AppendLine("<img alt=" & sep & sep & " src=" & sep & "https://imagens.example/logos/cliente4.jpg" & sep & " width=" & sep & "70" & sep & " height=" & sep & "77" & sep & ">")
            Case IdCli.TalreNix
                conteudo.AppendLine("<img alt=" & sep & sep & " src=" & sep & "https://imagens.example/logos/cliente5.jpg" & sep & " width=" & sep & "130" & sep & " height=" & sep & "38" & sep & ">")
            Case IdCli.TalbeTo
                conteudo.AppendLine("<img alt=" & sep & sep & " src=" & sep & "https://imagens.example/logos/cliente6.png" & sep & " width=" & sep & "120" & sep & " height=" & sep & "50" & sep & ">")
        End Select

        conteudo.AppendLine("</td>")
        conteudo.AppendLine("</td>")
        conteudo.AppendLine("    <td WIDTH=" & sep & "212" & sep & " VALIGN=" & sep & "middle" & sep & " BGCOLOR=" & sep & "#FFFFFF" & sep & " height=" & sep & "1" & sep)
        conteudo.AppendLine("    style=" & sep & "background-color: rgb(202,202,202)" & sep & " align=" & sep & "center" & sep & "><font face=" & sep & "Arial" & sep & " size=" & sep & "2" & sep & "><p")
        conteudo.AppendLine("    ALIGN=" & sep & "center" & sep & "></font><font face=" & sep & "Arial" & sep & " size=" & sep & "3" & sep & "><strong>&nbsp;&nbsp;&nbsp;&nbsp; PEDIDO")
        conteudo.AppendLine("    DE&nbsp; COTACAO</strong></font><br>DATA: " & Tr.Format(Date.Now, "dd/MM/yyyy") & " </td>")
        conteudo.AppendLine("    <td WIDTH=" & sep & "205" & sep & " VALIGN=" & sep & "center" & sep & " BGCOLOR=" & sep & "#FFFFFF" & sep & " height=" & sep & "1" & sep)
        conteudo.AppendLine("    style=" & sep & "background-color: rgb(202,202,202)" & sep & "><font face=" & sep & "Arial" & sep & " size=" & sep & "4" & sep & "><p ALIGN=" & sep & "center" & sep & "><strong>" & Tr.ToUpper(ClassDados.NomeEmpresa) & "</strong></font><br><a href=" & sep & _
        Tr.FgToLower(ClassDados.Homepage) & sep & " class=" & sep & "style4" & sep & "> <span style=" & sep & "color: rgb(105, 105, 105);" & sep & ">" & Tr.FgToLower(ClassDados.Homepage) & "</span></a></td>")
        conteudo.AppendLine("  </tr>")
        conteudo.AppendLine("</table>")
        conteudo.AppendLine("			</td>")
        conteudo.AppendLine("		</tr>")

        ' Computed once before the table so the header and every row agree on whether the ST and
        ' IPI columns exist.
        Dim conteudos As Conteudos = PossuiTiposConteudo(listaItens)

        conteudo.AppendLine("	<table style=" & sep & "width: 100%" & sep & ">")
        conteudo.AppendLine("		<tr>")

        Dim txtGrupoLinha As String
        If MostraLinhaNoLugarDoGrupo Then
            txtGrupoLinha = "LINHA"
        Else
            txtGrupoLinha = "GRUPO"
        End If

        conteudo.AppendLine("			<td style=" & sep & "width: 20px" & sep & " class=" & sep & "style1" & sep & "><strong> " & txtGrupoLinha & "</strong></td>")
        conteudo.AppendLine("			<td style=" & sep & "width: 60px" & sep & " class=" & sep & "style1" & sep & "><strong> CODIGO</strong></td>")
        conteudo.AppendLine("			<td class=" & sep & "style2" & sep & "><strong>DESCRICAO</strong></td>")
        conteudo.AppendLine("			<td style=" & sep & "width: 30px" & sep & " class=" & sep & "style1" & sep & "><strong> UNI</strong></td>")
        conteudo.AppendLine("			<td style=" & sep & "width: 90px" & sep & " class=" & sep & "style1" & sep & "><strong> QTD</strong></td>")

        ' With prices hidden, only the group/line, code, description, unit and quantity columns
        ' are written. The total line in the footer is still written.
        If MostraPrecoCotacaoImpressa Then
            conteudo.AppendLine("			<td class=" & sep & "style1" & sep & "><strong> VALOR UNIT</strong></td>")
            If conteudos.TemConteudoST Then
                conteudo.AppendLine("			<td class=" & sep & "style1" & sep & "><strong> % ST</strong></td>")
            End If
            If conteudos.TemConteudoIPI Then
                conteudo.AppendLine("			<td class=" & sep & "style1" & sep & "><strong> % IPI</strong></td>")
            End If
            conteudo.AppendLine("			<td class=" & sep & "style1" & sep & "><strong> VALOR</strong></td>")
        End If

        conteudo.AppendLine("		</tr>")

        ' Kept as a string but rebuilt from a currency sum on each pass. After the loop it is
        ' either "0" or the sum's text.
        Dim TotalPedido As String = ""

        For Each item As MyStructItemPed In listaItens

            Dim itemResult As ClassDados.ResultadoItem = ClassDados.CarregaInformacoesItem(item.Codigo)

            ' When set, the internal code replaces the user-facing code in the printed CODIGO
            ' column.
            If MostrarCodigoInternoImpressaoPedido Then
                itemResult.codigoItemUsuario = item.Codigo
            End If

            Dim itemFromBD As CatalogoClass.MyStructItem = ClassDados.GetStructItem(Tr.TransformaInteger(item.Codigo))

            Dim PrecoPromocional As String
            PrecoPromocional = ClassDados.GetPrecoPromocional(itemFromBD)

            Dim PrecoExatoHtml As String
            PrecoExatoHtml = Cat.MontaPreco(Tr.FormatMoney(itemFromBD.PrecoAtacado, False, 2), 1, m_multiplicador, PrecoPromocional, itemResult.Detalhes)

            Dim formattedPreco As String
            ' Line total for the ordered quantity. Here the item's catalog data is passed as the
            ' last argument, where the unit price call above passes the loaded details.
            formattedPreco = Cat.MontaPreco(Tr.FormatMoney(itemFromBD.PrecoAtacado, False, 2), item.Quantidade, m_multiplicador, PrecoPromocional, itemFromBD)

            ' TransformaCurrency turns the running text and the line total into decimals. The sum
            ' is stored back as text, so with no priced items it stays "0".
            TotalPedido = Tr.TransformaCurrency(TotalPedido) + Tr.TransformaCurrency(formattedPreco)

            conteudo.AppendLine("		<tr>")

            ' "GRUPO" ou "LINHA" no lugar do código de grupo
            Dim grupoLinha As String

            If MostraLinhaNoLugarDoGrupo Then
                grupoLinha = itemResult.Detalhes.Linha
            Else
                grupoLinha = itemResult.Detalhes.Grupo
            End If

            conteudo.AppendLine("			<td style=" & sep & "width: 20px" & sep & " class=" & sep & "style4" & sep & ">" & grupoLinha & "</td>")
            conteudo.AppendLine("			<td style=" & sep & "width: 60px" & sep & " class=" & sep & "style4" & sep & ">" & itemResult.codigoItemUsuario & "</td>")
            conteudo.AppendLine("			<td style=" & sep & "width: 480px" & sep & " class=" & sep & "style4" & sep & ">" & itemResult.Detalhes.Nome & "</td>")
            conteudo.AppendLine("			<td class=" & sep & "style4" & sep & ">" & itemResult.Detalhes.Unidade & "</td>")
            conteudo.AppendLine("			<td class=" & sep & "style4" & sep & ">" & CStr(item.Quantidade) & "</td>")
            If MostraPrecoCotacaoImpressa Then
                conteudo.AppendLine("			<td style=" & sep & "width: 80px" & sep & " class=" & sep & "style4" & sep & ">" & Tr.FormatMoney(PrecoExatoHtml, False, 2) & "</td>")
                If conteudos.TemConteudoST Then
                    conteudo.AppendLine("			<td style=" & sep & "width: 80px" & sep & " class=" & sep & "style4" & sep & ">" & Tr.CZeroToEmpty(itemFromBD.PercST) & "</td>")
                End If
                If conteudos.TemConteudoIPI Then
                    conteudo.AppendLine("			<td style=" & sep & "width: 80px" & sep & " class=" & sep & "style4" & sep & ">" & Tr.CZeroToEmpty(itemFromBD.PercIPI) & "</td>")
                End If
                conteudo.AppendLine("			<td style=" & sep & "width: 60px" & sep & " class=" & sep & "style4" & sep & ">" & formattedPreco & "</td>")
            End If
            conteudo.AppendLine("		</tr>")

        Next

        conteudo.AppendLine("	</table>")


        ' A zero total is replaced by the text "Consulte Precos" instead of a value.
        If TotalPedido = "0" Then
            TotalPedido = "Consulte Precos"
        Else
            ' When taxes are shown apart from prices, a note is added for each tax that has a
            ' column, for example "  + %IPI  + %ST".
            If TemDestaqueImpostosForaPreco Then
                If conteudos.TemConteudoIPI Then
                    TotalPedido += "  + %IPI"
                End If

                If conteudos.TemConteudoST Then
                    TotalPedido += "  + %ST"
                End If
            End If
        End If

        ' BREAKLINE
        conteudo.AppendLine("<br>")
        conteudo.AppendLine("<br>")
        conteudo.AppendLine("<br>")
        conteudo.AppendLine("<br>")

        conteudo.AppendLine("<td WIDTH=" & sep & "212" & sep & " VALIGN=" & sep & "middle" & sep & " BGCOLOR=" & sep & "#FFFFFF" & sep & " height=" & sep & "1" & sep)
        conteudo.AppendLine("style=" & sep & " align=" & sep & "right" & sep & "><font face=" & sep & "Arial" & sep & " size=" & sep & "1" & sep & ">")
        conteudo.AppendLine("<p ALIGN=" & sep & "right" & sep & "></font><font face=" & sep & "Arial" & sep & " size=" & sep & "1" & sep & "><strong>&nbsp;&nbsp;&nbsp;&nbsp; TOTAL PEDIDO: R$ " & TotalPedido & " </td>")

        ' Callers that pass an empty representative number get no representative cell in the
        ' footer.
        If Not String.IsNullOrEmpty(numeroRepr) Then
            conteudo.AppendLine("<td WIDTH=" & sep & "212" & sep & " VALIGN=" & sep & "middle" & sep & " BGCOLOR=" & sep & "#FFFFFF" & sep & " height=" & sep & "1" & sep)
            conteudo.AppendLine("style=" & sep & " align=" & sep & "right" & sep & "><font face=" & sep & "Arial" & sep & " size=" & sep & "1" & sep & "><p")
            conteudo.AppendLine("ALIGN=" & sep & "right" & sep & "></font><font face=" & sep & "Arial" & sep & " size=" & sep & "1" & sep & "><strong>&nbsp;&nbsp;&nbsp;&nbsp; Representante: " & numeroRepr & " </td>")

        End If


        conteudo.AppendLine("</body>")

        ' GetTempFileName yields a unique name. Changing the extension to html lets the shell pick
        ' a browser for it in AbreLinkBrowser.
        Dim caminhoArquivo As String = IO.Path.GetTempFileName()
        caminhoArquivo = IO.Path.ChangeExtension(caminhoArquivo, "html")

        Tr.CriaArquivo(conteudo.ToString(), caminhoArquivo)

        AbreLinkBrowser(caminhoArquivo)

        Return True

    End Function

    ''' <summary>
    ''' Used by GeraPedidoHtml to show the generated page. Failures are only logged, so callers
    ''' never see an exception from here.
    ''' </summary>
    Public Sub AbreLinkBrowser(ByVal link As String)

        ' UseShellExecute lets the shell open the file or link with its default program. If that
        ' throws, iexplore.exe is started with the same path; where neither opens it, the path is
        ' logged.
        Dim startInfo As New ProcessStartInfo(link)
        startInfo.UseShellExecute = True
        Try
            Process.Start(startInfo)
        Catch ex As Exception
            Try
                Process.Start("iexplore.exe", startInfo.FileName)
            Catch ex2 As Exception
                Cat.GravaMensagemLogCataloto("AbreLinkBrowser " & link & " -> " & ex2.Message)
            End Try
        End Try

    End Sub

    ''' <summary>
    ''' Sums the line totals of all cart entries as a Double and returns the sum as text. It passes
    ''' the promotional price as returned, without the comparison that CreateDataSource_Pedido
    ''' applies.
    ''' </summary>
    Public Function GetValorTotalPedido() As String
        Dim total As Double

        For Each kvp As KeyValuePair(Of String, MyStructItemPed) In Lista
            m_item = kvp.Value
            Dim itemFromBD As CatalogoClass.MyStructItem = ClassDados.GetStructItem(m_item.Codigo)

            Dim PrecoPromocional As String = ClassDados.GetPrecoPromocional(itemFromBD)

            Dim formattedPreco As String = Cat.MontaPreco(Tr.FormatMoney(itemFromBD.PrecoAtacado, False, 2), m_item.Quantidade, m_multiplicador, PrecoPromocional, itemFromBD)
            total += Convert.ToDouble(Tr.TransformaCurrency(formattedPreco))
        Next

        Return Tr.TransformaString(total)

    End Function

    ''' <summary>
    ''' Saving right after emptying leaves a cart file with only the header and the closing tag.
    ''' CarregaPedidoArquivo then reads the key back and finds no item lines.
    ''' </summary>
    Public Sub Clear()
        Lista.Clear()
        GravaPedidoArquivo()
    End Sub

    ''' <summary>
    ''' Deletes the selected row's item after a Yes/No prompt. It works on both the product search
    ''' grid and the order grid by checking which column names exist. An empty grid returns at once.
    ''' </summary>
    Public Sub ExcluirFromDatagrid(ByRef dataGridView As DataGridView)
        If dataGridView.Rows.Count = 0 Then
            Exit Sub
        End If

        ' The first selected cell decides the row, so with several rows selected only one is
        ' removed.
        Dim linhaAtual As Integer = dataGridView.SelectedCells(0).RowIndex

        Dim Grupo As String
        If dataGridView.Columns.Contains("GRUPO") Then  'Busca Por Produto
            Grupo = dataGridView.Item("GRUPO", linhaAtual).Value.ToString
        Else
            ' PEDIDO_GRUPO shows the line when MostraLinhaNoLugarDoGrupo is on; the cart is keyed
            ' by the item's group.
            Grupo = ClassDados.GetGrupoDoItem(dataGridView.Item("PEDIDO_COD_INTERNO", linhaAtual).Value.ToString)
        End If

        Dim Cod_Interno As String
        If dataGridView.Columns.Contains("COD_INTERNO") Then 'Busca Por Produto
            Cod_Interno = dataGridView.Item("COD_INTERNO", linhaAtual).Value.ToString
        Else
            Cod_Interno = dataGridView.Item("PEDIDO_COD_INTERNO", linhaAtual).Value.ToString
        End If

        Dim Cod_Usuario As String
        If dataGridView.Columns.Contains("CODIGO") Then 'Busca Por Produto
            Cod_Usuario = dataGridView.Item("CODIGO", linhaAtual).Value.ToString
        Else
            Cod_Usuario = dataGridView.Item("PEDIDO_CODIGO", linhaAtual).Value.ToString
        End If

        ' Default button is Yes. Only an explicit No stops the removal.
        If MessageBox.Show("DESEJA EXCLUIR O ITEM: " & Cod_Usuario, "ATENÇÃO", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, 0) = DialogResult.No Then
            Exit Sub
        End If

        ' Removes through the shared m_Pedido instance, which saves the cart file, before the grid
        ' row is deleted.
        m_Pedido.RemoveItem(Grupo, Cod_Interno)

        ' Deleting the bound DataRowView marks its DataRow as deleted in the grid's source table.
        CType(dataGridView.Rows(linhaAtual).DataBoundItem, DataRowView).Delete()
    End Sub

    ''' <summary>
    ''' A key that is not present is ignored, but the cart file is rewritten either way.
    ''' </summary>
    Public Sub RemoveItem(ByVal grupo As String, ByVal codigo As String)
        Dim chave = grupo & SeparadorCampo & codigo
        If (Lista.ContainsKey(chave)) Then
            Lista.Remove(chave)
        End If

        GravaPedidoArquivo()
    End Sub

    ''' <summary>
    ''' Stores or replaces the entry for this group and code with the given quantity. Quantities are
    ''' not added together: adding code 123 as 6 and then as 12 leaves 12. gravaArquivo is False
    ''' only while CarregaPedidoArquivo rebuilds the cart, so loading does not write the file back.
    ''' </summary>
    Public Sub AddItem(ByVal grupo As String, ByVal codigo As String, ByVal quantidade As Integer, refAcesso As String, Optional gravaArquivo As Boolean = True)

        Dim chave = grupo & SeparadorCampo & codigo

        m_item.Grupo = grupo
        m_item.Codigo = codigo
        m_item.Quantidade = quantidade
        m_item.Ref_Acesso = refAcesso

        ' Removing first avoids the exception Dictionary.Add throws for a key that already exists.
        If Lista.ContainsKey(chave) Then Lista.Remove(chave)

        Lista.Add(chave, m_item)

        If gravaArquivo Then
            GravaPedidoArquivo()
        End If
    End Sub


    ''' <summary>
    ''' Reads the client code stored in the cart file's header. It falls back to the current client
    ''' when the file or the &lt;CLI!&gt; tag is missing, and returns an empty string when the
    ''' header can't be parsed.
    ''' </summary>
    Public Function GetClientePedidoAtual() As String
        Dim destino As String
        Dim path As String = GetPathArquivoPedido

        If Not IO.File.Exists(path) Then
            destino = Cliente.CodigoCliente.ToString()
        Else
            Dim conteudoArquivo As String = IO.File.ReadAllText(path)

            Dim conteudoDescriptografado As String = Tr.DesCriptografa(conteudoArquivo)

            If Not conteudoDescriptografado.Contains("<CLI!>") Then
                destino = Cliente.CodigoCliente.ToString
            Else
                ' Everything before <CLI!> is the key, date and destination segment. Splitting
                ' that on <DESTINO!> leaves the client code as the second part.
                Dim temp() As String = Tr.Split(conteudoDescriptografado, "<CLI!>")

                Try
                    Dim detalheClientePedido As String = temp(0)
                    ' In a header "K<PEDIDO!>D<DATA!>R<DESTINO!>42<CLI!>...", temp(0) is
                    ' "K<PEDIDO!>D<DATA!>R<DESTINO!>42" and temp2(1) is "42".
                    Dim temp2() As String = Tr.Split(detalheClientePedido, "<DESTINO!>")    '1 é o cliente
                    destino = temp2(1)
                Catch ex As Exception
                    destino = ""
                End Try

            End If

        End If

        Return destino

    End Function

    ''' <summary>
    ''' True only when a client is given, the shared cart has items, the cart file exists, and the
    ''' client stored in that file differs from the one given.
    ''' </summary>
    Public Function ExistePedidoEmAndamentoComOutroCliente(ByVal codigoClienteNovo As String) As Boolean
        If String.IsNullOrEmpty(codigoClienteNovo) Then
            Return False
        End If

        ' Checks the shared m_Pedido instance rather than this object's own list.
        If m_Pedido.Count = 0 Then
            Return False
        End If

        Dim path As String = GetPathArquivoPedido

        If Not IO.File.Exists(path) Then
            Return False
        End If


        Dim codigoUltimoPedido As String = GetClientePedidoAtual()

        If codigoUltimoPedido <> codigoClienteNovo Then
            Return True
        End If

        Return False

    End Function

    ''' <summary>
    ''' Location of the encrypted cart file under the folder returned by Tr.GetPath. The
    ''' constructor, GravaPedidoArquivo and ColocaPedidoHistorico all use this one path.
    ''' </summary>
    Private ReadOnly Property GetPathArquivoPedido As String
        Get
            Return IO.Path.Combine(Tr.GetPath, "Pedido.dll")
        End Get
    End Property

    ''' <summary>
    ''' Rebuilds Lista and ChavePedidoAtual from the cart file. Without a file it only draws a new
    ''' key. A file without the &lt;PEDIDO!&gt; tag is deleted, and that case leaves the cart empty.
    ''' </summary>
    Private Sub CarregaPedidoArquivo()

        Dim path As String = GetPathArquivoPedido

        If Not IO.File.Exists(path) Then
            ChavePedidoAtual = GeraNumeroPedido()
            Exit Sub
        End If

        Dim conteudoArquivo As String = IO.File.ReadAllText(path)

        Dim conteudoDescriptografado = Tr.DesCriptografa(conteudoArquivo)

        ' The key is read before any item check, so a cart saved with no items keeps its key.
        ChavePedidoAtual = GetChavePedidoAtual(conteudoDescriptografado)

        Dim temp() As String = Tr.Split(conteudoDescriptografado, "<LINHA>")
        ' No <LINHA> marker means the stream holds no item lines.
        If temp.Length = 1 Then  'NAO CONTEM PEDIDO 
            Exit Sub
        End If

        ' Reached only when item lines exist, so a file with lines but no <PEDIDO!> header is
        ' treated as unreadable and discarded.
        If Not conteudoDescriptografado.Contains("<PEDIDO!>") Then
            IO.File.Delete(path)
            Exit Sub
        End If

        ' TODOS CONTEM CHAVE PEDIDO
        For i = 0 To temp.Length - 1
            ' The first line segment still starts with the header, which lands in field 0. The
            ' final "</PEDIDO!>" segment has fewer than four fields and is skipped.
            Dim Filhos() As String = Tr.Split(temp(i), SeparadorCampo)
            If Filhos.Length < 4 Then
                Continue For
            End If

            ' Field 1 is the stored group, but the group is read again from the item data below.
            Dim codigoInterno As String = Filhos(2)
            Dim qtdPedido As String = Filhos(3)

            Dim itemResult As ClassDados.ResultadoItem = ClassDados.CarregaInformacoesItem(codigoInterno)

            ' The group and access reference come from the current item data. The stored code and
            ' quantity are reused, and the file is not rewritten during the load.
            AddItem(itemResult.Detalhes.Grupo, codigoInterno, Tr.TransformaInteger(qtdPedido), itemResult.Detalhes.RefAcesso, False)
        Next

    End Sub

    ''' <summary>
    ''' Single-letter destination written into the &lt;DESTINO!&gt; field: E for the company, R for
    ''' the representative, and empty for Nenhum.
    ''' </summary>
    Private Function GetSiglaDestinoPedido(destino As MyDestinoPedido) As String
        Select Case destino
            Case MyDestinoPedido.Empresa
                Return "E"

            Case MyDestinoPedido.Representante
                Return "R"

            Case Else
                Return ""

        End Select
    End Function

    Public Enum MyDestinoPedido
        Nenhum
        Empresa
        Representante
    End Enum

    ''' <summary>
    ''' Serializes the cart as a header followed by one line per entry and a closing tag. The header
    ''' is
    ''' key&lt;PEDIDO!&gt;yyyyMMdd&lt;DATA!&gt;destination&lt;DESTINO!&gt;client&lt;CLI!&gt;representative&lt;REPR!&gt;branch&lt;FILIAL!&gt;.
    ''' The same format is used for the cart file, the history and both web sends.
    ''' </summary>
    Private Function myCriaStreamPedido(destino As MyDestinoPedido, Optional siglaFilialDestino As String = "") As String

        Dim sb As New StringBuilder()

        ' The key opens the stream, so GetChavePedidoAtual and
        ' GetNumeroPedidoParaReEnvioFromStream can take everything before <PEDIDO!>.
        sb.Append(ChavePedidoAtual & "<PEDIDO!>")
        sb.Append(Tr.Format(Date.Now, "yyyyMMdd") & "<DATA!>")
        sb.Append(GetSiglaDestinoPedido(destino) & "<DESTINO!>")
        sb.Append(Cliente.CodigoCliente & "<CLI!>")      'somente codigo implantacao apenas numerico
        sb.Append(Representante.Codigo & "<REPR!>")    'somente codigo do repr apenas numerico
        sb.Append(siglaFilialDestino & "<FILIAL!>")

        m_item.Quantidade = NovaQuant

        Dim sbLinha As StringBuilder

        ' Each line is "<;>group<;>code<;>quantity<;>line total<;>flag<;>" followed by <LINHA>.
        For Each kvp As KeyValuePair(Of String, MyStructItemPed) In Lista
            m_item = kvp.Value

            Dim itemResult As ClassDados.ResultadoItem = ClassDados.CarregaInformacoesItem(m_item.Codigo)
            Dim itemFromBD As CatalogoClass.MyStructItem = ClassDados.GetStructItem(Tr.TransformaInteger(m_item.Codigo))

            ' The line total uses the wholesale price with no promotional price.
            Dim formattedPreco As String = Cat.MontaPreco(itemFromBD.PrecoAtacado.ToString(), m_item.Quantidade, m_multiplicador, "", itemResult.Detalhes)

            Dim tempdata As String = ""
            ' The flag is "S" when the loaded item has a promotional price above zero, and empty
            ' otherwise.
            If Tr.TransformaCurrency(itemResult.precoPromocao) > 0 Then
                tempdata = "S"
            End If

            sbLinha = New StringBuilder()

            ' The group written here comes from the item data, not from the key the entry was
            ' stored under.
            sbLinha.Append(SeparadorCampo)
            sbLinha.Append(itemResult.Detalhes.Grupo & SeparadorCampo)
            sbLinha.Append(m_item.Codigo & SeparadorCampo)
            sbLinha.Append(m_item.Quantidade & SeparadorCampo)
            sbLinha.Append(formattedPreco & SeparadorCampo)
            sbLinha.Append(tempdata & SeparadorCampo)

            sb.Append(sbLinha.ToString() & "<LINHA>")
        Next

        sb.Append("</PEDIDO!>")

        Return sb.ToString()

    End Function

    ''' <summary>
    ''' Saves the whole cart with destination Nenhum after encrypting it with Tr.Criptografa. Any
    ''' previous file content is replaced by Tr.CriaArquivo.
    ''' </summary>
    Private Sub GravaPedidoArquivo()
        Dim conteudo As String = myCriaStreamPedido(MyDestinoPedido.Nenhum)

        Dim conteudoCriptografado As String = Tr.Criptografa(conteudo.ToString())

        Dim path As String = GetPathArquivoPedido

        Tr.CriaArquivo(conteudoCriptografado, path)
    End Sub

    ''' <summary>
    ''' Re-sends a stream taken from history to the representative, keeping the key inside that
    ''' stream.
    ''' </summary>
    Public Function ReEnviaPedidoWebRepresentante(ByVal streamPedido As String) As RetornoEnvio
        Return EnviaPedidoWebRepresentante(True, streamPedido)
    End Function

    ''' <summary>
    ''' Sends the order to the client's representative and returns success or the message shown to
    ''' the user. It first checks that the client and representative codes are set, then picks the
    ''' key and the stream. The compressed stream is tried up to four times, with a single fallback
    ''' attempt if an exception escapes. A first send then moves the cart into history and renews
    ''' the key. A re-send sends the given stream unchanged apart from its closing tag.
    ''' </summary>
    Public Function EnviaPedidoWebRepresentante(ByVal ehReenvio As Boolean, Optional ByVal streamPedido As String = "") As RetornoEnvio

        If Cliente.CodigoCliente = 0 Then
            Dim msg = "FALTOU CONFIGURAR O USUÁRIO NOS PARÂMETROS DO CATALOGO"
            FgMsgBoxVB(msg, "Atenção")
            Return New RetornoEnvio With {.DeuCerto = False, .MensagemErro = msg}
        End If

        If Cliente.RepresentanteCliente = 0 Then
            Dim msg = "Faltou configurar o representante que atende o seu cadastro de cliente nº " & Cliente.CodigoCliente & System.Environment.NewLine & System.Environment.NewLine
            msg = msg & "Solicite para a " & id_cli.ToString() & " que preencha o cadastro complementar e depois atualize o catálogo para receber essa informação"
            FgMsgBoxVB(msg, "Atenção")
            Return New RetornoEnvio With {.DeuCerto = False, .MensagemErro = msg}
        End If

        Dim ChavePedidoTransmissao As String = ChavePedidoAtual

        ' A key whose sequence is already in history is replaced, so the stream built below and
        ' the key sent to the service carry the new number.
        If GetVerificaPedidoJaExisteHistorico(ChavePedidoAtual) Then
            ChavePedidoAtual = GeraNumeroPedido()
            ChavePedidoTransmissao = ChavePedidoAtual
        End If

        ' For a re-send, the key comes from the stream itself, so the key renewed just above is
        ' not transmitted.
        If ehReenvio Then

            ChavePedidoTransmissao = GetNumeroPedidoParaReEnvioFromStream(streamPedido)

            If String.IsNullOrEmpty(ChavePedidoTransmissao) Then
                Dim msg = "Falha ao re-enviar o pedido para o seu Representante pois a chave do pedido estava em branco"
                FgMsgBoxVB(msg, "Atenção")
                Return New RetornoEnvio With {.DeuCerto = False, .MensagemErro = msg}
            End If

            ' Streams read back from history lost their closing tag when the history was split on
            ' it, so it is added again before sending.
            streamPedido = streamPedido & "</PEDIDO!>"

        Else
            streamPedido = myCriaStreamPedido(MyDestinoPedido.Representante)
        End If

        Dim streamZip As String
        ' This path sends the stream compressed and Base64-encoded. The company path sends it as
        ' plain text.
        streamZip = Tr.CompactaBase64(streamPedido)


        If Cat Is Nothing Then Cat = New CatalogoClass

        ' The table name sent to the service is the catalog company name with the prefix MOVEL_.
        Dim nomeEmpresaTabela As String = "MOVEL_" & Cat.GetNomeEmpresaBD
        Dim versao As String = Tr.GetVersion(False)

        Dim log As String = ""

        Try
            Dim qtdTentativasEnvio As Integer = 1
            Dim foiEnviado As Boolean
            Dim resultEnvio As ClassDados.RetornoWebRequest

            ' Four tries in all: the counter starts at 1, a failure sleeps 500 ms, and the loop
            ' repeats while the counter is at most 4. The send's log text is filled through the
            ' ByRef argument and added to the failure message.
            Do
                resultEnvio = ClassDados.EnviaPedidoCatalogoEletronicoDiretoParaRepresentante(Cliente.CodigoCliente, nomeEmpresaTabela, Cliente.RepresentanteCliente.ToString, ChavePedidoTransmissao, streamZip, versao, My.Resources.SenhaMestre, log)

                foiEnviado = resultEnvio.DeuCerto

                If resultEnvio.DeuCerto Then
                    Exit Do
                End If

                Tr.Sleep(500)

                qtdTentativasEnvio += 1

            Loop While qtdTentativasEnvio <= 4

            ' Reached after four failed tries without an exception. The cart and key stay as they
            ' are, so the user can try again.
            If (foiEnviado = False) Then
                Dim msg = "Não foi possível enviar o pedido para o Representante por falha no sinal de internet" & System.Environment.NewLine & System.Environment.NewLine
                msg = msg & "Verifique se o link abaixo está funcionando:" & System.Environment.NewLine
                msg = msg & "http://203.0.113.10/WebService1.asmx" & System.Environment.NewLine & System.Environment.NewLine
                msg = msg & "Tente novamente mais tarde"

                If Not String.IsNullOrEmpty(log) Then
                    msg = msg & System.Environment.NewLine & System.Environment.NewLine & log
                End If

                FgMsgBoxVB(msg, "Atenção")
                Return New RetornoEnvio With {.DeuCerto = False, .MensagemErro = msg}
            End If

        Catch ex As Exception

            ' An exception from the send loop leads to one more attempt through
            ' TentaEnviarPeloPedidoMetodoNativoUsandoAzure. Only if that also fails is the error
            ' logged and shown. If it succeeds, execution continues below as a success.
            Dim RetornoTentativaAzure As String = ""
            Dim resultado As Boolean = TentaEnviarPeloPedidoMetodoNativoUsandoAzure(nomeEmpresaTabela, ChavePedidoTransmissao, streamZip, versao, RetornoTentativaAzure)

            If (resultado = False) Then
                Cat.GravaMensagemLogCataloto("FALHA NO EnviaPedidoWebRepresentante -> " & ex.Message)
                Dim msg = "Falha ao enviar o pedido para o seu Representante" & System.Environment.NewLine & System.Environment.NewLine & log & System.Environment.NewLine & System.Environment.NewLine & ex.Message & System.Environment.NewLine & System.Environment.NewLine & RetornoTentativaAzure
                FgMsgBoxVB(msg, "Atenção")
                Return New RetornoEnvio With {.DeuCerto = False, .MensagemErro = msg}
            End If
        End Try

        ' ColocaPedidoHistorico rebuilds the stream from the cart with the current key, so it must
        ' run before the key is renewed. It also empties the cart and deletes the cart file.
        If Not ehReenvio Then
            Dim ok As Boolean = ColocaPedidoHistorico(MyDestinoPedido.Representante, "")
            If Not ok Then
                FgMsgBoxVB("FALHA AO COLOCAR O PEDIDO NO HISTÓRICO", "Atenção")
            End If

            ChavePedidoAtual = GeraNumeroPedido()
        End If

        Return New RetornoEnvio With {.DeuCerto = True}

    End Function

    ''' <summary>
    ''' One extra send attempt with the same arguments as the main loop. Exceptions become False,
    ''' with their message in the ByRef text and in the log.
    ''' </summary>
    Private Function TentaEnviarPeloPedidoMetodoNativoUsandoAzure(ByVal nomeEmpresaTabela As String, ByVal chavePedidoParaTransmissao As String, ByVal streamZip As String, ByVal versao As String, ByRef retornoMetodoNativo As String) As Boolean
        Try

            Return ClassDados.EnviaPedidoCatalogoEletronicoDiretoParaRepresentante(Cliente.CodigoCliente, nomeEmpresaTabela, Cliente.RepresentanteCliente.ToString, chavePedidoParaTransmissao, streamZip, versao, My.Resources.SenhaMestre, retornoMetodoNativo).DeuCerto

        Catch ex As Exception
            retornoMetodoNativo = ex.Message
            Cat.GravaMensagemLogCataloto("FALHA NO EnviaPedidoWebRepresentante(*) -> " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Header fields of one stored order as read by GetHeaderStreamPedido. myData is already
    ''' formatted dd/MM/yyyy.
    ''' </summary>
    Public Structure CamposHeaderStreamPedido
        Dim myData As String
        Dim myCotacao As String
        Dim myTipoDestino As String
        Dim numeroRepresentante As String
        Dim siglaFilialDestino As String
    End Structure

    ''' <summary>
    ''' Returns the text before the first &lt;PEDIDO!&gt;, which is the order key, or an empty
    ''' string for an empty stream.
    ''' </summary>
    Private Function GetNumeroPedidoParaReEnvioFromStream(ByVal streamPedido As String) As String
        If String.IsNullOrEmpty(streamPedido) Then
            Return ""
        End If

        Dim temp() As String = Tr.Split(streamPedido, "<PEDIDO!>")

        Return temp(0)


    End Function


    ''' <summary>
    ''' Reads the branch code out of the stored header so the re-send goes to the same branch as the
    ''' first send.
    ''' </summary>
    Public Function ReEnviaPedidoWebEmpresa(ByVal streamPedido As String) As RetornoEnvio
        Dim camposHeader As CamposHeaderStreamPedido = m_Pedido.GetHeaderStreamPedido(streamPedido)

        Return EnviaPedidoWebEmpresa(True, streamPedido, camposHeader.siglaFilialDestino)
    End Function

    ''' <summary>
    ''' Sends the order to the company branch as uncompressed text, with up to three tries one
    ''' second apart. On a first send it then records the order in history and renews the key. An
    ''' empty branch code falls back to SIGLA_FILIAL.
    ''' </summary>
    Public Function EnviaPedidoWebEmpresa(ByVal ehReenvio As Boolean, Optional ByVal streamPedido As String = "", Optional ByVal siglaFilialDestino As String = "") As RetornoEnvio

        If Cliente.CodigoCliente = 0 Then
            Dim msg = "FALTOU CONFIGURAR O USUÁRIO NOS PARÂMETROS DO SISTEMA"
            FgMsgBoxVB(msg, "Atenção")
            Return New RetornoEnvio With {.DeuCerto = False, .MensagemErro = msg}
        End If

        Dim ChavePedidoTransmissao As String = ChavePedidoAtual

        If GetVerificaPedidoJaExisteHistorico(ChavePedidoAtual) Then
            ChavePedidoAtual = GeraNumeroPedido()
            ChavePedidoTransmissao = ChavePedidoAtual
        End If

        If ehReenvio Then

            ChavePedidoTransmissao = GetNumeroPedidoParaReEnvioFromStream(streamPedido)
            If String.IsNullOrEmpty(ChavePedidoTransmissao) Then
                Dim msg = "Falha ao re-enviar o pedido para o seu Representante"
                FgMsgBoxVB(msg, "Atenção")
                Return New RetornoEnvio With {.DeuCerto = False, .MensagemErro = msg}
            End If

            streamPedido = streamPedido & "</PEDIDO!>"

        Else
            streamPedido = myCriaStreamPedido(MyDestinoPedido.Empresa, siglaFilialDestino)
        End If

        ' The default is applied after the stream above is built. The send below and the history
        ' entry receive this value.
        If String.IsNullOrEmpty(siglaFilialDestino) Then
            siglaFilialDestino = SIGLA_FILIAL
        End If

        If Cat Is Nothing Then Cat = New CatalogoClass

        ' Unlike the representative path, the company name is sent without a prefix.
        Dim nomeEmpresaTabela As String = Cat.GetNomeEmpresaBD

        Dim log As String = ""
        Dim versao As String = Tr.GetVersion(False)

        Try
            Dim qtdTentativasEnvio As Integer = 1
            Dim foiEnviado As Boolean

            ' Three tries: a failure sleeps 1000 ms and the loop repeats while the counter is at
            ' most 3.
            Do
                foiEnviado = ClassDados.EnviaPedidoCatalogoEletronicoEmpresa(Cliente.CodigoCliente, nomeEmpresaTabela, siglaFilialDestino, ChavePedidoTransmissao, streamPedido, versao, My.Resources.SenhaMestre)

                If foiEnviado Then
                    Exit Do
                End If

                Tr.Sleep(1000)

                qtdTentativasEnvio += 1

            Loop While qtdTentativasEnvio <= 3


            If (foiEnviado = False) Then
                Dim msg = "FALHA AO TRANSMITIR O PEDIDO" & System.Environment.NewLine & System.Environment.NewLine & log
                FgMsgBoxVB(msg, "Atenção")
                Return New RetornoEnvio With {.DeuCerto = False, .MensagemErro = msg}
            End If

        Catch ex As Exception
            Cat.GravaMensagemLogCataloto("FALHA NO EnviaPedidoWebEmpresa -> " & ex.Message)

            Dim msg = "FALHA AO ENVIAR O PEDIDO PARA EMPRESA" & System.Environment.NewLine & System.Environment.NewLine & log & System.Environment.NewLine & System.Environment.NewLine & ex.Message
            FgMsgBoxVB(msg, "Atenção")
            Return New RetornoEnvio With {.DeuCerto = False, .MensagemErro = msg}
        End Try

        ' As on the representative path, a re-send leaves the cart and history as they are, and
        ' the history gets the key that was sent before the key is renewed.
        If Not ehReenvio Then
            Dim ok As Boolean = ColocaPedidoHistorico(MyDestinoPedido.Empresa, siglaFilialDestino)
            If Not ok Then
                FgMsgBoxVB("FALHA AO COLOCAR O PEDIDO NO HISTÓRICO", "Atenção")
            End If

            ChavePedidoAtual = GeraNumeroPedido()
        End If

        Return New RetornoEnvio With {.DeuCerto = True}

    End Function

    Public Structure RetornoEnvio
        Dim DeuCerto As Boolean
        Dim MensagemErro As String
    End Structure

    ''' <summary>
    ''' Takes the key from a stored stream, or draws a new one when the stream has no
    ''' &lt;PEDIDO!&gt; tag.
    ''' </summary>
    Private Function GetChavePedidoAtual(ByVal streamPedido As String) As String


        If Not streamPedido.Contains("<PEDIDO!>") Then
            Return GeraNumeroPedido()
        End If

        Dim temp() As String = Tr.Split(streamPedido, "<PEDIDO!>")
        Dim conteudoTemp As String

        Try
            conteudoTemp = temp(0)
        Catch ex As Exception
            conteudoTemp = ""
        End Try

        Return conteudoTemp

    End Function


    ''' <summary>
    ''' Appends the current cart, serialized for the given destination and branch, to the decrypted
    ''' history. It then re-encrypts and rewrites the whole history file, deletes the cart file and
    ''' replaces Lista with an empty dictionary. It returns True on every path that completes.
    ''' </summary>
    Public Function ColocaPedidoHistorico(destino As MyDestinoPedido, siglaFilialDestino As String) As Boolean
        Dim conteudo As String = LeConteudoHistoricoPedidos()

        Dim conteudoPedido As String = myCriaStreamPedido(destino, siglaFilialDestino)

        Dim sb As New StringBuilder

        ' Streams are concatenated with no separator of their own. Each one ends with </PEDIDO!>,
        ' which readers of the history split on.
        sb.Append(conteudo)
        sb.Append(conteudoPedido)

        Dim conteudoCriptografado As String = Tr.Criptografa(sb.ToString())

        Dim path As String = IO.Path.Combine(Tr.GetPath(), "HistoricoPedidos.dll")

        Tr.CriaArquivo(conteudoCriptografado, path)

        Dim pathPedido As String = GetPathArquivoPedido

        ' Deleting the cart file means the next constructor call draws a new key instead of
        ' reading this one.
        IO.File.Delete(pathPedido)

        Lista = New Dictionary(Of String, MyStructItemPed)

        Return True
    End Function

    ''' <summary>
    ''' Reports whether any stored order has the same six-digit sequence as the given key. The date,
    ''' random and client parts are ignored. Keys starting "000123" match even when the rest
    ''' differs. An empty key gives False.
    ''' </summary>
    Public Function GetVerificaPedidoJaExisteHistorico(chavePedido As String) As Boolean
        If String.IsNullOrEmpty(chavePedido) Then
            Return False
        End If

        Dim numeroPedido As Integer = m_Pedido.GetNumCotacaoFromChave(chavePedido)

        Dim cotacoesHistorico As String = LeConteudoHistoricoPedidos()


        Dim split() As String = Tr.Split(cotacoesHistorico, "</PEDIDO!>")

        For Each pedido As String In split
            ' Fragments without <DATA!>, such as an empty piece after the last closing tag, are
            ' not order headers and are skipped before parsing.
            If Not pedido.Contains("<DATA!>") Then
                Continue For
            End If

            Dim headerCampos As CamposHeaderStreamPedido = GetHeaderStreamPedido(pedido)
            Dim numeroPedidoHist = m_Pedido.GetNumCotacaoFromChave(headerCampos.myCotacao)
            If numeroPedidoHist = numeroPedido Then
                Return True
            End If
        Next

        Return False
    End Function


    ''' <summary>
    ''' Returns the decrypted history text, or an empty string when the history file does not exist.
    ''' </summary>
    Public Function LeConteudoHistoricoPedidos() As String
        Dim path As String = IO.Path.Combine(Tr.GetPath(), "HistoricoPedidos.dll")

        If IO.File.Exists(path) Then

            Dim conteudoArquivo As String = IO.File.ReadAllText(path)
            Dim conteudoDescriptografado As String = Tr.DesCriptografa(conteudoArquivo)

            Return conteudoDescriptografado
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Splits one stored order on its tags. The key and date come from the text before
    ''' &lt;DATA!&gt;. Destination, representative and branch come from the text between pairs of
    ''' tags. The yyyyMMdd date is turned into dd/MM/yyyy.
    ''' </summary>
    Public Function GetHeaderStreamPedido(linhaPedidoHistorico As String) As CamposHeaderStreamPedido

        Dim splitData() As String = Tr.Split(linhaPedidoHistorico, "<DATA!>")

        ' splitData(0) looks like "key<PEDIDO!>yyyyMMdd", so index 0 is the key and index 1 the
        ' raw date.
        Dim splitCotac() As String = Tr.Split(splitData(0), "<PEDIDO!>")

        ' Each field is the text between its two tags. The representative code sits between <CLI!>
        ' and <REPR!>, and the branch between <REPR!> and <FILIAL!>.
        Dim myTipoDestino As String = SeparaTipoStream(linhaPedidoHistorico, "<DATA!>", "<DESTINO!>")
        Dim numeroRepresentante As String = SeparaTipoStream(linhaPedidoHistorico, "<CLI!>", "<REPR!>")
        Dim siglaFilialDestino As String = SeparaTipoStream(linhaPedidoHistorico, "<REPR!>", "<FILIAL!>")

        Dim myCotacao As String = splitCotac(0)
        Dim myData As String = Tr.Format(Tr.ConverteData(splitCotac(1)), "dd/MM/yyyy")


        Return New CamposHeaderStreamPedido With {.myData = myData, .myCotacao = myCotacao, .myTipoDestino = myTipoDestino, .numeroRepresentante = numeroRepresentante, .siglaFilialDestino = siglaFilialDestino}

    End Function

    ''' <summary>
    ''' Returns the text after the first tagStart, up to the next tagEnd. It returns an empty string
    ''' when tagEnd does not appear in the line.
    ''' </summary>
    Private Function SeparaTipoStream(linhaPedidoHistorico As String, tagStart As String, tagEnd As String) As String
        If Not linhaPedidoHistorico.Contains(tagEnd) Then
            Return ""
        End If

        Dim tempSplit() As String = Tr.Split(linhaPedidoHistorico, tagStart)

        If tempSplit.Length < 1 Then
            Return ""
        End If

        ' Index 1 is the text just after the first start tag. Splitting it on the end tag and
        ' keeping index 0 drops everything after the field.
        Dim split1() As String = Tr.Split(tempSplit(1), tagEnd)

        Return split1(0)
    End Function


    ''' <summary>
    ''' Appends a product code and the separator to the encrypted consultation history, rewriting
    ''' the whole file each time. It returns True on every path that completes.
    ''' </summary>
    Public Function ColocaConsultaHistorico(ByVal codigoProduto As String) As Boolean

        Dim conteudo As String = LeConteudoHistoricoConsultas()

        Dim conteudoNovo As String = codigoProduto & SeparadorCampo

        Dim sb As New StringBuilder

        sb.Append(conteudo)
        sb.Append(conteudoNovo)


        Dim conteudoDB As String = Tr.Criptografa(sb.ToString())

        Dim path As String = IO.Path.Combine(Tr.GetPath(), "Historico.dll")

        Tr.CriaArquivo(conteudoDB, path)

        Return True
    End Function


    ''' <summary>
    ''' Returns the decrypted consultation history, or an empty string when the file does not exist.
    ''' </summary>
    Public Function LeConteudoHistoricoConsultas() As String

        Dim path As String = IO.Path.Combine(Tr.GetPath(), "Historico.dll")

        If IO.File.Exists(path) Then

            Dim conteudoArquivo As String = IO.File.ReadAllText(path)
            Dim conteudoDescriptografado As String = Tr.DesCriptografa(conteudoArquivo)

            Return conteudoDescriptografado
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Builds a key from the next sequence after the last order in history, today's month and day,
    ''' five random digits and the client code. With 122 as the last sequence, the key starts
    ''' "000123". With an empty history it starts "000001".
    ''' </summary>
    Private Function GeraNumeroPedido() As String

        Dim conteudoHistorico As String = LeConteudoHistoricoPedidos()

        Dim UltimoPedido As Decimal = GetNumeroUltimoPedido(conteudoHistorico)

        ' Only the first six characters are read back as the sequence by GetNumCotacaoFromChave,
        ' so the rest of the key does not affect numbering.
        UltimoPedido = UltimoPedido + 1

        '000123 - 0806 - 12345 - 12345
        'COTAC - MMDD - ALEATÓRIO - CLIENTE
        Dim NovoPedido As String = Tr.FgFormatNumber(UltimoPedido, "000000") & Tr.Format(Date.Now, "MMdd") & GeraNumeroAleatorioCincoDigitos() & Cliente.CodigoCliente

        Return NovoPedido
    End Function

    ''' <summary>
    ''' Finds the last stored order's sequence by splitting the history on &lt;/PEDIDO!&gt; and
    ''' taking the piece before the last one, then reading its key. An empty history returns 0.
    ''' </summary>
    Private Function GetNumeroUltimoPedido(ByRef conteudoHistorico As String) As Decimal

        If String.IsNullOrEmpty(conteudoHistorico) Then
            Return 0
        End If

        Dim tempSplit() As String = Tr.Split(conteudoHistorico, "</PEDIDO!>")
        ' Each stored stream ends with the closing tag, so the last piece of the split follows the
        ' final tag and the one before it holds the newest order.
        Dim numPedidoStream As String = tempSplit(tempSplit.Length - 2)

        Dim split1() As String = Tr.Split(numPedidoStream, "<PEDIDO!>")

        Dim iCotac As Integer = GetNumCotacaoFromChave(split1(0))

        Return iCotac

    End Function

    ''' <summary>
    ''' Converts the first six characters of a key to an integer through TransformaInteger. For
    ''' "000123…" it returns 123.
    ''' </summary>
    Public Function GetNumCotacaoFromChave(ByVal chaveCotacao As String) As Integer
        Dim tempNum As String = Tr.Mid(chaveCotacao, 1, 6)

        Return Tr.TransformaInteger(tempNum)
    End Function

    'Gera Número Aleatório de Cinco dígitos
    Private Function GeraNumeroAleatorioCincoDigitos() As String

        ' The loop returns on its first pass, because five single-digit appends always give a
        ' string of length 5.
        While True

            Dim temp As New StringBuilder
            Dim rnd As New Random
            Dim numAleatorio As Integer

            For index As Integer = 0 To 4
                ' Random.Next(0, 9) excludes its upper bound, so each digit lies from 0 to 8. A
                ' new Random is created for every attempt, and the 10 ms pause runs between
                ' digits.
                numAleatorio = rnd.Next(0, 9)
                temp.Append(numAleatorio)
                Threading.Thread.Sleep(10)
            Next

            Dim resultado As String = temp.ToString

            If resultado.Length = 5 Then
                Return resultado
            End If
        End While

    End Function


    ''' <summary>
    ''' Loading in the constructor means the cart, the current key and the Count value reflect the
    ''' saved file as soon as the object exists.
    ''' </summary>
    Public Sub New()
        CarregaPedidoArquivo()
    End Sub

End Class
