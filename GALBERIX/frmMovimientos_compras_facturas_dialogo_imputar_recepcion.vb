' Edits the set of goods-receipt lines imputed to one purchase invoice, held in
' PARAMETRO_DATASET_IMPUTACIONES_RECEPCION and shown in a grid. The caller sets the supplier
' number, the invoice register and the dataset, shows the form, and reads cancelado after the form
' hides itself. Adding queries SQL Server for the supplier's receipt lines, drops the ones already
' in the dataset, and hands the rest to an add dialog; the rows the user checks there are copied
' back into the dataset. Modify and delete act on the grid's rows, and TOTALIZA refreshes the
' row-count label afterwards.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmMovimientos_compras_facturas_dialogo_imputar_recepcion
    ''' <summary>
    ''' Starts True, so the caller sees a cancel unless cmdAceptar ran, for example when the dialog
    ''' is closed from the title bar.
    ''' </summary>
    Public cancelado As Boolean = True
    Public PARAMETRO_NUMERO_PROVEEDOR As Integer
    Public PARAMETRO_REGISTRO_COMPROBANTE_COMPRA As Integer
    ''' <summary>
    ''' The grid is bound in the constructor to the table of the instance created here. A dataset
    ''' assigned later would not be rebound to the grid, while the rest of this class would work on
    ''' the new one, so callers should fill this instance instead.
    ''' </summary>
    Public PARAMETRO_DATASET_IMPUTACIONES_RECEPCION As New DataSetMovimientos_compras_facturas_imputar_recepcion
    Dim bs As New BindingSource
    Public Sub New()
        InitializeComponent()
        bs.DataSource = PARAMETRO_DATASET_IMPUTACIONES_RECEPCION.IMPUTACIONES_RECEPCION
        ' Rows are shown ordered by receipt date, then by receipt register.
        bs.Sort = "FECHA_RECEPCION, REGISTRO_RECEPCION"

        ' Grid columns come from the designer; dgcRegistro and dgcRenglon are read by name when
        ' modifying a row.
        dg.AutoGenerateColumns = False
        dg.DataSource = bs
    End Sub
    Private Sub frmMovimientos_ventas_facturas_dialogo_imputar_remitos_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub frmMovimientos_ventas_facturas_dialogo_imputar_remitos_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F12 does the same as the Accept button.
        If e.KeyCode = Keys.F12 Then
            cmdAceptar_Click(sender, e)
        End If
    End Sub

    Private Sub AgregarTodosToolStripButton_Click(sender As Object, e As EventArgs) Handles AgregarTodosToolStripButton.Click
        ' Correlated subquery on the outer COMPRAS_RECEPCION_ITEMS row: it finds that receipt line
        ' among the lines already stored against this invoice. The first query uses it with NOT
        ' EXISTS and the second with EXISTS, so the two result sets never share a line.
        Dim SQL_NOT_EXISTS_IMPUTADOS As String = "SELECT * FROM COMPRAS_FACTURAS_RECEPCION WHERE REGISTRO_CUIT = " & Fenix_Datos_GT.mDB.REGISTRO_CUIT & " AND REGISTRO = " & PARAMETRO_REGISTRO_COMPROBANTE_COMPRA & " AND REGISTRO_RECEPCION = COMPRAS_RECEPCION_ITEMS.REGISTRO AND RENGLON_RECEPCION = COMPRAS_RECEPCION_ITEMS.RENGLON"
        Dim dt_imputar_recepcion_no_imputados As New DataTable
        ' Receipt lines of this supplier that are not voided, use the IMPUTAR_RECEPCION control
        ' type, have a code, and still have quantity to invoice. For example, with 10 accepted and
        ' 4 invoiced, CANTIDAD_FALTA_FACTURAR is 6, and a line with 10 and 10 is left out.
        Dim SQL_IMPUTADOS_NO_IMPUTADOS As String = "SELECT COMPRAS_RECEPCION.REGISTRO, COMPRAS_RECEPCION.FECHA_RECEPCION, COMPRAS_RECEPCION.NUMERO1, COMPRAS_RECEPCION.NUMERO2, COMPRAS_RECEPCION.F_ALTA, COMPRAS_RECEPCION_ITEMS.RENGLON, COMPRAS_RECEPCION_ITEMS.CODIGO, TABLA_ITEMS_VENTA.DESCRIPCION, COMPRAS_RECEPCION_ITEMS.COEFICIENTE_UNIDAD_MEDIDA, COMPRAS_RECEPCION_ITEMS.CANTIDAD_ACEPTADO - COMPRAS_RECEPCION_ITEMS.CANTIDAD_FACTURADO AS CANTIDAD_FALTA_FACTURAR " & _
                 "FROM COMPRAS_RECEPCION_ITEMS INNER JOIN COMPRAS_RECEPCION ON COMPRAS_RECEPCION.REGISTRO_CUIT = COMPRAS_RECEPCION_ITEMS.REGISTRO_CUIT AND COMPRAS_RECEPCION.REGISTRO = COMPRAS_RECEPCION_ITEMS.REGISTRO LEFT JOIN TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = COMPRAS_RECEPCION_ITEMS.REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = COMPRAS_RECEPCION_ITEMS.CODIGO " & _
                 "WHERE COMPRAS_RECEPCION.REGISTRO_CUIT = " & Fenix_Datos_GT.mDB.REGISTRO_CUIT & " AND COMPRAS_RECEPCION.NUMERO_PROVEEDOR = " & PARAMETRO_NUMERO_PROVEEDOR & " AND COMPRAS_RECEPCION.ANULADO = 0 AND COMPRAS_RECEPCION.TIPO_CONTROL_FACTURACION = " & ENUM_COMPRAS_RECEPCION_TIPO_CONTROL_FACTURACION.IMPUTAR_RECEPCION & " AND COMPRAS_RECEPCION_ITEMS.CANTIDAD_ACEPTADO - COMPRAS_RECEPCION_ITEMS.CANTIDAD_FACTURADO > 0 AND COMPRAS_RECEPCION_ITEMS.CODIGO <> '' AND NOT EXISTS (" & SQL_NOT_EXISTS_IMPUTADOS & ")"
        Using cn_imputar_recepcion_no_imputados As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn_imputar_recepcion_no_imputados.Open()
            Using da_imputar_recepcion_no_imputados As New SqlClient.SqlDataAdapter(SQL_IMPUTADOS_NO_IMPUTADOS, cn_imputar_recepcion_no_imputados)
                da_imputar_recepcion_no_imputados.Fill(dt_imputar_recepcion_no_imputados)
            End Using
        End Using

        ' The lines already stored against this invoice, with no filter on pending quantity, so a
        ' line with 10 accepted and 10 invoiced still appears with 0. This lets a line deleted
        ' from the grid in this session be offered again.
        Dim SQL_IMPUTADOS As String = "SELECT COMPRAS_RECEPCION.REGISTRO, COMPRAS_RECEPCION.FECHA_RECEPCION, COMPRAS_RECEPCION.NUMERO1, COMPRAS_RECEPCION.NUMERO2, COMPRAS_RECEPCION.F_ALTA, COMPRAS_RECEPCION_ITEMS.RENGLON, COMPRAS_RECEPCION_ITEMS.CODIGO, TABLA_ITEMS_VENTA.DESCRIPCION, COMPRAS_RECEPCION_ITEMS.COEFICIENTE_UNIDAD_MEDIDA, COMPRAS_RECEPCION_ITEMS.CANTIDAD_ACEPTADO - COMPRAS_RECEPCION_ITEMS.CANTIDAD_FACTURADO AS CANTIDAD_FALTA_FACTURAR " & _
             "FROM COMPRAS_RECEPCION_ITEMS INNER JOIN COMPRAS_RECEPCION ON COMPRAS_RECEPCION.REGISTRO_CUIT = COMPRAS_RECEPCION_ITEMS.REGISTRO_CUIT AND COMPRAS_RECEPCION.REGISTRO = COMPRAS_RECEPCION_ITEMS.REGISTRO LEFT JOIN TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = COMPRAS_RECEPCION_ITEMS.REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = COMPRAS_RECEPCION_ITEMS.CODIGO " & _
             "WHERE COMPRAS_RECEPCION.REGISTRO_CUIT = " & Fenix_Datos_GT.mDB.REGISTRO_CUIT & " AND COMPRAS_RECEPCION.NUMERO_PROVEEDOR = " & PARAMETRO_NUMERO_PROVEEDOR & " AND COMPRAS_RECEPCION.ANULADO = 0 AND COMPRAS_RECEPCION.TIPO_CONTROL_FACTURACION = " & ENUM_COMPRAS_RECEPCION_TIPO_CONTROL_FACTURACION.IMPUTAR_RECEPCION & " AND COMPRAS_RECEPCION_ITEMS.CODIGO <> '' AND EXISTS (" & SQL_NOT_EXISTS_IMPUTADOS & ")"
        Using cn_imputar_recepcion As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn_imputar_recepcion.Open()
            Using da_imputar_recepcion As New SqlClient.SqlDataAdapter(SQL_IMPUTADOS, cn_imputar_recepcion)
                ' Fill appends to the table the first query filled; because the EXISTS and NOT
                ' EXISTS sets are disjoint, no line is added twice.
                da_imputar_recepcion.Fill(dt_imputar_recepcion_no_imputados)
            End Using
        End Using

        'REMUEVE LOS IMPUTADOS PARA PODER ELIMINARLOS DE LAS RESTAS PARA TRAER
        For Each fila In PARAMETRO_DATASET_IMPUTACIONES_RECEPCION.IMPUTACIONES_RECEPCION
            ' Matches the dataset row to a fetched line by receipt register and line number.
            Dim renglones_selecccionados = dt_imputar_recepcion_no_imputados.Select("REGISTRO = " & fila.REGISTRO_RECEPCION & " AND RENGLON = " & fila.RENGLON_RECEPCION)

            'CONTROLA SI LOS ENCONTRO (DEBERIAN SER 0 O 1)
            If renglones_selecccionados.Length > 0 Then
                ' Rows.Remove takes the DataRow out of the table at once, so the count check below
                ' sees only lines not yet in the dataset.
                dt_imputar_recepcion_no_imputados.Rows.Remove(renglones_selecccionados(0))
            End If
        Next

        'VERIFICA SI HAY RENGLONES PARA AGREGAR
        If dt_imputar_recepcion_no_imputados.Rows.Count = 0 Then
            oMessageBox.MostrarInformacion("No se encontraron recepciones sin facturas.", "MOVIMIENTOS > COMPRAS > FACTURAS DE COMPRA > Imputación de recepción")
            Exit Sub
        End If


        Dim dt_items_imputar_recepcion As New DataTable
        ' Distinct code and description pairs for the add dialog's item list. They come from both
        ' queries re-run here, so the removal loop above does not filter them. Given only a
        ' connection string, the adapter opens and closes its own connection.
        Using da_items_imputar_recepcion As New SqlClient.SqlDataAdapter("SELECT CODIGO, DESCRIPCION FROM (" & SQL_IMPUTADOS_NO_IMPUTADOS & " UNION ALL " & SQL_IMPUTADOS & ") AS SQL_UNION GROUP BY CODIGO, DESCRIPCION", Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            da_items_imputar_recepcion.Fill(dt_items_imputar_recepcion)
        End Using

        ' My.Forms hands back its default instance, and the Dispose at the end of this method
        ' makes the next access build a fresh one. Each call therefore starts with an empty
        ' dataset in the add dialog.
        Dim frmMovimientos_ventas_facturas_dialogo_imputar_recepcion_agregar1 As frmMovimientos_compras_facturas_dialogo_imputar_recepcion_agregar = My.Forms.frmMovimientos_compras_facturas_dialogo_imputar_recepcion_agregar
        frmMovimientos_ventas_facturas_dialogo_imputar_recepcion_agregar1.PARAMETRO_TABLA_ITEMS_VENTA = dt_items_imputar_recepcion
        ' One unchecked row per remaining line, with CANTIDAD preset to the pending quantity from
        ' the query. Receipt header fields are looked up by register, and item fields by register
        ' and line number.
        For a = 0 To dt_imputar_recepcion_no_imputados.Rows.Count - 1
            Dim fila As DataRow = dt_imputar_recepcion_no_imputados.Rows(a)
            Dim REGISTRO As Integer = CInt(fila("REGISTRO"))
            Dim RENGLON As Short = CShort(fila("RENGLON"))
            Dim fila_imputar_recepcion As DataSetMovimientos_compras_facturas_dialogo_imputar_recepcion_agregar.IMPUTACIONES_RECEPCIONRow = frmMovimientos_ventas_facturas_dialogo_imputar_recepcion_agregar1.PARAMETRO_DATATASET_IMPUTACIONES_RECEPCION.IMPUTACIONES_RECEPCION.NewIMPUTACIONES_RECEPCIONRow

            fila_imputar_recepcion.REGISTRO_RECEPCION = REGISTRO
            fila_imputar_recepcion.RENGLON_RECEPCION = RENGLON

            fila_imputar_recepcion.FECHA_RECEPCION = oCOMPRAS_RECEPCION.SELECT_FECHA(REGISTRO)
            fila_imputar_recepcion.NUMERO1 = oCOMPRAS_RECEPCION.SELECT_NUMERO1(REGISTRO)
            fila_imputar_recepcion.LETRA = oCOMPRAS_RECEPCION.SELECT_LETRA(REGISTRO)
            fila_imputar_recepcion.NUMERO2 = oCOMPRAS_RECEPCION.SELECT_NUMERO2(REGISTRO)
            fila_imputar_recepcion.CODIGO = oCOMPRAS_RECEPCION_ITEMS.SELECT_CODIGO(REGISTRO, RENGLON)

            fila_imputar_recepcion.DESCRIPCION = oCOMPRAS_RECEPCION_ITEMS.SELECT_DESCRIPCION(REGISTRO, RENGLON)
            fila_imputar_recepcion.UNIDAD_MEDIDA_COMPRA = oCOMPRAS_RECEPCION_ITEMS.SELECT_UNIDAD_MEDIDA_COMPRA(REGISTRO, RENGLON)
            fila_imputar_recepcion.COEFICIENTE_UNIDAD_MEDIDA = oCOMPRAS_RECEPCION_ITEMS.SELECT_COEFICIENTE_UNIDAD_MEDIDA(REGISTRO, RENGLON)

            fila_imputar_recepcion.CANTIDAD = CDec(fila("CANTIDAD_FALTA_FACTURAR"))
            fila_imputar_recepcion.CHECKED = False
            frmMovimientos_ventas_facturas_dialogo_imputar_recepcion_agregar1.PARAMETRO_DATATASET_IMPUTACIONES_RECEPCION.IMPUTACIONES_RECEPCION.AddIMPUTACIONES_RECEPCIONRow(fila_imputar_recepcion)
        Next
        frmMovimientos_ventas_facturas_dialogo_imputar_recepcion_agregar1.ShowDialog()
        ' Rows are copied back only when the add dialog was accepted. Lines already in the dataset
        ' were not offered, so adding them by key does not collide.
        If Not frmMovimientos_ventas_facturas_dialogo_imputar_recepcion_agregar1.cancelado Then
            For Each fila In frmMovimientos_ventas_facturas_dialogo_imputar_recepcion_agregar1.PARAMETRO_DATATASET_IMPUTACIONES_RECEPCION.IMPUTACIONES_RECEPCION
                If fila.CHECKED Then
                    Dim NUEVA_FILA_IMPUTACIONES_RECEPCION As DataSetMovimientos_compras_facturas_imputar_recepcion.IMPUTACIONES_RECEPCIONRow = PARAMETRO_DATASET_IMPUTACIONES_RECEPCION.IMPUTACIONES_RECEPCION.NewIMPUTACIONES_RECEPCIONRow

                    NUEVA_FILA_IMPUTACIONES_RECEPCION.REGISTRO_RECEPCION = fila.REGISTRO_RECEPCION
                    NUEVA_FILA_IMPUTACIONES_RECEPCION.RENGLON_RECEPCION = fila.RENGLON_RECEPCION

                    NUEVA_FILA_IMPUTACIONES_RECEPCION.FECHA_RECEPCION = oCOMPRAS_RECEPCION.SELECT_FECHA_RECEPCION(fila.REGISTRO_RECEPCION)
                    NUEVA_FILA_IMPUTACIONES_RECEPCION.NUMERO1 = oCOMPRAS_RECEPCION.SELECT_NUMERO1(fila.REGISTRO_RECEPCION)
                    NUEVA_FILA_IMPUTACIONES_RECEPCION.LETRA = oCOMPRAS_RECEPCION.SELECT_LETRA(fila.REGISTRO_RECEPCION)
                    NUEVA_FILA_IMPUTACIONES_RECEPCION.NUMERO2 = oCOMPRAS_RECEPCION.SELECT_NUMERO2(fila.REGISTRO_RECEPCION)
                    NUEVA_FILA_IMPUTACIONES_RECEPCION.CODIGO = oCOMPRAS_RECEPCION_ITEMS.SELECT_CODIGO(fila.REGISTRO_RECEPCION, fila.RENGLON_RECEPCION)

                    NUEVA_FILA_IMPUTACIONES_RECEPCION.DESCRIPCION = oCOMPRAS_RECEPCION_ITEMS.SELECT_DESCRIPCION(fila.REGISTRO_RECEPCION, fila.RENGLON_RECEPCION)
                    NUEVA_FILA_IMPUTACIONES_RECEPCION.UNIDAD_MEDIDA_COMPRA = oCOMPRAS_RECEPCION_ITEMS.SELECT_UNIDAD_MEDIDA_COMPRA(fila.REGISTRO_RECEPCION, fila.RENGLON_RECEPCION)
                    NUEVA_FILA_IMPUTACIONES_RECEPCION.COEFICIENTE_UNIDAD_MEDIDA = oCOMPRAS_RECEPCION_ITEMS.SELECT_COEFICIENTE_UNIDAD_MEDIDA(fila.REGISTRO_RECEPCION, fila.RENGLON_RECEPCION)

                    ' The quantity comes from the add dialog row, which the user may have changed
                    ' from the pending quantity.
                    NUEVA_FILA_IMPUTACIONES_RECEPCION.CANTIDAD = fila.CANTIDAD
                    ' The single price typed in the add dialog is given to every checked row.
                    ' Decimal.Parse throws on empty or non-numeric text and follows the current
                    ' culture.
                    NUEVA_FILA_IMPUTACIONES_RECEPCION.PRECIO = Decimal.Parse(frmMovimientos_ventas_facturas_dialogo_imputar_recepcion_agregar1.txtPrecio.Text)
                    PARAMETRO_DATASET_IMPUTACIONES_RECEPCION.IMPUTACIONES_RECEPCION.AddIMPUTACIONES_RECEPCIONRow(NUEVA_FILA_IMPUTACIONES_RECEPCION)
                End If
            Next
            ' Refreshes the count only after rows were added.
            TOTALIZA()
        End If
        frmMovimientos_ventas_facturas_dialogo_imputar_recepcion_agregar1.Dispose()
    End Sub
    Private Sub TOTALIZA()
        ' Rows.Count also counts rows marked Deleted, which is why the delete handler accepts
        ' changes before calling this.
        RegistrosToolStripStatusLabel2.Text = PARAMETRO_DATASET_IMPUTACIONES_RECEPCION.IMPUTACIONES_RECEPCION.Rows.Count.ToString
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        ' Hide instead of Close keeps the form and its dataset alive, so the caller can read them
        ' after ShowDialog returns.
        cancelado = True
        Me.Hide()
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        ' Marks the dialog as accepted, so the caller keeps the dataset as edited.
        cancelado = False
        Me.Hide()
    End Sub

    Private Sub ModificarToolStripButton1_Click(sender As Object, e As EventArgs) Handles ModificarToolStripButton1.Click
        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un renglón.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' The key is read from the grid's current row, which is bound to this table. The FindBy
        ' lookup further down therefore finds the matching dataset row.
        Dim REGISTRO_RECEPCION As Integer = CInt(dg.CurrentRow.Cells(dgcRegistro.Name).Value)
        Dim RENGLON_RECEPCION As Short = CShort(dg.CurrentRow.Cells(dgcRenglon.Name).Value)
        Dim frmMovimientos_ventas_facturas_dialogo_imputar_recepcion_modificar1 As frmMovimientos_compras_facturas_dialogo_imputar_recepcion_modificar = My.Forms.frmMovimientos_compras_facturas_dialogo_imputar_recepcion_modificar
        ' The modify dialog gets the invoice and the receipt line it works on.
        frmMovimientos_ventas_facturas_dialogo_imputar_recepcion_modificar1.PARAMETRO_REGISTRO_COMPRAS_FACTURAS = PARAMETRO_REGISTRO_COMPROBANTE_COMPRA
        frmMovimientos_ventas_facturas_dialogo_imputar_recepcion_modificar1.PARAMETRO_REGISTRO_RECEPCION = REGISTRO_RECEPCION
        frmMovimientos_ventas_facturas_dialogo_imputar_recepcion_modificar1.PARAMETRO_RENGLON_RECEPCION = RENGLON_RECEPCION
        frmMovimientos_ventas_facturas_dialogo_imputar_recepcion_modificar1.ShowDialog()
        If Not frmMovimientos_ventas_facturas_dialogo_imputar_recepcion_modificar1.cancelado Then
            Dim fila As DataSetMovimientos_compras_facturas_imputar_recepcion.IMPUTACIONES_RECEPCIONRow = PARAMETRO_DATASET_IMPUTACIONES_RECEPCION.IMPUTACIONES_RECEPCION.FindByREGISTRO_RECEPCIONRENGLON_RECEPCION(REGISTRO_RECEPCION, RENGLON_RECEPCION)
            ' Only the quantity changes; the price and receipt fields stay as they were.
            ' Decimal.Parse throws on empty or invalid text.
            fila.CANTIDAD = Decimal.Parse(frmMovimientos_ventas_facturas_dialogo_imputar_recepcion_modificar1.txtCantidad.Text)
        End If
        ' Disposing makes the next My.Forms access create a fresh modify dialog.
        frmMovimientos_ventas_facturas_dialogo_imputar_recepcion_modificar1.Dispose()
    End Sub

    Private Sub BorrarToolStripButton_Click(sender As Object, e As EventArgs) Handles BorrarToolStripButton.Click
        If dg.SelectedRows.Count > 0 Then
            For Each o In dg.SelectedRows
                Dim fila As DataGridViewRow = CType(o, DataGridViewRow)
                ' Removing a row from the bound grid deletes the matching DataRow through the
                ' BindingSource.
                dg.Rows.Remove(fila)
            Next
        Else
            If dg.CurrentRow Is Nothing Then
                MessageBox.Show("Seleccione un renglón.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            dg.Rows.Remove(dg.CurrentRow)
        End If
        ' Commits the deletions so they leave the table and stop counting in TOTALIZA. It also
        ' resets added and modified rows to Unchanged, so any later check of RowState sees no
        ' pending changes.
        PARAMETRO_DATASET_IMPUTACIONES_RECEPCION.IMPUTACIONES_RECEPCION.AcceptChanges()
        TOTALIZA()
    End Sub
End Class
