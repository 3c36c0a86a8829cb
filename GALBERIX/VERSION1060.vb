' Runs the initializer for TIPOS_CONDICION_IIBB_CLIENTES when its stamp is below 1060, then stamps
' the table and the global version with an empty history comment.
Imports Fenix_Datos_GT

Module VERSION1060

    Public Sub ActualizaVersionBase1060(trs As SqlClient.SqlTransaction)

        Dim numero_version As Integer = 1060
        Dim fecha_version As Date = #8/15/2018#
        Dim comentarios As String = ""

        '--------------------------------   
        ' TIPOS_CONDICION_IIBB_CLIENTES  
        '--------------------------------
        If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_CONDICION_IIBB_CLIENTES") < numero_version Then
            ' Executes inside trs. If it throws, neither the table stamp nor the global version
            ' below is written.
            oTIPOS_CONDICION_IIBB_CLIENTES.INICIALIZA(trs)
            oGT_TABLAS.UPDATE(trs, "TIPOS_CONDICION_IIBB_CLIENTES", numero_version, fecha_version)
        End If

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub

End Module
