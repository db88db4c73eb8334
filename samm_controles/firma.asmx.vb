Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Web
Imports samcore
Imports samm_logica
Imports Newtonsoft.Json
Imports capadatos

<System.Web.Services.WebService(Namespace:="http://samm.com/", Description:="firma", Name:="samcore")> _
<System.Web.Services.WebServiceBinding(ConformsTo:=WsiProfiles.BasicProfile1_1)> _
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class firma
    Inherits System.Web.Services.WebService

    ''' <summary>
    ''' Exposes object signing as an ASMX web service whose single web method delegates to a signer
    ''' from FabricaFirmas.
    ''' </summary>
    Private t_obj_firmas As IFirmas
    <WebMethod()> _
    Public Function f_str_firmarObjeto(ByVal p_by_adjuntos() As Byte, _
                                       ByVal p_str_tabla As String, _
                                       ByVal p_int_idObjeto As Integer, _
                                       ByVal p_int_usuario As String) As String
        ' The user arrives as text; CInt throws if it is not numeric, so no signer is obtained.
        t_obj_firmas = FabricaFirmas.f_obj_obtenerFirma("01", CInt(p_int_usuario))
        ' The result is the signer's string, returned unchanged.
        Return t_obj_firmas.f_str_firmarObjeto(p_int_idObjeto, p_str_tabla, "", p_by_adjuntos, False, "", "")
    End Function

End Class
