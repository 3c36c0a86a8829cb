' Lets the user edit a working copy of an order's destination rows (item, unit, quantity, cost
' center) and reports whether the edits were accepted. On load it copies the caller's dataset,
' binds the destination table to the grid and records the highest row number. New and Modify open
' a detail dialog and write its fields back into the copy, while Remove deletes the selected grid
' row. The caller sets PARAMETRO_DATASET_REGISTROS before showing the form, then reads CANCELADO
' and DATASET_REGISTROS after it hides itself.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmMovimientos_compras_ordenes_compra_grabar_destinos
    ''' <summary>
    ''' Starts True, so any way of leaving the form other than Aceptar counts as a cancel.
    ''' </summary>
    Public CANCELADO As Boolean = True

    Public PARAMETRO_DATASET_REGISTROS As DataSetMovimientos_compras_ordenes_compra
    Public DATASET_REGISTROS As DataSetMovimientos_compras_ordenes_compra

    ''' <summary>
    ''' Highest RENGLON in the table, so new rows get the next number; with rows 1 and 3 the next
    ''' new row gets 4.
    ''' </summary>
    Private RENGLON As Int16 = 0

    Private Sub frmMovimientos_compras_ordenes_compra_grabar_centros_costo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Edits go to a copy, so cancelling leaves the caller's dataset as it was.
        DATASET_REGISTROS = PARAMETRO_DATASET_REGISTROS.Copy

        Dim oBindingSource As New BindingSource
        oBindingSource.DataSource = DATASET_REGISTROS.ITEMS_DESTINOS

        dg.AutoGenerateColumns = False
        ' The sort only orders the grid; rows are still looked up by RENGLON, not by their
        ' position.
        oBindingSource.Sort = "CODIGO, CODIGO_CENTRO_COSTO"
        dg.DataSource = oBindingSource

        ' On an empty table RENGLON stays 0, so the first new row gets 1.
        For Each oRow As DataSetMovimientos_compras_ordenes_compra.ITEMS_DESTINOSRow In DATASET_REGISTROS.ITEMS_DESTINOS
            If RENGLON < oRow.RENGLON Then RENGLON = oRow.RENGLON
        Next
    End Sub

    Private Sub NuevoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuevoToolStripButton.Click
        With frmMovimientos_ordenes_compra_grabar_items_centros_costo_conceptos
            .PARAMETRO_DATASET_REGISTROS = DATASET_REGISTROS
            .ShowDialog()
            If .CANCELADO = False Then
                ' The counter moves only on a confirmed dialog, so cancelled additions don't use
                ' up numbers.
                RENGLON += 1

                Dim oRow As DataSetMovimientos_compras_ordenes_compra.ITEMS_DESTINOSRow
                oRow = DATASET_REGISTROS.ITEMS_DESTINOS.NewITEMS_DESTINOSRow
                oRow.CODIGO = .txtCodigo.Text
                oRow.DESCRIPCION = .txtDescripcion.Text
                oRow.UNIDAD_MEDIDA = .txtUnidad_medida.Text
                oRow.CANTIDAD = .txtCantidad.Text
                oRow.CODIGO_CENTRO_COSTO = .txtCodigo_centro_costo.Text
                ' The cost center description is looked up from its code here, while Modify takes
                ' it from the dialog's text box.
                oRow.DESCRIPCION_CENTRO_COSTO = oTABLA_CENTROS_COSTO.SELECT_DESCRIPCION(oTABLA_CENTROS_COSTO.get_SELECT_REGISTRO(.txtCodigo_centro_costo.Text))
                oRow.RENGLON = RENGLON
                DATASET_REGISTROS.ITEMS_DESTINOS.AddITEMS_DESTINOSRow(oRow)
            End If
            ' Disposing the default instance makes the next reference by name create a fresh
            ' dialog with empty fields.
            .Dispose()
        End With
    End Sub

    Private Sub ModificarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarToolStripButton.Click
        If dg.CurrentRow Is Nothing Then
            oMessageBox.MostrarError("Seleccione un registro.", "MOVIMIENTOS > ORDENES COMPRA > Conceptos > Modificar", "", Nothing)
            Exit Sub
        End If

        ' This local RENGLON hides the counter field, so the counter is left unchanged here.
        Dim RENGLON As Int16 = dg.CurrentRow.Cells(dgcRenglon.Name).Value
        With frmMovimientos_ordenes_compra_grabar_items_centros_costo_conceptos
            .PARAMETRO_RENGLON = RENGLON
            .PARAMETRO_DATASET_REGISTROS = DATASET_REGISTROS
            Dim oRow As DataSetMovimientos_compras_ordenes_compra.ITEMS_DESTINOSRow
            ' RENGLON is the table key, so this finds the row behind the selected grid line
            ' regardless of the sort.
            oRow = DATASET_REGISTROS.ITEMS_DESTINOS.FindByRENGLON(RENGLON)
            .txtCodigo.Text = oRow.CODIGO
            .txtDescripcion.Text = oRow.DESCRIPCION
            .txtUnidad_medida.Text = oRow.UNIDAD_MEDIDA
            .txtCantidad.Text = oRow.CANTIDAD.ToString
            .txtCodigo_centro_costo.Text = oRow.CODIGO_CENTRO_COSTO
            .txtDescripcion_centro_costo.Text = oRow.DESCRIPCION_CENTRO_COSTO
            .ShowDialog()
            If .CANCELADO = False Then
                oRow.CODIGO = .txtCodigo.Text
                oRow.DESCRIPCION = .txtDescripcion.Text
                oRow.UNIDAD_MEDIDA = .txtUnidad_medida.Text
                ' Parse throws on non-numeric text, and the row is then left half updated.
                oRow.CANTIDAD = Decimal.Parse(.txtCantidad.Text)
                oRow.CODIGO_CENTRO_COSTO = .txtCodigo_centro_costo.Text
                oRow.DESCRIPCION_CENTRO_COSTO = .txtDescripcion_centro_costo.Text
            End If
            .Dispose()
        End With
    End Sub

    Private Sub QuitarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuitarToolStripButton.Click
        If dg.CurrentRow Is Nothing Then
            oMessageBox.MostrarError("Seleccione un registro.", "MOVIMIENTOS > ORDENES COMPRA > Conceptos > Modificar", "", Nothing)
            Exit Sub
        End If

        If MessageBox.Show("Está seguro que desea quitar el registro ?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub

        ' Removing a bound grid row deletes the matching DataRow through the binding source.
        dg.Rows.Remove(dg.CurrentRow)
        ' This commits the deletion and also marks all pending additions and edits in the table as
        ' unchanged.
        DATASET_REGISTROS.ITEMS_DESTINOS.AcceptChanges()
    End Sub


    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        CANCELADO = False
        ' The form is hidden, not closed, so the caller can still read CANCELADO and
        ' DATASET_REGISTROS.
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
