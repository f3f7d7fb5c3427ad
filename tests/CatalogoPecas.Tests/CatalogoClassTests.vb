Imports Xunit

Public Class CatalogoClassTests
    <Fact>
    Public Sub GetConteudoXML_LeOValorAteAProximaTag()
        Assert.Equal("VALVAFEN", Cat.GetConteudoXML("<ID_CLI>", "<ID_CLI> VALVAFEN <EMPRESA>X"))
        Assert.Equal("", Cat.GetConteudoXML("<SITE>", "<ID_CLI>VALVAFEN"))
    End Sub
End Class
