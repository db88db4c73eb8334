<%@ Page Language="C#" Inherits="samm_componentes.paginaComponente" %>
<form runat="server"></form>
