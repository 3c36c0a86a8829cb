''' <summary>
''' Opens the item search dialog through its default instance, sets its filter flags, shows it
''' modally and returns the chosen code, or an empty string when it is cancelled. Facil takes most
''' filters from the caller, while BuscarDepartamento turns every filter on. Both write the shared
''' CODIGO field, which keeps the last result between calls. After the dialog closes, focus is sent
''' back to the process in GLOBAL_CURRENT_PROCESS_ID when that value is not zero.
''' </summary>
Friend Class oBuscar_items_venta_sin_precio
    ''' <summary>
    ''' Shared by both functions and overwritten on each call.
    ''' </summary>
    Public Shared CODIGO As String

    Public Shared Function Facil(ByVal item_venta_true As Boolean, ByVal item_venta_false As Boolean, ByVal item_produccion_true As Boolean, ByVal item_produccion_false As Boolean, ByVal item_materia_prima_true As Boolean, ByVal item_materia_prima_false As Boolean, ByVal elementos_true As Boolean, ByVal elementos_false As Boolean, ByVal bultos As Boolean, Optional ByVal parametro_tabla_items As DataTable = Nothing) As String
        With frmBuscar_items_venta_sin_precio

            .PARAMETRO_ITEMS_VENTA_TRUE = item_venta_true
            .PARAMETRO_ITEMS_VENTA_FALSE = item_venta_false

            .PARAMETRO_ITEMS_PRODUCCION_TRUE = item_produccion_true
            .PARAMETRO_ITEMS_PRODUCCION_FALSE = item_produccion_false

            .PARAMETRO_ITEMS_MATERIA_PRIMA_TRUE = item_materia_prima_true
            .PARAMETRO_ITEMS_MATERIA_PRIMA_FALSE = item_materia_prima_false

            .PARAMETRO_ELEMENTOS_TRUE = elementos_true
            .PARAMETRO_ELEMENTOS_FALSE = elementos_false

            .PARAMETRO_BULTOS = bultos

            ' The department filter is forced on whatever the caller passes.
            .PARAMETRO_DEPARTAMENTO_TRUE = True

            'VS
            .PARAMETRO_ELEMENTOS_FALSE = True
            .PARAMETRO_TABLA_ITEMS = parametro_tabla_items

            ' Preset to True, so the result counts as a cancellation unless the dialog clears this
            ' flag.
            .CANCELADO = True

            .ShowDialog()

            If Not .CANCELADO Then CODIGO = .CODIGO Else CODIGO = ""

            ' Disposing the default instance makes the next access create a fresh form, so earlier
            ' flags do not carry over.
            .Dispose()

        End With

        Try
            ' Any failure to activate the process is ignored, and the code is still returned.
            If GLOBAL_CURRENT_PROCESS_ID <> 0 Then AppActivate(GLOBAL_CURRENT_PROCESS_ID)
        Catch ex As Exception

        End Try

        Return CODIGO

    End Function
    Public Shared Function BuscarDepartamento() As String
        With frmBuscar_items_venta_sin_precio

            .PARAMETRO_ITEMS_VENTA_TRUE = True
            .PARAMETRO_ITEMS_VENTA_FALSE = True

            .PARAMETRO_ITEMS_PRODUCCION_TRUE = True
            .PARAMETRO_ITEMS_PRODUCCION_FALSE = True

            .PARAMETRO_ITEMS_MATERIA_PRIMA_TRUE = True
            .PARAMETRO_ITEMS_MATERIA_PRIMA_FALSE = True

            .PARAMETRO_ELEMENTOS_TRUE = True
            .PARAMETRO_ELEMENTOS_FALSE = True

            .PARAMETRO_BULTOS = True

            .PARAMETRO_DEPARTAMENTO_TRUE = True
            ' Unlike Facil, which never sets this flag, this call explicitly turns it off.
            .PARAMETRO_DEPARTAMENTO_FALSE = False

            'VS
            .PARAMETRO_TABLA_ITEMS = Nothing

            .CANCELADO = True

            .ShowDialog()

            If Not .CANCELADO Then CODIGO = .CODIGO Else CODIGO = ""

            .Dispose()

        End With

        Try
            If GLOBAL_CURRENT_PROCESS_ID <> 0 Then AppActivate(GLOBAL_CURRENT_PROCESS_ID)
        Catch ex As Exception

        End Try

        Return CODIGO

    End Function
End Class
