Partial Public Class Tr


    ''' <summary>
    ''' Always shows a box with only an OK button and the information icon, whatever the text is.
    ''' </summary>
    Public Shared Sub FgMsgBoxVB(ByVal texto As String, Optional ByVal titulo As String = "Atenção")
        MessageBox.Show(texto, titulo, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Converts the wrapper button and icon enums to their WinForms types, shows the box, and maps
    ''' the button the user clicked back to My_MessageBoxResult.
    ''' </summary>
    Public Shared Function FgMsgBox(ByVal texto As String, titulo As String, botoes As My_MessageBoxButtons, icone As My_MessageBoxIcon, Optional ByVal defaultButton2 As Boolean = False) As My_MessageBoxResult

        Dim botoesMsgBox = ConverteBotaoMsgbox(botoes)
        Dim iconeMsgBox = ConverteIconeMsgbox(icone)

        ' A title that is Nothing or empty falls back to "ATENÇÃO", so the box never appears
        ' without a title.
        If String.IsNullOrEmpty(titulo) Then titulo = "ATENÇÃO"
        Dim defaultButton As MessageBoxDefaultButton = MessageBoxDefaultButton.Button1
        ' Button2 is the second button of the set, for example No in YesNo or Cancel in OKCancel.
        If defaultButton2 Then defaultButton = MessageBoxDefaultButton.Button2

        Dim retorno = MessageBox.Show(texto, titulo, botoesMsgBox, iconeMsgBox, defaultButton)

        Return ConverteBotaoMsgboxResultado(retorno)

    End Function

    Private Shared Function ConverteBotaoMsgboxResultado(ByVal botoes As DialogResult) As My_MessageBoxResult

        Select Case botoes
            Case DialogResult.OK : Return My_MessageBoxResult.OK
            Case DialogResult.Cancel : Return My_MessageBoxResult.Cancel
            Case DialogResult.No : Return My_MessageBoxResult.No
            Case DialogResult.Yes : Return My_MessageBoxResult.Yes
            ' Any other DialogResult, such as Abort, Retry, Ignore or None, reaches the caller as
            ' No.
            Case Else : Return My_MessageBoxResult.No
        End Select

    End Function

    Private Shared Function ConverteBotaoMsgbox(ByVal botoes As My_MessageBoxButtons) As MessageBoxButtons

        Select Case botoes
            Case My_MessageBoxButtons.OK : Return MessageBoxButtons.OK
            Case My_MessageBoxButtons.OKCancel : Return MessageBoxButtons.OKCancel
            Case My_MessageBoxButtons.YesNo : Return MessageBoxButtons.YesNo
            Case My_MessageBoxButtons.YesNoCancel : Return MessageBoxButtons.YesNoCancel
            ' A value outside the enum, such as an integer cast to it, falls back to an OK button.
            Case Else : Return MessageBoxButtons.OK
        End Select

    End Function

    Private Shared Function ConverteIconeMsgbox(ByVal icone As My_MessageBoxIcon) As MessageBoxIcon

        Select Case icone
            ' m_Error maps to MessageBoxIcon.Error.
            Case My_MessageBoxIcon.m_Error : Return MessageBoxIcon.Error
            Case My_MessageBoxIcon.Exclamation : Return MessageBoxIcon.Exclamation
            Case My_MessageBoxIcon.Question : Return MessageBoxIcon.Question
            ' Information and any value outside the enum both produce the information icon.
            Case Else : Return MessageBoxIcon.Information
        End Select

    End Function


End Class
