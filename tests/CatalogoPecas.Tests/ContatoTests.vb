Imports System.IO
Imports Xunit

''' <summary>
''' The WhatsApp link (Cat.AcionaWhats) of the representative's and the televendas' phones
''' and the representative's Skype link in the order window.
''' Mono hands the address to Process.Start, which first looks for it as a program under the
''' current folder; a script placed at exactly that path stands for the system's handler and
''' records that it was started, so the test sees the address the program asked to open.
''' </summary>
Public Class ContatoTests
    Implements IDisposable

    Private ReadOnly m_Pasta As String = Path.Combine(Path.GetTempPath(), "contato-" & Process.GetCurrentProcess().Id)

    Private Function Abriu(endereco As String, clique As Action) As Boolean
        Dim script As String = Path.Combine(m_Pasta, endereco.Replace("//", "/"))
        Directory.CreateDirectory(Path.GetDirectoryName(script))
        File.WriteAllText(script, "#!/bin/sh" & vbLf & "touch """ & script & ".aberto""" & vbLf)
        Process.Start(New ProcessStartInfo("chmod", "+x """ & script & """") With {.UseShellExecute = False}).WaitForExit()
        Dim pastaAnterior As String = Environment.CurrentDirectory
        Environment.CurrentDirectory = m_Pasta
        Try
            clique()
        Finally
            Environment.CurrentDirectory = pastaAnterior
        End Try
        For tentativa As Integer = 1 To 20
            If File.Exists(script & ".aberto") Then Return True
            Threading.Thread.Sleep(100)
        Next
        Return False
    End Function

    <Fact>
    Public Sub WhatsApp_AbreOEnderecoComONumeroDoTelefone()
        Assert.True(Abriu("https://api.whatsapp.com/send?phone=5511987654321", Sub() Cat.AcionaWhats("(11) 98765-4321")))
    End Sub

    <Fact>
    Public Sub WhatsApp_PrefixoDoPaisSoEmNumerosDeAte11Digitos()
        Assert.True(Abriu("https://api.whatsapp.com/send?phone=5541998765432", Sub() Cat.AcionaWhats("+55 (41) 99876-5432")))
        Assert.True(Abriu("https://api.whatsapp.com/send?phone=553432221100", Sub() Cat.AcionaWhats("(34) 3222-1100")))
        ' A label without digits opens nothing.
        Assert.False(Abriu("https://api.whatsapp.com/send?phone=55", Sub() Cat.AcionaWhats("Não informado")))
    End Sub

    <Fact>
    Public Sub Skype_AbreAConversaOuSegueSemHandler()
        Dim frm As New Frm_pedido
        Dim skype = SessaoTests.Controle(Of Windows.Forms.Label)(frm, "LBL_SKYPE")
        skype.Text = "carlos.valvafen"
        Assert.True(Abriu("skype:carlos.valvafen?chat", Sub() Dispara(skype, "OnClick", EventArgs.Empty)))
        ' With no handler for the address the click is logged and the program goes on.
        skype.Text = "mariana.valvafen"
        Dispara(skype, "OnClick", EventArgs.Empty)
        frm.Dispose()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Directory.Exists(m_Pasta) Then Directory.Delete(m_Pasta, True)
    End Sub

End Class
