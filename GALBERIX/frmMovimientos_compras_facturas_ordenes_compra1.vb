''' <summary>
''' Purchase orders taken by a purchase invoice. The caller sets PARAMETRO_REGISTRO, NUMERO_PROVEEDOR
''' and PARAMETRO_DATASET_ORDENES_COMPRA (the orders already on the invoice), shows the form, then
''' reads CANCELADO and DATASET_MOVIMIENTOS_COMPRAS_FACTURAS_ORDENES_COMPRA: every order left in it
''' is expanded into invoice items.
''' </summary>
Public Class frmMovimientos_compras_facturas_ordenes_compra1
    ''' <summary>
    ''' Reset to True on every Load; only Aceptar sets it False, and it checks nothing, so an empty
    ''' list is also accepted.
    ''' </summary>
    Public CANCELADO As Boolean = True
    Public NUMERO_PROVEEDOR As Integer
    Public PARAMETRO_REGISTRO As Integer = 0
    Public PARAMETRO_DATASET_ORDENES_COMPRA As DataSetMovimientos_compras_facturas_ordenes_compra
    ''' <summary>
    ''' Load replaces this instance with a new one, so the caller must read the field after
    ''' ShowDialog returns, not keep a reference taken before.
    ''' </summary>
    Public DATASET_MOVIMIENTOS_COMPRAS_FACTURAS_ORDENES_COMPRA As New DataSetMovimientos_compras_facturas_ordenes_compra

    Private Sub frmMovimientos_compras_facturas_ordenes_compra1_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Me.CANCELADO = True

        ' Starts from the orders already on the invoice; the caller's dataset is left untouched.
        DATASET_MOVIMIENTOS_COMPRAS_FACTURAS_ORDENES_COMPRA = New DataSetMovimientos_compras_facturas_ordenes_compra

        If PARAMETRO_DATASET_ORDENES_COMPRA IsNot Nothing Then
            ' MissingSchemaAction.Add lets columns present only in the caller's table be added
            ' here.
            DATASET_MOVIMIENTOS_COMPRAS_FACTURAS_ORDENES_COMPRA.ORDENES_COMPRA.Merge(PARAMETRO_DATASET_ORDENES_COMPRA.ORDENES_COMPRA, False, MissingSchemaAction.Add)
        End If

        dg.AutoGenerateColumns = True
        dg.DataSource = DATASET_MOVIMIENTOS_COMPRAS_FACTURAS_ORDENES_COMPRA.ORDENES_COMPRA
    End Sub

    Private Sub AgregarToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles AgregarToolStripButton.Click
        ' The list form is used through its default instance; the Dispose below makes the next
        ' click build a new one.
        With frmMovimientos_compras_facturas_ordenes_compra1_lista
            .PARAMETRO_REGISTRO = Me.PARAMETRO_REGISTRO
            .NUMERO_PROVEEDOR = Me.NUMERO_PROVEEDOR
            ' The list leaves out the orders already shown here.
            .PARAMETRO_DATASET_ORDENES_COMPRA = Me.DATASET_MOVIMIENTOS_COMPRAS_FACTURAS_ORDENES_COMPRA
            .ShowDialog()

            If .CANCELADO = False Then
                ' Clone copies only the schema, so ELEGIDOS starts empty with the list's columns.
                Dim ELEGIDOS As DataTable = .DATASET_MOVIMIENTOS_COMPRAS_FACTURAS_ORDENES_COMPRA.ORDENES_COMPRA.Clone()

                For Each ROW As DataSetMovimientos_compras_facturas_ordenes_compra.ORDENES_COMPRARow In .DATASET_MOVIMIENTOS_COMPRAS_FACTURAS_ORDENES_COMPRA.ORDENES_COMPRA
                    ' Deleted rows are skipped because their values can't be read, and a null
                    ' CHECKED counts as not chosen.
                    If ROW.RowState <> DataRowState.Deleted AndAlso Not IsDBNull(ROW("CHECKED")) AndAlso CBool(ROW("CHECKED")) Then
                        ELEGIDOS.ImportRow(ROW)
                    End If
                Next

                DATASET_MOVIMIENTOS_COMPRAS_FACTURAS_ORDENES_COMPRA.ORDENES_COMPRA.Merge(ELEGIDOS, False, MissingSchemaAction.Add)
            End If

            ' Disposed only after the chosen rows have been copied out of its dataset.
            .Dispose()
        End With
    End Sub

    Private Sub QuitarToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles QuitarToolStripButton.Click
        ' Nothing happens when the grid has no current row, for example when it is empty.
        If dg.CurrentRow Is Nothing OrElse dg.CurrentRow.DataBoundItem Is Nothing Then
            Exit Sub
        End If

        Dim ROW As DataRow = CType(dg.CurrentRow.DataBoundItem, DataRowView).Row

        ' Rows.Remove takes the row out at once rather than marking it Deleted, so the caller will
        ' not see it in the returned table.
        DATASET_MOVIMIENTOS_COMPRAS_FACTURAS_ORDENES_COMPRA.ORDENES_COMPRA.Rows.Remove(ROW)
    End Sub

    Private Sub cmdAceptar_Click(sender As System.Object, e As System.EventArgs) Handles cmdAceptar.Click
        Me.CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelar.Click
        Me.CANCELADO = True
        Me.Hide()
    End Sub
End Class
