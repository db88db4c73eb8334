<%@ Control Language="C#" Inherits="samm_controles.controles_general_unificar" %>
<asp:Label ID="lblOrigen" runat="server" />
<asp:DropDownList ID="ddlDestino" runat="server" />
<asp:Button ID="btnUnificar" runat="server" Text="Unificar" />
