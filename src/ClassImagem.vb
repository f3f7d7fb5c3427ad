' Turns item image files on disk into bitmaps and writes such files from text. For display, the
' bytes of a ".dlz" file pass through Tr.DesCriptografaBytesToBytes before decoding. Results can
' be shrunk to 165 or 60 pixel squares, and a placeholder image is used when a file is missing or
' unreadable. The text path takes a field from a catalog text file, runs it through
' Tr.DesCriptografa and Base64 decoding, and writes the result to disk, swapping in a ".tmp" copy
' when the target exists. TemImagens and the directory properties must be set before
' GetPathImagemCatalogo, whose result is the path the loaders expect. ImagemNaoDisponivel must be
' set before any loader reaches a fallback.
Imports System.IO

Public Class ClassImagem
    Private m_TemImagens As Boolean

    Public Property TemImagens() As Boolean
        Set(ByVal Value As Boolean)
            m_TemImagens = Value
        End Set
        Get
            TemImagens = m_TemImagens
        End Get
    End Property

    ''' <summary>
    ''' Scales the image to fit inside width by height while keeping its aspect ratio, centred on a
    ''' white canvas of exactly that size. For example, 400x200 into 165x165 gives ratios 0.4125 and
    ''' 0.825; the smaller ratio wins, so the image is drawn 165x82 at destY 41, with white bands
    ''' above and below.
    ''' </summary>
    Public Function FixedSize(imgPhoto As Image, width As Integer, height As Integer, Optional usar8Bits As Boolean = False) As Image
        Dim sourceWidth = imgPhoto.Width
        Dim sourceHeight = imgPhoto.Height
        Const sourceX As Integer = 0
        Const sourceY As Integer = 0
        Dim destX As Integer = 0
        Dim destY As Integer = 0

        Dim nPercent As Double
        Dim nPercentW As Double
        Dim nPercentH As Double

        nPercentW = CSng(width) / CSng(sourceWidth)
        nPercentH = CSng(height) / CSng(sourceHeight)
        ' The axis with the smaller ratio limits the scale; the other axis gets the centring
        ' offset, while its counterpart offset stays 0.
        If nPercentH < nPercentW Then
            nPercent = nPercentH
            destX = Convert.ToInt16((width - (sourceWidth * nPercent)) / 2)
        Else
            nPercent = nPercentW
            destY = Convert.ToInt16((height - (sourceHeight * nPercent)) / 2)
        End If

        Dim destWidth As Integer = Tr.TransformaInteger(Math.Truncate(sourceWidth * nPercent))
        Dim destHeight As Integer = Tr.TransformaInteger(Math.Truncate(sourceHeight * nPercent))

        Dim formatPixel As System.Drawing.Imaging.PixelFormat

        '23/03/2016 a compressao pra bits fica feia e perde-se qualidade pra imagens coloridas.
        'Porem, eh bem nitida pra imagens P&B, e fica bastante leve
        If usar8Bits Then
            formatPixel = System.Drawing.Imaging.PixelFormat.Format8bppIndexed
        Else
            formatPixel = System.Drawing.Imaging.PixelFormat.Format24bppRgb
        End If

        ' Drawing always happens on a 24-bit canvas, since Graphics.FromImage cannot draw onto an
        ' indexed format; the 8-bit form is obtained afterwards by cloning.
        Dim bmPhoto As System.Drawing.Bitmap = New System.Drawing.Bitmap(width, height, System.Drawing.Imaging.PixelFormat.Format24bppRgb)
        bmPhoto.SetResolution(imgPhoto.HorizontalResolution, imgPhoto.VerticalResolution)

        Dim grPhoto As Graphics = Graphics.FromImage(bmPhoto)
        grPhoto.Clear(Color.White)

        grPhoto.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic

        grPhoto.DrawImage(imgPhoto,
                          New Rectangle(destX, destY, destWidth, destHeight),
                          New Rectangle(sourceX, sourceY, sourceWidth, sourceHeight),
                          GraphicsUnit.Pixel)
        grPhoto.Dispose()

        If usar8Bits Then
            ' Clone converts the finished canvas to the indexed format, and the 24-bit original is
            ' disposed because only the copy is returned.
            Dim bm8 As System.Drawing.Bitmap = bmPhoto.Clone(New Rectangle(0, 0, width, height), formatPixel)
            bmPhoto.Dispose()
            Return bm8
        End If
        Return bmPhoto
    End Function
    ''' <summary>
    ''' m_diretorioImagens backs both Dir_Imagens and DiretorioImagens1, so setting either one
    ''' changes the other.
    ''' </summary>
    Private m_diretorioImagens As String
    Private m_DiretorioImagens2 As String
    Private m_DiretorioImagens3 As String
    ''' <summary>
    ''' Placeholder returned in place of an image whenever a file is absent or cannot be read or
    ''' decoded.
    ''' </summary>
    Private m_ImagemNaoDisponivel As Image

    Public Property Dir_Imagens() As String
        Set(ByVal Value As String)
            m_diretorioImagens = Value
        End Set
        Get
            Dir_Imagens = m_diretorioImagens
        End Get
    End Property
    Public Property ImagemNaoDisponivel() As Image
        Set(ByVal Value As Image)
            m_ImagemNaoDisponivel = Value
        End Set
        Get
            ImagemNaoDisponivel = m_ImagemNaoDisponivel
        End Get
    End Property

    Public Property DiretorioImagens1() As String
        Set(ByVal Value As String)
            m_diretorioImagens = Value
        End Set
        Get
            DiretorioImagens1 = m_diretorioImagens
        End Get
    End Property

    Public Property DiretorioImagens2() As String
        Set(ByVal Value As String)
            m_DiretorioImagens2 = Value
        End Set
        Get
            DiretorioImagens2 = m_DiretorioImagens2
        End Get
    End Property
    Public Property DiretorioImagens3() As String
        Set(ByVal Value As String)
            m_DiretorioImagens3 = Value
        End Set
        Get
            DiretorioImagens3 = m_DiretorioImagens3
        End Get
    End Property
    ''' <summary>
    ''' The watermark is stretched to the picture box's size rather than the image's size, then
    ''' centred horizontally and placed at one third of the leftover height. For example, an 800x600
    ''' image in a 400x300 box gets posX 200 and posY 100. The input image is copied, so
    ''' picImagem.Image itself is not drawn on.
    ''' </summary>
    Public Function AplicaWaterMarkPicture(picImagem As PictureBox, picMarcaDagua As PictureBox) As Image
        Dim bmWaterMark = New Bitmap(picMarcaDagua.Image, picImagem.Width, picImagem.Height)
        Dim bmOriginal = New Bitmap(picImagem.Image)
        Dim posX = (bmOriginal.Width - bmWaterMark.Width) \ 2
        Dim posY = (bmOriginal.Height - bmWaterMark.Height) \ 3
        ' The Boolean from DrawWatermark is not checked here, so on failure the unmarked copy is
        ' returned.
        DrawWatermark(bmWaterMark, bmOriginal, posX, posY)
        Return bmOriginal
    End Function
    ''' <summary>
    ''' Works in place on watermark_bm before drawing it onto result_bm. Every pixel gets alpha 80
    ''' out of 255, and the colour of the top-left pixel, read after that change, becomes fully
    ''' transparent. Any exception yields False.
    ''' </summary>
    Private Shared Function DrawWatermark(watermark_bm As Bitmap, result_bm As Bitmap, x As Integer, y As Integer) As Boolean
        Try
            For i = 0 To watermark_bm.Height - 1
                For j As Integer = 0 To watermark_bm.Width - 1
                    Dim p As Color = watermark_bm.GetPixel(j, i)
                    watermark_bm.SetPixel(j, i, Color.FromArgb(80, p.R, p.G, p.B))
                Next j
            Next i
            watermark_bm.MakeTransparent(watermark_bm.GetPixel(0, 0))
            Using pagina_gr As Graphics = Graphics.FromImage(result_bm)
                pagina_gr.DrawImage(watermark_bm, x, y)
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Caso utilizarBaixaResolucao  seja true a resolução será em 165
    ''' </summary>
    ''' <param name="pathImagemDll">Path do arquivo DLL</param>
    ''' <param name="pathImagemDestino">Path que sera salvo da imagem convertida</param>
    ''' <returns></returns>
    Public Function CarregaImagemCatalogo(ByVal pathImagemDll As String, ByVal pathImagemDestino As String,
                                          Optional removeImagemComErro As Boolean = False,
                                          Optional ByVal utilizarBaixaResolucao As Boolean = False) As Boolean
        ' A missing file returns False; reading the text itself is outside the Try, so read errors
        ' reach the caller.
        If Not System.IO.File.Exists(pathImagemDll) Then
            Return False
        End If
        Dim linhaArquivo = CarregaStringArquivo(pathImagemDll)
        Dim codigoIMagem = SeparaCodigoString(linhaArquivo)
        Try
            Dim tamanhoArquivo As Long = 0
            ' A False result from CriaImagemBase64 returns False without deleting the source;
            ' deletion happens only when an exception is thrown.
            If Not CriaImagemBase64(codigoIMagem, pathImagemDestino, tamanhoArquivo, exibeMensagemErro:=False, arquivoEHVersao:=False, utilizarBaixaResolucao:=utilizarBaixaResolucao, precisaGarantiaIntegridade:=False) Then
                Return False
            End If
        Catch ex As Exception
            If removeImagemComErro Then TentaRemoverImagem(pathImagemDll)
            Return False
        End Try
        Return True
    End Function

    Public Function CarregaImagemCatalogo(ByVal pathImagemDll As String, ByRef pictureBox As PictureBox, Optional removeImagemComErro As Boolean = False, Optional ByVal utilizarBaixaResolucao As ClassImagem.ResolucaoImagem = ClassImagem.ResolucaoImagem.Normal) As Boolean
        Return My_carregaImagemCatalogo(pathImagemDll, pictureBox, removeImagemComErro, utilizarBaixaResolucao)
    End Function
    ''' <summary>
    ''' Exceptions from decoding are caught here, and the source file is optionally deleted so a
    ''' damaged file is not retried.
    ''' </summary>
    Private Function My_carregaImagemCatalogo(ByVal pathImagemDll As String, ByRef pictureBox As PictureBox, removeImagemComErro As Boolean, Optional ByVal utilizarBaixaResolucao As ClassImagem.ResolucaoImagem = ClassImagem.ResolucaoImagem.Normal) As Boolean
        If Not System.IO.File.Exists(pathImagemDll) Then
            Return False
        End If
        Try
            CriaImagemBinarioPicture(pathImagemDll, pictureBox, utilizarBaixaResolucao)
        Catch ex As Exception
            If removeImagemComErro Then TentaRemoverImagem(pathImagemDll)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Normal returns the shared placeholder instance itself, so callers must not dispose it; the
    ''' reduced sizes are new bitmaps that stretch the placeholder to a square.
    ''' </summary>
    Private Function RedimensionaImagemNaoDisponivel(resolucao As ResolucaoImagem) As Image
        If (resolucao = ResolucaoImagem.Baixa165) Then
            Return New Bitmap(m_ImagemNaoDisponivel, 165, 165)
        ElseIf resolucao = ResolucaoImagem.UltraBaixa60 Then
            Return New Bitmap(m_ImagemNaoDisponivel, 60, 60)
        Else
            Return m_ImagemNaoDisponivel
        End If
    End Function
    ''' <summary>
    ''' Any failure while reading or decoding deletes the file and yields the placeholder. The
    ''' reduced sizes here are plain stretches to a square, unlike the letterboxing of FixedSize.
    ''' </summary>
    Public Function CriaImagemBinarioBitmap(localArquivo As String, Optional resolucao As ClassImagem.ResolucaoImagem = ClassImagem.ResolucaoImagem.Normal) As Image
        If Not File.Exists(localArquivo) Then
            Return RedimensionaImagemNaoDisponivel(resolucao)
        End If
        Try
            Dim arquivoByteEncriptado = File.ReadAllBytes(localArquivo)
            Dim arquivoByteDesencriptado = Tr.DesCriptografaBytesToBytes(arquivoByteEncriptado, Tr.GetAESPwd2)
            Using ms = New MemoryStream(arquivoByteDesencriptado)
                ' A Bitmap built from a stream needs that stream open, so a copy is returned
                ' before both Using blocks dispose the stream and the source.
                Using src = New Bitmap(ms)
                    If resolucao = ResolucaoImagem.Baixa165 Then
                        Return New Bitmap(src, 165, 165)
                    ElseIf resolucao = ResolucaoImagem.UltraBaixa60 Then
                        Return New Bitmap(src, 60, 60)
                    Else
                        Return New Bitmap(src)
                    End If
                End Using
            End Using
        Catch ex As Exception
            TentaRemoverImagem(localArquivo)
            Return RedimensionaImagemNaoDisponivel(resolucao)
        End Try
    End Function

    ''' <summary>
    ''' Esta Função recebe uma string de bytes criptografada e "retorna" os bytes desencriptados em <b>'pictureBox1'</b>      
    ''' </summary>
    ''' <param name="localArquivo">Localização do arquivo dlz</param>
    ''' <param name="pictureBox1">Picture box onde a imagem sera renderizada</param>
    ''' <param name="resolucao">Resolucao da imagem: baixa apliuca FixedSize165</param>
    ''' <returns></returns>
    Public Function CriaImagemBinarioPicture(localArquivo As String, ByRef pictureBox1 As PictureBox, Optional resolucao As ClassImagem.ResolucaoImagem = ClassImagem.ResolucaoImagem.Normal) As Boolean
        Dim arquivoByteEncriptado As Byte()
        Try
            ' Only read failures fall back to the placeholder and still report True; failures in
            ' later steps propagate to the caller.
            arquivoByteEncriptado = File.ReadAllBytes(localArquivo)
        Catch ex As Exception
            pictureBox1.Image = m_ImagemNaoDisponivel
            Return True
        End Try
        Dim arquivoByteDesencriptado = Tr.DesCriptografaBytesToBytes(arquivoByteEncriptado, Tr.GetAESPwd2)
        Using ms = New MemoryStream(arquivoByteDesencriptado)
            Using src = New Bitmap(ms)
                If (resolucao = ResolucaoImagem.Baixa165) Then
                    pictureBox1.Image = FixedSize(src, 165, 165)
                ElseIf resolucao = ResolucaoImagem.UltraBaixa60 Then
                    'usa 8 bits pra diminuir tamanho
                    pictureBox1.Image = FixedSize(src, 60, 60, usar8Bits:=True)
                Else
                    ' Normal resolution copies the bitmap so the picture box does not depend on
                    ' the disposed stream.
                    pictureBox1.Image = New Bitmap(src)
                End If
            End Using
        End Using
        Return True
    End Function

    ''' <summary>
    ''' Deletion errors are swallowed on purpose so that cleanup never masks the original failure.
    ''' </summary>
    Private Shared Sub TentaRemoverImagem(pathImagem As String)
        Try
            If File.Exists(pathImagem) Then
                File.Delete(pathImagem)
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Shared Function CarregaStringArquivo(codigoItem As String) As String
        Return File.ReadAllText(codigoItem)
    End Function

    ''' <summary>
    ''' The thumbnail path stretches to 165x165 without keeping the aspect ratio; both branches
    ''' return a copy, for the same stream reason as above.
    ''' </summary>
    Public Function ConverteBytesEmImagem(ByRef vetorBytes As Byte(), Optional ByVal utilizarBaixaResolucao As Boolean = False) As Bitmap
        Using ms = New MemoryStream(vetorBytes)
            Using fullImage = New Bitmap(ms)
                If (utilizarBaixaResolucao = True) Then
                    Using thumbnail As Image = fullImage.GetThumbnailImage(165, 165, Nothing, IntPtr.Zero)
                        Return New Bitmap(thumbnail)
                    End Using
                Else
                    Return New Bitmap(fullImage)
                End If
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Returns False when the decoded text is not valid Base64, when a version check fails, or when
    ''' writing throws. tamanhoReferencia is ByRef: when it is 0 and the target exists, it receives
    ''' the new file's length. A later call with a different length leaves the existing file in
    ''' place and still returns True. For example, a first write of 5120 bytes sets it to 5120, and
    ''' a later 5000-byte result is not swapped in.
    ''' </summary>
    Public Function CriaImagemBase64(ByRef stringBytes As String, ByRef fileName As String, ByRef tamanhoReferencia As Long, Optional exibeMensagemErro As Boolean = False, Optional ByVal arquivoEHVersao As Boolean = False, Optional ByVal utilizarBaixaResolucao As Boolean = False, Optional precisaGarantiaIntegridade As Boolean = True) As Boolean
        Dim textoDescriptografado As String = Tr.DesCriptografa(stringBytes)
        Dim imageBytes As Byte()
        Try
            imageBytes = Convert.FromBase64String(textoDescriptografado)
        Catch
            Return False
        End Try

        Try
            If utilizarBaixaResolucao Then

                ' Reduction is best effort: if it fails, the empty Catch keeps the full-size
                ' bytes.
                Dim baixaResolucao = ConverteBytesEmImagem(imageBytes, utilizarBaixaResolucao)
                imageBytes = ImageToByteArray(baixaResolucao)
            End If
        Catch

        End Try

        Try
            'Se o arquivo ja existe, entao precisa renomea-lo, pois, o arquivo pode estar "em uso"
            If File.Exists(fileName) Then
                ' A stale ".old" is removed first, since File.Replace uses that name for the
                ' backup of the file being replaced.
                If File.Exists(fileName & ".old") Then File.Delete(fileName & ".old")
                File.WriteAllBytes(fileName & ".tmp", imageBytes)

                'forçar garbage collection, pois se arquivo estah aberto pode haver erro na hora de deletar
                System.GC.Collect()

                If precisaGarantiaIntegridade Then Sleep(1000)

                FgDoevents()
                Dim fInfo As New FileInfo(fileName & ".tmp")
                If arquivoEHVersao Then
                    Dim fshortVersion As String
                    Dim nextVersion As String = ""
                    ' In version mode the ".tmp" file is checked with Retorna_versao, and an empty
                    ' result aborts before the target is touched.
                    fshortVersion = Retorna_versao(fileName & ".tmp", nextVersion)
                    If String.IsNullOrEmpty(fshortVersion) Then
                        Return False
                    End If
                End If

                If tamanhoReferencia = 0 Then
                    tamanhoReferencia = fInfo.Length
                    ' File.Replace moves ".tmp" over the target and keeps the previous content as
                    ' ".old", which is removed in the cleanup below.
                    File.Replace(fileName & ".tmp", fileName, fileName & ".old")
                Else

                    If fInfo.Length = tamanhoReferencia Then
                        File.Replace(fileName & ".tmp", fileName, fileName & ".old")
                    End If
                End If
            Else
                ' No existing target means no swap is needed; tamanhoReferencia is left unchanged
                ' on this path.
                File.WriteAllBytes(fileName, imageBytes) 'isso cria a imagem byte a byte
            End If
        Catch ex As Exception
            If exibeMensagemErro Then FgMsgBoxVB(ex.Message, "CriaImagem")
            Return False
        End Try
        If precisaGarantiaIntegridade Then Sleep(1000)
        FgDoevents()
        ' Cleanup errors are ignored because the image is already in place; a ".tmp" left by a
        ' size mismatch is removed here too.
        Try
            Dim old = fileName & ".old"
            If File.Exists(old) Then File.Delete(old)
            'Delete all files renamed
            If File.Exists(fileName & ".tmp") Then File.Delete(fileName & ".tmp")
        Catch ex As Exception

        End Try
        Return True
    End Function

    ''' <summary>
    ''' Always encodes as JPEG, so any transparency or indexed palette is lost in the returned
    ''' bytes.
    ''' </summary>
    Public Function ImageToByteArray(imageIn As Image) As Byte()
        Dim ms As New MemoryStream()
        imageIn.Save(ms, Imaging.ImageFormat.Jpeg)
        Return ms.ToArray()
    End Function
    ''' <summary>
    ''' Returns the placeholder for a missing or unreadable file, without deleting it; decoding
    ''' errors after the read propagate to the caller.
    ''' </summary>
    Public Function CriaImagemSystemDrawing(pathImagem As String) As Image
        Dim localaArquivoImagem = pathImagem
        If Not File.Exists(localaArquivoImagem) Then
            Return m_ImagemNaoDisponivel
        End If
        Dim arquivoByteEncriptado As Byte()
        Try
            arquivoByteEncriptado = File.ReadAllBytes(pathImagem)
        Catch ex As Exception
            Return m_ImagemNaoDisponivel
        End Try
        Dim arquivoByteDesencriptado = Tr.DesCriptografaBytesToBytes(arquivoByteEncriptado, Tr.GetAESPwd2)
        Using ms = New MemoryStream(arquivoByteDesencriptado)
            Using img = Image.FromStream(ms)
                Return New Bitmap(img)
            End Using
        End Using
    End Function
    ''' <summary>
    ''' Returns the element at index 1 of Tr.Split's result for the separator "&lt;;&gt;", and an
    ''' empty string when that element cannot be read.
    ''' </summary>
    Private Shared Function SeparaCodigoString(linhaArquivo As String) As String
        Dim separador As String = "<;>"
        Dim detalhes = Tr.Split(linhaArquivo, separador)
        Try
            Return detalhes(1)
        Catch
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Returns the item's ".dlz" path in the chosen directory, then "ND.dlz" in the same directory,
    ''' and otherwise an empty string. The empty string also covers TemImagens being off and any
    ''' exception.
    ''' </summary>
    Public Function GetPathImagemCatalogo(codigoItem As String, numeroImagem As Integer) As String
        Try
            If Not Me.TemImagens Then
                Return ""
            End If

            ' Both names read the same field, so this check is true only when that shared
            ' directory is empty.
            If String.IsNullOrEmpty(Me.Dir_Imagens) AndAlso String.IsNullOrEmpty(Me.DiretorioImagens1) Then
                Return ""
            End If
            Dim dirImagem = Me.Dir_Imagens
            ' Values other than 1 to 3 keep Dir_Imagens; number 1 resolves to the same field
            ' anyway.
            Select Case numeroImagem
                Case 1
                    dirImagem = Me.DiretorioImagens1
                Case 2
                    dirImagem = Me.DiretorioImagens2
                Case 3
                    dirImagem = Me.DiretorioImagens3
            End Select

            Dim pathImagemCodigo = Path.Combine(dirImagem, codigoItem & ".dlz")
            If File.Exists(pathImagemCodigo) Then
                Return pathImagemCodigo
            Else
                pathImagemCodigo = Path.Combine(dirImagem, "ND.dlz")
                If File.Exists(pathImagemCodigo) Then
                    Return pathImagemCodigo
                End If
            End If
        Catch ex As Exception

        End Try
        Return ""
    End Function

    Public Enum MyImg
        Imagem1 = 1
        Imagem2 = 2
        Imagem3 = 3
        Imagem4 = 4
        Imagem5 = 5
        ScriptSql = 6
        BYTES = 7
    End Enum
    ''' <summary>
    ''' Baixa165 and UltraBaixa60 map to the 165 and 60 pixel squares produced by the loaders;
    ''' Normal keeps the decoded size.
    ''' </summary>
    Public Enum ResolucaoImagem
        Normal = 0
        Baixa165 = 1
        UltraBaixa60 = 2
    End Enum
End Class
