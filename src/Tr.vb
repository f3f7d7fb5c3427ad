Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Partial Public Class Tr

    Public Shared Function GetChar(ByVal charCode As Integer) As String
        Return Chr(charCode)
    End Function

    Public Shared Function GetAESPwd2() As String
        Return My.Resources.AESPwd2
    End Function

    Public Shared Function CriptografaComoByte(ByVal conteudoBytes() As Byte, senha As String) As Byte()
        Dim key = ASCIIEncoding.ASCII.GetBytes(senha)
        Dim iv = ASCIIEncoding.ASCII.GetBytes(senha)

        Return EncryptBytesToBytes_AES(conteudoBytes, key, iv)
    End Function


    ''' <summary>
    ''' Criptografa
    ''' </summary>
    ''' <param name="texto"></param>
    Public Shared Function Criptografa(texto As String) As String

        If String.IsNullOrEmpty(texto) Then
            Return ""
        End If

        Dim key = ASCIIEncoding.ASCII.GetBytes(My.Resources.ASCIICripto)
        Dim iv = ASCIIEncoding.ASCII.GetBytes(My.Resources.ASCIICripto)

        ' Encrypt the string to an array of bytes.
        Dim encrypted As Byte() = EncryptStringToBytes_AES(texto, key, iv)

        Dim retorno As String = Convert.ToBase64String(encrypted)

        Return retorno

    End Function


    ''' <summary>
    ''' DesCriptografa
    ''' </summary>
    ''' <param name="textoCriptografado"></param>
    Public Shared Function DesCriptografa(textoCriptografado As String) As String

        Dim key = ASCIIEncoding.ASCII.GetBytes(My.Resources.ASCIICripto)
        Dim iv = ASCIIEncoding.ASCII.GetBytes(My.Resources.ASCIICripto)
        Dim retorno As String

        Try
            retorno = DecryptStringfromBytes_AES(Convert.FromBase64String(textoCriptografado), key, iv)
        Catch
            Return ""
        End Try

        Return retorno

    End Function

    ''' <summary>
    ''' EncryptBytesToBytes_AES
    ''' </summary>
    ''' <param name="encryptData"></param>
    ''' <param name="key"></param>
    ''' <param name="iV"></param>
    Public Shared Function EncryptBytesToBytes_AES(encryptData() As Byte, key() As Byte, iV() As Byte) As Byte()

        ' Check arguments.
        If encryptData Is Nothing OrElse encryptData.Length <= 0 Then Return Nothing

        If key Is Nothing OrElse key.Length <= 0 Then Throw New ArgumentNullException("Key")
        If iV Is Nothing OrElse iV.Length <= 0 Then Throw New ArgumentNullException("Key")

        ' Declare the RijndaelManaged object used to encrypt the data.
        Using aesAlg As New RijndaelManaged()

            ' Provide the RijndaelManaged object with the specified key and IV.
            aesAlg.Key = key
            aesAlg.IV = iV

            ' Create a decrytor to perform the stream transform.
            Dim encryptor As ICryptoTransform = aesAlg.CreateEncryptor(aesAlg.Key, aesAlg.IV)

            ' Create the streams used for encryption.
            Using msEncrypt As New MemoryStream()
                Using csEncrypt As New CryptoStream(msEncrypt, encryptor, CryptoStreamMode.Write)
                    csEncrypt.Write(encryptData, 0, encryptData.Length)
                    csEncrypt.FlushFinalBlock()
                End Using

                'Return the encrypted bytes from the memory stream.
                Return msEncrypt.ToArray()
            End Using
        End Using

    End Function


    ''' <summary>
    ''' EncryptStringToBytes_AES
    ''' </summary>
    ''' <param name="plainText"></param>
    ''' <param name="key"></param>
    ''' <param name="iV"></param>
    Public Shared Function EncryptStringToBytes_AES(ByVal plainText As String, ByVal key() As Byte, ByVal iV() As Byte) As Byte()

        ' Check arguments.
        If plainText Is Nothing OrElse plainText.Length <= 0 Then Throw New ArgumentNullException("plainText")
        If key Is Nothing OrElse key.Length <= 0 Then Throw New ArgumentNullException("Key")
        If iV Is Nothing OrElse iV.Length <= 0 Then Throw New ArgumentNullException("Key")

        ' Declare the RijndaelManaged object used to encrypt the data.
        Using aesAlg As New RijndaelManaged()

            ' Provide the RijndaelManaged object with the specified key and IV.
            aesAlg.Key = key
            aesAlg.IV = iV

            ' Create a decrytor to perform the stream transform.
            Dim encryptor As ICryptoTransform = aesAlg.CreateEncryptor(aesAlg.Key, aesAlg.IV)

            ' Create the streams used for encryption.
            Using msEncrypt As New MemoryStream()
                Using csEncrypt As New CryptoStream(msEncrypt, encryptor, CryptoStreamMode.Write)
                    Using swEncrypt As New StreamWriter(csEncrypt)

                        'Write all data to the stream.
                        swEncrypt.Write(plainText)
                    End Using
                End Using

                'Return the encrypted bytes from the memory stream.
                Return msEncrypt.ToArray()
            End Using
        End Using

    End Function


    ''' <summary>
    ''' DecryptStringfromBytes_AES
    ''' </summary>
    ''' <param name="cipherText"></param>
    ''' <param name="key"></param>
    ''' <param name="iV"></param>
    Public Shared Function DecryptStringfromBytes_AES(ByVal cipherText() As Byte, ByVal key() As Byte, ByVal iV() As Byte) As String

        ' Check arguments.
        If cipherText Is Nothing OrElse cipherText.Length <= 0 Then Throw New ArgumentNullException("cipherText")
        If key Is Nothing OrElse key.Length <= 0 Then Throw New ArgumentNullException("Key")
        If iV Is Nothing OrElse iV.Length <= 0 Then Throw New ArgumentNullException("Key")

        ' Declare the string used to hold the decrypted text.
        Dim plaintext As String = Nothing

        ' Create an RijndaelManaged object with the specified key and IV.
        Using aesAlg As New RijndaelManaged()

            ' Provide the RijndaelManaged object with the specified key and IV.
            aesAlg.Key = key
            aesAlg.IV = iV

            ' Create a decrytor to perform the stream transform.
            Dim decryptor As ICryptoTransform = aesAlg.CreateDecryptor(aesAlg.Key, aesAlg.IV)

            ' Create the streams used for decryption.
            Using msDecrypt As New MemoryStream(cipherText)
                Using csDecrypt As New CryptoStream(msDecrypt, decryptor, CryptoStreamMode.Read)
                    Using srDecrypt As New StreamReader(csDecrypt)

                        ' Read the decrypted bytes from the decrypting stream
                        ' and place them in a string.
                        plaintext = srDecrypt.ReadToEnd()
                    End Using
                End Using
            End Using
        End Using

        Return plaintext

    End Function


    ''' <summary>
    ''' DecryptBytesfromBytes_AES
    ''' </summary>
    ''' <param name="cipherText"></param>
    ''' <param name="key"></param>
    ''' <param name="iV"></param>
    Public Shared Function DecryptBytesfromBytes_AES(ByVal cipherText() As Byte, ByVal key() As Byte, ByVal iV() As Byte) As Byte()

        ' Check arguments.
        If cipherText Is Nothing OrElse cipherText.Length <= 0 Then Throw New ArgumentNullException("cipherText")
        If key Is Nothing OrElse key.Length <= 0 Then Throw New ArgumentNullException("Key")
        If iV Is Nothing OrElse iV.Length <= 0 Then Throw New ArgumentNullException("Key")

        ' Create an RijndaelManaged object with the specified key and IV.
        Using aesAlg As New RijndaelManaged()

            ' Provide the RijndaelManaged object with the specified key and IV.
            aesAlg.Key = key
            aesAlg.IV = iV

            ' Create a decrytor to perform the stream transform.
            Dim decryptor As ICryptoTransform = aesAlg.CreateDecryptor(aesAlg.Key, aesAlg.IV)

            ' Create the streams used for decryption.
            Using msDecrypt As New MemoryStream(cipherText)
                Using csDecrypt As New CryptoStream(msDecrypt, decryptor, CryptoStreamMode.Read)
                    Using msResult As New MemoryStream()
                        csDecrypt.CopyTo(msResult)
                        cipherText = msResult.ToArray
                    End Using
                End Using
            End Using
        End Using

        Return cipherText

    End Function


