Namespace samm_web
Public Class AppSammPlantillas

    Public ReadOnly a_idTecnico As Integer

    Private a_strToken As String


    Public Sub New(ByVal p_strToken As String)
        ' Looks up the session whose token matches. The token is passed through f_str_AsegurarSQL
        ' before going into the filter, and only id_usuario_creo is read.
        Dim dttToken As DataTable = capadatos.samm_datos.seg_sesion.f_dttseg_sesiones("sesion='" & _
                                                                                      samcore.MiscelaneaBD.f_str_AsegurarSQL(p_strToken, False) & _
                                                                                      "'", "", "id_usuario_creo", "")
        ' Fields are set only on exactly one match. Otherwise a_idTecnico stays 0 and the token
        ' stays Nothing.
        If dttToken.Rows.Count = 1 Then
            Me.a_idTecnico = CInt(dttToken.Rows(0)(0))
            Me.a_strToken = p_strToken
        End If
    End Sub

End Class
End Namespace
