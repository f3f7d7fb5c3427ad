Partial Class Frm_geral
    Private Sub InitializeComponent()
    End Sub
End Class
Public Class Frm_param
    Inherits Form
End Class
Public Class Frm_legenda
    Inherits Form
End Class
Public Class Frm_calendario
    Inherits Form
    Public Sub SetDataNovidade(d As Date)
    End Sub
    Public Function GetData() As Date
        Return Date.Today
    End Function
End Class
