''' <summary>
''' Reads one field value from tag-delimited text. It takes the text after nomeChave, cuts it at the
''' next "&lt;C&gt;", finds campo there and returns the characters after it up to the next "&lt;".
''' For example, key "K1", text "K1&lt;A&gt;5&lt;B&gt;7&lt;C&gt;K2&lt;B&gt;9" and field "&lt;B&gt;"
''' give "7". A missing key or field, or a logged error, gives an empty string.
''' </summary>
Module ModuleComum

    Public Function GetConteudoXML_UserCatalogo(nomeChave As String, textoXML As String, campo As String) As String

        Try
            Dim pc = Tr.Split(textoXML, nomeChave)
            If pc.Length < 2 Then Return String.Empty
            Dim seg As String = pc(1)
            Dim conteudoEncontrado As String
            If seg.Contains("<C>") Then
                Dim pc1 = Tr.Split(seg, "<C>")
                conteudoEncontrado = pc1(0)
            Else
                conteudoEncontrado = seg
            End If

            pc = Tr.Split(conteudoEncontrado, campo)
            If pc.Length < 2 Then Return String.Empty
            Dim valorEncontrado As String = ""
            Dim r As Integer = pc(1).Length
            For CT = 1 To r
                If Tr.Mid(pc(1), CT, 1) = "<" Then
                    Exit For
                End If
                valorEncontrado &= Tr.Mid(pc(1), CT, 1)
            Next
            Return valorEncontrado
        Catch ex As Exception
            Cat.GravaMensagemLogCataloto("GetConteudoXML_UserCatalogo => " & ex.Message)
        End Try
        Return String.Empty
    End Function

End Module
