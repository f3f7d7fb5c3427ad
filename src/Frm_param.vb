Public Class Frm_param
    Inherits Form
End Class
