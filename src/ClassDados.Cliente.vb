' Loads the logged-in client and related catalog data from the group file and from the current
' user's registry. ValidaLogin builds a code-and-password marker and finds the client record in
' the text after <CLIENTES>. It then fills the shared Cliente state that the later loaders read:
' CarregaVendedores uses RepresentanteCliente, CarregaTelevendas uses TelevendasCliente,
' CarregaTitulos uses CodigoCliente and CarregaTabelaCluster uses LetraCluster, so ValidaLogin has
' to run first. Each loader rereads the file through ObtemConteudoArquivoMultiVersao, splits it on
' its section tag, takes the text after the first tag and walks records split on a separator such
' as <L>. Parse errors are logged through Cat.GravaMensagemLogCataloto and swallowed, leaving
' whatever was already loaded.
Imports Microsoft.Win32

Partial Public Class ClassDados

    ''' <summary>
    ''' Set to True by CarregaTabelaCluster when the file holds a cluster section; nothing in this
    ''' file sets it back to False.
    ''' </summary>
    Private Shared m_TemClusterMarkup As Boolean

#Region "Carrega Cliente"

    ''' <summary>
    ''' Returns True when the record with this code and password is found, or when an inactive
    ''' client is let in under CatalogoLiberadoMasSemPreco; otherwise MensagemLoginInvalido carries
    ''' the reason. Empty arguments fall back to the stored client code and the password kept in the
    ''' registry.
    ''' </summary>
    Public Shared Function ValidaLogin(Optional usuario As String = "", Optional senha As String = "") As Boolean
        ValidaLogin = False

        Dim codigoCliente = TryGetCodigoClienteBeforeLoad()
        If (Not String.IsNullOrEmpty(usuario)) Then
            codigoCliente = usuario
            ' Cliente.CodigoCliente is only changed here when a user is passed; otherwise it keeps
            ' whatever value it already had.
            Cliente.CodigoCliente = Tr.TransformaInteger(usuario)
        End If

        ' Reads the password from the registry, and may also copy an old-format value into the
        ' _new value (see CarregaSenha1).
        Dim senha1 = CarregaSenha1()
        ' Lets the form process pending messages while the registry is read.
        Application.DoEvents()

        If (Not String.IsNullOrEmpty(senha)) Then
            'validacao do link direto
            senha1 = senha
        End If

        ' An empty registry password has length 0 and fails here, so a user with no saved password
        ' gets the wrong-password message before the file is read.
        If senha1.Length <> 6 Then
            'A senha Deve ter 6 caracteres
            MensagemLoginInvalido = "A senha do Usuário " & codigoCliente & " está incorreta"
            Return False
        End If


        ' Runs only after the length check, so a login that fails it never migrates the second
        ' registry value.
        MigraSenha2()


        '------------------------------------------
        '-- buscando nos clientes
        '------------------------------------------
        Dim tipoCliente1 = "<C>" & codigoCliente & "<P>" & senha1 'cliente normal
        ' For code 123 and password ABC123 the markers are <C>123<P>ABC123 and <C>X123<P>ABC123;
        ' the X before the code marks an inactive client in the file.
        Dim tipoCliente2 = "<C>X" & codigoCliente & "<P>" & senha1 'inativo

        ' Cleared so that a message from an earlier call does not survive a successful login.
        MensagemLoginInvalido = ""
        Cliente.OpcaoDescontoFixo = ""

        Try

            Dim caminhoArquivoGrupo = Cat.GetCaminhoArquivoGrupo()
            Dim linhas = ObtemConteudoArquivoMultiVersao(caminhoArquivoGrupo)

            ' Only the text after the first <CLIENTES> tag plus newline is searched. With no such
            ' tag the split yields one piece and the function returns False with an empty message,
            ' also skipping the branch reload at the end.
            Dim A() As String = Tr.Split(linhas, "<CLIENTES>" & Environment.NewLine)
            linhas = Nothing
            If (A.Length = 1) Then Return False

            Dim clientes = A(1)

            ' Matching is a plain substring search over the whole section, so the normal marker is
            ' tried first and the inactive one only when it is absent.
            If (clientes.Contains(tipoCliente1)) Then
                Cliente.UserOK = True
                ValidaLogin = True

            ElseIf (clientes.Contains(tipoCliente2)) Then
                tipoCliente1 = tipoCliente2
                Cliente.Inativo = True
                MensagemLoginInvalido = "Cliente " & codigoCliente & " está inativo"
            Else
                ' Without the password, this prefix tells a wrong password apart from an unknown
                ' code. The key left here is also the one used to read the fields below.
                tipoCliente1 = "<C>" & codigoCliente & "<P>"
                If (clientes.Contains(tipoCliente1)) Then
                    MensagemLoginInvalido = "A senha do Usuário " & codigoCliente & " está incorreta"
                Else
                    MensagemLoginInvalido = "Usuário " & codigoCliente & " não encontrado no arquivo"
                End If
            End If

            ' The fields below are read whichever branch ran above, each looked up by the key left
            ' in tipoCliente1 and a tag name.
            Cliente.ExibePreco = True

            Cliente.UF_Cliente = GetConteudoXML_UserCatalogo(tipoCliente1, clientes, "<UF>")
            Cliente.TemPromocao = Tr.TransformaBoolean(GetConteudoXML_UserCatalogo(tipoCliente1, clientes, "<PROM>"), True)
            Cliente.ExibePromocao = Cliente.TemPromocao
            Cliente.RepresentanteCliente = Tr.TransformaInteger(GetConteudoXML_UserCatalogo(tipoCliente1, clientes, "<REPR>"))
            ' The <SALDO> number maps to a display option through CarregaOpcaoSaldoCliente.
            Cliente.OpcaoSaldoCliente = CarregaOpcaoSaldoCliente(Tr.TransformaInteger(GetConteudoXML_UserCatalogo(tipoCliente1, clientes, "<SALDO>")))
            Cliente.OpcaoDescontoFixo = GetConteudoXML_UserCatalogo(tipoCliente1, clientes, "<PERC>")
            Cliente.RazaoSocial = GetConteudoXML_UserCatalogo(tipoCliente1, clientes, "<NOME>")
            Cliente.TelevendasCliente = Tr.TransformaInteger(GetConteudoXML_UserCatalogo(tipoCliente1, clientes, "<TMK>"))
            Cliente.LetraCluster = GetConteudoXML_UserCatalogo(tipoCliente1, clientes, "<CLUST>")
            Cliente.SiglaFilialCliente = GetConteudoXML_UserCatalogo(tipoCliente1, clientes, "<FILIAL>")
            ' MontaListaDescontoGrupo throws on a repeated group, and MontaListaLimitadores reads
            ' fields by position; either failure lands in the Catch below.
            Cliente.ListaDescontoGrupo = MontaListaDescontoGrupo(GetConteudoXML_UserCatalogo(tipoCliente1, clientes, "<G_PERC>"))
            Cliente.ListaGruposOcultos = MontaListaGruposOcultos(GetConteudoXML_UserCatalogo(tipoCliente1, clientes, "<G_HIDE>"))
            Cliente.Limitadores = MontaListaLimitadores(GetConteudoXML_UserCatalogo(tipoCliente1, clientes, "<LIM>"))

            Dim situacaoCliente = GetConteudoXML_UserCatalogo(tipoCliente1, clientes, "<SITU>")

            ' An inactive client is let in only under the CatalogoLiberadoMasSemPreco setting.
            ' Prices and promotions are then hidden, including on the printed quote.
            If (Cliente.Inativo AndAlso m_ACAO_CLI_INATIVOS = EnumAcaoInativos.CatalogoLiberadoMasSemPreco) Then
                Cliente.UserOK = True
                ValidaLogin = True
                Cliente.TemPromocao = False
                MostraPrecoCotacaoImpressa = False
                Cliente.ExibePreco = False
            End If

            ' A blocked client keeps the login result but loses prices and promotions, the same as
            ' the inactive case.
            If situacaoCliente = "2" Then '2, Cliente bloquado
                Cliente.TemPromocao = False
                MostraPrecoCotacaoImpressa = False
                Cliente.ExibePreco = False
            End If

            ' Any exception from here up, such as a duplicate group in a list, is logged. The
            ' function then returns False, and the remaining fields are left
            ' unset.
            clientes = ""
        Catch EX As Exception
            ' UserOK and the result are forced to False after logging.
            Cat.GravaMensagemLogCataloto("ValidaLogin. ERRO: " & EX.Message)
            Cliente.UserOK = False
            ValidaLogin = False
        End Try


        ' This runs while the branch is unknown, whatever the login result was, and after every
        ' valid login, so a new user gets their own branch. The early return above skips it.
        If String.IsNullOrWhiteSpace(SIGLA_FILIAL) OrElse ValidaLogin Then
            CarregaId_Cli()
            CarregaSigla_Filial()
            SalvaLocalCatalogo()
        End If

    End Function

    ''' <summary>
    ''' Parses records split on {L}, each as group;percentage, into a map keyed by group. For
    ''' example, 10;5{L}20;7 gives keys 10 and 20 with values converted by Tr.TransformaCurrency.
    ''' Segments without ';' are skipped, and a repeated group makes Dictionary.Add throw.
    ''' </summary>
    Private Shared Function MontaListaDescontoGrupo(conteudoStream As String) As Dictionary(Of String, Decimal)

        If (String.IsNullOrEmpty(conteudoStream)) Then _
            Return New Dictionary(Of String, Decimal)

        Dim lista = New Dictionary(Of String, Decimal)

        Dim linhas = Tr.Split(conteudoStream, "{L}")

        For Each linha As String In linhas

            If (Not linha.Contains(";")) Then Continue For

            Dim campos = Tr.Split(linha, ";")
            Dim grupo = campos(0)
            Dim percentual = campos(1)

            lista.Add(grupo, _
                      Tr.TransformaCurrency(percentual))
        Next

        Return lista

    End Function

    ''' <summary>
    ''' Splits on ';' into a set of hidden groups. Empty pieces are skipped, and repeats collapse
    ''' silently because HashSet.Add returns False rather than throwing.
    ''' </summary>
    Private Shared Function MontaListaGruposOcultos(conteudoStream As String) As HashSet(Of String)

        If (String.IsNullOrEmpty(conteudoStream)) Then _
            Return New HashSet(Of String)

        Dim lista = New HashSet(Of String)

        Dim linhas = Tr.Split(conteudoStream, ";")

        For Each linha As String In linhas

            If (String.IsNullOrEmpty(linha)) Then Continue For

            lista.Add(linha)

        Next

        Return lista

    End Function

    ''' <summary>
    ''' Each {L} record that holds a ';' is read by position as group;item code;percentage. Repeated
    ''' groups are all kept, since the result is a list.
    ''' </summary>
    Private Shared Function MontaListaLimitadores(conteudoStream As String) As List(Of CamposLimitador)

        If (String.IsNullOrEmpty(conteudoStream)) Then _
            Return New List(Of CamposLimitador)

        Dim lista = New List(Of CamposLimitador)

        Dim linhas = Tr.Split(conteudoStream, "{L}")

        For Each linha As String In linhas

            If (Not linha.Contains(";")) Then Continue For

            Dim campos = Tr.Split(linha, ";")
            Dim grupo = campos(0)
            Dim codigo = campos(1)
            Dim aliquota = campos(2)

            Dim lim As New CamposLimitador
            lim.Grupo = grupo
            lim.CodigoItem = Tr.TransformaInteger(codigo)
            lim.Percentual = Tr.TransformaCurrency(aliquota)

            lista.Add(lim)
        Next

        Return lista

    End Function

    ''' <summary>
    ''' Does nothing once the _new value exists. Otherwise it decrypts the old value, uppercases it
    ''' and stores it re-encrypted under _new; any read error counts as an empty value.
    ''' </summary>
    Private Shared Sub MigraSenha2()
        '--------------------------------------------------------
        '-- Antiga de: (Type_ID_EMPRESA = <empresa> | SENHA = 123456)
        '-- Nova Reg: (Type2_ID_EMPRESA_new = <empresa>_new | SENHA = 123456666666 ) ' tres 6 para incluir 6 letras
        '-- Antiga Reg: existira durante um tempo como backup.
        '-- lê a Reg original, criptografa o valor dela no nova no Reg.
        '-- Em duas versões futuras esta funcao sera desativada e depois excluida
        '-- Reg NOVA: Type2_ID_EMPRESA_new 'Para cada usuario diferente ja grava no suffixo
        '-- Reg ANTIGA: Type2_ID_EMPRESA 'Para cada usuario diferente (foi ativada a partir da versao 355)
        '--------------------------------------------------------
        Dim senhaAntiga As String
        Dim senhaNova As String
        Dim senha2 As String

        '-- lê o valor novo
        Try
            ' Registry.GetValue returns Nothing when the key is missing and the given default when
            ' only the value is missing; both end up as an empty string here.
            senha2 = If(Registry.GetValue("HKEY_CURRENT_USER\Software\Catalogo", "Type2_" & ID_EMPRESA & "_new", String.Empty)?.ToString(), "")
        Catch ex As Exception
            senha2 = ""
        End Try
        If Not String.IsNullOrEmpty(senha2) Then
            Exit Sub
        End If

        '-- lê o valor antigo
        Try
            senhaAntiga = If(Registry.GetValue("HKEY_CURRENT_USER\Software\Catalogo", "Type2_" & ID_EMPRESA, String.Empty)?.ToString(), "")
        Catch ex As Exception
            senhaAntiga = ""
        End Try
        If String.IsNullOrEmpty(senhaAntiga) Then
            Exit Sub
        End If

        '--descriptografa o antigo
        senhaAntiga = Tr.DeCrypt(senhaAntiga, "", "MigraSenha2")
        '--criptografa para o novo
        senhaNova = Tr.Criptografa(Tr.ToUpper(senhaAntiga))
        '-- Grava o novo
        Registry.SetValue("HKEY_CURRENT_USER\Software\Catalogo", "Type2_" & ID_EMPRESA & "_new", senhaNova)
        '--Mantem o antigo
    End Sub

    ''' <summary>
    ''' Returns the decrypted password, preferring the _new value. When only the old value exists,
    ''' it is decrypted, stored uppercased and re-encrypted under _new, and returned as decrypted
    ''' rather than uppercased. Returns an empty string when neither value exists.
    ''' </summary>
    Private Shared Function CarregaSenha1() As String

        Dim registroTipo_ID_EMPRESA As String = ""
        Try
            registroTipo_ID_EMPRESA = If(Registry.GetValue("HKEY_CURRENT_USER\Software\Catalogo", "Type_" & ID_EMPRESA & "_new", String.Empty)?.ToString(), "")
        Catch ex As Exception
            ' A failed read resets the _new value to empty, so the old value is tried next.
            Registry.SetValue("HKEY_CURRENT_USER\Software\Catalogo", "Type_" & ID_EMPRESA & "_new", "")
        End Try

        If Not String.IsNullOrEmpty(registroTipo_ID_EMPRESA) Then
            Return (Tr.DesCriptografa(registroTipo_ID_EMPRESA))
        End If

        Try
            registroTipo_ID_EMPRESA = If(Registry.GetValue("HKEY_CURRENT_USER\Software\Catalogo", "Type_" & ID_EMPRESA, String.Empty)?.ToString(), "")
        Catch ex As Exception
            registroTipo_ID_EMPRESA = ""
        End Try

        If String.IsNullOrEmpty(registroTipo_ID_EMPRESA) Then
            Return ""
        End If

        registroTipo_ID_EMPRESA = Tr.DeCrypt(registroTipo_ID_EMPRESA, "", "CarregaSenha1")
        Registry.SetValue("HKEY_CURRENT_USER\Software\Catalogo", "Type_" & ID_EMPRESA & "_new", Tr.Criptografa(Tr.ToUpper(registroTipo_ID_EMPRESA)))
        Return registroTipo_ID_EMPRESA

    End Function

    ''' <summary>
    ''' Maps 1, 2 and 3 from the &lt;SALDO&gt; tag to the stock display options; any other number,
    ''' such as 0, gives NaoConfigurado.
    ''' </summary>
    Private Shared Function CarregaOpcaoSaldoCliente(numeroOpcao As Integer) As Module1.TipoVisualizacaoSaldo

        Select Case numeroOpcao
            Case 1
                Return TipoVisualizacaoSaldo.NuncaMostrarSaldo
            Case 2
                Return TipoVisualizacaoSaldo.MostrarSeTemOuNaoEmEstoque
            Case 3
                Return TipoVisualizacaoSaldo.MostrarSaldoCompleto
            Case Else
                Return TipoVisualizacaoSaldo.NaoConfigurado
        End Select

    End Function

