Namespace Global.samm_logica
    Public Class Equipo
        Public Shared Function f_dtt_equiposCampana(ByVal p_int_idCampana As Integer, ByVal p_bol_pendientes As Boolean, ByVal p_str_empresa As String, ByVal p_str_condicion As String) As DataTable
            ' With p_bol_pendientes False, the test (pendiente OR NOT @p1) holds for every row, so
            ' all equipment is returned; True keeps only pending rows. A non-empty p_str_condicion
            ' is added verbatim after AND, and p_str_empresa must parse as an integer or CInt
            ' throws.
            Return capadatos.datos.f_dtt_ejecutar("SELECT e.* FROM equ_campana_equipo JOIN equ_equipo e ON e.id = id_equipo JOIN equ_campana c ON c.id = id_campana" &
                " WHERE c.id = @p0 AND (pendiente OR NOT @p1) AND id_empresa = @p2" & If(p_str_condicion = "", "", " AND " & p_str_condicion), p_int_idCampana, p_bol_pendientes, CInt(p_str_empresa))
        End Function
    End Class

    Public Class Unificacion
        ' Un solo lote de sentencias: PostgreSQL lo corre en una transacción
        Public Shared Sub s_unificar(ByVal p_str_tabla As String, ByVal p_int_idOrigen As Integer, ByVal p_int_idDestino As Integer)
            ' Yields one UPDATE per foreign key that references the table, using the key's first
            ' column: a key equ_campana_equipo.id_equipo gives UPDATE equ_campana_equipo SET
            ' id_equipo = @p0 WHERE id_equipo = @p1;. With no references string_agg is NULL, and
            ' concat turns that into an empty string.
            Dim l_str_sql As String = capadatos.datos.f_dtt_ejecutar("SELECT concat(string_agg(format('UPDATE %s SET %I = @p0 WHERE %2$I = @p1;', conrelid::regclass, attname), ''))" &
                " FROM pg_constraint JOIN pg_attribute ON attrelid = conrelid AND attnum = conkey[1] WHERE confrelid = @p0::regclass", p_str_tabla).Rows(0)(0)
            ' Here @p0 is the destination and @p1 the origin, so the references move before the
            ' origin row is deleted.
            capadatos.datos.f_dtt_ejecutar(l_str_sql & "DELETE FROM " & p_str_tabla & " WHERE id = @p1", p_int_idDestino, p_int_idOrigen)
        End Sub
    End Class

    Public Class FabricaFirmas
        Public Shared Function f_obj_obtenerFirma(ByVal p_str_tipo As String, ByVal p_int_usuario As Integer) As samcore.IFirmas
            ' Any type other than 01 returns Nothing.
            Return If(p_str_tipo = "01", New FirmaUsuario With {.a_int_usuario = p_int_usuario}, Nothing)
        End Function
    End Class

    Public Class FirmaUsuario
        Implements samcore.IFirmas

        Public a_int_usuario As Integer

        Public Function f_str_firmarObjeto(ByVal p_int_idObjeto As Integer, ByVal p_str_tabla As String, ByVal p_str_observacion As String, ByVal p_by_adjuntos() As Byte,
                ByVal p_bol_rechazar As Boolean, ByVal p_str_clave As String, ByVal p_str_certificado As String) As String Implements samcore.IFirmas.f_str_firmarObjeto
            Try
                capadatos.datos.f_dtt_ejecutar("INSERT INTO fir_firma (tabla, id_objeto, id_usuario, adjuntos) VALUES (@p0, @p1, @p2, @p3)", p_str_tabla, p_int_idObjeto, a_int_usuario, p_by_adjuntos)
                Return ""
            Catch ex As Exception
                ' Failures come back as the message, so only an empty string means success.
                Return ex.Message
            End Try
        End Function
    End Class
End Namespace
