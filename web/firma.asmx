<%@ WebService Language="VB" Class="samm_controles.firma" %>
