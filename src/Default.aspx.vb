''' <summary>
''' Loads every column of every seg_sesion row into the grid on page load, sort and page events, and
''' shows the token's technician id in the label; selecting a row overwrites that label with the
''' selected value.
''' </summary>
Public Class _Default
    Inherits System.Web.UI.Page

    Protected WithEvents grilla As samm_controles.Grilla
    Protected lblTecnico As Label

    Private Sub s_mostrar() Handles Me.Load, grilla.Ordenar, grilla.Paginar
        lblTecnico.Text = New samm_web.AppSammPlantillas(Request("token")).a_idTecnico
        grilla.s_enlazar(capadatos.samm_datos.seg_sesion.f_dttseg_sesiones("", "", "*", ""), Request("id") = "1")
    End Sub

    Private Sub grilla_Seleccionar() Handles grilla.Seleccionar
        lblTecnico.Text = grilla.a_int_valorSeleccionado
    End Sub

End Class