#Region "Criptografia Bytes"

    ''' <summary>
    ''' DesCriptografaBytes
    ''' </summary>
    ''' <param name="conteudoCriptografado"></param>
    ''' <param name="senha"></param>
    Public Shared Function DesCriptografaBytes(ByVal conteudoCriptografado() As Byte, senha As String) As String

        If String.IsNullOrEmpty(senha) Then
            senha = "CHAVE_PADRAO_AES"
        End If

        Dim key = ASCIIEncoding.ASCII.GetBytes(senha)
        Dim iv = ASCIIEncoding.ASCII.GetBytes(senha)

        Dim retorno As String

        Try
            retorno = DecryptStringfromBytes_AES(conteudoCriptografado, key, iv)
        Catch
            retorno = ""
        End Try

        Return retorno

    End Function

    ''' <summary>
    ''' DesCriptografaBytesToBytes
    ''' </summary>
    ''' <param name="conteudoCriptografado"></param>
    ''' <param name="senha"></param>
    Public Shared Function DesCriptografaBytesToBytes(ByVal conteudoCriptografado() As Byte, senha As String) As Byte()

        If String.IsNullOrEmpty(senha) Then
            senha = "CHAVE_PADRAO_AES"
        End If

        Dim key = ASCIIEncoding.ASCII.GetBytes(senha)
        Dim iv = ASCIIEncoding.ASCII.GetBytes(senha)

        Dim retorno() As Byte

        Try
            retorno = DecryptBytesfromBytes_AES(conteudoCriptografado, key, iv)
        Catch
            retorno = Nothing
        End Try

        Return retorno

    End Function

