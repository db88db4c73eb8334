''' <summary>
''' Takes the parameter string as an integer origin id, hands it to uni_unificar and then binds that
''' control.
''' </summary>
Public Class controles_cat_pop_unificarActividades
    Inherits Componente

    #Region "Propiedades"
    #End Region

    #Region "Métodos"
    #End Region
    
    #Region "Eventos"

    Public Overrides Sub s_establecerParametro(ByVal p_str As String)
        MyBase.s_establecerParametro(p_str)
        ' Integer.Parse throws on empty or non-numeric text, so the parameter must be a whole
        ' number.
        uni_unificar.a_int_idOrigen = Integer.Parse(p_str)
        uni_unificar.s_enlazar()
    End Sub

#End Region

End Class
