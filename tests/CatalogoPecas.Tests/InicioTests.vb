Imports System.IO
Imports Xunit

''' <summary>
''' The published sample files load as the splash screen loads them.
''' </summary>
Public Class InicioTests

    <Fact>
    Public Sub CatalogoPublicadoCarregaGruposEItens()
        ServidorDeTeste.InstalaCatalogo()
        Tr.DefineCultura()
        ClassDados.CarregaId_Cli()
        Assert.Equal("VALVAFEN", ID_EMPRESA)

        Assert.True(ClassDados.CarregaListaItens(""))

        Assert.True(ListaObjetosItem.Count >= 30)
        Assert.False(ListaObjetosItem.ContainsKey(0))
        Assert.Contains("FLT", ClassDados.GetListaTodosGrupos())
        Dim item As CatalogoClass.MyStructItem = ListaObjetosItem(101)
        Assert.False(String.IsNullOrEmpty(item.Nome))
        Assert.True(item.PrecoAtacado > 0)

        ' A file that can't be decrypted leaves the loaded items in place.
        Dim danificado As String = Path.Combine(Tr.GetPath(), "Danificado.dll")
        File.WriteAllText(danificado, "arquivo danificado")
        Assert.False(ClassDados.CarregaListaItens(danificado))
        Assert.True(ListaObjetosItem.ContainsKey(101))
        File.Delete(danificado)
    End Sub

End Class
