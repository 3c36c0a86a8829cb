''' <summary>
''' Shows the emission type form modally through its default instance and returns that form's TIPO,
''' or Nothing when cancelled, then disposes the form and reactivates the application process.
''' </summary>
Friend Class oBuscar_tipo_forma_emision
    Public Shared TIPO As Fenix_Datos_GT.mTiposGeneral.TiposFormaEmisionFacturaENUM
    Public Shared Function Buscar() As Fenix_Datos_GT.mTiposGeneral.TiposFormaEmisionFacturaENUM
        With frmBuscar_tipo_forma_emision
            .ShowDialog()
            If .CANCELADO = False Then
                TIPO = .TIPO
            Else
                TIPO = Nothing
            End If
            .Dispose()
        End With

#If Not _MyType = "Console" Then
        AppActivate(Module1.GLOBAL_CURRENT_PROCESS_ID)
#End If

        Return TIPO
    End Function
End Class
