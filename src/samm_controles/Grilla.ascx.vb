Namespace samm_controles
Public Class Grilla
    Inherits System.Web.UI.UserControl

    Public Property a_bln_tamanioMedio As Boolean
        Get
            Return CBool(ViewState("a_bln_tamanioMedio"))
        End Get
        Set(ByVal value As Boolean)
            ViewState("a_bln_tamanioMedio") = value
        End Set
    End Property

    Public Property a_int_valorSeleccionado As Integer
        Get
            Return CInt(ViewState("a_int_valorSeleccionado"))
        End Get
        Set(value As Integer)
            ViewState("a_int_valorSeleccionado") = value
        End Set
    End Property

    Public Event Seleccionar As EventHandler
    Public Event Ordenar As EventHandler
    Public Event Paginar As EventHandler

    Protected Overridable Sub OnSeleccionar(ByVal e As System.EventArgs)
        RaiseEvent Seleccionar(Me, e)
    End Sub

    Protected Overridable Sub OnOrdenar(ByVal e As System.EventArgs)
        RaiseEvent Ordenar(Me, e)
    End Sub

    Protected Overridable Sub OnPaginar(ByVal e As System.EventArgs)
        RaiseEvent Paginar(Me, e)
    End Sub

    Public Overridable Sub s_enlazar(ByVal p_dataTable As DataTable, _
                                     Optional ByVal p_bol_mostrarID As Boolean = False)

    End Sub
End Class
End Namespace
