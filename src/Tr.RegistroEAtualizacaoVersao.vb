Imports System.IO
Imports Microsoft.Win32
Partial Public Class Tr

    ''' <summary>
    ''' Shared by the whole class; ShellDordetec passes it as the user name in the error report it
    ''' sends. Nothing in this file assigns it.
    ''' </summary>
    Public Shared NOME_USUARIO As String

    Public Enum IdSistema As Integer
        Alimentos
        Auto_Center
        SistemaFlex
        Loja
        Estoque_Default
        MateriaPrima
        Medicamentos
        Fabrica
        Publish
        Representacao
        Servicos
        Midanor
    End Enum


    Public Shared SIS As IdSistema

    ''' <summary>
    ''' Executa um programa de terceiros, caso o Process.Start falhe, é executado o Shell
    ''' </summary>
    ''' <param name="arquivo">Arquivo que será executado</param>
    ''' <param name="formatoJanela">Estilo da janela do processo</param>
    ''' <param name="exibeMensagemErro">Permite ocultar o messagebox de erro</param>
    Public Shared Function ShellDordetec(ByVal arquivo As String,
                                         Optional ByVal formatoJanela As ProcessWindowStyle = ProcessWindowStyle.Maximized,
                                         Optional ByVal exibeMensagemErro As Boolean = True,
                                         Optional ByVal programaOrigem As String = "") As Boolean


        ' A null path returns False at once: nothing is started and no report is sent.
        If arquivo Is Nothing Then Return False

        ' The first try goes through the shell with the requested window style, so UseShellExecute
        ' lets documents and links open in their associated program. Any exception here is dropped
        ' and the Shell fallback runs.
        Try
            Dim p As New System.Diagnostics.ProcessStartInfo
            p.WindowStyle = formatoJanela
            p.FileName = arquivo
            p.UseShellExecute = True
            System.Diagnostics.Process.Start(p)
            Return True
        Catch ex As Exception
        End Try
        Try
            ' The fallback uses style 3 (maximized with focus) whatever formatoJanela was. Wait
            ' True blocks this thread until the started program exits, unlike Process.Start above.
            Shell(arquivo, 3, True)
            Return True
        Catch ex As Exception
            ' Reached only when both attempts fail. programaOrigem fills EnviaEmailErro's SQL
            ' slot, so when it is given it appears as the report's SQL line.
            EnviaEmailErro(ex, programaOrigem, "ShellDordetec",
                           Formulario, Param.Sigla_Filial, id_cli.ToString(), NOME_USUARIO, Tr.GetVersion())
            If exibeMensagemErro Then
                FgMsgBoxVB(ex.Message & Environment.NewLine & Environment.NewLine & arquivo, "ExecutaProgramaTerceiros")
            End If
            Return False
        End Try

    End Function

    ''' <summary>
    ''' A missing key makes GetValue return Nothing and a missing value returns String.Empty; both
    ''' reach TransformaBoolean as empty text and give defaultValue, as does any read error.
    ''' </summary>
    Public Shared Function CarregaConfiguracaoBooleanRegistro(ByVal nome As String, Optional defaultValue As Boolean = False) As Boolean
        Try
            Dim auxValor As String = Registry.GetValue("HKEY_CURRENT_USER\Software\Dordetec", nome, String.Empty)?.ToString
            If auxValor Is Nothing Then
                auxValor = ""
            End If

            Return TransformaBoolean(auxValor, defaultValue)

        Catch ex As Exception
            Return defaultValue
        End Try
    End Function

    ''' <summary>
    ''' Reads the same key as CarregaConfiguracaoBooleanRegistro. A missing value, a missing key
    ''' (GetValue gives Nothing) or a read error gives defaultValue; other values come back through
    ''' ToString.
    ''' </summary>
    Public Shared Function CarregaConfiguracaoRegistro(nome As String, Optional defaultValue As String = "") As String

        Try
            Dim auxValor As String = Registry.GetValue("HKEY_CURRENT_USER\Software\Dordetec", nome, defaultValue)?.ToString
            If auxValor Is Nothing Then
                auxValor = defaultValue
            End If

            Return auxValor

        Catch ex As Exception
            Return defaultValue
        End Try

    End Function

    Public Shared Function GetFilefromPath(ByVal pathArquivo As String) As String
        Return Path.GetFileName(pathArquivo)
    End Function

    Public Shared Function GetPath() As String
        Return AppDomain.CurrentDomain.BaseDirectory
    End Function

    ''' <summary>
    ''' Cria o placeholder dos arquivos temporários
    ''' </summary>
    Private Shared Function CriaArquivosPlaceholderTemporario(ByVal fileName As String) As RetornoCriaPlaceholder

        'Arquivo temporario no qual será extraido o arquivo coompactado após o download
        '----------------------------------------------------------------------------------
        Dim arquivoZipTemporario As String
        ' GetTempFileName creates an empty, uniquely named file. Only its name is kept, and the
        ' loop below deletes the file again so the path starts free. A failure here ends
        ' preparation with DeuCerto False.
        Try
            arquivoZipTemporario = Path.GetTempFileName()
        Catch ex As Exception
            Cat.GravaMensagemLogCataloto("Acesso negado aos arquivos temporários")
            Return New RetornoCriaPlaceholder With {.DeuCerto = False}
        End Try

        ' Each failed delete waits five seconds and tries again with no attempt limit, so the
        ' method returns only once the file is gone.
        While IO.File.Exists(arquivoZipTemporario)
            Try
                File.Delete(arquivoZipTemporario)
            Catch ex As Exception
                Sleep(5000)
                Continue While
            End Try
            'Permite que o sistema funcione normalmente durante o tempo de espera
            fg.FgDoevents()
        End While

        'Arquivo temporario no qual será criado o novo update
        '--------------------------------------------------------
        Dim arquivoExecutavelTemporario As String
        Try
            ' The staging executable sits in the application folder as the program name plus
            ' 'Update.exe', e.g. CatalogoPecas.exe gives CatalogoPecasUpdate.exe.
            arquivoExecutavelTemporario = Path.Combine(GetPath, Path.GetFileNameWithoutExtension(fileName) & "Update" & ".exe")
        Catch ex As Exception
            Cat.GravaMensagemLogCataloto("Acesso negado aos arquivos temporários")

            Return New RetornoCriaPlaceholder With {.DeuCerto = False}
        End Try

        While File.Exists(arquivoExecutavelTemporario)
            Try
                File.Delete(arquivoExecutavelTemporario)
            Catch ex As Exception
                Sleep(5000)
                Continue While
            End Try
            'Permite que o sistema funcione normalmente durante o tempo de espera
            fg.FgDoevents()
        End While

        Return New RetornoCriaPlaceholder With {.DeuCerto = True,
                                                .ArquivoDownload = arquivoZipTemporario,
                                                .ArquivoExecutavelTemporario = arquivoExecutavelTemporario}

    End Function


    ''' <summary>
    ''' Fetches a Base64 payload from linkWeb and unpacks it. The result is accepted only when its
    ''' MD5 equals md5Publicado, and it then replaces CatalogoPecas.exe, with the previous file kept
    ''' as CatalogoPecas.exe.old. False means nothing was replaced; exceptions from writing or
    ''' replacing are not caught here.
    ''' </summary>
    Public Shared Function AtualizaArquivoWeb(ByVal linkWeb As String,
                                              ByVal md5Publicado As String,
                                              Optional ByVal exibeMensagemFim As Boolean = True,
                                              Optional exibeMensagemFalha As Boolean = True) As Boolean

        fg.FgDoevents()
        Cat.GravaMensagemLogCataloto("--- Inicio da atualizacao de versao ---")

        Dim arquivoAtual As String = Path.Combine(GetPath, "CatalogoPecas.exe")

        ' Staging paths are prepared before any download, so a locked or unwritable temp area
        ' stops the update early.
        Dim resultCriaPlaceholder = CriaArquivosPlaceholderTemporario(arquivoAtual)

        If resultCriaPlaceholder.DeuCerto = False Then
            Cat.GravaMensagemLogCataloto("Falha ao criar os arquivos temporários")
            Return False
        End If

        Dim auxConteudoBase64 = ClassDados.GetConteudoBase64CompactadoDatacenter(linkWeb)

        ' A reply that is not Base64 ends the update with False and shows no message, whatever
        ' exibeMensagemFalha says.
        If ClassDados.IsBase64String(auxConteudoBase64) = False Then
            Return False
        End If

        Dim serialBuffer As Byte() = System.Convert.FromBase64String(auxConteudoBase64)

        'Zip
        '--------------------------------
        Dim bytesDescomprimidos = UnzipAsBytes(serialBuffer)

        Cat.GravaMensagemLogCataloto("DESCOMPACTA E CRIA TEMPORARIO")

        ' UnzipAsBytes runs on the output of the previous call, so the payload is unpacked twice
        ' before it is checked.
        Dim bytes = UnzipAsBytes(bytesDescomprimidos)
        ' Only a program whose MD5 is the one the server publishes for it is installed.
        If serialBuffer.Length <= 1 OrElse bytes Is Nothing OrElse bytes.Length = 0 OrElse GeraHashMD5(bytes) <> md5Publicado Then
            ' A payload of one byte or less, an empty result or an MD5 mismatch deletes the
            ' staging files before failing. The comparison is exact, so md5Publicado must be the
            ' lower-case hex digits with no separators that GeraHashMD5 produces.
            ApagaArquivosTemporariosAtualizacaoVersao(resultCriaPlaceholder)
            Cat.GravaMensagemLogCataloto("Falha ao atualizar o programa")
            If exibeMensagemFalha Then
                FgMsgBoxVB("Falha ao atualizar o programa", "Dordetec Update")
            End If
            Return False
        End If
        IO.File.WriteAllBytes(resultCriaPlaceholder.ArquivoExecutavelTemporario, bytes)

        Cat.GravaMensagemLogCataloto("Atualiza a versao")

        'Cria o backup do executável
        '----------------------------
        Dim backupName As String = arquivoAtual & ".old"
        ' File.Replace moves the staged file onto CatalogoPecas.exe and renames the old file to
        ' the .old backup, overwriting an earlier backup; it throws if CatalogoPecas.exe is not
        ' there.
        File.Replace(resultCriaPlaceholder.ArquivoExecutavelTemporario, arquivoAtual, backupName)

        ApagaArquivosTemporariosAtualizacaoVersao(resultCriaPlaceholder)

        If exibeMensagemFim Then
            ' The count shown is the decoded payload size minus one, e.g. 5001 bytes show '5000
            ' Programa atualizado com sucesso'.
            FgMsgBoxVB(serialBuffer.Length - 1 & " Programa atualizado com sucesso", "Dordetec Update")
        End If
        Cat.GravaMensagemLogCataloto("Fim de atualizacao")

        Return True

    End Function


    ''' <summary>
    ''' Each file gets up to five delete attempts, five seconds apart, with the UI pumped between
    ''' tries. The method returns False at the first file that still resists, so a stuck download
    ''' file leaves the executable undeleted. It returns True when both files are gone or never
    ''' existed.
    ''' </summary>
    Private Shared Function ApagaArquivosTemporariosAtualizacaoVersao(ByVal resultCriaPlaceholder As RetornoCriaPlaceholder) As Boolean

        'Arquivo Download
        '-----------------------
        Dim tentativas As Integer = 0
