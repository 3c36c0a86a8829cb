' Renames a sales item's code in the item master and in every dependent table the routine lists.
' The new code is applied only when the old code exists and the new one is still free. The search
' button fills the old-code box from a lookup dialog. All the updates share one SQL Server
' transaction that is committed only after the last one. If any update throws, the Using block
' closes the connection before the commit, and SQL Server rolls back the pending work.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmHerramientasCambiarCodigoItem

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        ' Both checks run before any connection is opened, so a rejected entry writes nothing.
        If oTABLA_ITEMS_VENTA.EXISTE(Me.txtCodigo.Text) = False Then
            oMessageBox.MostrarError("Código inexistente.", "HERRAMIENTAS > CAMBIAR CODIGO DE ITEM", "", Nothing)
            Me.txtCodigo.Focus()
            Exit Sub
        End If

        ' Refusing an existing new code keeps two items from ending up with the same code.
        If oTABLA_ITEMS_VENTA.EXISTE(Me.txtCodigo_nuevo.Text) = True Then
            oMessageBox.MostrarError("Código nuevo ya existe.", "HERRAMIENTAS > CAMBIAR CODIGO DE ITEM", "", Nothing)
            Me.txtCodigo_nuevo.Focus()
            Exit Sub
        End If

        Using CNN As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            CNN.Open()

            ' Every UPDATE below gets this transaction, so the rename lands in all tables together
            ' or in none.
            Dim TRN As SqlTransaction = CNN.BeginTransaction

            oTABLA_ITEMS_VENTA.UPDATE_CODIGO(TRN, Me.txtCodigo.Text, Me.txtCodigo_nuevo.Text)
            oTABLA_ITEMS_VENTA_ALMACENES.UPDATE_CODIGO_ITEM(TRN, Me.txtCodigo.Text, Me.txtCodigo_nuevo.Text)
            oTABLA_ITEMS_VENTA_CUADRILLEROS.UPDATE_CODIGO_ITEM(TRN, Me.txtCodigo.Text, Me.txtCodigo_nuevo.Text)
            oTABLA_ITEMS_VENTA_ESTRUCTURA.UPDATE_CODIGO_ITEM(TRN, Me.txtCodigo.Text, Me.txtCodigo_nuevo.Text)
            oTABLA_ITEMS_VENTA_PRECIOS.UPDATE_CODIGO_ITEM(TRN, Me.txtCodigo.Text, Me.txtCodigo_nuevo.Text)
            oTABLA_ITEMS_VENTA_PROVEEDORES.UPDATE_CODIGO_ITEM(TRN, Me.txtCodigo.Text, Me.txtCodigo_nuevo.Text)
            oTABLA_LISTAS_FACTURACION_COMPROBANTES_ITEMS.UPDATE_CODIGO_ITEM(TRN, Me.txtCodigo.Text, Me.txtCodigo_nuevo.Text)

            oVENTAS_PRESUPUESTOS_ITEMS.UPDATE_CODIGO_ITEM(TRN, Me.txtCodigo.Text, Me.txtCodigo_nuevo.Text)
            oVENTAS_PEDIDOS_ITEMS.UPDATE_CODIGO_ITEM(TRN, Me.txtCodigo.Text, Me.txtCodigo_nuevo.Text)
            oVENTAS_REMITOS_ITEMS.UPDATE_CODIGO_ITEM(TRN, Me.txtCodigo.Text, Me.txtCodigo_nuevo.Text)
            oVENTAS_FACTURAS_ITEMS.UPDATE_CODIGO_ITEM(TRN, Me.txtCodigo.Text, Me.txtCodigo_nuevo.Text)
            oCOLA_VENTAS_FACTURAS_ITEMS.UPDATE_CODIGO_ITEM(TRN, Me.txtCodigo.Text, Me.txtCodigo_nuevo.Text)
            oASIENTOS_STOCK_ITEMS.UPDATE_CODIGO_ITEM(TRN, Me.txtCodigo.Text, Me.txtCodigo_nuevo.Text)

            ' Both purchase-side calls pass the Recepcion concept type.
            oCOMPRAS_RECEPCION_ITEMS.UPDATE_CODIGO_ITEM(TRN, mTiposGeneral.TiposConceptoCompraENUM.Recepcion, Me.txtCodigo.Text, Me.txtCodigo_nuevo.Text)
            oCOMPRAS_ORDENES_COMPRA_ITEMS.UPDATE_CODIGO(TRN, mTiposGeneral.TiposConceptoCompraENUM.Recepcion, Me.txtCodigo.Text, Me.txtCodigo_nuevo.Text)
            oCOMPRAS_FACTURAS_ITEMS.UPDATE_CODIGO_ITEM(TRN, Me.txtCodigo.Text, Me.txtCodigo_nuevo.Text)

            oTIQUES_BASCULA_BRUTO.UPDATE_CODIGO_ITEM(TRN, Me.txtCodigo.Text, Me.txtCodigo_nuevo.Text)
            oTIQUES_BASCULA.UPDATE_CODIGO_ITEM(TRN, Me.txtCodigo.Text, Me.txtCodigo_nuevo.Text)

            oPRODUCCION_INFORMES_PRODUCCION_ITEMS.UPDATE_CODIGO(TRN, Me.txtCodigo.Text, Me.txtCodigo_nuevo.Text)
            oPRODUCCION_INFORMES_DESPERDICIOS_ITEMS.UPDATE_CODIGO_ITEM(TRN, Me.txtCodigo.Text, Me.txtCodigo_nuevo.Text)
            ' The raw-material table is updated through two separate methods, UPDATE_CODIGO and
            ' UPDATE_CODIGO_ITEM.
            oPRODUCCION_INFORMES_PRODUCCION_MATERIA_PRIMA.UPDATE_CODIGO(TRN, Me.txtCodigo.Text, Me.txtCodigo_nuevo.Text)
            oPRODUCCION_INFORMES_PRODUCCION_MATERIA_PRIMA.UPDATE_CODIGO_ITEM(TRN, Me.txtCodigo.Text, Me.txtCodigo_nuevo.Text)

            ' No explicit rollback exists: an exception here or earlier leaves the transaction
            ' uncommitted when the connection is disposed.
            TRN.Commit()
        End Using

        ' Reached only after a successful commit, because an exception inside the Using block
        ' skips this message.
        MessageBox.Show("El código ha sido cambiado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Me.Close()
    End Sub

    Private Sub cmdBuscar_item_venta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscar_item_venta.Click
        oBuscar_items_venta_sin_precio.Facil(True, True, True, True, True, True, True, True, True, Nothing)

        ' An empty CODIGO means the dialog returned no item, and the box keeps its current text.
        If oBuscar_items_venta_sin_precio.CODIGO <> "" Then
            Dim CODIGO As String = oBuscar_items_venta_sin_precio.CODIGO
            If CODIGO <> "" Then
                Me.txtCodigo.Text = CODIGO
                Me.txtCodigo.Focus()
                ' Tabbing out moves focus on as if the user had left the box, so handlers tied to
                ' leaving it run.
                System.Windows.Forms.SendKeys.Send("{TAB}")
            End If
        End If
    End Sub
End Class
