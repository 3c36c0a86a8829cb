Imports Fenix_Datos_GT

Module VERSION1086
  ''' <summary>
  ''' Only bumps TIPOS_COMPROBANTE to 1086 and records the schema version. No table structure
  ''' changes here.
  ''' </summary>
  Public Sub ActualizaVersionBase1086(trs As SqlClient.SqlTransaction)
    Dim numero_version As Integer = 1086
    Dim fecha_version As DateTime = #2/11/2019#
    Dim comentarios As String = "Nuevo campo de número de caja y cierre de caja para TRANSACCIONES_TESORERIA."

    'Los cambios a la base de datos
    If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_COMPROBANTE") < numero_version Then
      oGT_TABLAS.UPDATE(trs, "TIPOS_COMPROBANTE", numero_version, fecha_version)
    End If


    'Una vez realizado todos los cambios a la base de datos tengo que asignar el número de versión
    oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
    oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
  End Sub
End Module
