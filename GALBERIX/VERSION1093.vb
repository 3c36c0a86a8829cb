' Fills the purchase-price columns on every VENTAS_REMITOS_ITEMS row, inside the caller's
' transaction, to bring the database to version 1093. The table step runs only while its registry
' version is below 1093. After it, the global version is stamped and a history row is added with
' the application's product version.
Option Strict Off
Option Explicit On

Module VERSION1093

    Private numero_version As Integer = 1093
    Private fecha_version As Date = #4/2/2019#
    Private comentarios As String = ""

    ''' <summary>
    ''' Both version calls run only after VENTAS_REMITOS returns. An exception there skips them and
    ''' leaves the rollback to the caller.
    ''' </summary>
    Public Sub ActualizaVersionBase1093(ByVal trs As SqlClient.SqlTransaction)

        VENTAS_REMITOS(trs)

        Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)

        Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub

    Private Sub VENTAS_REMITOS(ByVal trs As SqlClient.SqlTransaction)

        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, Fenix_Datos_GT.oVENTAS_REMITOS.TABLE_NAME) < numero_version Then

            ' For each item, takes the newest purchase invoice line with the same REGISTRO_CUIT
            ' and CODIGO, dated on or before the note's FECHA, and divides its PRECIO by
            ' COEFICIENTE_UNIDAD_MEDIDA. Lines with a zero coefficient are skipped so the division
            ' cannot fail. Example: a note dated 10 March with invoices on 1 March (PRECIO 120,
            ' coefficient 12) and 15 March gets 10. With no qualifying invoice the subquery yields
            ' NULL.
            Using COMANDO_MODIFICAR As New SqlClient.SqlCommand("UPDATE 
             VRI 
             SET PRECIO_NETO_COMPRA = 
             (
               SELECT TOP 1 PRECIO / COEFICIENTE_UNIDAD_MEDIDA
               FROM COMPRAS_FACTURAS_ITEMS
               INNER JOIN 
               COMPRAS_FACTURAS ON COMPRAS_FACTURAS.REGISTRO_CUIT = COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT AND 
               COMPRAS_FACTURAS.REGISTRO = COMPRAS_FACTURAS_ITEMS.REGISTRO
               WHERE 
               COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT = VRI.REGISTRO_CUIT AND 
               COMPRAS_FACTURAS_ITEMS.CODIGO = VRI.CODIGO AND
               COMPRAS_FACTURAS.FECHA <= VR.FECHA AND
               COEFICIENTE_UNIDAD_MEDIDA <> 0
               ORDER BY COMPRAS_FACTURAS.FECHA DESC
             )
            FROM VENTAS_REMITOS_ITEMS VRI
            INNER JOIN 
            VENTAS_REMITOS VR ON 
            VR.REGISTRO_CUIT = VRI.REGISTRO_CUIT AND 
            VR.NUMERO_LOCAL = VRI.NUMERO_LOCAL AND 
            VR.REGISTRO = VRI.REGISTRO", trs.Connection, trs)

                COMANDO_MODIFICAR.ExecuteNonQuery()

            End Using

            ' Uses the same filter and ordering, so the stored date is that of the invoice chosen
            ' above (1 March in the example), or NULL.
            Using COMANDO_MODIFICAR As New SqlClient.SqlCommand("UPDATE 
             VRI 
             SET FECHA_PRECIO_COMPRA = 
             (
               SELECT TOP 1 COMPRAS_FACTURAS.FECHA 
               FROM COMPRAS_FACTURAS_ITEMS
               INNER JOIN 
               COMPRAS_FACTURAS ON COMPRAS_FACTURAS.REGISTRO_CUIT = COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT AND 
               COMPRAS_FACTURAS.REGISTRO = COMPRAS_FACTURAS_ITEMS.REGISTRO
               WHERE 
               COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT = VRI.REGISTRO_CUIT AND 
               COMPRAS_FACTURAS_ITEMS.CODIGO = VRI.CODIGO AND
               COMPRAS_FACTURAS.FECHA <= VR.FECHA AND 
               COEFICIENTE_UNIDAD_MEDIDA <> 0
               ORDER BY COMPRAS_FACTURAS.FECHA DESC
             )
            FROM VENTAS_REMITOS_ITEMS VRI
            INNER JOIN 
            VENTAS_REMITOS VR ON 
            VR.REGISTRO_CUIT = VRI.REGISTRO_CUIT AND 
            VR.NUMERO_LOCAL = VRI.NUMERO_LOCAL AND 
            VR.REGISTRO = VRI.REGISTRO", trs.Connection, trs)

                COMANDO_MODIFICAR.ExecuteNonQuery()

            End Using

            ' Recorded only after both updates, so the next run skips this step.
            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, Fenix_Datos_GT.oVENTAS_REMITOS.TABLE_NAME, numero_version, fecha_version)

        End If

    End Sub

End Module
