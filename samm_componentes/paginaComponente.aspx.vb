''' <summary>
''' Loads the .ascx named by query key c as a Componente, adds it with ID com, and on first load
''' binds it to id or else passes it p.
''' </summary>
Public Class paginaComponente
    Inherits Page

    Private Sub Page_Load()
        Dim l_com As Componente = LoadControl("~/" & Request("c") & ".ascx")
        l_com.ID = "com"
        Form.Controls.Add(l_com)
        If Not IsPostBack Then
            If Request("id") Is Nothing Then l_com.s_establecerParametro(Request("p")) Else l_com.s_enlazar(Request("id"))
        End If
    End Sub
End Class
