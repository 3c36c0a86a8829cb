''' <summary>
''' Version 1021 step: registers 'TIQUES CONSUMIDOR FINAL' under GESTION/MOVIMIENTOS with all five
''' flags True, without a Try, then records the version.
''' </summary>
Module VERSION1021

    Public Sub ActualizaVersionBase1021(ByVal trs As SqlClient.SqlTransaction)

        Dim numero_version As Integer = 1021
        Dim fecha_version As New Date(2018, 5, 8)
        Dim comentarios As String = "Nuevo módulo de emisión de Vales de créidito."

        oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "MOVIMIENTOS", "TIQUES CONSUMIDOR FINAL", True, True, True, True, True)

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub

End Module
