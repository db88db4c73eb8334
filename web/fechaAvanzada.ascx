<%@ Control Language="C#" Inherits="samm_controles.fechaAvanzada" %>
<asp:TextBox ID="txtFecha" runat="server" /> <asp:TextBox ID="txtHora" runat="server" />
