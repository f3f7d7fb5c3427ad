Imports System.Data.SqlClient
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Threading
Imports Microsoft.Win32

Partial Public Class Tr

    Public Shared m_SeparatorDecimalEhVirgula As Boolean

    ''' <summary>
    ''' Inside Tr this shared Char hides Microsoft.VisualBasic.vbCr; because it is a field and not a
    ''' constant, any code can reassign it.
    ''' </summary>
    Public Shared vbCr As Char = Microsoft.VisualBasic.vbCr

    ''' <summary>
    ''' Inside Tr this name hides the Windows Forms HorizontalAlignment; FixedStringAlign takes this
    ''' one.
    ''' </summary>
    Public Enum HorizontalAlignment As Integer
        Left = 0
        Center = 1
        Right = 2
    End Enum

    ''' <summary>
    ''' Hides Microsoft.VisualBasic.IsNumeric inside Tr. Decimal.TryParse uses the thread culture,
    ''' so under pt-BR '1,5' is 1.5, and '1.5' is accepted as 15 because the dot is the group
    ''' separator. Null or empty gives False.
    ''' </summary>
    Public Shared Function IsNumeric(ByVal conteudo As String) As Boolean
        If String.IsNullOrEmpty(conteudo) Then Return False
        Dim numero As Decimal = Nothing
        Dim ehNumero As Boolean = Decimal.TryParse(conteudo, numero)
        Return ehNumero
    End Function

    ''' <summary>
    ''' Turns date text into sortable yyyyMMdd. Empty text, or text made only of slashes, colons or
    ''' zeros plus blanks, gives ''. A 10-character text with '/' is rearranged by position with no
    ''' validation, and a 7-character 'MM/yyyy' becomes yyyyMM. Any other form goes through
    ''' ConverteData.
    ''' </summary>
    Public Shared Function Inverte(ByVal wlDate As String) As String
        If String.IsNullOrEmpty(wlDate) Then Return String.Empty
        If String.IsNullOrWhiteSpace(wlDate?.Replace("/", "")) Then Return String.Empty
        If String.IsNullOrWhiteSpace(wlDate?.Replace(":", "")) Then Return String.Empty
        If String.IsNullOrWhiteSpace(wlDate?.Replace("0", "")) Then Return String.Empty

        If wlDate?.Length = 10 AndAlso wlDate.Contains("/") Then
            Dim ano As String = wlDate.Substring(6, 4)
            Dim mes As String = wlDate.Substring(3, 2)
            Dim dia As String = wlDate.Substring(0, 2)
            Return ano & mes & dia
        ElseIf wlDate.Length = 7 Then
            Dim anoMes As String = wlDate.Substring(3, 4)
            Dim mesAno As String = wlDate.Substring(0, 2)
            Return anoMes & mesAno
        ElseIf wlDate.Equals("99/99/9999") Then
            Return "99999999"
        Else
            Return Format(ConverteData(wlDate), "yyyyMMdd")
        End If
    End Function

    ''' <summary>
    ''' Splits on the whole separator string and keeps empty entries: 'a;;b' on ';' gives 'a', ''
    ''' and 'b'. A null conteudo throws.
    ''' </summary>
    Public Shared Function Split(ByVal conteudo As String, ByVal separador As String) As String()
        Dim separadores As String() = {separador}
        Return conteudo.Split(separadores, StringSplitOptions.None)
    End Function

    ''' <summary>
    ''' Processes pending window messages; any exception from DoEvents is ignored.
    ''' </summary>
    Public Shared Sub FgDoevents()
        Try
            Application.DoEvents()
        Catch ex As Exception
        End Try
    End Sub

    Public Shared Function ConvertePathParaHtml(ByVal caminhoArquivo As String) As String
        Dim caminhoHtml As String = "file:///" & caminhoArquivo.Replace("\", "/")
        Return caminhoHtml
    End Function

    ''' <summary>
    ''' Zero becomes ''; other values use pt-BR text, e.g. 1.5 gives '1,5'.
    ''' </summary>
    Public Shared Function CZeroToEmpty(ByVal valor As Decimal) As String
        If valor = 0 Then Return ""
        Return TransformaString(valor)
    End Function

    Public Shared Function CZeroToEmpty(ByVal valor As Integer) As String
        If valor = 0 Then Return ""
        Return TransformaString(valor)
    End Function

    ''' <summary>
    ''' Non-numeric text also reads as 0 through TransformaCurrency and so becomes ''. Any other
    ''' text is returned as given, not reformatted.
    ''' </summary>
    Public Shared Function CZeroToEmpty(ByVal valor As String) As String
        If TransformaCurrency(valor) = 0 Then Return ""
        Return valor
    End Function

    Public Shared Function ExecutaBDImagens(ByVal auxSQL As String, Optional ByVal ocultaErrorMessage As Boolean = False) As Integer
        Return -1
    End Function

    Public Shared Function ExecutaCno(ByVal auxSQL As String, Optional ByVal ocultaErrorMessage As Boolean = False) As Integer
        Return -1
    End Function

    Public Shared Function ExecutaCne(ByVal auxSQL As String, Optional ByVal ocultaErrorMessage As Boolean = False) As Integer
        Return -1
    End Function

    ''' <summary>
    ''' Blank input counts as valid. Text with ';' is checked address by address and fails at the
    ''' first bad one, so at most one message appears. A blank piece, such as the one after a
    ''' trailing ';', passes.
    ''' </summary>
    Public Shared Function ConsisteEmail(ByVal myEmail As String, Optional ByVal mostrarMsgErro As Boolean = True) As Boolean
        If String.IsNullOrWhiteSpace(myEmail) Then Return True

        Dim emailValido As Boolean
        If myEmail.Contains(";") Then
            Dim emails As String() = Split(myEmail, ";")
            For Each email As String In emails
                If Not ConsisteEmail(email, mostrarMsgErro) Then Return False
            Next
            Return True
        Else
            ' The local part allows letters, digits, '_', '-' and '.'. It is followed by dotted
            ' labels or a bracketed three-number IP prefix, and it ends in 2 to 4 letters or 1 to
            ' 3 digits, with an optional ']'.
            emailValido = Regex.IsMatch(myEmail, "^([\w-\.]+)@((\[[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\.)|(([\w-]+\.)+))([a-zA-Z]{2,4}|[0-9]{1,3})(\]?)$")
            If Not emailValido Then
                If mostrarMsgErro Then
                    FgMsgBoxVB("Os endereços de e-mail precisam ser da forma: 'usuario@algumlugar.dominio'" & Environment.NewLine & Environment.NewLine & "Email = " & myEmail, "ConsisteEmail")
                End If
            End If
            Return emailValido
        End If
    End Function

    ''' <summary>
    ''' Combines a date in any form ConverteData(String) reads with a time. A blank date, or a time
    ''' that is blank once its colons are removed, gives DateTime.MinValue.
    ''' </summary>
    Public Shared Function ConverteData(ByVal auxData_yyyyMMdd As String, ByVal auxHora As String) As DateTime
        auxData_yyyyMMdd = Trim(auxData_yyyyMMdd)
        Dim dataConvertida As DateTime
        Dim ano, mes, dia, hora, minuto As Integer
        Dim segundo As Integer = 0

        If String.IsNullOrWhiteSpace(Replace(auxHora, ":", "")) OrElse String.IsNullOrEmpty(auxData_yyyyMMdd) Then Return DateTime.MinValue

        dataConvertida = ConverteData(auxData_yyyyMMdd)
        ' The parsed date is formatted and read back only to get year, month and day for the
        ' constructor below.
        ano = Integer.Parse(Format(dataConvertida, "yyyy"), CultureInfo.GetCultureInfo("pt-BR"))
        mes = Integer.Parse(Format(dataConvertida, "MM"), CultureInfo.GetCultureInfo("pt-BR"))
        dia = Integer.Parse(Format(dataConvertida, "dd"), CultureInfo.GetCultureInfo("pt-BR"))
        ' The hour is always the first two characters, so a time like '8:30' reads '8:' and CInt
        ' throws; hours need two digits.
        hora = CInt(auxHora.Substring(0, 2))

        ' The length picks the layout: 'HH:mm' (5) and 'HH:mm:ss' (8) read minutes at index 3,
        ' while 'HHmm' and 'HHmmss' read them at 2. E.g. '083015' gives 8, 30, 15 and '08:30'
        ' gives 8, 30, 0.
        If auxHora.Length = 5 Then
            minuto = CInt(auxHora.Substring(3, 2))
        ElseIf auxHora.Length = 8 Then
            minuto = CInt(auxHora.Substring(3, 2))
        Else
            minuto = CInt(auxHora.Substring(2, 2))
        End If

        If auxHora.Length = 8 Then
            segundo = CInt(auxHora.Substring(6, 2))
        ElseIf auxHora.Length = 6 Then
            segundo = CInt(auxHora.Substring(4, 2))
        End If

        Dim resultado As New DateTime(ano, mes, dia, hora, minuto, segundo)
        Return resultado
    End Function

    Public Shared Function EditaTelefone(ByVal myFone As String) As String
        ' Keeps only the digits, drops one leading 0, then formats by count: 8 digits give
        ' '1234-5678', 10 give '(12) 3456-7890' and 11 give '(12) 34567-8901'. Any other count
        ' returns the input untouched. An empty String equals Nothing in VB, so text with no
        ' digits returns ''.
        Dim fone As String = GetSomenteNumeros(Trim(Replace(myFone, " ", "")))
        If fone = Nothing Then Return ""

        If Mid(fone, 1, 1) = "0" Then fone = Mid(fone, 2, fone.Length - 1)

        Select Case fone.Length
            Case 8
                Dim numero8 As String = GetDigitosTelefoneSemDdd(fone)
                Return numero8
            Case 10
                Dim ddd10 As String = GetDDD(fone)
                Dim numero10 As String = GetDigitosTelefoneSemDdd(fone)
                Return ddd10 & " " & numero10
            Case 11
                Dim ddd11 As String = GetDDD(fone)
                Dim numero11 As String = GetDigitosTelefoneSemDdd(fone)
                Return ddd11 & " " & numero11
        End Select

        Return myFone
    End Function

    ''' <summary>
    ''' Each character must parse as a number on its own, and '.' and ',' are refused outright; null
    ''' or empty gives False.
    ''' </summary>
    Public Shared Function TemSomenteNumeros(ByVal texto As String) As Boolean
        If String.IsNullOrEmpty(texto) Then Return False

        Dim tamanho As Integer = texto.Length
        For i As Integer = 1 To tamanho
            Dim caracter As String = Mid(texto, i, 1)
            If Not (IsNumeric(caracter) AndAlso caracter <> ".") OrElse caracter = "," Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' A year that is not four characters long is read as two-digit and 2000 is added, so '07'
    ''' gives 2007. Non-numeric parts become 0 through TransformaInteger, and the DateTime
    ''' constructor then throws.
    ''' </summary>
    Public Shared Function ConverteData(ByVal dia As String, ByVal mes As String, ByVal ano As String) As DateTime
        Dim anoConvertido As Integer
        If ano.Length = 4 Then
            anoConvertido = TransformaInteger(ano)
        Else
            anoConvertido = TransformaInteger(ano) + 2000
        End If
        Dim mesConvertido As Integer = TransformaInteger(mes)
        Dim diaConvertido As Integer = TransformaInteger(dia)
        Dim resultado As New DateTime(anoConvertido, mesConvertido, diaConvertido)
        Return resultado
    End Function

    ''' <summary>
    ''' Blank gives DateTime.MinValue; otherwise underscores are dropped and the text trimmed first.
    ''' When '/', '-' or '.' is present, the text goes to CDate under the thread culture. Separators
    ''' alone give MinValue, and text CDate refuses shows 'DATA INVÁLIDA' and gives MinValue.
    ''' </summary>
    Public Shared Function ConverteData(ByVal auxData As String) As DateTime
        Dim resultado As DateTime

        If String.IsNullOrWhiteSpace(auxData) Then
            resultado = DateTime.MinValue
        Else
            auxData = Trim(auxData.Replace("_", ""))

            Dim separador As String = ""
            If auxData.Contains("/") Then
                separador = "/"
            ElseIf auxData.Contains("-") Then
                separador = "-"
            ElseIf auxData.Contains(".") Then
                separador = "."
            End If

            Dim ano, mes, dia As Integer

            If Not String.IsNullOrEmpty(separador) Then
                If String.IsNullOrWhiteSpace(auxData.Replace(separador, "")) Then
                    resultado = DateTime.MinValue
                Else
                    Try
                        resultado = CDate(auxData)
                    Catch ex As Exception
                        FgMsgBoxVB("DATA INVÁLIDA", auxData)
                        resultado = DateTime.MinValue
                    End Try
                End If
            Else
                If String.IsNullOrWhiteSpace(auxData) Then
                    resultado = DateTime.MinValue
                Else
                    ' Without separators the length picks fixed positions. A length of 7 reads the
                    ' month from characters 1-2 and the year from 4-7, with day 1. A length of 8
                    ' is read as yyyyMMdd, 17 and 18 read the day first, and any other length goes
                    ' to CDate.
                    Select Case auxData.Length
                        Case 7
                            ano = Integer.Parse(auxData.Substring(3, 4), CultureInfo.GetCultureInfo("pt-BR"))
                            mes = Integer.Parse(auxData.Substring(0, 2), CultureInfo.GetCultureInfo("pt-BR"))
                            dia = 1
                        Case 8
                            If auxData.IndexOf(separador, StringComparison.OrdinalIgnoreCase) > 0 Then
                                ano = Integer.Parse(auxData.Substring(6, 2), CultureInfo.GetCultureInfo("pt-BR")) + 2000
                                mes = Integer.Parse(auxData.Substring(3, 2), CultureInfo.GetCultureInfo("pt-BR"))
                                dia = Integer.Parse(auxData.Substring(0, 2), CultureInfo.GetCultureInfo("pt-BR"))
                            Else
                                ano = Integer.Parse(auxData.Substring(0, 4), CultureInfo.GetCultureInfo("pt-BR"))
                                mes = Integer.Parse(auxData.Substring(4, 2), CultureInfo.GetCultureInfo("pt-BR"))
                                dia = Integer.Parse(auxData.Substring(6, 2), CultureInfo.GetCultureInfo("pt-BR"))
                            End If
                        Case 17
                            ano = Integer.Parse(auxData.Substring(6, 2), CultureInfo.GetCultureInfo("pt-BR")) + 2000
                            mes = Integer.Parse(auxData.Substring(3, 2), CultureInfo.GetCultureInfo("pt-BR"))
                            dia = Integer.Parse(auxData.Substring(0, 2), CultureInfo.GetCultureInfo("pt-BR"))
                        ' Here the month is a single character at index 3 and the year four digits
                        ' at index 6.
                        Case 18
                            ano = Integer.Parse(auxData.Substring(6, 4), CultureInfo.GetCultureInfo("pt-BR"))
                            mes = Integer.Parse(auxData.Substring(3, 1), CultureInfo.GetCultureInfo("pt-BR"))
                            dia = Integer.Parse(auxData.Substring(0, 2), CultureInfo.GetCultureInfo("pt-BR"))
                        Case Else
                            Try
                                Return CDate(auxData)
                            Catch ex As Exception
                                FgMsgBoxVB("DATA INVÁLIDA", auxData)
                                Return DateTime.MinValue
                            End Try
                    End Select

                    ' An impossible combination, e.g. month 13, shows a message and returns
                    ' DateTime.Now, not MinValue as the other failures do.
                    Try
                        Dim dataMontada As New DateTime(ano, mes, dia)
                        resultado = dataMontada
                    Catch ex As Exception
                        FgMsgBoxVB("DATA INVÁLIDA", "ConverteData: " & auxData)
                        resultado = DateTime.Now
                    End Try
                End If
            End If
        End If

        Return resultado
    End Function

    ''' <summary>
    ''' Puts a space between blocks of tamanhoBlocos characters but none after the last: 'ABCDEFG'
    ''' with 3 gives 'ABC DEF G'.
    ''' </summary>
    Public Shared Function SeparaTexto(ByVal texto As String, ByVal tamanhoBlocos As Integer) As String
        Dim resultado As New StringBuilder()
        Dim contador As Integer = 0
        For i As Integer = 1 To texto.Length
            If contador = tamanhoBlocos Then
                contador = 0
                resultado.Append(" ")
            End If
            contador += 1
            resultado.Append(Mid(texto, i, 1))
        Next
        Return resultado.ToString()
    End Function

    ''' <summary>
    ''' Mails a plain-text report of the exception through ClassFtp.EnviaEmail. Messages matching
    ''' the listed timeout, connection, deadlock and shutdown texts end the call before anything is
    ''' built or sent.
    ''' </summary>
    Public Shared Sub EnviaEmailErro(ByVal myErro As Exception, ByVal mySql As String, ByVal rotina As String, ByVal formName As String, ByVal sigla_Filial As String, ByVal iD_CLI As String, ByVal nomeUsuario As String, ByVal versao As String)
        ' Upper-cased invariantly, so the English and Portuguese filters below match whatever the
        ' original case, and the report's description is upper case too.
        Dim mensagemErro As String = ToUpper(myErro.Message)

        If mensagemErro.Contains("TIMEOUT") Then Exit Sub
        If mensagemErro.Contains("TIMED OUT") Then Exit Sub
        If mensagemErro.Contains("TEMPO LIMITE ESGOTOU") Then Exit Sub
        If mensagemErro.Contains("INTERNAL CONNECTION FATAL ERROR") Then Exit Sub
        If mensagemErro.Contains("TRANSPORT-LEVEL ERROR") Then Exit Sub
        If mensagemErro.Contains("ERRO NO NÍVEL DE TRANSPORTE") Then Exit Sub
        If mensagemErro.Contains("SEVERE ERROR OCCURRED") Then Exit Sub
        If mensagemErro.Contains("THE CONNECTION'S CURRENT STATE IS CONNECTING") Then Exit Sub
        If mensagemErro.Contains("THE CONNECTION'S CURRENT STATE IS OPEN") Then Exit Sub
        If mensagemErro.Contains("NON-NEGATIVE NUMBER REQUIRED") Then Exit Sub
        If mensagemErro.Contains("WAS DEADLOCKED") Then Exit Sub
        If mensagemErro.Contains("ERROR HAS OCCURRED WHILE ESTABLISHING A CONNECTION TO THE SERVER") Then Exit Sub
        If mensagemErro.Contains("ERROR OCCURRED DURING THE PRE-LOGIN HANDSHAKE") Then Exit Sub
        If mensagemErro.Contains("AN ERROR OCCURRED DURING THE LOGIN PROCESS") Then Exit Sub
        If mensagemErro.Contains("SHUTDOWN IS IN PROGRESS. LOG OFF") Then Exit Sub

        Dim nomeComputador As String
        Dim sistemaOperacional As OperatingSystem
        Dim corpo As StringBuilder
        Dim ftp As ClassFtp

        Try
            nomeComputador = Environment.MachineName
        Catch ex As Exception
            nomeComputador = ""
        End Try

        sistemaOperacional = Environment.OSVersion
        corpo = New StringBuilder()
        corpo.Append("Erro detectado em: " & sigla_Filial & Environment.NewLine)
        corpo.Append("Aplicativo: " & Reflection.Assembly.GetEntryAssembly().GetName().Name & Environment.NewLine)
        corpo.Append("Empresa: " & iD_CLI & Environment.NewLine)
        corpo.Append("Filial: " & sigla_Filial & Environment.NewLine)
        corpo.Append("Versao: " & versao & Environment.NewLine)
        corpo.Append("Detalhes: " & rotina & Environment.NewLine)
        corpo.Append("Usuario: " & nomeUsuario & Environment.NewLine)
        corpo.Append("Formulario: " & formName & Environment.NewLine)
        corpo.Append("Computador: " & nomeComputador & Environment.NewLine)
        corpo.Append("OperatingSystem: " & sistemaOperacional.VersionString & Environment.NewLine)
        corpo.Append("Gerado: " & GetDateNow() & " - " & Format(DateTime.Now, "T") & Environment.NewLine)
        corpo.Append("===========================================================" & Environment.NewLine)
        corpo.Append("DETALHES DO ERRO" & Environment.NewLine)
        corpo.Append("===========================================================" & Environment.NewLine)
        corpo.Append("Descricao: " & TiraAcento(mensagemErro) & Environment.NewLine)
        corpo.Append("StackTrace: " & myErro.StackTrace & Environment.NewLine)
        corpo.Append("TargetSite: " & myErro.TargetSite.ToString() & Environment.NewLine)

        Try
            ' Null-conditional access leaves the value empty when there is no inner exception.
            corpo.Append("InnerException: " & myErro?.InnerException?.Message & Environment.NewLine)
        Catch ex As Exception
        End Try

        If Not String.IsNullOrEmpty(mySql) Then corpo.Append("SQL: " & mySql & Environment.NewLine)

        ftp = New ClassFtp()
        With ftp
            .EnviaEmail("erros@suporte.example", "desenvolvimento@suporte.example", "Aviso de Erro Dordetec", corpo.ToString(), "", "", True, False)
        End With

        ' Besides the mail, an 'already open' DataReader error is shown to the user together with
        ' the SQL.
        If mensagemErro.Contains("ALREADY AN OPEN") OrElse mensagemErro.Contains("EXISTE UM DATAREADER ABERTO") Then
            Dim aviso As String = mensagemErro & Environment.NewLine & Environment.NewLine
            aviso = aviso & "SQL Erro: " & mySql & Environment.NewLine
            FgMsgBoxVB(aviso, "AbreDataReader")
        End If
    End Sub

    ''' <summary>
    ''' Null gives ''. Invariant lowering keeps the result independent of the thread culture;
    ''' GeraHashMD5 uses it for its hex digits.
    ''' </summary>
    Public Shared Function FgToLower(ByVal valor As String) As String
        If valor Is Nothing Then Return ""
        Return valor.ToLowerInvariant()
    End Function

    ''' <summary>
    ''' Allocates the length FileInfo reports and reads it with one call; a file of 2 GB or more
    ''' makes Convert.ToInt32 throw.
    ''' </summary>
    Public Shared Function GetBytesArquivo(ByVal nomeArquivo As String) As Byte()
        Dim arquivo As New FileStream(nomeArquivo, FileMode.Open, FileAccess.Read)
        Dim infoArquivo As New FileInfo(nomeArquivo)
        Dim tamanhoArquivo As Long = infoArquivo.Length
        Dim tamanho As Integer = Convert.ToInt32(tamanhoArquivo)
        Dim bytes(tamanho - 1) As Byte
        arquivo.Read(bytes, 0, tamanho)
        arquivo.Close()
        Return bytes
    End Function

    Public Shared Function LeSql(ByVal sqlDescription As String, ByVal nomeBD As SqlConnection, ByVal connectionString As String, Optional ByVal mostraDetalhesErro As Boolean = False) As String
        Return ""
    End Function

    ''' <summary>
    ''' 'S' or 's' is True and 'N' or 'n' is False. Other text goes to CBool, so 'True', 'False' and
    ''' numbers work, with nonzero read as True. Null, blank or anything CBool rejects gives
    ''' defaultValue.
    ''' </summary>
    Public Shared Function TransformaBoolean(ByVal valor As String, Optional ByVal defaultValue As Boolean = False) As Boolean
        If valor Is Nothing Then Return defaultValue
        If String.IsNullOrWhiteSpace(valor) Then Return defaultValue

        Try
            Select Case ToUpper(valor)
                Case "S"
                    Return True
                Case "N"
                    Return False
                Case Else
                    Return CBool(valor)
            End Select
        Catch ex As Exception
            Return defaultValue
        End Try
    End Function

    ''' <summary>
    ''' 1-based like VB's Mid but tolerant: a length past the end returns the rest, and a start past
    ''' the end or a null string gives ''. E.g. ('abc', 2, 5) gives 'bc'. A start below 1 makes
    ''' Substring throw.
    ''' </summary>
    Public Shared Function Mid(ByVal myString As String, ByVal inicio As Integer, ByVal tamanho As Integer) As String
        If myString Is Nothing Then Return ""

        If tamanho + inicio - 1 > myString.Length Then
            If inicio > myString.Length Then Return ""
            Return myString.Substring(inicio - 1, myString.Length - inicio + 1)
        Else
            Return myString.Substring(inicio - 1, tamanho)
        End If
    End Function

    ''' <summary>
    ''' Unlike the other helpers this is an instance member, so it needs a Tr object. It pads or
    ''' cuts to tamanho: Left pads on the right and Right pads on the left. Center splits the gap
    ''' and adds one space when the gap is odd, e.g. 'ab' in 7 gives two spaces, 'ab', three spaces.
    ''' </summary>
    Public Function FixedStringAlign(ByVal myString As String, ByVal tamanho As Integer, ByVal alinhamento As HorizontalAlignment) As String
        Dim resultado As String

        If alinhamento = HorizontalAlignment.Left Then
            resultado = FixedString(myString, tamanho)
        ElseIf alinhamento = HorizontalAlignment.Center Then
            If myString.Length > tamanho Then
                resultado = Mid(myString, 1, tamanho)
            Else
                resultado = Space(TransformaInteger(CStr(Fix((tamanho - myString.Length) / 2)))) & myString & Space(TransformaInteger(CStr(Fix((tamanho - myString.Length) / 2))))
                If resultado.Length < tamanho Then resultado &= " "
            End If
        Else
            If myString.Length > tamanho Then
                resultado = Mid(myString, 1, tamanho)
            Else
                resultado = Space(tamanho - myString.Length) & myString
            End If
        End If

        Return resultado
    End Function

    ''' <summary>
    ''' Right-pads with spaces or cuts to exactly tamanho: ('abc', 5) gives 'abc  ' and ('abcdef',
    ''' 4) gives 'abcd'; null counts as ''.
    ''' </summary>
    Public Shared Function FixedString(ByVal myString As String, ByVal tamanho As Integer) As String
        If myString Is Nothing Then myString = ""
        If myString.Length > tamanho Then Return myString.Substring(0, tamanho)
        Return myString & Space(tamanho - myString.Length)
    End Function

    Public Shared Function FixedString(ByVal myString As Integer, ByVal tamanho As Integer) As String
        Return FixedString(TransformaString(myString), tamanho)
    End Function

    ''' <summary>
    ''' Numbers are turned into pt-BR text before padding, so 1.5 in 5 gives '1,5  '.
    ''' </summary>
    Public Shared Function FixedString(ByVal myString As Decimal, ByVal tamanho As Integer) As String
        Return FixedString(TransformaString(myString), tamanho)
    End Function

    Public Shared Function FixedString(ByVal myString As Double, ByVal tamanho As Integer) As String
        Dim texto As String = TransformaString(myString)
        Return FixedString(texto, tamanho)
    End Function

    ''' <summary>
    ''' Null gives ''; invariant casing avoids culture-specific letter mappings.
    ''' </summary>
    Public Shared Function ToUpper(ByVal valor As String) As String
        If valor Is Nothing Then Return ""
        Return valor.ToUpperInvariant()
    End Function

    ''' <summary>
    ''' Always pt-BR, whatever the thread culture: a decimal 1234.5 gives '1234,5', because the
    ''' default format uses no group separator.
    ''' </summary>
    Public Shared Function TransformaString(ByVal valor As Integer) As String
        Return valor.ToString(CultureInfo.GetCultureInfo("pt-BR"))
    End Function

    Public Shared Function TransformaString(ByVal valor As Long) As String
        Return valor.ToString(CultureInfo.GetCultureInfo("pt-BR"))
    End Function

    Public Shared Function TransformaString(ByVal valor As Decimal) As String
        Return valor.ToString(CultureInfo.GetCultureInfo("pt-BR"))
    End Function

    Public Shared Function TransformaString(ByVal valor As Double) As String
        Return valor.ToString(CultureInfo.GetCultureInfo("pt-BR"))
    End Function

    ''' <summary>
    ''' Convert.ToInt32 rounds halves to even, so 2.5 gives 2 and 3.5 gives 4. Values outside
    ''' Integer show a message and give 0.
    ''' </summary>
    Public Shared Function TransformaInteger(ByVal valor As Decimal) As Integer
        Try
            Return Convert.ToInt32(valor)
        Catch ex As Exception
            FgMsgBoxVB("Falha ao converter o numero " & valor & " para Integer", "Atenção")
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Null, non-numeric text or text longer than nine characters returns 0 with no message, so
    ''' '1234567890' is 0 because of its length. The rest is read by TransformaCurrency in pt-BR and
    ''' rounded like the Decimal overload, so '2,5' gives 2.
    ''' </summary>
    Public Shared Function TransformaInteger(ByVal valor As String) As Integer
        If valor Is Nothing OrElse Not IsNumeric(valor) OrElse valor.Length > 9 Then Return 0

        Dim numero As Decimal = TransformaCurrency(valor)
        Try
            Return Convert.ToInt32(numero)
        Catch ex As Exception
            FgMsgBoxVB("Falha ao converter o numero " & valor & " para Integer", "Atenção")
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' CInt also rounds halves to even; an out-of-range value throws here because nothing catches
    ''' it.
    ''' </summary>
    Public Shared Function TransformaInteger(ByVal valor As Double) As Integer
        Return CInt(valor)
    End Function

    ''' <summary>
    ''' CLng reads the text in the thread culture; text it rejects shows a message and gives 0.
    ''' </summary>
    Public Shared Function TransformaLong(ByVal valor As String) As Long
        Try
            Return CLng(valor)
        Catch ex As Exception
            FgMsgBoxVB("Falha ao converter o numero " & valor & " para Long", "Atenção")
            Return 0
        End Try
    End Function

    Public Shared Function TransformaLong(ByVal valor As Decimal) As Long
        Try
            Return Convert.ToInt64(valor)
        Catch ex As Exception
            FgMsgBoxVB("Falha ao converter o numero " & valor & " para Long", "Atenção")
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' The Decimal(Double) constructor keeps at most 15 significant digits of the Double.
    ''' </summary>
    Public Shared Function TransformaCurrency(ByVal campo As Double) As Decimal
        Dim resultado As New Decimal(campo)
        Return resultado
    End Function

    ''' <summary>
    ''' Null, blank or text Information.IsNumeric rejects gives 0. Numeric text is read in pt-BR,
    ''' e.g. '-1,5' gives -1.5 and ',5' gives 0.5.
    ''' </summary>
    Public Shared Function TransformaCurrency(ByVal campo As String) As Decimal
        Dim resultado As Decimal

        If campo Is Nothing Then
            resultado = 0
        Else
            Dim valor As String = Trim(campo)
            If String.IsNullOrEmpty(valor) Then
                resultado = 0
            ElseIf Not Information.IsNumeric(valor) Then
                resultado = 0
            Else
                ' Sets the calling thread's culture to pt-BR and leaves it that way. This changes
                ' every later culture-dependent parse and format on that thread, including the
                ' CDec calls below.
                Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")

                If valor.Length = 1 Then
                    If Asc(valor) = 44 Then Return 0
                Else
                    ' A '-' followed by numeric text is converted at once and skips the
                    ' first-character test below.
                    If valor.Substring(0, 1) = "-" AndAlso Information.IsNumeric(Mid(valor, 2, valor.Length - 1)) Then Return CDec(valor)
                End If

                ' Otherwise the text must start with a digit or a comma, so '+5' gives 0 even when
                ' IsNumeric accepted it.
                If (Asc(valor) < 48 OrElse Asc(valor) > 57) AndAlso Asc(valor) <> 44 Then
                    resultado = 0
                Else
                    Try
                        resultado = CDec(valor)
                    Catch ex As Exception
                        Cat.GravaMensagemLogCataloto("Falha ao converter o numero " & campo & " para Decimal")
                        FgMsgBoxVB("Falha ao converter o numero " & campo & " para Decimal", "Atenção")
                        resultado = 0
                    End Try
                End If
            End If
        End If

        Return resultado
    End Function

    ''' <summary>
    ''' Strips accents through TiraAcentoPuro, then drops quotes, backticks, tabs and a few symbols;
    ''' º and ° become '.' and § becomes 'S'. Any object is read through ToString, and Nothing gives
    ''' ''.
    ''' </summary>
    Public Shared Function TiraAcento(ByVal wlpalavra As Object) As String
        If wlpalavra Is Nothing Then Return ""
        Dim semAcento As String = TiraAcentoPuro(wlpalavra.ToString())
        Return semAcento.Replace("'", "").Replace("º", ".").Replace("ª", "").Replace("¼", "").Replace("°", ".").Replace("´", "").Replace("`", "").Replace("""", "").Replace(vbTab, "").Replace("§", "S").Replace(GetChar(31), "").Replace(GetChar(173), "")
    End Function

    ''' <summary>
    ''' Hides VB's Replace inside Tr. A null or empty expression gives '', and so does an empty
    ''' oldValue, where String.Replace would throw. Otherwise the replace is ordinal and
    ''' case-sensitive.
    ''' </summary>
    Public Shared Function Replace(ByVal expression As String, ByVal oldValue As String, ByVal newValue As String) As String
        If String.IsNullOrEmpty(expression) Then Return ""
        If String.IsNullOrEmpty(oldValue) Then Return ""
        Return expression.Replace(oldValue, newValue)
    End Function

    ''' <summary>
    ''' Null or empty gives ''; otherwise whitespace is removed from both ends.
    ''' </summary>
    Public Shared Function Trim(ByVal myString As String) As String
        If String.IsNullOrEmpty(myString) Then Return ""
        Return myString.Trim()
    End Function

    ''' <summary>
    ''' Ordinal, case-sensitive test: every occurrence is removed and the lost length is divided by
    ''' the word length. E.g. 'abcab' loses 4 for 'ab', and 4/2 &gt; 0 gives True. An empty or null
    ''' word makes Replace throw.
    ''' </summary>
    Public Shared Function ExistePalavra(ByVal textoQueSeraPesquisado As String, ByVal palavraProcurada As String) As Boolean
        If textoQueSeraPesquisado Is Nothing Then Return False
        If (textoQueSeraPesquisado.Length - textoQueSeraPesquisado.Replace(palavraProcurada, String.Empty).Length) / palavraProcurada.Length > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Returns the last tamanho characters, e.g. ('abcd', 2) gives 'cd'. It returns the whole text
    ''' when it is shorter than tamanho, and '' for null or a negative length.
    ''' </summary>
    Public Shared Function Right(ByVal campo As String, ByVal tamanho As Integer) As String
        If campo Is Nothing Then Return ""
        If tamanho < 0 Then Return ""
        Dim tamanhoCampo As Integer = campo.Length
        If Not tamanho > tamanhoCampo Then Return campo.Substring(tamanhoCampo - tamanho, tamanho)
        Return campo
    End Function

    ''' <summary>
    ''' Blocks the calling thread for the whole wait; on the UI thread the window does not repaint
    ''' in the meantime.
    ''' </summary>
    Public Shared Sub Sleep(ByVal milisegundos As Integer)
        Thread.Sleep(milisegundos)
    End Sub

    ''' <summary>
    ''' A missing file gives False. Otherwise the file is opened with read and write access. If that
    ''' fails, because another process holds the file or access is denied as for a read-only file,
    ''' the exception is logged and True is returned.
    ''' </summary>
    Public Shared Function FileInUse(ByVal caminho As String) As Boolean
        Try
            If Not File.Exists(caminho) Then Return False

            Dim podeEscrever As Boolean = True
            Dim arquivo As New FileStream(caminho, FileMode.OpenOrCreate)
            podeEscrever = arquivo.CanWrite
            arquivo.Close()
            Return Not podeEscrever
        Catch ex As Exception
            Cat.GravaMensagemLogCataloto(String.Format("FileInUse {0} => ", caminho) & ex.Message)
            Return True
        End Try
    End Function

    ''' <summary>
    ''' The number is stored as pt-BR text.
    ''' </summary>
    Public Shared Function SalvaConfiguracaoRegistro(ByVal nome As String, ByVal valor As Integer) As Boolean
        Dim valorTexto As String = TransformaString(valor)
        Return SalvaConfiguracaoRegistro(nome, valorTexto)
    End Function

    ''' <summary>
    ''' Registry.SetValue creates the Software\Dordetec key under the current user when it is
    ''' absent; any error gives False.
    ''' </summary>
    Public Shared Function SalvaConfiguracaoRegistro(ByVal nome As String, ByVal valor As String) As Boolean
        Try
            Registry.SetValue("HKEY_CURRENT_USER\Software\Dordetec", nome, valor)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' GetProcessesByName takes the name without a path or '.exe'; the result is True as soon as
    ''' one match exists.
    ''' </summary>
    Public Shared Function ProcessoEstaRodando(ByVal nomeProcesso As String) As Boolean
        Dim processos As Process() = Process.GetProcessesByName(nomeProcesso)
        For Each processo As Process In processos
            If processo IsNot Nothing Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Path.GetFileName drops any folder part, so a full path can be passed. Processes that refuse
    ''' to die or have already exited are skipped.
    ''' </summary>
    Public Shared Sub FinalizaProcesso(ByVal nomeProcesso As String)
        nomeProcesso = Path.GetFileName(nomeProcesso)
        Dim processos As Process() = Process.GetProcessesByName(nomeProcesso)
        For Each processo As Process In processos
            Try
                processo.Kill()
            Catch ex As Exception
            End Try
        Next
    End Sub

    Public Shared Sub FinalizaProjeto(Optional ByVal nomeProcesso As String = "")
        ' Two threads race to stop the program, one with End and one with Application.Exit, and
        ' the named process is then killed on this machine. Code after this call may not run, and
        ' a Kill that throws stops the loop silently.
        Dim threadEnd As New Thread(AddressOf MyFinalizaPeloEnd)
        threadEnd.Start()
        Dim threadFramework As New Thread(AddressOf MyFinalizaPeloFramework)
        threadFramework.Start()

        Try
            If Not String.IsNullOrEmpty(nomeProcesso) Then
                For Each processo As Process In Process.GetProcessesByName(nomeProcesso, Environment.MachineName)
                    processo.Kill()
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Shared Sub MyFinalizaPeloFramework()
        Application.Exit()
    End Sub

    Private Shared Sub MyFinalizaPeloEnd()
        End
    End Sub

    Public Shared Sub DefineCultura()
        ' False ignores the user's regional overrides, so separators and formats are exactly
        ' pt-BR; only the current thread is affected.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR", False)
    End Sub

    ''' <summary>
    ''' Under Mono a NumericUpDown's Value does not yet hold the digits typed in it inside KeyDown or
    ''' Leave: it takes them here (up to Maximum), raising ValueChanged as the edit would.
    ''' </summary>
    Public Shared Sub AssumeValorDigitado(caixa As NumericUpDown)
        ' Text that is not a number becomes 0 through TransformaInteger, and text above Maximum is
        ' capped at Maximum.
        caixa.Value = Math.Min(TransformaInteger(caixa.Text), caixa.Maximum)
    End Sub

    ''' <summary>
    ''' A key filter: digits and Backspace (8) pass. With aceitaDecimal a comma (44) also passes,
    ''' unless myTexto already has one.
    ''' </summary>
    Public Shared Function VerificaNumerico(ByVal auxE As Char, ByVal myTexto As String, Optional ByVal aceitaDecimal As Boolean = False) As Boolean
        If aceitaDecimal Then
            If myTexto.LastIndexOf(",", StringComparison.OrdinalIgnoreCase) <> -1 AndAlso Asc(auxE) = 44 Then Return False
            If Char.IsDigit(auxE) OrElse Asc(auxE) = 8 OrElse Asc(auxE) = 44 Then Return True
        Else
            If Char.IsDigit(auxE) OrElse Asc(auxE) = 8 Then Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Right-pads with myFormat up to numeroRepeticoes characters: ('12', '0', 5) gives '12000'.
    ''' Longer text is cut and empty text returns one myFormat. Text whose pt-BR number is already
    ''' that long returns the number's pt-BR text.
    ''' </summary>
    Public Shared Function FgFormatNumber(ByVal myNumber As String, ByVal myFormat As Char, ByVal numeroRepeticoes As Integer) As String
        If String.IsNullOrEmpty(myNumber) Then Return myFormat
        If myNumber.Length > numeroRepeticoes Then Return Mid(myNumber, 1, numeroRepeticoes)

        Dim numero As Decimal = TransformaCurrency(myNumber)
        If TransformaString(numero).Length < numeroRepeticoes Then
            Dim complemento As String = ""
            For i As Integer = myNumber.Length To numeroRepeticoes - 1
                complemento &= myFormat
            Next
            Return myNumber & complemento
        Else
            Return TransformaString(numero)
        End If
    End Function

    ''' <summary>
    ''' Left-fills with the first characters of the mask: (7, '000') gives '007'.
    ''' </summary>
    Public Shared Function FgFormatNumber(ByVal myNumber As Decimal, ByVal myFormat As String) As String
        If TransformaString(myNumber).Length < myFormat.Length Then
            Return myFormat.Substring(0, myFormat.Length - TransformaString(myNumber).Length) & myNumber
        Else
            Return TransformaString(myNumber)
        End If
    End Function

    ''' <summary>
    ''' Works the same way for text, but the fill is taken from the mask starting at its second
    ''' character: ('7', '000') gives '00' plus 7, which is '007'. Empty text returns the whole
    ''' mask, and longer text is cut to the mask length.
    ''' </summary>
    Public Shared Function FgFormatNumber(ByVal myNumber As String, ByVal myFormat As String) As String
        If String.IsNullOrEmpty(myNumber) Then Return myFormat
        If myNumber.Length > myFormat.Length Then Return Mid(myNumber, 1, myFormat.Length)

        Dim numero As Decimal = TransformaCurrency(myNumber)
        If TransformaString(numero).Length < myFormat.Length Then
            Dim numeroTexto As String = TransformaString(numero)
            Return myFormat.Substring(1, myFormat.Length - numeroTexto.Length) & numero
        Else
            Return TransformaString(numero)
        End If
    End Function

    ''' <summary>
    ''' Keeps only the characters Tr.IsNumeric accepts on their own, so '(12) 3456-7890' gives
    ''' '1234567890'.
    ''' </summary>
    Public Shared Function GetSomenteNumeros(ByVal telefone As String) As String
        Dim numeros As New StringBuilder()
        Dim resultado As String
        For i As Integer = 1 To telefone.Length
            Dim caracter As String = Mid(telefone, i, 1)
            If Not IsNumeric(caracter) Then Continue For
            numeros.Append(caracter)
        Next
        resultado = numeros.ToString().Replace("-", "")
        Return resultado
    End Function

    ''' <summary>
    ''' Returns the first two digits in parentheses, e.g. '(12)'.
    ''' </summary>
    Public Shared Function GetDDD(ByVal telefone As String) As String
        Dim numeros As String = GetSomenteNumeros(telefone)
        Return "(" & Mid(numeros, 1, 2) & ")"
    End Function

    ''' <summary>
    ''' Eight digits have no area code and are split 4-4. With 10 or 11 digits the first two are
    ''' skipped and the rest is split 4-4 or 5-4. Any other count returns up to nine digits from the
    ''' third on.
    ''' </summary>
    Public Shared Function GetDigitosTelefoneSemDdd(ByVal telefone As String) As String
        Dim numeros As String = GetSomenteNumeros(telefone).Replace("-", "")
        Select Case numeros.Length
            Case 8
                Dim numero8 As String = Mid(numeros, 1, 4) & "-" & Mid(numeros, 5, 4)
                Return numero8
            Case 10
                Dim numero10 As String = Mid(numeros, 3, 4) & "-" & Mid(numeros, 7, 4)
                Return numero10
            Case 11
                Dim numero11 As String = Mid(numeros, 3, 5) & "-" & Mid(numeros, 8, 4)
                Return numero11
            Case Else
                Return Mid(numeros, 3, 9)
        End Select
    End Function

    ''' <summary>
    ''' Returns '' for empty or non-numeric text and, with supressIfZero, for zero. Otherwise a zero
    ''' is shown only when written exactly '0': '0' gives '0,00' under pt-BR, but '0,00' gives ''.
    ''' FormatNumber uses the thread culture, numeroCasasDecimais places and no parentheses for
    ''' negatives.
    ''' </summary>
    Public Shared Function FormatMoney(ByVal myNumber As String, Optional ByVal supressIfZero As Boolean = False, Optional ByVal numeroCasasDecimais As Integer = 2, Optional ByVal mostrarSeparadorMilhar As TriState = TriState.UseDefault) As String
        If String.IsNullOrEmpty(myNumber) Then Return ""
        If supressIfZero AndAlso TransformaCurrency(myNumber) = 0 Then Return ""
        If Not IsNumeric(myNumber) Then Return ""
        If TransformaCurrency(myNumber) = 0 AndAlso TransformaString(TransformaCurrency(myNumber)) <> myNumber Then Return ""
        Return FormatNumber(myNumber, numeroCasasDecimais, TriState.UseDefault, TriState.False, mostrarSeparadorMilhar)
    End Function

    ''' <summary>
    ''' Converted to pt-BR text first, so 0.0 becomes '0' and is formatted.
    ''' </summary>
    Public Shared Function FormatMoney(ByVal myNumber As Double, Optional ByVal supressIfZero As Boolean = False, Optional ByVal numeroCasasDecimais As Integer = 2, Optional ByVal mostrarSeparadorMilhar As TriState = TriState.UseDefault) As String
        Return FormatMoney(TransformaString(myNumber), supressIfZero, numeroCasasDecimais, mostrarSeparadorMilhar)
    End Function

    ''' <summary>
    ''' Converted to pt-BR text first. A Decimal keeps its scale, so 0D formats as zero while 0.00D
    ''' becomes '0,00' and returns ''.
    ''' </summary>
    Public Shared Function FormatMoney(ByVal myNumber As Decimal, Optional ByVal supressIfZero As Boolean = False, Optional ByVal numeroCasasDecimais As Integer = 2, Optional ByVal mostrarSeparadorMilhar As TriState = TriState.UseDefault) As String
        Return FormatMoney(TransformaString(myNumber), supressIfZero, numeroCasasDecimais, mostrarSeparadorMilhar)
    End Function

End Class