#End Region ' Fim Carrega Cliente

#Region "Carrega representantes de Televendas"

    ''' <summary>
    ''' Fills Representante with the contact row whose code equals Cliente.RepresentanteCliente, so
    ''' ValidaLogin must run first. If several rows match, the last one wins; if none match,
    ''' Representante keeps its previous value.
    ''' </summary>
    Public Shared Sub CarregaVendedores()

        Dim linhas As String
        Try
            Dim caminhoArquivoGrupo = Cat.GetCaminhoArquivoGrupo()
            linhas = ObtemConteudoArquivoMultiVersao(caminhoArquivoGrupo)

            If Not linhas.Contains("<REPRESENTANTES>") Then Exit Sub

            Dim A() As String = Tr.Split(linhas, "<REPRESENTANTES>")
            If (A.Length = 1) Then Exit Sub
            Dim codRepresentante = Cliente.RepresentanteCliente.ToString

            ' Code 0 means no representative, so Representante is reset to an empty structure.
            ' This check comes after the file and section checks, so a file without
            ' <REPRESENTANTES> leaves the old value in place.
            If (codRepresentante = "0") Then
                Representante = New StructRepresentanteTelevendas
                Exit Sub
            End If

            Dim linhas2 As String = A(1)
            Dim linhas3() As String = Tr.Split(linhas2, "<L>")

            For Each linha As String In linhas3

                ' The table ends where the client section begins, so <REPRESENTANTES> is expected
                ' before <CLIENTES> in the file.
                If (linha.Contains("<CLIENTES>")) Then Exit For

                ' Rows are read by position as code<;>name<;>phone<;>mobile<;>email<;>skype.
                Dim colunas() As String = Tr.Split(linha, "<;>")
                Dim cod = colunas(0)
                Dim nome = colunas(1)
                Dim telefone = colunas(2)
                Dim celular = colunas(3)
                Dim email = colunas(4)
                Dim skype = colunas(5)

                If (cod <> codRepresentante) Then Continue For

                Representante = New StructRepresentanteTelevendas With {.Codigo = cod, _
                                                                        .Celular = celular, _
                                                                        .Email = email, _
                                                                        .Nome = nome, _
                                                                        .Skype = skype, _
                                                                        .Telefone = telefone}
            Next

        Catch ex As Exception
            Cat.GravaMensagemLogCataloto("CarregaVendedores. ERRO: " & ex.Message)
        Finally
            linhas = Nothing
        End Try
    End Sub

#End Region ' Carrega representantes

#Region "Carrega Linhas"


    ''' <summary>
    ''' Rebuilds HashLinhas only when lines are in use, through either TemLinhas or
    ''' MostraLinhaNoLugarDoGrupo.
    ''' </summary>
    Public Shared Sub CarregaLinhas()

        Try
            If Not TemLinhas AndAlso Not MostraLinhaNoLugarDoGrupo Then
                Exit Sub
            End If

            ' Cleared before the file is read, so a missing section leaves the table empty rather
            ' than stale.
            HashLinhas.Clear()

            Dim caminhoArquivoGrupo = Cat.GetCaminhoArquivoGrupo()
            Dim linhas = ObtemConteudoArquivoMultiVersao(caminhoArquivoGrupo)

            If Not linhas.Contains("<LINHAS>") Then Exit Sub

            Dim A() As String = Tr.Split(linhas, "<LINHAS>")
            If (A.Length = 1) Then Exit Sub

            Dim linhas2 As String = A(1)
            Dim linhas3() As String = Tr.Split(linhas2, "<L>")

            For Each linha As String In linhas3

                ' Reading stops at the representatives section, which follows the line table in
                ' the file.
                If (linha.Contains("<REPRESENTANTES>")) Then Exit For

                Dim colunas() As String = Tr.Split(linha, "<;>")
                Dim cod_grupo As String = colunas(0)
                Dim cod_menu As String = colunas(1)
                Dim nome As String = colunas(2)

                ' The key joins group and menu codes; for example, group 10 and menu 3 give 10;3.
                Dim chave = cod_grupo & ";" & cod_menu

                HashLinhas.Add(chave, nome)
            Next

        Catch ex As Exception
            Cat.GravaMensagemLogCataloto("CarregaLinhas. ERRO: " & ex.Message)
        End Try
    End Sub

#End Region ' Carrega Linhas

#Region "Carrega Televendas"

    ''' <summary>
    ''' Same scan as CarregaVendedores, but for Cliente.TelevendasCliente, filling Televendas. There
    ''' is no reset for code 0, so when no row matches, the previous value stays.
    ''' </summary>
    Public Shared Sub CarregaTelevendas()

        Try
            Dim caminhoArquivoGrupo = Cat.GetCaminhoArquivoGrupo()
            Dim linhas = ObtemConteudoArquivoMultiVersao(caminhoArquivoGrupo)

            If Not linhas.Contains("<TELEVENDAS>") Then Exit Sub
            Dim A() As String = Tr.Split(linhas, "<TELEVENDAS>")

            If (A.Length = 1) Then Exit Sub

            Dim codVendedor As String = Cliente.TelevendasCliente.ToString()
            Dim linha1 As String = A(1)
            Dim linha2() As String = Tr.Split(linha1, "<L>")

            For Each linha3 As String In linha2

                ' The table ends at <FIM> or where the titles section begins.
                If (linha3.Contains("<FIM>") OrElse linha3.Contains("<TITULOS>")) Then Exit For

                Dim colunas() As String = Tr.Split(linha3, "<;>")

                Dim cod As String = colunas(0)
                Dim nome As String = colunas(1)
                Dim telefone As String = colunas(2)
                Dim celular As String = colunas(3)
                Dim email As String = colunas(4)
                Dim skype As String = colunas(5)

                If (cod <> codVendedor) Then Continue For

                Televendas = New StructRepresentanteTelevendas With {.Codigo = cod, _
                                                                     .Celular = celular, _
                                                                     .Email = email, _
                                                                     .Nome = nome, _
                                                                     .Skype = skype, _
                                                                     .Telefone = telefone}
            Next
        Catch ex As Exception
            Cat.GravaMensagemLogCataloto("CarregaTelevendas. ERRO: " & ex.Message)
        End Try

    End Sub

#End Region ' Carrega Televendas

#Region "Carrega Titulos"

    ''' <summary>
    ''' Appends one boleto structure to ListaTitulos for each row whose code equals
    ''' Cliente.CodigoCliente. The list is not cleared here, so calling this twice adds the rows
    ''' twice.
    ''' </summary>
    Public Shared Sub CarregaTitulos()

        Try
            Dim caminhoArquivoGrupo = Cat.GetCaminhoArquivoGrupo()
            Dim linhas = ObtemConteudoArquivoMultiVersao(caminhoArquivoGrupo)

            If Not linhas.Contains("<TITULOS>") Then Exit Sub
            Dim A() As String = Tr.Split(linhas, "<TITULOS>")

            If (A.Length = 1) Then Exit Sub
            Dim codigoCliente As String = Cliente.CodigoCliente.ToString
            Dim linha1 As String = A(1)
            Dim linha2() As String = Tr.Split(linha1, "<L>")

            For Each linha As String In linha2

                ' Stops at <FIM> or at the cluster section that follows.
                If (linha.Contains("<FIM>") OrElse linha.Contains("<CLUSTER>")) Then Exit For

                Dim colunas() As String = Tr.Split(linha, "<;>")
                Dim cod As String = colunas(0)
                Dim titulos As String = colunas(1)

                ' Non-matching rows drop their payload reference at once, since each one can hold
                ' a large encoded text.
                If (cod <> codigoCliente) Then
                    titulos = Nothing
                    Continue For
                End If

                ' The row payload is Base64 compressed data; both the decoded and encoded forms go
                ' to MontaStructCamposBoleto.
                Dim titulosDescompactados As String = DescompactaBase64(titulos)
                Dim camposBoleto = MontaStructCamposBoleto(titulosDescompactados, titulos)
                titulos = Nothing
                titulosDescompactados = Nothing


                ListaTitulos.Add(camposBoleto)

            Next

            linha2 = Nothing
            ' Forces a collection after the loop so the large strings released above are reclaimed
            ' right away.
            GC.Collect()
            GC.WaitForPendingFinalizers()

        Catch ex As Exception
            Cat.GravaMensagemLogCataloto("CarregaTelevendas. ERRO: " & ex.Message)
        End Try


    End Sub

