Imports CatalogoPecas.ClassDados
Imports System.Text

''' <summary>
''' A form that lists the customer's pending titles in a grid, highlights the overdue ones and
''' produces a boleto PDF on request. On load it sets the captions, then MontaListaTitulos copies
''' ListaTitulos into a DataTable sorted by due date, binds it and calls ColorirTitVencidas. A click
''' on a cell in the column headed "Boleto" sends that row's stored base64 content to a REST
''' endpoint, saves the returned content as a PDF and opens it. Header clicks re-run the colouring
''' so it follows the new row order.
''' </summary>
Public Class frm_cotit

    Private Sub frm_cotit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "Financeiro ( Versão " & Tr.GetVersion(False) & " )"

        If Not String.IsNullOrEmpty(Cliente.RazaoSocial) Then
            Me.Text &= " - " & Cliente.RazaoSocial
        End If

        LBL_DATA.Text = Tr.Format(Date.Now, "dd/MM/yyyy")
        LBL_USUARIO.Text = Cliente.CodigoCliente.ToString()

        ' The grid is filled before double buffering is switched on; both happen before the form
        ' is first shown.
        MontaListaTitulos()

        'Coloca o grid DataGridViewTitulos com Double Buffer
        DataGridViewTitulos.GetType.InvokeMember("DoubleBuffered", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.SetProperty, Nothing, DataGridViewTitulos, New Object() {True})

        LNK_SEGUNDA_VIA.Visible = TemSegundaViaSicredi

        ' Without a sync date the status label keeps its designer text.
        If Not String.IsNullOrEmpty(m_DataSync) Then StatusLabel1.Text = "Sincronizado " & m_DataSync

    End Sub
    ''' <summary>
    ''' Docking with Fill makes the label take the whole client area in place of the grid. The label
    ''' text changes only when a sync date exists.
    ''' </summary>
    Private Sub MostraMensagemNenhumTitulo()
        If Not String.IsNullOrEmpty(m_DataSync) Then LBL_INFO.Text = "Nenhum título pendente em " & m_DataSync
        LBL_INFO.Visible = True

        LBL_INFO.Dock = DockStyle.Fill
    End Sub
    Private Sub MontaListaTitulos()

        ' An empty list builds no table at all.
        If ListaTitulos.Count = 0 Then
            Call MostraMensagemNenhumTitulo()
            Return
        End If

        Using dt As New DataTable

            dt.Locale = System.Globalization.CultureInfo.GetCultureInfo("pt-BR")

            dt.Columns.Add(New DataColumn("Coluna_Branco"))
            dt.Columns.Add(New DataColumn("Coluna_TituloVV"))
            dt.Columns.Add(New DataColumn("Coluna_PVV"))
            dt.Columns.Add(New DataColumn("Coluna_ValorVV"))
            ' The due date and issue date columns are typed DateTime, so sorting by due date is
            ' chronological rather than by text.
            dt.Columns.Add(New DataColumn("Coluna_VenctoVV", Type.GetType("System.DateTime")))
            dt.Columns.Add(New DataColumn("Coluna_EspVV"))
            dt.Columns.Add(New DataColumn("Coluna_EmissaoVV", Type.GetType("System.DateTime")))
            dt.Columns.Add(New DataColumn("Coluna_NossoNumVV"))
            dt.Columns.Add(New DataColumn("Coluna_BcoVV"))
            dt.Columns.Add(New DataColumn("Coluna_FilialVV"))
            dt.Columns.Add(New DataColumn("Coluna_operVV"))
            dt.Columns.Add(New DataColumn("REPR_VV"))
            dt.Columns.Add(New DataColumn("NProtDep"))
            dt.Columns.Add(New DataColumn("VENCER_VENCTO"))
            dt.Columns.Add(New DataColumn("EMITIR_BOLETO"))
            dt.Columns.Add(New DataColumn("STREAM_BOLETO"))


            ' BeginLoadData suspends notifications and constraint checks while rows are added in
            ' bulk; EndLoadData turns them back on.
            dt.BeginLoadData()

            Dim totVencido As Decimal = 0

            For Each rw In ListaTitulos

                ' Titles with no invoice number are neither shown nor added to the total.
                If String.IsNullOrEmpty(rw.notaFiscal) Then Continue For

                ' The total counts every row that is added, whatever its due date.
                totVencido += Tr.TransformaCurrency(rw.valor)

                Dim ROW As DataRow = dt.NewRow

                'Coluna Branco
                ROW.Item("Coluna_Branco") = ""

                'Título
                ROW.Item("Coluna_TituloVV") = rw.notaFiscal

                'Parcela
                ROW.Item("Coluna_PVV") = rw.parcela

                'Valor
                ROW.Item("Coluna_ValorVV") = rw.valor

                'Vencimento
                If rw.vencto <> "99999999" Then
                    ' A due date of "99999999" or a blank one leaves the cell as DBNull.
                    If Not String.IsNullOrWhiteSpace(rw.vencto) Then
                        ROW.Item("Coluna_VenctoVV") = rw.vencto
                    End If
                End If

                'Espécie
                ROW.Item("Coluna_EspVV") = ""

                'Emissão
                ROW.Item("Coluna_EmissaoVV") = rw.DATA_NF

                'Nosso Número
                ROW.Item("Coluna_NossoNumVV") = rw.nossoNumero

                'Banco
                If rw.n_banco <> 0 Then
                    ' A bank number of zero leaves the cell empty.
                    ROW.Item("Coluna_BcoVV") = rw.n_banco
                End If

                ' The base64 content stays on the row so the click handler can read it later by
                ' column name.
                ROW.Item("STREAM_BOLETO") = rw.StreamBoletoBase64

                ROW.Item("EMITIR_BOLETO") = "Gerar Boleto"

                dt.Rows.Add(ROW)

            Next

            dt.EndLoadData()

            ' The list may hold only titles without an invoice number, which gives an empty table.
            If dt.Rows.Count = 0 Then
                Call MostraMensagemNenhumTitulo()
                Return
            End If

            dt.DefaultView.Sort = "Coluna_VenctoVV"

            ' ToTable copies the view in sorted order, and the grid is bound to that copy.
            Using dt2 = dt.DefaultView.ToTable

                DataGridViewTitulos.DataSource = dt2

            End Using
            ' Colouring has to run after binding, because the grid rows exist only then.
            Call ColorirTitVencidas()

            LBL_TOT_VENCIDAS.Text = Tr.FormatMoney(totVencido, False, 2, TriState.UseDefault)
        End Using
    End Sub
    Private Sub ColorirTitVencidas()
        Dim i As Integer
        With DataGridViewTitulos
            For i = 0 To .RowCount - 1
                Dim tx As String = .Item("Coluna_VenctoVV", i).Value.ToString
                Dim data As DateTime = Tr.ConverteData(tx)
                Dim r As TimeSpan = Now - data

                ' Example: due yesterday at 00:00 and now 10:00 gives 1.42 days, which rounds to 1
                ' and is not coloured. At 13:00 it gives 1.54, which rounds to 2, so the row turns
                ' orange. Math.Round uses banker's rounding at .5.
                Dim dias As Long = Convert.ToInt64(Math.Round(r.TotalDays))

                If dias > 1 Then
                    .Rows(i).DefaultCellStyle.BackColor = Color.OrangeRed
                End If

            Next
        End With
    End Sub
    Private Sub LNK_SEGUNDA_VIA_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LNK_SEGUNDA_VIA.LinkClicked
        m_Pedido.AbreLinkBrowser("https://www.sicredi.com.br/segundaviaboleto/")
    End Sub

    Private Sub DataGridViewTitulos_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewTitulos.CellContentClick
        If DataGridViewTitulos.RowCount = 0 Then Return

        ' The column comes from the first selected cell and is matched by header text, not by
        ' column name.
        Dim col As Integer = DataGridViewTitulos.SelectedCells(0).ColumnIndex

        Dim press = DataGridViewTitulos.Columns(col).HeaderText
        If press <> "Boleto" Then Return

        ' Without the REST feature a message is shown, and the Sicredi page opens when that option
        ' is enabled.
        If Not TemSegundaViaBoletoRest Then
            Tr.FgMsgBoxVB("Recurso de impressão do boleto não contratado pela empresa " & ID_EMPRESA, "Atenção")
            If TemSegundaViaSicredi Then m_Pedido.AbreLinkBrowser("https://www.sicredi.com.br/segundaviaboleto/")
            Return
        End If

        Dim row As Integer = DataGridViewTitulos.SelectedCells(0).RowIndex

        Dim streamBoleto As String = DataGridViewTitulos.Item("STREAM_BOLETO", row).Value.ToString()

        Dim nomeArquivo As String
        ' Only WebException is caught here; any other exception propagates to the caller.
        Try
            nomeArquivo = GetGeraRelatorioCotacaoPDF(streamBoleto)
        Catch ex As System.Net.WebException
            Tr.FgMsgBoxVB(ex.Message, "Atenção")
            Return
        End Try

        ' The service's response text is saved as base64 content under the name "arquivo.pdf".
        Dim rt As CatalogoClass.RetornoSalvaArquivo64 = Cat.SalvaArquivoBase64(nomeArquivo, "arquivo.pdf")

        If rt.DeuCerto Then
            AbreArquivo(rt.NomeArquivo)
        Else
            Tr.FgMsgBoxVB(rt.MensagemErro, "Atenção")
        End If

    End Sub
    Private Sub AbreArquivo(ByVal nomeArquivo As String)
        ' Process.Start with a file path opens it with the application associated with that file
        ' type.
        Process.Start(nomeArquivo)
    End Sub
    ''' <summary>
    ''' Posts the raw base64 string as the request body and returns the response body as text.
    ''' Returns an empty string when no REST IP is available.
    ''' </summary>
    Public Function GetGeraRelatorioCotacaoPDF(ByVal conteudoBase64 As String) As String

        Dim ip As String = Cat.ObterIpRestRedundante()

        If String.IsNullOrWhiteSpace(ip) Then Return ""

        Dim urlBase = String.Format("http://{0}:5000/api/GeraBoletoPDF", ip)

        Dim encoding = New ASCIIEncoding

        ' ASCII is enough because base64 text uses only ASCII characters.
        Dim parametersString As Byte() = encoding.GetBytes(conteudoBase64)

        Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(urlBase)
        request.ContentType = "application/json"
        ' ContentLength has to be set before the request stream is opened.
        request.ContentLength = parametersString.Length
        request.Method = "POST"
        request.Headers.Add("Authorization", My.Resources.Token)
        request.Proxy = ClassFtp.GetProxy()

        ' The request stream is closed before GetResponse so that the body is complete.
        Using stream As System.IO.Stream = request.GetRequestStream()
            stream.Write(parametersString, 0, parametersString.Length)
        End Using

        Using response As System.Net.HttpWebResponse = TryCast(request.GetResponse(), System.Net.HttpWebResponse)
            ' HttpWebRequest throws WebException for error status codes, so this check only sees
            ' other non-OK codes. It logs them and still returns the body.
            If (response.StatusCode <> System.Net.HttpStatusCode.OK) Then
                System.Console.Out.WriteLine("Error. Server returned status code: {0}", response.StatusCode)
            End If

            Using reader As New System.IO.StreamReader(response.GetResponseStream())
                Dim r As String = reader.ReadToEnd()

                Return r
            End Using
        End Using

    End Function

    ''' <summary>
    ''' Sorting reorders the rows, so the colouring is applied again.
    ''' </summary>
    Private Sub DataGridViewTitulos_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridViewTitulos.ColumnHeaderMouseClick
        Call ColorirTitVencidas()
    End Sub

End Class
