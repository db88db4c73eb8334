''' <summary>
''' Merge control: s_enlazar reads id and nombre from a_str_tabla, showing the origin's name in
''' lblOrigen and every other row in ddlDestino. Clicking passes the table, the origin and the
''' selected destination to Unificacion.s_unificar. The origin id survives postbacks in ViewState,
''' but a_str_tabla must be set on each request.
''' </summary>
Public Class controles_general_unificar
    Inherits UserControl

    Protected lblOrigen As Label
    Protected ddlDestino As DropDownList
    Protected WithEvents btnUnificar As Button
    Public Property a_str_tabla As String

    Public Property a_int_idOrigen As Integer
        Get
            ' Yields 0 before any value is stored, since Nothing converts to zero.
            Return ViewState("a_int_idOrigen")
        End Get
        Set(ByVal value As Integer)
            ViewState("a_int_idOrigen") = value
        End Set
    End Property

    Public Sub s_enlazar()
        For Each l_row As DataRow In capadatos.datos.f_dtt_ejecutar("SELECT id, nombre FROM " & a_str_tabla).Rows
            If l_row("id") = a_int_idOrigen Then lblOrigen.Text = l_row("nombre") Else ddlDestino.Items.Add(New ListItem(l_row("nombre"), l_row("id")))
        Next
    End Sub

    Private Sub btnUnificar_Click() Handles btnUnificar.Click
        samm_logica.Unificacion.s_unificar(a_str_tabla, a_int_idOrigen, ddlDestino.SelectedValue)
        lblOrigen.Text = "Unificado"
    End Sub
End Class
