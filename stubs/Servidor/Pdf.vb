' Stand-in for the distributor's server (boleto service): a minimal valid PDF (PDF 1.4, Helvetica,
' WinAnsi text lines, one or more A4 pages) made from the lines given, with no outside package.
Public Class Pdf

    Private Shared ReadOnly NomesCamposBoleto As String() = {
        "CNPJ do emitente", "Vencimento", "Titulo (nota fiscal)", "Valor", "Juros ao dia", "Parcela", "Sacado", "Endereco",
        "Bairro", "Cidade", "UF", "Nosso numero", "Comentario", "CEP", "Carteira", "Agencia", "Ano", "Banco", "Conta",
        "Cense", "CIP", "Data da NF", "Digito 1", "Digito 2", "Digito 3", "Dias para protesto", "CPF/CNPJ do sacado",
        "Prazo a receber", "Cedente", "Convenio", "Variacao", "Observacao", "Observacao", "Observacao", "Observacao", "Observacao"}

    Private Const LinhasPorPagina As Integer = 52

    ''' <summary>
    ''' The lines of the posted title: the stream is the title's fields (cod&lt;;&gt;...) as text or as
    ''' Base64 of their gzip (the form &lt;TITULOS&gt; keeps them in); other text is printed as it is.
    ''' </summary>
    Public Shared Function LinhasDoBoleto(fluxo As String) As List(Of String)
        Dim texto As String = If(fluxo, "").Trim().Trim(""""c)
        Try
            If texto <> "" AndAlso ClassDados.IsBase64String(texto) Then texto = Tr.Unzip(Convert.FromBase64String(texto))
        Catch ex As Exception
        End Try
        Dim linhas As New List(Of String)
        If texto.Contains("<;>") Then
            Dim campos As String() = Tr.Split(texto, "<;>")
            For i As Integer = 0 To campos.Length - 1
                If campos(i).Trim() = "" Then Continue For
                linhas.Add(If(i < NomesCamposBoleto.Length, NomesCamposBoleto(i), "Campo " & i) & ": " & campos(i).Trim())
            Next
        Else
            linhas.AddRange(texto.Replace(vbCr, "").Split(ChrW(10)))
        End If
        If linhas.Count = 0 OrElse (linhas.Count = 1 AndAlso linhas(0) = "") Then linhas = New List(Of String) From {"(nenhum dado do titulo foi recebido)"}
        Return linhas
    End Function

    Public Shared Function Gera(titulo As String, linhas As List(Of String)) As Byte()
        Dim todas As New List(Of String) From {titulo, ""}
        todas.AddRange(linhas)
        Dim paginas As New List(Of List(Of String))
        For i As Integer = 0 To todas.Count - 1 Step LinhasPorPagina
            paginas.Add(todas.GetRange(i, Math.Min(LinhasPorPagina, todas.Count - i)))
        Next

        ' Objects: 1 catalog, 2 page tree, 3 font, then per page: page, contents.
        Dim objetos As New List(Of String) From {"<< /Type /Catalog /Pages 2 0 R >>", "", "<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>"}
        Dim filhos As New StringBuilder
        For Each pagina As List(Of String) In paginas
            Dim numeroPagina As Integer = objetos.Count + 1
            Dim conteudo As New StringBuilder("BT /F1 11 Tf 14 TL 50 800 Td")
            For Each linha As String In pagina
                conteudo.Append(" (").Append(Escapa(linha)).Append(") Tj T*")
            Next
            conteudo.Append(" ET")
            objetos.Add("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 595 842] /Resources << /Font << /F1 3 0 R >> >> /Contents " & (numeroPagina + 1) & " 0 R >>")
            objetos.Add("<< /Length " & Latin1.GetByteCount(conteudo.ToString()) & " >>" & vbLf & "stream" & vbLf & conteudo.ToString() & vbLf & "endstream")
            filhos.Append(numeroPagina).Append(" 0 R ")
        Next
        objetos(1) = "<< /Type /Pages /Kids [" & filhos.ToString().Trim() & "] /Count " & paginas.Count & " >>"

        Dim saida As New StringBuilder("%PDF-1.4" & vbLf)
        Dim posicoes As New List(Of Integer)
        For i As Integer = 0 To objetos.Count - 1
            posicoes.Add(Latin1.GetByteCount(saida.ToString()))
            saida.Append(i + 1).Append(" 0 obj").Append(vbLf).Append(objetos(i)).Append(vbLf).Append("endobj").Append(vbLf)
        Next
        Dim inicioXref As Integer = Latin1.GetByteCount(saida.ToString())
        saida.Append("xref").Append(vbLf).Append("0 ").Append(objetos.Count + 1).Append(vbLf).Append("0000000000 65535 f ").Append(vbLf)
        For Each posicao As Integer In posicoes
            saida.Append(posicao.ToString("0000000000")).Append(" 00000 n ").Append(vbLf)
        Next
        saida.Append("trailer").Append(vbLf).Append("<< /Size ").Append(objetos.Count + 1).Append(" /Root 1 0 R >>").Append(vbLf)
        saida.Append("startxref").Append(vbLf).Append(inicioXref).Append(vbLf).Append("%%EOF").Append(vbLf)
        Return Latin1.GetBytes(saida.ToString())
    End Function

    Private Shared ReadOnly Property Latin1 As Encoding
        Get
            Return Encoding.GetEncoding(28591)
        End Get
    End Property

    Private Shared Function Escapa(texto As String) As String
        Return texto.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)").Replace(vbTab, " ")
    End Function

End Class
