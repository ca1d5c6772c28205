Namespace capadatos.samm_datos
Public Class seg_sesion

    ''' <summary>
    ''' Builds the query by joining the column list and filter text exactly as given, so both must
    ''' already be valid SQL; an empty filter returns all rows.
    ''' </summary>
    Public Shared Function f_dttseg_sesiones(p_strFiltro As String, p_strOrden As String, p_strColumnas As String, p_strOtro As String) As DataTable
        Dim strSQL As String = "SELECT " & p_strColumnas & " FROM seg_sesion"
        If p_strFiltro <> "" Then strSQL &= " WHERE " & p_strFiltro
        Dim dttResultado As New DataTable
        ' Fill opens and closes the connection itself, using the samm ODBC data source name.
        Call New Odbc.OdbcDataAdapter(strSQL, "DSN=samm").Fill(dttResultado)
        Return dttResultado
    End Function

End Class
End Namespace
