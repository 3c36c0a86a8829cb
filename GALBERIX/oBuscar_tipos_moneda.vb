' Opens frmBuscar_tipo_moneda modally with a preset currency type and a hide-local-currency flag.
' It returns the chosen type, or Nothing on cancel, and also keeps it in the shared TIPO.
Option Strict Off
Option Explicit On
Imports Fenix_Datos_GT.mTiposGeneral
Friend Class oBuscar_tipos_moneda
    Public Shared TIPO As TiposMonedaENUM

    Public Shared Function Buscar(ByVal ocultar_moneda_local As Boolean, Optional ByVal _tipo As TiposMonedaENUM = Nothing) As TiposMonedaENUM

        With frmBuscar_tipo_moneda

            'ENVIO PARAMETROS
            .PARAMETRO_TIPO = _tipo
            .PARAMETRO_OCULTAR_MONEDA_LOCAL = ocultar_moneda_local

            'CARGO DE FORMULARIO MODAL
            .ShowDialog()

            'RETORNO PARAMETROS
            If Not .CANCELADO Then
                TIPO = .PARAMETRO_TIPO
            Else
                TIPO = Nothing
            End If

            'DESCARGO
            .Dispose()

        End With

        ' Brings this process back to the front after the dialog is disposed.
        AppActivate(GLOBAL_CURRENT_PROCESS_ID)
        Return TIPO
    End Function



End Class
