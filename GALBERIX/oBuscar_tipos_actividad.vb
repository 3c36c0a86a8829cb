' Shows the activity-type dialog modally, passing an initial type and returning the chosen type,
' or the enum's zero value on cancel, also kept in TIPO.
Imports Fenix_Datos_GT

Module oBuscar_tipos_actividad
    Public TIPO As mTiposGeneral.TiposActividadENUM

    Public Function Buscar(Optional ByVal _tipo As mTiposGeneral.TiposActividadENUM = Nothing) As mTiposGeneral.TiposActividadENUM
        Dim fBuscar_listas_precios As frmBuscar_tipo_actividad
        ' Uses the form's default instance.
        fBuscar_listas_precios = frmBuscar_tipo_actividad
        fBuscar_listas_precios.PARAMETRO_TIPO_ACTIVIDAD = _tipo
        fBuscar_listas_precios.ShowDialog()
        If fBuscar_listas_precios.CANCELADO = False Then
            TIPO = fBuscar_listas_precios.PARAMETRO_TIPO_ACTIVIDAD
        Else
            TIPO = Nothing
        End If
        ' Disposing is needed because the dialog only hides itself.
        fBuscar_listas_precios.Dispose()
        fBuscar_listas_precios = Nothing
        AppActivate(GLOBAL_CURRENT_PROCESS_ID)
        Return TIPO
    End Function
End Module
