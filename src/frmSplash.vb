''' <summary>
''' Startup form for the catalog program. On Load it sets up the config file, logging, image folders
''' and fallback image, deletes leftover files, then sets the culture and the decimal-separator
''' flag. On Shown it loads registration and data lists in a fixed order and then closes itself.
''' Load runs before Shown, so the culture and separator flag are already set when data loading
''' starts.
''' </summary>
Friend NotInheritable Class frmSplash

    Private Sub FrmSplash_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        LBL_VERSAO.Text = "Versão " + TR.GetVersion(False)

        Cat.CriaArquivoConfig()
        cat.GravaMensagemLogCataloto("frm_catalogo_Splash.1")

        Imagem.DiretorioImagens1 = TR.GetPath() + "Imagens"
        Imagem.DiretorioImagens2 = TR.GetPath() + "Imagens2"
        Imagem.DiretorioImagens3 = TR.GetPath() + "Imagens3"

        Dim ImgNaoDisponivel As New PictureBox

        ' If "Nd.dll" cannot be loaded as an image, the embedded SemImagem resource becomes the
        ' placeholder instead.
        If Imagem.CarregaImagemCatalogo("Nd.dll", ImgNaoDisponivel, False, ClassImagem.ResolucaoImagem.Normal) = True Then
            Imagem.ImagemNaoDisponivel = ImgNaoDisponivel.Image
        Else
            Imagem.ImagemNaoDisponivel = My.Resources.SemImagem
        End If

        cat.GravaMensagemLogCataloto("frm_catalogo_Splash.ApagaArquivoAntigos")
        ApagaArquivoAntigos()
        ' The culture must be defined before the separator test below, because that test formats a
        ' number with the current culture.
        TR.DefineCultura()
        '*****************************************
        TR.m_SeparatorDecimalEhVirgula = SeparatorDecimalEhVirgula()
        '*****************************************
    End Sub

    Private Sub FrmSplash_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown

        LBL_INFO.Text = "Inicializando Registros..."
        LBL_INFO.Refresh()
        Application.DoEvents()

        'AGORA FAZ CARGA DO REGISTRO
        ClassDados.CarregaId_Cli()

        Cat.SubstitiuArquivosDownloadManual(False)
        cat.GravaMensagemLogCataloto("frm_catalogo_Splash.Shown")

        ' Each worker thread is joined right after it starts, so the UI thread is blocked until
        ' the list is loaded, and DoEvents runs only once in between.
        Dim t1 As New Threading.Thread(Sub() ClassDados.CarregaListaItens(""))
        t1.Start()
        Application.DoEvents()
        t1.Join()

        If TemVisualizacaoSaldoMultiplasFiliais = True Then

            Dim t2 As New Threading.Thread(Sub() ClassDados.CarregaListaItensMulti("", ""))
            t2.Start()
            Application.DoEvents()
            t2.Join()

        End If

        cat.GravaMensagemLogCataloto("frm_catalogo_Splash.ValidaLogin")
        ClassDados.ValidaLogin("", "")
        ClassDados.CarregaSigla_Filial()

        LBL_INFO.Text = "Carregando o Programa..."
        LBL_INFO.Refresh()
        cat.GravaMensagemLogCataloto("frm_catalogo_Splash.CarregaVendedores")
        ClassDados.CarregaLinhas()
        ClassDados.CarregaVendedores()
        ClassDados.CarregaTelevendas()
        ClassDados.CarregaTitulos()
        ClassDados.CarregaTabelaCluster()
        ClassDados.CarregaItensDestaqueEscolhidosManualmente()

        Cat.MontaHashItensOcultos()

        cat.GravaMensagemLogCataloto("frm_catalogo_Splash.Fim")
        Me.Close()

    End Sub

    Private Sub ApagaArquivoAntigos()
        ' Any deletion failure is swallowed so that startup continues. The relative paths resolve
        ' against the current working directory.
        Try
            If IO.File.Exists("CatalogoPecas.exe.old") Then IO.File.Delete("CatalogoPecas.exe.old")
            If IO.File.Exists("CatalogoGrupo.dll") Then IO.File.Delete("CatalogoGrupo.dll")
            If IO.File.Exists("DordetecLibrary.dll.old") Then IO.File.Delete("DordetecLibrary.dll.old")
        Catch ex As Exception

        End Try
    End Sub

    Private Function SeparatorDecimalEhVirgula() As Boolean
        ' CStr formats using the current culture, so 1/3 becomes "0,333…" under a comma-decimal
        ' culture (True) or "0.333…" otherwise (False).
        Dim r = 1 / 3
        Dim tstr As String = CStr(r)
        If tstr.Contains(",") Then
            Return True
        End If
        Return False
    End Function

End Class