#End Region ' Carrega TItulos

#Region "Carrega Tabela Markup Clusters"

    ''' <summary>
    ''' Builds ListaCluster from letter;markup rows after &lt;CLUSTER&gt;, then applies the client's
    ''' markup. ListaCluster is replaced rather than cleared, so a file without the section keeps
    ''' the previous table.
    ''' </summary>
    Public Shared Sub CarregaTabelaCluster()

        Try
            Dim caminhoArquivoGrupo = Cat.GetCaminhoArquivoGrupo()
            Dim linhas = ObtemConteudoArquivoMultiVersao(caminhoArquivoGrupo)

            If Not linhas.Contains("<CLUSTER>") Then Exit Sub

            Dim A() As String = Tr.Split(linhas, "<CLUSTER>")

            If (A.Length = 1) Then Exit Sub

            ' Set before parsing, so it stays True even if a row below throws.
            m_TemClusterMarkup = True

            ListaCluster = New Dictionary(Of String, StructCluster)

            Dim linha1 As String = A(1)
            Dim linha2() As String = Tr.Split(linha1, "<L>")

            For Each linha As String In linha2

                ' Every <L> segment after the tag that holds a ';' is read as a row; there is no
                ' end marker.
                If (linha.Contains(";")) Then
                    Dim colunas() As String = Tr.Split(linha, ";")

                    Dim letra As String = colunas(0)
                    Dim markup As String = colunas(1)

                    Dim xXx As StructCluster = New StructCluster
                    xXx.Markup = Tr.TransformaCurrency(markup)

                    ' A repeated letter makes Add throw, which skips MontaPercentualClusterCliente
                    ' and keeps the markup already on Cliente.
                    ListaCluster.Add(letra, xXx)
                End If
            Next

            MontaPercentualClusterCliente()

        Catch ex As Exception
            Cat.GravaMensagemLogCataloto("CarregaTabelaCluster. ERRO: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the markup for Cliente.LetraCluster into PercentualAdicionalSobrePreco. With no
    ''' letter, or no entry for it, the percentage is left as it was. Called only after ListaCluster
    ''' has been built.
    ''' </summary>
    Private Shared Sub MontaPercentualClusterCliente()

        If String.IsNullOrEmpty(Cliente.LetraCluster) Then Exit Sub
        Dim xXx As StructCluster

        If (Not ListaCluster.TryGetValue(Cliente.LetraCluster, xXx)) Then Exit Sub

        Cliente.PercentualAdicionalSobrePreco = xXx.Markup
    End Sub

