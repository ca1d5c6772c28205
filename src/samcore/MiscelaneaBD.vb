Namespace samcore
Public Class MiscelaneaBD

    Public Shared Function f_str_AsegurarSQL(p_strTexto As String, p_bolComillas As Boolean) As String
        ' Doubles each single quote so the text can sit inside a quoted SQL literal, e.g. it's
        ' becomes it''s.
        Return Replace(p_strTexto, "'", "''")
    End Function

End Class
End Namespace
