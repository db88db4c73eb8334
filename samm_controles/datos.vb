Namespace Global.capadatos
    Public Class datos
        ' Los valores van como @p0, @p1...
        Public Shared Function f_dtt_ejecutar(ByVal p_str_sql As String, ByVal ParamArray p_obj_valores() As Object) As DataTable
            f_dtt_ejecutar = New DataTable
            ' Fill opens and closes the connection built from the conexion setting, and Using
            ' disposes the adapter even if Fill throws.
            Using l_dta As New Npgsql.NpgsqlDataAdapter(p_str_sql, System.Configuration.ConfigurationManager.AppSettings("conexion"))
                For l_int_i As Integer = 0 To p_obj_valores.Length - 1
                    l_dta.SelectCommand.Parameters.AddWithValue("p" & l_int_i, p_obj_valores(l_int_i))
                Next
                ' A statement that returns no rows, such as an UPDATE or DELETE batch, leaves the
                ' table empty.
                l_dta.Fill(f_dtt_ejecutar)
            End Using
        End Function
    End Class
End Namespace
