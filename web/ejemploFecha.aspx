<%@ Page Language="C#" Inherits="samm_controles.ejemploFecha" %>
<%@ Register TagPrefix="uc" TagName="fechaAvanzada" Src="~/fechaAvanzada.ascx" %>
<form runat="server">
<uc:fechaAvanzada ID="fecha" runat="server" a_str_prefijo="ini" />
<asp:Button runat="server" Text="Enviar" /> <asp:Label ID="lblFecha" runat="server" />
</form>
