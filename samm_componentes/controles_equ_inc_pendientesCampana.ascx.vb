' Refills the griEquipos grid with campaign equipment on each s_enlazar call, using
' a_int_idRegistro and the current company's "equ_campana" value.
Partial Class controles_equ_inc_pendientesCampana
    Inherits Componente

    Public Overrides Sub s_enlazar(ByVal p_id As Integer)
        MyBase.s_enlazar(p_id)
        s_bindEquipos()
    End Sub

    Public Sub s_bindEquipos()
        With griEquipos
            .s_enlazar(samm_logica.Equipo.f_dtt_equiposCampana(a_int_idRegistro, True, samm_web.web.f_str_empresaActual("equ_campana"), ""), False)
        End With
    End Sub
End Class
