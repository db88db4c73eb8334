Option Strict On
Option Explicit On


Partial Public Class controles_equ_inc_pendientesCampana

    '''<summary>
    '''Control griEquipos.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents griEquipos As Global.samm_controles.controles_grilla

End Class