#End Region ' Carrega Tabela Markup Clusters

#Region "Destaques"

    ''' <summary>
    ''' Collects the item numbers listed after &lt;DESTAQUE&gt;, separated by ';'.
    ''' </summary>
    Public Shared Sub CarregaItensDestaqueEscolhidosManualmente()

        Try
            ' Replaced before reading, so a missing section or an error leaves an empty list.
            ListaDestaquesManualmenteEscolhidos = New List(Of Integer)

            Dim caminhoArquivoGrupo = Cat.GetCaminhoArquivoGrupo()
            Dim linhas = ObtemConteudoArquivoMultiVersao(caminhoArquivoGrupo)

            If Not linhas.Contains("<DESTAQUE>") Then Exit Sub

            Dim A() As String = Tr.Split(linhas, "<DESTAQUE>")

            If (A.Length = 1) Then Exit Sub

            Dim linha1 As String = A(1)
            Dim linha2() As String = Tr.Split(linha1, ";")

            For Each linha3 As String In linha2
                ' The split covers the rest of the file after the tag, and empty or non-numeric
                ' pieces are skipped, so only numeric tokens are added.
                If String.IsNullOrEmpty(linha3) OrElse Not IsNumeric(linha3) Then
                    Continue For
                End If

                ListaDestaquesManualmenteEscolhidos.Add(Tr.TransformaInteger(linha3))
            Next

        Catch ex As Exception
            Cat.GravaMensagemLogCataloto("CarregaItensDestaqueEscolhidosManualmente. ERRO: " & ex.Message)
        End Try

    End Sub

#End Region ' Destaques
End Class
