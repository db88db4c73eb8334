Namespace Global.samm_web
    Public Class web
        Public Shared Function f_str_empresaActual(ByVal p_str_tabla As String) As String
            ' Returns Nothing when appSettings has no empresaActual key.
            Return System.Configuration.ConfigurationManager.AppSettings("empresaActual")
        End Function
    End Class
End Namespace
