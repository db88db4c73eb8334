''' <summary>
''' GridView subclass whose s_enlazar sets a DataTable as the source and binds it at once.
''' </summary>
Public Class controles_grilla
    Inherits GridView

    Public Sub s_enlazar(ByVal p_dtt As DataTable, ByVal p_bol_paginar As Boolean)
        DataSource = p_dtt
        DataBind()
    End Sub
End Class