TryAgain:
        fg.FgDoevents()
        If File.Exists(resultCriaPlaceholder.ArquivoDownload) Then
            Try
                File.Delete(resultCriaPlaceholder.ArquivoDownload)
            Catch ex As Exception
                tentativas += 1
                If tentativas >= 5 Then Return False
                Sleep(5000)
                GoTo TryAgain
            End Try
        End If

        'Arquivo Executável
        '-----------------------
        tentativas = 0
TryAgain2:
        fg.FgDoevents()
        If File.Exists(resultCriaPlaceholder.ArquivoExecutavelTemporario) Then
            Try
                File.Delete(resultCriaPlaceholder.ArquivoExecutavelTemporario)
            Catch ex As Exception
                tentativas += 1
                If tentativas >= 5 Then Return False
                Sleep(5000)
                GoTo TryAgain2
            End Try
        End If

        Return True

    End Function


    ''' <summary>
    ''' Result of CriaArquivosPlaceholderTemporario; the two paths are filled only when DeuCerto is
    ''' True.
    ''' </summary>
    Private Structure RetornoCriaPlaceholder
        Public DeuCerto As Boolean
        Public ArquivoDownload As String
        Public ArquivoExecutavelTemporario As String
    End Structure

    Public Structure ResultatoAbreConexao
        Public mensagem As String
        Public status As Boolean
    End Structure

End Class
