''' <summary>
''' Base user control: s_enlazar stores the record id; s_establecerParametro does nothing unless
''' overridden.
''' </summary>
Public Class Componente
    Inherits UserControl

    Public a_int_idRegistro As Integer

    Public Overridable Sub s_enlazar(ByVal p_id As Integer)
        a_int_idRegistro = p_id
    End Sub

    Public Overridable Sub s_establecerParametro(ByVal p_str As String)
    End Sub
End Class
