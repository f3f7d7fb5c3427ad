' Stand-in for the distributor's server (HTTP part, filled in below).
Public Class ServidorHttp
    Public Sub New(porta As Integer, pastaDados As String, pastaRecebidos As String)
    End Sub
    Public Sub Executa()
    End Sub
End Class
