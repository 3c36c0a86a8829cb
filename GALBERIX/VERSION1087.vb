Imports Fenix_Datos_GT

Module VERSION1087
  ''' <summary>
  ''' Makes no table change. Running it only records schema version 1087 and its history row.
  ''' </summary>
  Public Sub ActualizaVersionBase1087(trs As SqlClient.SqlTransaction)
    Dim numero_version As Integer = 1087
    Dim fecha_version As DateTime = #2/16/2019#
    Dim comentarios As String = "Nuevo campo de número de caja y cierre de caja para TRANSACCIONES_TESORERIA."

    'Los cambios a la base de datos
    oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_COMPROBANTE")


    'Una vez realizado todos los cambios a la base de datos tengo que asignar el número de versión
    oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
    oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
  End Sub
End Module
