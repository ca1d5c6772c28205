Namespace samm_controles
Public Class Grilla
    Inherits System.Web.UI.UserControl

    Protected WithEvents gvGrilla As GridView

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

    ''' <summary>
    ''' Stores the ID flag in ViewState so RowCreated can read it on later postbacks. The first
    ''' column becomes the data key, which SelectedValue returns. A sort or page change made by the
    ''' grid events shows only when this method runs again.
    ''' </summary>
    Public Overridable Sub s_enlazar(ByVal p_dataTable As DataTable, _
                                     Optional ByVal p_bol_mostrarID As Boolean = False)
        ViewState("p_bol_mostrarID") = p_bol_mostrarID
        gvGrilla.DataKeyNames = New String() {p_dataTable.Columns(0).ColumnName}
        ' Applies the sort expression saved by the last Sorting event. Only the column expression
        ' is stored, so no direction is ever toggled here.
        p_dataTable.DefaultView.Sort = ViewState("orden")
        gvGrilla.DataSource = p_dataTable.DefaultView
        gvGrilla.DataBind()
    End Sub

    Private Sub gvGrilla_RowCreated(sender As Object, e As GridViewRowEventArgs) Handles gvGrilla.RowCreated
        ' Rows are recreated on postback too, so the flag comes from ViewState rather than a
        ' parameter. This shows or hides the second cell of each row, header included, and skips
        ' rows with a single cell.
        If e.Row.Cells.Count > 1 Then e.Row.Cells(1).Visible = CBool(ViewState("p_bol_mostrarID"))
    End Sub

    Private Sub gvGrilla_SelectedIndexChanged(sender As Object, e As EventArgs) Handles gvGrilla.SelectedIndexChanged
        ' SelectedValue comes from the first-column key set in s_enlazar. CInt fails if that key
        ' is not numeric.
        a_int_valorSeleccionado = CInt(gvGrilla.SelectedValue)
        OnSeleccionar(e)
    End Sub

    Private Sub gvGrilla_Sorting(sender As Object, e As GridViewSortEventArgs) Handles gvGrilla.Sorting
        ' Only saves the expression; the next s_enlazar call applies it.
        ViewState("orden") = e.SortExpression
        OnOrdenar(e)
    End Sub

    Private Sub gvGrilla_PageIndexChanging(sender As Object, e As GridViewPageEventArgs) Handles gvGrilla.PageIndexChanging
        ' With a DataTable bound by hand, the grid does not move pages itself, so the new index is
        ' set before the page event is raised.
        gvGrilla.PageIndex = e.NewPageIndex
        OnPaginar(e)
    End Sub
End Class
End Namespace
