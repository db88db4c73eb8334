<%@ Control Language="C#" Inherits="samm_componentes.controles_cat_pop_unificarActividades" %>
<%@ Register TagPrefix="uc" TagName="unificar" Src="~/controles_general_unificar.ascx" %>
<uc:unificar ID="uni_unificar" runat="server" a_str_tabla="cat_actividad" />
