' Merges one sales item code into another. The user enters or looks up two codes, and each box
' shows the item's description when the user leaves it. On accept, both codes must exist and
' differ. Then, in one SQL transaction, every listed billing, sales, purchase, stock, scale-ticket
' and production table is updated with the second code and then the first, the second item is
' deleted, and the transaction commits.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmHerramientasUnificarCodigoItem

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Dim mTrans As SqlClient.SqlTransaction

        If Not oTABLA_ITEMS_VENTA.EXISTE(Me.txtCodigo1.Text) Then
            oMessageBox.MostrarError("1º Código inexistente.", "HERRAMIENTAS > CAMBIAR CODIGO DE ITEM", "", Nothing)
            Me.txtCodigo1.Focus()
            Exit Sub
        End If

        If Not oTABLA_ITEMS_VENTA.EXISTE(Me.txtCodigo2.Text) Then
            oMessageBox.MostrarError("2º Código inexistente.", "HERRAMIENTAS > CAMBIAR CODIGO DE ITEM", "", Nothing)
            Me.txtCodigo2.Focus()
            Exit Sub
        End If

        ' The comparison is plain text equality, so codes differing only in case or spacing pass
        ' this check.
        If Me.txtCodigo1.Text = Me.txtCodigo2.Text Then
            oMessageBox.MostrarError("Los códigos deben ser distintos.", "HERRAMIENTAS > CAMBIAR CODIGO DE ITEM", "", Nothing)
            Me.txtCodigo2.Focus()
            Exit Sub
        End If
        Using mConexion As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            mConexion.Open()
            ' All updates and the delete share this transaction. If any call throws before the
            ' commit, disposing the connection leaves nothing committed.
            mTrans = mConexion.BeginTransaction
            oTABLA_LISTAS_FACTURACION_COMPROBANTES_ITEMS.UPDATE_CODIGO_ITEM(mTrans, Me.txtCodigo2.Text, Me.txtCodigo1.Text)
            oVENTAS_FACTURAS_ITEMS.UPDATE_CODIGO_ITEM(mTrans, Me.txtCodigo2.Text, Me.txtCodigo1.Text)
            oVENTAS_REMITOS_ITEMS.UPDATE_CODIGO_ITEM(mTrans, Me.txtCodigo2.Text, Me.txtCodigo1.Text)
            oVENTAS_PRESUPUESTOS_ITEMS.UPDATE_CODIGO_ITEM(mTrans, Me.txtCodigo2.Text, Me.txtCodigo1.Text)
            oVENTAS_PEDIDOS_ITEMS.UPDATE_CODIGO_ITEM(mTrans, Me.txtCodigo2.Text, Me.txtCodigo1.Text)
            oCOMPRAS_FACTURAS_ITEMS.UPDATE_CODIGO_ITEM(mTrans, Me.txtCodigo2.Text, Me.txtCodigo1.Text)
            ' Purchase receptions and orders also receive the concept type, limiting the update to
            ' item-type purchase lines.
            oCOMPRAS_RECEPCION_ITEMS.UPDATE_CODIGO_ITEM(mTrans, mTiposGeneral.TiposConceptoCompraENUM.COMPRA_ITEMS, Me.txtCodigo2.Text, Me.txtCodigo1.Text)
            oCOMPRAS_ORDENES_COMPRA_ITEMS.UPDATE_CODIGO(mTrans, mTiposGeneral.TiposConceptoCompraENUM.COMPRA_ITEMS, Me.txtCodigo2.Text, Me.txtCodigo1.Text)
            oASIENTOS_STOCK_ITEMS.UPDATE_CODIGO_ITEM(mTrans, Me.txtCodigo2.Text, Me.txtCodigo1.Text)
            oTIQUES_BASCULA_BRUTO.UPDATE_CODIGO_ITEM(mTrans, Me.txtCodigo2.Text, Me.txtCodigo1.Text)
            oTIQUES_BASCULA.UPDATE_CODIGO_ITEM(mTrans, Me.txtCodigo2.Text, Me.txtCodigo1.Text)
            oPRODUCCION_INFORMES_PRODUCCION_ITEMS.UPDATE_CODIGO(mTrans, Me.txtCodigo2.Text, Me.txtCodigo1.Text)
            oPRODUCCION_INFORMES_DESPERDICIOS_ITEMS.UPDATE_CODIGO_ITEM(mTrans, Me.txtCodigo2.Text, Me.txtCodigo1.Text)
            oPRODUCCION_INFORMES_PRODUCCION_MATERIA_PRIMA.UPDATE_CODIGO(mTrans, Me.txtCodigo2.Text, Me.txtCodigo1.Text)
            ' The same object is called twice, once through UPDATE_CODIGO and once through
            ' UPDATE_CODIGO_ITEM, with the same pair of codes.
            oPRODUCCION_INFORMES_PRODUCCION_MATERIA_PRIMA.UPDATE_CODIGO_ITEM(mTrans, Me.txtCodigo2.Text, Me.txtCodigo1.Text)
            ' The delete runs last, after every reference has been updated within the transaction.
            oTABLA_ITEMS_VENTA.DELETE(mTrans, Me.txtCodigo2.Text)
            mTrans.Commit()
        End Using
        ' The message is only reached if the commit succeeded without an exception.
        MessageBox.Show("El código ha sido cambiado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub cmdBuscar_item_venta_Click(sender As Object, e As EventArgs) Handles cmdBuscar_item_venta.Click
        oBuscar_items_venta_sin_precio.Facil(True, True, True, True, True, True, True, True, True, Nothing)
        ' An empty CODIGO after the search means nothing was chosen, so both text boxes keep their
        ' values.
        If oBuscar_items_venta_sin_precio.CODIGO <> "" Then
            Select Case oBuscar_items_venta_sin_precio.CODIGO
                Case ""
                Case Else
                    Me.txtCodigo1.Text = oBuscar_items_venta_sin_precio.CODIGO
                    Me.txtCodigo1.Focus()
                    ' Tabbing out of the first code box raises its LostFocus handler, which fills
                    ' the first description.
                    SendKeys.Send("{TAB}")
            End Select
        End If
    End Sub

    Private Sub txtCodigo1_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo1.LostFocus
        ' Runs on every focus loss, so the description always follows the code currently typed.
        Me.txtDescripcion1.Text = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(Me.txtCodigo1.Text, Nothing)
    End Sub

    Private Sub txtCodigo2_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo2.LostFocus
        Me.txtDescripcion2.Text = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(Me.txtCodigo2.Text, Nothing)
    End Sub

End Class
