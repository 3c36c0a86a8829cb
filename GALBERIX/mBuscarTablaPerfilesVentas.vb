''' <summary>
''' Shows the sales-profile picker preselected on the given registro and returns the chosen
''' registro, or 0 when cancelled, then disposes the form and reactivates this process.
''' </summary>
Module mBuscarTablaPerfilesVentas

    Public Function BuscarTablaPerfilesVentas(ByVal registro_perfil_venta As Integer) As Integer
        With frmBuscarTablaPerfilVentas
            .REGISTRO_PERFIL_VENTA = registro_perfil_venta
            .ShowDialog()
            If Not .CANCELADO Then
                BuscarTablaPerfilesVentas = .REGISTRO_PERFIL_VENTA
            Else
                BuscarTablaPerfilesVentas = 0
            End If
            .Dispose()
        End With
        AppActivate(GLOBAL_CURRENT_PROCESS_ID)
    End Function

End Module
