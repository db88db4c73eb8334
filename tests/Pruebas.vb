Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports Xunit

Public Class Pruebas
    ''' <summary>
    ''' The base address comes from the url app setting, and all test paths are relative to it.
    ''' </summary>
    Private Shared ReadOnly a_cli As New HttpClient With {.BaseAddress = New Uri(Configuration.ConfigurationManager.AppSettings("url"))}

    Private Shared Function f_obj_consultar(ByVal p_str_sql As String, ByVal ParamArray p_obj() As Object) As Object()
        ' Returns the first row's values and throws when the query returns no rows.
        Return capadatos.datos.f_dtt_ejecutar(p_str_sql, p_obj).Rows(0).ItemArray
    End Function

    Private Shared Function f_str_enviar(ByVal p_str_ruta As String, ByVal p_str_campos As String) As String
        ' GETs the page and appends, URL-escaped, every hidden field whose name starts with two
        ' underscores, such as __VIEWSTATE, so the POST is accepted as a postback of that page.
        For Each l_mat As Match In Regex.Matches(a_cli.GetStringAsync(p_str_ruta).Result, "name=""(__\w+)"".*?value=""(.*?)""")
            p_str_campos &= "&" & l_mat.Groups(1).Value & "=" & Uri.EscapeDataString(l_mat.Groups(2).Value)
        Next
        Return a_cli.PostAsync(p_str_ruta, New StringContent(p_str_campos, Nothing, "application/x-www-form-urlencoded")).Result.Content.ReadAsStringAsync().Result
    End Function

    <Fact>
    Public Sub PendientesCampana_MuestraLosDeLaEmpresaActual()
        ' Seeds three equipment and two campaigns for companies 1 and 2, and links each equipment
        ' to both campaigns. EQ-A and EQ-B are marked pending because they sort before EQ-C.
        ' Returns the lowest and highest campaign ids.
        Dim l_obj() As Object = f_obj_consultar("WITH e AS (INSERT INTO equ_equipo (nombre) VALUES ('EQ-A'), ('EQ-B'), ('EQ-C') RETURNING *), c AS (INSERT INTO equ_campana" &
            " (id_empresa) VALUES (1), (2) RETURNING id), i AS (INSERT INTO equ_campana_equipo (id_campana, id_equipo, pendiente) SELECT c.id, e.id, nombre < 'EQ-C' FROM c, e)" &
            " SELECT min(id), max(id) FROM c")
        Dim l_str_ruta As String = "paginaComponente.aspx?c=controles_equ_inc_pendientesCampana&id="
        Dim l_str_html As String = a_cli.GetStringAsync(l_str_ruta & l_obj(0)).Result
        Assert.True(l_str_html.Contains("EQ-A") And l_str_html.Contains("EQ-B") And Not l_str_html.Contains("EQ-C"))
        ' The other company's campaign must show no equipment at all.
        Assert.DoesNotContain("EQ-", a_cli.GetStringAsync(l_str_ruta & l_obj(1)).Result)
    End Sub

    <Theory>
    <InlineData("controles_equ_pop_unificarEquipos", "equ_equipo")>
    <InlineData("controles_cat_pop_unificarActividades", "cat_actividad")>
    Public Sub Unificar_BorraElOrigenYPasaSusFilasAlDestino(ByVal p_str_componente As String, ByVal p_str_tabla As String)
        Dim l_str_ruta As String = "paginaComponente.aspx?c=" & p_str_componente & "&p="
        ' A request with neither id nor p must answer with status 500.
        Assert.Equal(500, CInt(a_cli.GetAsync(l_str_ruta).Result.StatusCode))
        Dim l_obj() As Object = f_obj_consultar("WITH o AS (INSERT INTO " & p_str_tabla & " (nombre) VALUES ('origen'), ('destino') RETURNING id) SELECT min(id), max(id) FROM o")
        ' Link rows reference only equ_equipo, so for any other table id_equipo is null and must
        ' stay null.
        Dim l_obj_equipo() As Object = If(p_str_tabla = "equ_equipo", l_obj, {DBNull.Value, DBNull.Value})
        Dim l_obj_fila() As Object = f_obj_consultar("INSERT INTO equ_campana_equipo (id_equipo) VALUES (@p0) RETURNING id", l_obj_equipo(0))
        ' Posts the destination choice and the button's name, which fires the click handler; the
        ' field names follow the nested control ids under com.
        f_str_enviar(l_str_ruta & l_obj(0), "com$uni_unificar$ddlDestino=" & l_obj(1) & "&com$uni_unificar$btnUnificar=")
        ' Expects no origin row to be left and the link row to point at the destination.
        Assert.Equal({0L, l_obj_equipo(1)}, f_obj_consultar("SELECT count(*), (SELECT id_equipo FROM equ_campana_equipo WHERE id = @p1) FROM " & p_str_tabla & " WHERE id = @p0", l_obj(0), l_obj_fila(0)))
    End Sub

    <Fact>
    Public Sub FechaAvanzada_DevuelveLaFechaEnviada()
        Assert.Contains(">24/12/2026 18:30<", f_str_enviar("ejemploFecha.aspx", "fecha$initxtFecha=24/12/2026&fecha$initxtHora=18:30"))
        ' Empty inputs must yield the default DateTime, printed as 01/01/0001 00:00.
        Assert.Contains(">01/01/0001 00:00<", f_str_enviar("ejemploFecha.aspx", "fecha$initxtFecha=&fecha$initxtHora="))
    End Sub

    <Fact>
    Public Sub Firma_RegistraLaFirmaDelUsuario()
        ' The SOAP body is read from firma.xml, three folders above the working directory.
        Dim l_cnt As New StringContent(IO.File.ReadAllText("../../../firma.xml"), Nothing, "text/xml")
        l_cnt.Headers.Add("SOAPAction", """http://samm.com/f_str_firmarObjeto""")
        Assert.Contains("<f_str_firmarObjetoResult />", a_cli.PostAsync("firma.asmx", l_cnt).Result.Content.ReadAsStringAsync().Result)
        ' The newest fir_firma row must hold equ_equipo, object 5, user 7 and bytes 1, 2, 3.
        Assert.Equal({"equ_equipo", 5, 7, New Byte() {1, 2, 3}}, f_obj_consultar("SELECT tabla, id_objeto, id_usuario, adjuntos FROM fir_firma ORDER BY id DESC"))
    End Sub

    <Fact>
    Public Sub CampoAyuda_DevuelveLosTextos()
        Assert.Equal({"Ser proveedor ", "Ser servicio ", "Ser transportador ", "Usuario ", "Puede ingresar al sistema ", "Tiene fact. corriente ", "Página Web "},
            GetType(Resources.res_campoAyuda).GetProperties().Select(Function(p_pro) p_pro.GetValue(Nothing)))
    End Sub
End Class
