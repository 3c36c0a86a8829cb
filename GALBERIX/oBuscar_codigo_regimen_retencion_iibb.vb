' Opens the regime picker only when the current CUIT has records in the practiced IIBB retention
' table, and otherwise reports that none were found. It returns the confirmed code, or an empty
' string on cancel or when there are no records. The same value is also kept in the shared
' CODIGO_REWGIMEN. Focus then returns to the application's process window.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Friend Class oBuscar_codigo_regimen_retencion_iibb
    Public Shared CODIGO_REWGIMEN As String

    Public Shared Function Buscar(Optional ByVal _codigo As String = "") As String

        'compruebo que exista información para poder realizar la busqueda
        Dim cantidad_registros As Integer
        Using con As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER())
            con.Open()
            Using cmd As New SqlCommand("SELECT COUNT(*) FROM ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB WHERE REGISTRO_CUIT = @REGISTRO_CUIT", con)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cantidad_registros = CInt(cmd.ExecuteScalar)
            End Using
        End Using

        If cantidad_registros > 0 Then
            ' This uses the form's default instance, and disposing it at the end makes the next
            ' call build a fresh one that runs Load again.
            With frmBuscar_codigo_regimen_retencion_iibb
                ' With the empty default, nothing matches, so the picker falls back to its first
                ' row.
                .PARAMETRO_CODIGO_REGIMEN = _codigo
                .ShowDialog()
                If Not .CANCELADO Then
                    CODIGO_REWGIMEN = .PARAMETRO_CODIGO_REGIMEN
                Else
                    CODIGO_REWGIMEN = ""
                End If
                .Dispose()
            End With
        Else
            CODIGO_REWGIMEN = ""
            oMessageBox.MostrarError("No se encontraron registros.", "Buscar regímenes de retención de ganancias.", "Los regímenes de retención se incorporan desde la tabla de Medios de Pago.")
        End If

        AppActivate(GLOBAL_CURRENT_PROCESS_ID)

        Return CODIGO_REWGIMEN
    End Function

End Class
