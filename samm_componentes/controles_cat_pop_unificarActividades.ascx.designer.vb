Option Strict On
Option Explicit On


Partial Public Class controles_cat_pop_unificarActividades

    '''<summary>
    '''uni_unificar control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uni_unificar As Global.samm_controles.controles_general_unificar

End Class
