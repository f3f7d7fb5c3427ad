Public Class Frm_calendario
    Inherits Form
    Public Sub SetDataNovidade(d As Date)
    End Sub
    Public Function GetData() As Date
        Return Date.Today
    End Function
End Class
