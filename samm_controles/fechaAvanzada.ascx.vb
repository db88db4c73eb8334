Imports System.Web
Imports System.Web.UI
Imports System

''' <summary>
''' Desarrollo de control con alta inteligencia y velocidad para el front end
''' </summary>
''' <remarks>a_str_prefijo es una propiedad que sirve para definir el codigo que identifica los elementos que conforman la fecha y su control</remarks>
Public Class fechaAvanzada
    Inherits System.Web.UI.UserControl
    ''' <summary>
    ''' Fecha seleccionada
    ''' </summary>
    Public Overloads Property FechaSeleccionada() As Date
        Get
            Return f_dat_retornarFecha()
        End Get
        Set(ByVal value As Date)
            s_establecerFecha(value)
        End Set
    End Property

    Public Overridable Property a_str_prefijo() As String
        Get
            Return ViewState("a_str_prefijo")
        End Get
        Set(ByVal value As String)
            ViewState("a_str_prefijo") = value
            txtFecha.ID = value & "txtFecha"
            txtHora.ID = value & "txtHora"
        End Set
    End Property
    Public Overridable ReadOnly Property ClientIDFecha As String
        Get
            Return txtFecha.ClientID
        End Get
    End Property
    Public Overridable ReadOnly Property ClientIDHora As String
        Get
            Return txtHora.ClientID
        End Get
    End Property

    ''' <summary>
    ''' Metodo que obtiene la fecha de un control
    ''' </summary>
    Protected Overridable Function f_dat_retornarFecha() As Date
        Dim l_dat_fecha As Date = Nothing
        Date.TryParseExact(txtFecha.Text & " " & txtHora.Text, "dd/MM/yyyy HH:mm", Nothing, Globalization.DateTimeStyles.None, l_dat_fecha)
        Return l_dat_fecha
    End Function

    ''' <summary>
    ''' Metodo que establece la variable fecha en controles
    ''' </summary>
    ''' <param name="p_dat_fecha"></param>
    Protected Overridable Sub s_establecerFecha(ByVal p_dat_fecha As Date)
        txtFecha.Text = p_dat_fecha.ToString("dd/MM/yyyy")
        txtHora.Text = p_dat_fecha.ToString("HH:mm")
    End Sub

    Public Overridable Property onTxtHoraChange() As String
        Get
            Return txtHora.Attributes("onchange")
        End Get
        Set(ByVal value As String)
            txtHora.Attributes("onchange") = value
        End Set
    End Property

End Class
