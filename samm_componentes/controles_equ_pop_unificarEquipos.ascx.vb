' Passes the received parameter to uni_unificar as its origin id, then binds it.
Partial Class controles_equ_pop_unificarEquipos
    Inherits Componente

    Public Overrides Sub s_establecerParametro(ByVal p_str As String)
        MyBase.s_establecerParametro(p_str)
        ' Integer.Parse throws on empty or non-numeric text, so uni_unificar is then never bound.
        uni_unificar.a_int_idOrigen = Integer.Parse(p_str)
        uni_unificar.s_enlazar()
    End Sub

End Class
