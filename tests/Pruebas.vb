Imports System.Net.Http
Imports Xunit

Public Class Pruebas
    Private Shared ReadOnly a_cli As New HttpClient With {.BaseAddress = New Uri(Configuration.ConfigurationManager.AppSettings("url"))}

    Private Shared Function f_obj_consultar(ByVal p_str_sql As String, ByVal ParamArray p_obj() As Object) As Object()
        Return capadatos.datos.f_dtt_ejecutar(p_str_sql, p_obj).Rows(0).ItemArray
    End Function

    <Fact>
    Public Sub PendientesCampana_MuestraLosDeLaEmpresaActual()
        Dim l_obj() As Object = f_obj_consultar("WITH e AS (INSERT INTO equ_equipo (nombre) VALUES ('EQ-A'), ('EQ-B'), ('EQ-C') RETURNING *), c AS (INSERT INTO equ_campana" &
            " (id_empresa) VALUES (1), (2) RETURNING id), i AS (INSERT INTO equ_campana_equipo (id_campana, id_equipo, pendiente) SELECT c.id, e.id, nombre < 'EQ-C' FROM c, e)" &
            " SELECT min(id), max(id) FROM c")
        Dim l_str_ruta As String = "paginaComponente.aspx?c=controles_equ_inc_pendientesCampana&id="
        Dim l_str_html As String = a_cli.GetStringAsync(l_str_ruta & l_obj(0)).Result
        Assert.True(l_str_html.Contains("EQ-A") And l_str_html.Contains("EQ-B") And Not l_str_html.Contains("EQ-C"))
        Assert.DoesNotContain("EQ-", a_cli.GetStringAsync(l_str_ruta & l_obj(1)).Result)
    End Sub
End Class
