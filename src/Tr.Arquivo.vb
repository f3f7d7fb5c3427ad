Imports System.IO


Partial Public Class Tr
    ''' <summary>
    ''' Creates or overwrites the file with the text and a trailing line break. Errors never reach
    ''' the caller: a denied access shows the folder and a permissions hint, and any other failure
    ''' shows its message, each in a box titled with the path.
    ''' </summary>
    Public Shared Sub CriaArquivo(ByVal valorEscrita As String, ByVal pathFile As String)
        Try
            Using fileStream As New StreamWriter(pathFile)
                fileStream.WriteLine(valorEscrita)
            End Using
        Catch ex As System.UnauthorizedAccessException
            Dim auxMensagem = "NÃO FOI POSSÍVEL OBTER ACESSO AO DIRETÓRIO: " + IO.Path.GetDirectoryName(pathFile) + Environment.NewLine + Environment.NewLine
            auxMensagem &= ex.Message + Environment.NewLine + Environment.NewLine
            auxMensagem &= "VERIFIQUE AS PERMISSÕES DO WINDOWS"
            FgMsgBoxVB(auxMensagem, pathFile)
        Catch ex2 As Exception
            FgMsgBoxVB(ex2.Message, pathFile)
        End Try
    End Sub
End Class
