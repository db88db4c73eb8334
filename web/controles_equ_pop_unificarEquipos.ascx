<%@ Control Language="C#" Inherits="samm_componentes.controles_equ_pop_unificarEquipos" %>
<%@ Register TagPrefix="uc" TagName="unificar" Src="~/controles_general_unificar.ascx" %>
<uc:unificar ID="uni_unificar" runat="server" a_str_tabla="equ_equipo" />
