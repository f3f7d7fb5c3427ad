Partial Public Class Tr

    ''' <summary>
    ''' These wrapper enums are translated to and from the WinForms message box types by the
    ''' Converte functions in Tr.
    ''' </summary>
    Public Enum My_MessageBoxButtons
        OK
        OKCancel
        YesNo
        YesNoCancel
    End Enum

    Public Enum My_MessageBoxIcon
        m_Error
        Exclamation
        Information
        Question
    End Enum

    Public Enum My_MessageBoxResult
        OK
        Cancel
        No
        Yes
    End Enum

End Class
