''' <summary>
''' On postback, shows the fechaAvanzada control's selected value in lblFecha as dd/MM/yyyy HH:mm.
''' </summary>
Public Class ejemploFecha
    Inherits Page

    Protected fecha As fechaAvanzada
    Protected lblFecha As Label

    Private Sub Page_Load()
        If IsPostBack Then lblFecha.Text = fecha.FechaSeleccionada.ToString("dd/MM/yyyy HH:mm")
    End Sub
End Class