#End Region

    Public Shared Function DeCrypt(inpu As String, Optional cKey As String = "", Optional ByVal programaOrigem As String = "") As String
        Dim ReturnValue As String
        Dim sStr As Text.StringBuilder

        If inpu = Nothing Then inpu = ""

        'Se o asc retornar 143 a configuração regional está correta
        Dim wlTemp As Integer = Asc(ChrW(143))
        If wlTemp <> 143 Then
            Dim msg = "A configuração do Idioma está incorreta no Windows" + Environment.NewLine + Environment.NewLine +
                      "Arrume a configuração do Idioma para programas não Unicode" + Environment.NewLine + Environment.NewLine +
                      "Painel de Controle do Windows -> Região -> Guia Administrativo" + Environment.NewLine + Environment.NewLine +
                      "Resultado Asc: " & wlTemp
            FgMsgBoxVB(msg, programaOrigem)
            FinalizaProjeto()
        End If

        If String.IsNullOrEmpty(cKey) Then cKey = My.Resources.ckey
        'levantando para STRING de desencriptografia
        sStr = New Text.StringBuilder
        Dim wlShitType As Integer = 3
        ' definindo tratamento binario
        Dim wlShitPos As Integer = TransformaInteger(2 ^ wlShitType)
        For i As Integer = 1 To inpu.Length
            'Se o resultado for menor que 32 alguma coisa deu errado no encoding
            Dim wlValue As Integer = Asc(inpu.Substring(i - 1, 1)) - Asc(cKey.Substring(wlShitPos - 1, 1))
            If wlValue < 0 Then wlValue += 255
            sStr.Append(GetChar(wlValue))
            wlShitPos += 1
            If wlShitPos > 2 ^ (wlShitType + 1) Then
                If wlShitType = 6 Then
                    wlShitType = 3
                Else
                    If wlShitType = 3 Then
                        wlShitType = 5
                    Else
                        If wlShitType = 5 Then
                            wlShitType = 2
                        Else
                            If wlShitType = 2 Then
                                wlShitType = 4
                            Else
                                If wlShitType = 4 Then
                                    wlShitType = 1
                                Else
                                    If wlShitType = 1 Then
                                        wlShitType = 0
                                    Else
                                        If wlShitType = 0 Then
                                            wlShitType = 6
                                        Else
                                            'Nao processar
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
                wlShitPos = TransformaInteger(2 ^ wlShitType)
            End If
        Next

        'Retornando o valor desencriptografado
        ReturnValue = sStr.ToString
        Return ReturnValue
    End Function

    ''' <summary>
    ''' Critografa SHA256 um texto passado como parâmetro, retornando a seqüência de 64 dígitos hexadecimais da resposta no caixa baixa
    ''' https://security.stackexchange.com/questions/9315/md5-is-sometimes-case-sensitive
    ''' </summary>
    ''' <param name="stringToHash">Texto que será criptografado</param>
    ''' <returns>String em minúsculas</returns>
    ''' <remarks></remarks>
    Public Shared Function HashSha256OfString(ByVal stringToHash As String) As String
        Dim oHashAlgorithm = New System.Security.Cryptography.SHA256Managed()
        Dim bytesToHash() As Byte = System.Text.Encoding.UTF8.GetBytes(stringToHash)

        bytesToHash = oHashAlgorithm.ComputeHash(bytesToHash)

        Dim myBuilder As String = ""

        For Each b As Byte In bytesToHash

            myBuilder += b.ToString("x2")
        Next

        Return myBuilder
    End Function

    Private Shared Function TiraAcentoPuro(ByVal wlpalavra As Object) As String
        If wlpalavra Is Nothing Then Return ""
        Dim newPalavra As String = wlpalavra.ToString
        If String.IsNullOrEmpty(newPalavra) Then Return ""
        newPalavra = newPalavra.Replace(GetChar(26), "").Replace(GetChar(27), "")  'O ponto apresenta o caracter ASCII 26

        newPalavra = newPalavra.Replace(GetChar(63), "") 'ASCII 63 - "?" no lugar de #  então sai do sistema

        Dim NewWord As String = newPalavra

        Dim tamanho As Integer = newPalavra.Length
        For i As Integer = 0 To tamanho - 1
            If i > tamanho - 1 Then Exit For
            Try
                Select Case Asc(NewWord.Substring(i, 1))
                    'analisa caracter por caracter de NewWord em busca de um caracter não-permitido
                    'permitido é qualquer valor ASCII alfanumérico . - e _
                    Case 128
                        NewWord = NewWord.Substring(0, i) & "C" & Right(newPalavra, tamanho - i - 1)
                    Case 182, AscW("À") To AscW("Ã"), AscW("Å")
                        NewWord = NewWord.Substring(0, i) & "A" & Right(newPalavra, tamanho - i - 1)
                    Case AscW("Ç")
                        NewWord = NewWord.Substring(0, i) & "C" & Right(newPalavra, tamanho - i - 1)
                    Case AscW("È") To AscW("Ê")
                        NewWord = NewWord.Substring(0, i) & "E" & Right(newPalavra, tamanho - i - 1)
                    Case AscW("Ì") To AscW("Í")
                        NewWord = NewWord.Substring(0, i) & "I" & Right(newPalavra, tamanho - i - 1)
                    Case AscW("Ñ")
                        NewWord = NewWord.Substring(0, i) & "N" & Right(newPalavra, tamanho - i - 1)
                    Case AscW("Ò") To AscW("Õ")
                        NewWord = NewWord.Substring(0, i) & "O" & Right(newPalavra, tamanho - i - 1)
                    Case AscW("Ú") To AscW("Ü")
                        NewWord = NewWord.Substring(0, i) & "U" & Right(newPalavra, tamanho - i - 1)
                    Case AscW("à") To AscW("ã")
                        NewWord = NewWord.Substring(0, i) & "a" & Right(newPalavra, tamanho - i - 1)
                    Case AscW("ç")
                        NewWord = NewWord.Substring(0, i) & "c" & Right(newPalavra, tamanho - i - 1)
                    Case AscW("è") To AscW("ê")
                        NewWord = NewWord.Substring(0, i) & "e" & Right(newPalavra, tamanho - i - 1)
                    Case AscW("ì") To AscW("í")
                        NewWord = NewWord.Substring(0, i) & "i" & Right(newPalavra, tamanho - i - 1)
                    Case AscW("ñ")
                        NewWord = NewWord.Substring(0, i) & "n" & Right(newPalavra, tamanho - i - 1)
                    Case AscW("ó") To AscW("õ")
                        NewWord = NewWord.Substring(0, i) & "o" & Right(newPalavra, tamanho - i - 1)
                    Case AscW("ú") To AscW("ü")
                        NewWord = NewWord.Substring(0, i) & "u" & Right(newPalavra, tamanho - i - 1)
                    Case 144, 147
                        NewWord = NewWord.Substring(0, i) & GetChar(26) & Right(newPalavra, tamanho - i - 1)
                    Case 146
                        NewWord = NewWord.Substring(0, i) & " " & Right(newPalavra, tamanho - i - 1)
                    Case 150
                        NewWord = NewWord.Substring(0, i) & "-" & Right(newPalavra, tamanho - i - 1)

                        'Letras Gregas ou outros Caracteres
                    Case 145, 148, 149, 183 To 191, AscW("Ä"), AscW("Æ"), AscW("Ë"), AscW("Î") To AscW("Ð"), AscW("Ö") To AscW("Ù"), AscW("Ý") To AscW("ß")
                    Case AscW("ä") To AscW("æ"), AscW("ë"), AscW("î") To AscW("ð"), AscW("ò"), AscW("ö") To AscW("ù")
                End Select

            Catch ex As Exception
                Cat.GravaMensagemLogCataloto(String.Format("TiraAcentoPuro {0} => ", i & " Tamanho=" & tamanho) & ex.Message)
                FgMsgBoxVB(ex.Message, i & " Tamanho=" & tamanho)
            End Try
        Next

        NewWord = NewWord.Replace(GetChar(26), "")
        Return NewWord
    End Function


End Class
