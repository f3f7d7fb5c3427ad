Public Class Frm_legenda
    Inherits Form
End Class
