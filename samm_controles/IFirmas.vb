Namespace Global.samcore
    ''' <summary>
    ''' Signing contract handed out by FabricaFirmas.f_obj_obtenerFirma, whose FirmaUsuario returns
    ''' an empty string on success and the error message on failure.
    ''' </summary>
    Public Interface IFirmas
        Function f_str_firmarObjeto(ByVal p_int_idObjeto As Integer, ByVal p_str_tabla As String, ByVal p_str_observacion As String, ByVal p_by_adjuntos() As Byte,
            ByVal p_bol_rechazar As Boolean, ByVal p_str_clave As String, ByVal p_str_certificado As String) As String
    End Interface
End Namespace
