' Provides three context-menu actions for the selected purchase invoice in the grid. Changing the
' supplier checks the user's modify permission and refuses invoices already referenced in payment
' orders. It writes the new supplier number and name in one transaction, then replaces the grid
' row with a freshly queried copy and recalculates totals. The two print actions check print
' permission and reject voided invoices. Printing a purchase settlement also requires the
' primary-products settlement emission form.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla.oMessageBox
Imports Fenix_Seguridad_SQLServer_GT.oSeguridad


Partial Public Class frmMovimientos_compras_facturas
    Inherits System.Windows.Forms.Form

    Private Sub ActualizarNumeroProveedorToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles ActualizarNumeroProveedorToolStripMenuItem1.Click

        If MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "COMPROBANTES DE COMPRA") Then

            If dg.CurrentRow Is Nothing Then

                MostrarError("Seleccione un comprobante.", "MOVIMIENTOS > FACTURAS DE COMPRA > Actualizar Número de proveedor.", "")
                Exit Sub

            End If

            ' The invoice key comes from the grid's register column and drives the reference
            ' check, the update and the re-query.
            Dim REGISTRO_FACTURA As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value

            ' An invoice that already appears in payment records keeps its current supplier.
            If oORDENES_PAGO_FACTURAS.EXISTE_REGISTRO_FACTURA(REGISTRO_FACTURA) Then

                MostrarError("El registro se encuentra referenciado en pagos.", "MOVIMIENTOS > FACTURAS DE COMPRA > Actualizar Número de proveedor.", "")
                Exit Sub

            End If

            ' A zero from the supplier search leaves the invoice and grid untouched.
            Dim PROVEEDOR As Integer = oBuscar_proveedor.Buscar()

            If PROVEEDOR <> 0 Then

                Using CONEXION = New SqlConnection(CADENA_CONEXION_SQLSERVER)

                    CONEXION.Open()

                    Dim TRANSACCION As SqlTransaction = CONEXION.BeginTransaction
                    ' The supplier name is read by number and stored together with the number, so
                    ' both change in the same commit.
                    oCOMPRAS_FACTURAS.UPDATE_NUMERO_PROVEEDOR(TRANSACCION, REGISTRO_FACTURA, PROVEEDOR, oTABLA_PROVEEDORES.SELECT_NOMBRE(PROVEEDOR))
                    TRANSACCION.Commit()
                End Using

                ' The old grid row is dropped and a new copy is read back from the database, so
                ' the grid shows the data as the shared invoice query now returns it.
                dg.Rows.Remove(dg.CurrentRow)

                Using CONEXION = New SqlConnection(CADENA_CONEXION_SQLSERVER)

                    ' The filter limits the query to the current company's tax registration plus
                    ' the one invoice register.
                    Dim SQL As String = oCOMPRAS_FACTURAS.SQL & " WHERE COMPRAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND COMPRAS_FACTURAS.REGISTRO = @REGISTRO"

                    Using DA = New SqlDataAdapter(SQL, CONEXION)

                        DA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        DA.SelectCommand.Parameters.AddWithValue("@REGISTRO", REGISTRO_FACTURA)

                        Dim dt As New DataTable
                        DA.Fill(dt)

                        dtREGISTROS.ImportRow(dt.Rows(0))

                        ' Moving the binding position makes the re-imported row the current one
                        ' again.
                        bsREGISTROS.Position = bsREGISTROS.Find("REGISTRO", REGISTRO_FACTURA)

                    End Using

                End Using

                ' Accepting changes settles both the removal and the import in the local table, so
                ' neither is left pending.
                dtREGISTROS.AcceptChanges()

                ' Totals are recomputed because a row's values were replaced.
                TOTALIZA()

                MostrarInformacion("Registro grabado.", "MOVIMIENTOS > FACTURAS DE COMPRA > Actualizar número de proveedor.")

            End If

        End If

    End Sub


    Private Sub ImprimirLiquidaciónDeCompraToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ImprimirLiquidaciónDeCompraToolStripMenuItem.Click

        If IMPRIMIR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "COMPROBANTES DE COMPRA") Then

            If IsNothing(dg.CurrentRow) Then

                MostrarError("Seleccione la factura que desea imprimir.", NOMBRE_MODULO)
                Exit Sub

            End If

            Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value

            Dim TIPO_FORMA_EMISION As TiposFormaEmisionFacturaCompraENUM = oCOMPRAS_FACTURAS.SELECT_TIPO_FORMA_EMISION(REGISTRO)

            ' Only invoices with the primary-products settlement emission form can be printed this
            ' way.
            If TIPO_FORMA_EMISION <> TiposFormaEmisionFacturaCompraENUM.Liquidación_primario Then

                MostrarError("La operación no está admitida para comprobantes de compra salvo liquidaciones de productos primarios.", NOMBRE_MODULO)
                Exit Sub

            End If

            If oCOMPRAS_FACTURAS.SELECT_ANULADO(REGISTRO) Then

                MostrarError("No puede imprimir un registor anulado.", NOMBRE_MODULO)
                Exit Sub

            End If

            IMPRIMIR_LIQUIDACION_COMPRA(REGISTRO)

        End If

    End Sub

    Private Sub ImprimirImputaciónDeTiquesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ImprimirImputaciónDeTiquesToolStripMenuItem.Click

        If IMPRIMIR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "COMPROBANTES DE COMPRA") Then


            If IsNothing(dg.CurrentRow) Then

                MostrarError("Seleccione la factura.", NOMBRE_MODULO)
                Exit Sub

            End If

            Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value

            ' As with settlements, a voided invoice cannot have its imputed tickets printed.
            If oCOMPRAS_FACTURAS.SELECT_ANULADO(REGISTRO) Then

                MostrarError("No puede imprimir un registor anulado.", NOMBRE_MODULO)
                Exit Sub

            End If

            IMPRIMIR_DETALLE_TIQUES_IMPUTADOS(REGISTRO)

        End If


    End Sub

End Class
