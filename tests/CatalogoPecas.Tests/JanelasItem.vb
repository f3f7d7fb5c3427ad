Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' What the item windows find when the program reaches them: the sample catalogue loaded as the
''' splash screen loads it, the photo folders, client 1001 of the sample logged in with prices shown
''' and an empty order. Also how a test raises the events of a window's controls.
''' </summary>
Friend Module JanelasItem

    Public Sub PreparaCatalogo()
        ServidorDeTeste.IniciaServidor()
        Tr.DefineCultura()
        ClassDados.CarregaId_Cli()
        OpcaoCodigoUsuario = MyOpcaoCodigo.CodigoFabricante
        ClassDados.CarregaListaItens("")
        Imagem.DiretorioImagens1 = Tr.GetPath() & "Imagens"
        Imagem.DiretorioImagens2 = Tr.GetPath() & "Imagens2"
        Imagem.DiretorioImagens3 = Tr.GetPath() & "Imagens3"
        Imagem.ImagemNaoDisponivel = CatalogoPecas.My.Resources.SemImagem
        Imagem.TemImagens = True
        Cliente = New StructCliente With {.UserOK = True, .ExibePreco = True, .TemPromocao = True, .CodigoCliente = 1001}
        m_tipoPreco = MyPreco.ValorBruto
        File.Delete(Path.Combine(Tr.GetPath(), ArquivoPedido))
        m_Pedido = New ClassPedido
    End Sub

    ''' <summary>
    ''' Raises an event of a control as Windows Forms raises it on a click, a key or a change of
    ''' focus (OnClick, OnKeyDown, OnLeave, OnActivated...), so the window's own handler runs.
    ''' </summary>
    Public Sub Dispara(controle As Control, metodo As String, args As EventArgs)
        controle.GetType().GetMethod(metodo, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {args.GetType()}, Nothing).Invoke(controle, {args})
    End Sub

End Module
