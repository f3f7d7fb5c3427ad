Imports System.Reflection
Imports System.IO

Partial Public Class Tr

    ''' <summary>
    ''' Returns the file's product version and sets productName through ByRef; a path that is
    ''' Nothing or does not exist returns an empty string and leaves productName unchanged.
    ''' </summary>
    Public Shared Function Retorna_versao(ByVal caminho As String, ByRef productName As String) As String
        If caminho Is Nothing OrElse File.Exists(caminho) = False Then Return String.Empty
        Dim myFileVersion = FileVersionInfo.GetVersionInfo(caminho)

        Dim auxVersion As String
        Try
            ' ProductVersion and ProductName can be Nothing when the file has no version resource,
            ' and the Try blocks turn that case into empty strings.
            auxVersion = myFileVersion.ProductVersion.ToString
        Catch ex As Exception
            auxVersion = ""
        End Try

        Try
            productName = myFileVersion.ProductName.ToString
        Catch ex As Exception
            productName = ""
        End Try
        Return auxVersion
    End Function


    ''' <summary>
    ''' Retorna a versão do assembly de entrada no formato Major.Minor.Revision, ou a versão completa com plusZero
    ''' </summary>
    Public Shared Function GetVersion(Optional plusZero As Boolean = False) As String
        ' GetEntryAssembly returns Nothing when the code is called from unmanaged code, and this
        ' line would then throw.
        Dim versao As Version = Assembly.GetEntryAssembly.GetName.Version

        If plusZero Then
            Return versao.ToString()
        Else
            Return versao.Major & "." & versao.Minor & "." & versao.Revision
        End If


    End Function


End Class
