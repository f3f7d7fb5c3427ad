Imports System.Security.Cryptography
Imports System.IO
Imports System.Text

Partial Public Class Tr

    ''' <summary>
    ''' Gera o MD5 de um arquivo no
    ''' disco ex: GeraHashMD5_Arquivo("C:\Cat\CatalogoPedidos.exe")
    ''' </summary>
    '' ATENÇÃO Esta função foi testada com .Net 2.0/3.5/4
    Public Shared Function GeraHashMD5_Arquivo(ByVal pathArquivo As String) As String
        Try
            If File.Exists(pathArquivo) Then
                Dim Arquivo() As Byte = System.IO.File.ReadAllBytes(pathArquivo)
                Return GeraHashMD5(Arquivo)
            Else
                Return ""
            End If
        Catch ex As Exception
            Return ""
        End Try
    End Function


    Public Shared Function GeraHashMD5(ByVal arquivo() As Byte) As String
        If arquivo Is Nothing Then Return ""
        Dim oMD5 As System.Security.Cryptography.MD5 = New MD5CryptoServiceProvider
        Dim Hash() As Byte = oMD5.ComputeHash(arquivo)
        Dim iLen As Integer = (Hash.Length * 2) + CInt(Hash.Length / 8)
        Dim sb As New StringBuilder(iLen)
        Dim iCount As Integer
        For iCount = 0 To Hash.Length - 1
            sb.Append(BitConverter.ToString(Hash, iCount, 1))
        Next
        Return FgToLower(sb.ToString.TrimEnd(" "c))
    End Function


    ''' <summary>
    ''' Gera o MD5 de um texto no
    ''' disco ex: GeraHashMD5("Processo")
    ''' </summary>
    Public Shared Function GeraHashMD5(ByVal texto As String) As String
        Dim arquivo() As Byte = System.Text.ASCIIEncoding.ASCII.GetBytes(texto)
        Return GeraHashMD5(arquivo)
    End Function

End Class
