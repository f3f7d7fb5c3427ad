' Writes a resource embedded in the running assembly out to a file. GravaResourceToFile first ends
' any running process matching the resource's file name, because that process could keep the
' target file in use. It then copies the manifest stream through ReadWriteStream into the target,
' overwriting it. A missing resource or any failed step gives False, and failures are logged.
Imports System.Reflection
Imports System.IO

Public Class RotinasCompartilhadas

    Public Property EhPCDordetec As Boolean

    Private Sub ReadWriteStream(ByVal readStream As System.IO.Stream, ByVal writeStream As System.IO.Stream)
        Dim Length = 256
        ' An upper bound of Length makes 257 bytes, but each Read asks for at most 256.
        Dim buffer = New [Byte](Length) {}
        Dim bytesRead As Integer = readStream.Read(buffer, 0, Length)
        ' write the required bytes
        Do While bytesRead > 0
            writeStream.Write(buffer, 0, bytesRead)
            bytesRead = readStream.Read(buffer, 0, Length)
        Loop
        ' Both streams are closed here, although the caller's Using blocks also dispose them.
        readStream.Close()
        writeStream.Close()
    End Sub

    Public Function GravaResourceToFile(ByVal resourceName As String, Optional diretorioDestino As String = "", Optional arquivoDestino As String = "") As Boolean
        Try
            ' Only the file name is kept, so "bin\tool.exe" becomes "tool.exe" for the process
            ' check, the resource lookup and the default target name.
            resourceName = Path.GetFileName(resourceName)
            If Tr.ProcessoEstaRodando(resourceName) Then
                Tr.FinalizaProcesso(resourceName)
            End If
        Catch ex As Exception
            Cat.GravaMensagemLogCataloto("GravaResourceToFile => " & ex.Message)
        End Try
        Try
            Dim _assembly As Assembly = Assembly.GetExecutingAssembly
            Dim resource_container As String = _assembly.GetName.Name.ToString
            ' An empty diretorioDestino leaves only the file name, which puts the file in the
            ' current directory.
            If Not String.IsNullOrEmpty(arquivoDestino) Then
                diretorioDestino = IO.Path.Combine(diretorioDestino, arquivoDestino)
            Else
                diretorioDestino = IO.Path.Combine(diretorioDestino, resourceName)
            End If
            ' these lines filter the resource
            Dim resource_name As String = resource_container & "." & resourceName

            Using reader As Stream = _assembly.GetManifestResourceStream(resource_name)
                ' An unknown name returns False before any target file is created.
                If reader Is Nothing Then
                    Return False
                End If

                Using writer As New FileStream(diretorioDestino, FileMode.Create, FileAccess.Write)

                    ReadWriteStream(reader, writer)
                End Using
            End Using

            Return True

        Catch ex As Exception
            Cat.GravaMensagemLogCataloto("GravaResourceToFile => " & ex.Message)
            Return False
        End Try

    End Function

End Class
