Partial Public Class fechaAvanzada
    Protected WithEvents txtFecha As TextBox
    Protected WithEvents txtHora As TextBox
End Class
