' Lets the user review and edit which purchase-order lines a purchase reception is charged
' against, keeping them in IMPUTACIONES_ORDENES_COMPRA, which is bound to the grid through a
' sorted BindingSource. The caller must set PARAMETRO_REGISTRO, PARAMETRO_NUMERO_PROVEEDOR and
' PARAMETRO_DATATABLE_RECEPCION_COMPRA_ORDENES_COMPRA before the form loads. Load copies that
' table and fills in each row's order date, numbers and item data from SQL Server. The add button
' offers the supplier's open lines in a separate dialog and appends the chosen ones, while modify
' and delete act on the current or selected grid rows. Accept and Cancel only set cancelado and
' hide the form, so the caller reads cancelado and the working table afterwards.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmMovimientos_compras_recepcion_compras_imputar_ordenes_compra
    ''' <summary>
    ''' Starts True, so the form reports a cancellation unless cmdAceptar_Click ran; closing the
    ''' window without either button leaves it unchanged.
    ''' </summary>
    Public cancelado As Boolean = True

    ''' <summary>
    ''' Reception record used only by the second query of the add button, to find lines this
    ''' reception already received.
    ''' </summary>
    Public PARAMETRO_REGISTRO As Integer
    ''' <summary>
    ''' Supplier filter for both queries of the add button, so only this supplier's orders are
    ''' offered.
    ''' </summary>
    Public PARAMETRO_NUMERO_PROVEEDOR As Integer

    ''' <summary>
    ''' Input rows, read only once in Load; this must be assigned before the form loads, because
    ''' Load iterates it directly.
    ''' </summary>
    Public PARAMETRO_DATATABLE_RECEPCION_COMPRA_ORDENES_COMPRA As DataSetMovimientos_compras_recepcion_compra.COMPRAS_RECEPCION_ORDENES_COMPRADataTable

    ''' <summary>
    ''' Working table the caller reads after the dialog closes. Its typed FindBy method shows the
    ''' key is REGISTRO_ORDEN_COMPRA plus RENGLON_ORDEN_COMPRA, so an order line can appear only
    ''' once.
    ''' </summary>
    Public IMPUTACIONES_ORDENES_COMPRA As New DataSetCompras_recepcion_compras_imputar_ordenes_compra.IMPUTACIONES_ORDENES_COMPRADataTable
    Dim bsIMPUTACIONES_ORDENES_COMPRA As New BindingSource

    ''' <summary>
    ''' The sort applies to the BindingSource view only: the grid lists rows by order date, numbers
    ''' and line, while the table keeps insertion order for the loops. AutoGenerateColumns is off,
    ''' so only the designer columns show.
    ''' </summary>
    Public Sub New()

        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()

        'Fijamos la fuente de datos de los datasource
        bsIMPUTACIONES_ORDENES_COMPRA.DataSource = IMPUTACIONES_ORDENES_COMPRA

        'Sort
        bsIMPUTACIONES_ORDENES_COMPRA.Sort = "FECHA, NUMERO1, NUMERO2, RENGLON_ORDEN_COMPRA"

        'Fijamos la fuente de datos de los grid
        dg.AutoGenerateColumns = False
        dg.DataSource = bsIMPUTACIONES_ORDENES_COMPRA

    End Sub

    ''' <summary>
    ''' Builds one working row per input row. Quantity and key come from the input; the descriptive
    ''' fields come from the order tables.
    ''' </summary>
    Private Sub frmMovimientos_compras_recepcion_compras_imputar_ordenes_compra_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dr As DataSetCompras_recepcion_compras_imputar_ordenes_compra.IMPUTACIONES_ORDENES_COMPRARow

        For Each oCroRow As DataSetMovimientos_compras_recepcion_compra.COMPRAS_RECEPCION_ORDENES_COMPRARow In PARAMETRO_DATATABLE_RECEPCION_COMPRA_ORDENES_COMPRA
            dr = IMPUTACIONES_ORDENES_COMPRA.NewIMPUTACIONES_ORDENES_COMPRARow

            dr.REGISTRO_ORDEN_COMPRA = oCroRow.REGISTRO_ORDEN_COMPRA
            dr.RENGLON_ORDEN_COMPRA = oCroRow.RENGLON_ORDEN_COMPRA
            dr.CANTIDAD = oCroRow.CANTIDAD

            ' A new connection is opened and disposed for every input row, so N input rows cost N
            ' round trips.
            Using oSQLConnection As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                oSQLConnection.Open()

                ' Joins the item to its order header by company and order record. UNIDAD_MEDIDA
                ' comes only through the asterisk; the other fields read below are also named
                ' explicitly.
                Dim sSQLCommand As String = "SELECT *, " &
                                        "COMPRAS_ORDENES_COMPRA.FECHA, " &
                                        "COMPRAS_ORDENES_COMPRA.NUMERO1, " &
                                        "COMPRAS_ORDENES_COMPRA.NUMERO2, " &
                                        "COMPRAS_ORDENES_COMPRA_ITEMS.TIPO_CONCEPTO, " &
                                        "COMPRAS_ORDENES_COMPRA_ITEMS.CODIGO, " &
                                        "COMPRAS_ORDENES_COMPRA_ITEMS.DESCRIPCION " &
                                        "FROM COMPRAS_ORDENES_COMPRA_ITEMS " &
                                        "INNER JOIN COMPRAS_ORDENES_COMPRA ON " &
                                        "COMPRAS_ORDENES_COMPRA.REGISTRO_CUIT = COMPRAS_ORDENES_COMPRA_ITEMS.REGISTRO_CUIT AND " &
                                        "COMPRAS_ORDENES_COMPRA.REGISTRO = COMPRAS_ORDENES_COMPRA_ITEMS.REGISTRO " &
                                        "WHERE COMPRAS_ORDENES_COMPRA_ITEMS.REGISTRO_CUIT = @REGISTRO_CUIT" &
                                        " AND COMPRAS_ORDENES_COMPRA_ITEMS.REGISTRO = @REGISTRO" &
                                        " AND COMPRAS_ORDENES_COMPRA_ITEMS.RENGLON = @RENGLON"

                Using sSQLDataAdapter As New SqlClient.SqlCommand(sSQLCommand, oSQLConnection)
                    ' These three values select a single item: the company (mDB.REGISTRO_CUIT),
                    ' the order record and the line number, with the line passed as Integer.
                    sSQLDataAdapter.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    sSQLDataAdapter.Parameters.AddWithValue("@REGISTRO", oCroRow.REGISTRO_ORDEN_COMPRA)
                    sSQLDataAdapter.Parameters.AddWithValue("@RENGLON", CInt(oCroRow.RENGLON_ORDEN_COMPRA))

                    Dim sSQLReader As SqlClient.SqlDataReader = sSQLDataAdapter.ExecuteReader()

                    ' One row is expected for this key, and the fields below are read from the
                    ' first row returned.
                    sSQLReader.Read()

                    dr.FECHA = sSQLReader("FECHA")
                    dr.NUMERO1 = sSQLReader("NUMERO1")
                    dr.NUMERO2 = sSQLReader("NUMERO2")
                    dr.TIPO_CONCEPTO = sSQLReader("TIPO_CONCEPTO")
                    ' Stores only the first character of the concept type description; an empty
                    ' description would make Substring throw.
                    dr.DESCRIPCION_TIPO_CONCEPTO = oTIPOS_CONCEPTO_COMPRA.SELECT_DESCRIPCION(sSQLReader("TIPO_CONCEPTO")).Substring(0, 1)
                    dr.CODIGO = sSQLReader("CODIGO").ToString
                    dr.DESCRIPCION = sSQLReader("DESCRIPCION").ToString
                    dr.UNIDAD_MEDIDA = sSQLReader("UNIDAD_MEDIDA").ToString

                    sSQLReader.Close()

                    ' Jumping to CONTINUAR leaves both Using blocks, so the command and the
                    ' connection are disposed before the row is added.
                    GoTo CONTINUAR

                End Using

            End Using

CONTINUAR:

            dr.CANTIDAD = oCroRow.CANTIDAD

            ' An input table holding the same order and line twice would raise a constraint error
            ' here, because of the table key.
            IMPUTACIONES_ORDENES_COMPRA.Rows.Add(dr)
        Next

    End Sub

    ''' <summary>
    ''' F12 acts as an accept shortcut and runs the same handler as the accept button.
    ''' </summary>
    Private Sub frmMovimientos_compras_recepcion_compras_imputar_ordenes_compra_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            cmdAceptar_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Gathers the supplier's order lines that can still be linked, drops those already listed, and
    ''' shows them in the add dialog. Any lines the user accepts are appended to the working table.
    ''' </summary>
    Private Sub AgregarTodosToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgregarTodosToolStripButton.Click
        Dim dtOrdenesCompra As New DataTable

        ' First query: items of non-voided orders for this company and supplier that still have a
        ' balance of CANTIDAD minus CANTIDAD_REMITIDO; for example, ordered 10 and delivered 6
        ' offers 4. TIPOS_CONCEPTO_COMPRA.INSUMO is concatenated as a literal, so the CASE yields
        ' 'I' for that type and 'C' for any other.
        Dim sSQLCommand As String = "SELECT " &
                           "COMPRAS_ORDENES_COMPRA.REGISTRO," &
                           "COMPRAS_ORDENES_COMPRA.FECHA, " &
                           "COMPRAS_ORDENES_COMPRA.NUMERO1," &
                           "COMPRAS_ORDENES_COMPRA.NUMERO2, " &
                           "COMPRAS_ORDENES_COMPRA_ITEMS.RENGLON," &
                           "CASE WHEN COMPRAS_ORDENES_COMPRA_ITEMS.TIPO_CONCEPTO = " & TIPOS_CONCEPTO_COMPRA.INSUMO & " THEN 'I' ELSE 'C' END AS DESCRIPCION_TIPO_CONCEPTO, " &
                           "COMPRAS_ORDENES_COMPRA_ITEMS.TIPO_CONCEPTO, " &
                           "COMPRAS_ORDENES_COMPRA_ITEMS.CODIGO, " &
                           "COMPRAS_ORDENES_COMPRA_ITEMS.DESCRIPCION," &
                           "COMPRAS_ORDENES_COMPRA_ITEMS.UNIDAD_MEDIDA, " &
                           "COMPRAS_ORDENES_COMPRA_ITEMS.CANTIDAD - COMPRAS_ORDENES_COMPRA_ITEMS.CANTIDAD_REMITIDO AS CANTIDAD_FALTA_REMITIR" &
                           " FROM COMPRAS_ORDENES_COMPRA_ITEMS " &
                           "INNER JOIN COMPRAS_ORDENES_COMPRA ON " &
                           "COMPRAS_ORDENES_COMPRA.REGISTRO_CUIT = COMPRAS_ORDENES_COMPRA_ITEMS.REGISTRO_CUIT AND " &
                           "COMPRAS_ORDENES_COMPRA.REGISTRO = COMPRAS_ORDENES_COMPRA_ITEMS.REGISTRO " &
                           "WHERE " &
                           "COMPRAS_ORDENES_COMPRA.REGISTRO_CUIT = @REGISTRO_CUIT AND " &
                           "COMPRAS_ORDENES_COMPRA.NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR AND " &
                           "COMPRAS_ORDENES_COMPRA.ANULADO = 0 AND " &
                           "COMPRAS_ORDENES_COMPRA_ITEMS.CANTIDAD - COMPRAS_ORDENES_COMPRA_ITEMS.CANTIDAD_REMITIDO > 0 " &
                           "ORDER BY " &
                           "COMPRAS_ORDENES_COMPRA.FECHA, " &
                           "COMPRAS_ORDENES_COMPRA.NUMERO1, " &
                           "COMPRAS_ORDENES_COMPRA.NUMERO2"

        ' Given only a connection string, the adapter opens and closes its own connection during
        ' Fill.
        Using sSQLDataAdapter As New SqlClient.SqlDataAdapter(sSQLCommand, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            sSQLDataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            sSQLDataAdapter.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", PARAMETRO_NUMERO_PROVEEDOR)
            sSQLDataAdapter.Fill(dtOrdenesCompra)
        End Using

        'Traemos las ordenes de compra esplicitamente remitidas
        sSQLCommand = "SELECT " &
                           "COMPRAS_ORDENES_COMPRA.REGISTRO," &
                           "COMPRAS_ORDENES_COMPRA.FECHA, " &
                           "COMPRAS_ORDENES_COMPRA.NUMERO1," &
                           "COMPRAS_ORDENES_COMPRA.NUMERO2, " &
                           "COMPRAS_ORDENES_COMPRA_ITEMS.RENGLON," &
                           "CASE WHEN COMPRAS_ORDENES_COMPRA_ITEMS.TIPO_CONCEPTO = " & TIPOS_CONCEPTO_COMPRA.INSUMO & " THEN 'I' ELSE 'C' END AS DESCRIPCION_TIPO_CONCEPTO, " &
                           "COMPRAS_ORDENES_COMPRA_ITEMS.TIPO_CONCEPTO, " &
                           "COMPRAS_ORDENES_COMPRA_ITEMS.CODIGO, " &
                           "COMPRAS_ORDENES_COMPRA_ITEMS.DESCRIPCION," &
                           "COMPRAS_ORDENES_COMPRA_ITEMS.UNIDAD_MEDIDA, " &
                           "COMPRAS_ORDENES_COMPRA_ITEMS.CANTIDAD - COMPRAS_ORDENES_COMPRA_ITEMS.CANTIDAD_REMITIDO + COMPRAS_RECEPCION_ORDENES_COMPRA.CANTIDAD AS CANTIDAD_FALTA_REMITIR" &
                           " FROM COMPRAS_ORDENES_COMPRA_ITEMS " &
                           "INNER JOIN COMPRAS_ORDENES_COMPRA ON " &
                           "COMPRAS_ORDENES_COMPRA.REGISTRO_CUIT = COMPRAS_ORDENES_COMPRA_ITEMS.REGISTRO_CUIT AND " &
                           "COMPRAS_ORDENES_COMPRA.REGISTRO = COMPRAS_ORDENES_COMPRA_ITEMS.REGISTRO " &
                           "INNER JOIN COMPRAS_RECEPCION_ORDENES_COMPRA ON " &
                           "COMPRAS_RECEPCION_ORDENES_COMPRA.REGISTRO_CUIT = COMPRAS_ORDENES_COMPRA_ITEMS.REGISTRO_CUIT AND " &
                           "COMPRAS_RECEPCION_ORDENES_COMPRA.REGISTRO_ORDEN_COMPRA = COMPRAS_ORDENES_COMPRA_ITEMS.REGISTRO AND " &
                           "COMPRAS_RECEPCION_ORDENES_COMPRA.RENGLON_ORDEN_COMPRA = COMPRAS_ORDENES_COMPRA_ITEMS.RENGLON " &
                           "WHERE " &
                           "COMPRAS_RECEPCION_ORDENES_COMPRA.REGISTRO = @REGISTRO AND " &
                           "COMPRAS_ORDENES_COMPRA.REGISTRO_CUIT = @REGISTRO_CUIT AND " &
                           "COMPRAS_ORDENES_COMPRA.NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR AND " &
                           "COMPRAS_ORDENES_COMPRA.ANULADO = 0 AND " &
                           "COMPRAS_ORDENES_COMPRA_ITEMS.CANTIDAD - COMPRAS_ORDENES_COMPRA_ITEMS.CANTIDAD_REMITIDO = 0 " &
                           "ORDER BY " &
                           "COMPRAS_ORDENES_COMPRA.FECHA, " &
                           "COMPRAS_ORDENES_COMPRA.NUMERO1, " &
                           "COMPRAS_ORDENES_COMPRA.NUMERO2"

        ' The second fill appends to the same table. It adds fully delivered lines of this
        ' supplier that this reception (PARAMETRO_REGISTRO) received, and offers the balance plus
        ' its linked quantity. For example, ordered 10, delivered 10 and linked 4 gives 4.
        Using sSQLDataAdapter As New SqlClient.SqlDataAdapter(sSQLCommand, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            sSQLDataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            sSQLDataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
            sSQLDataAdapter.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", PARAMETRO_NUMERO_PROVEEDOR)
            ' The first query needs a positive balance and this one a zero balance, so no item can
            ' come from both fills.
            sSQLDataAdapter.Fill(dtOrdenesCompra)
        End Using

        'Removemos del dt las ordenes ya ingresadas anteriormente
        Dim drOrdenCompra As DataRow()
        ' Removes offered lines already in the working table by matching order record and line,
        ' and removes only the first match. Deleted rows must not remain in the table here, which
        ' the AcceptChanges call in BorrarToolStripButton_Click ensures.
        For Each oICRow As DataSetCompras_recepcion_compras_imputar_ordenes_compra.IMPUTACIONES_ORDENES_COMPRARow In IMPUTACIONES_ORDENES_COMPRA
            drOrdenCompra = dtOrdenesCompra.Select("REGISTRO = " & CStr(oICRow.REGISTRO_ORDEN_COMPRA) & " AND RENGLON = " & CInt(oICRow.RENGLON_ORDEN_COMPRA))

            If drOrdenCompra.Length > 0 Then
                dtOrdenesCompra.Rows.Remove(drOrdenCompra(0))
            End If
        Next

        ' If nothing is left after filtering, the user gets an information message and the add
        ' dialog is never opened.
        If dtOrdenesCompra.Rows.Count = 0 Then
            oMessageBox.MostrarInformacion("No se encontraron ordenes de compra sin remitir.", "MOVIMIENTOS > RECEPCION DE COMPRAS > IMPUTACION DE ORDENES DE COMPRA > Agregar")
            Exit Sub
        End If

        ' Uses the add form's default instance. The Dispose at the end makes the next use start
        ' with a fresh, empty list view.
        With frmMovimientos_compras_recepcion_imputar_ordenes_compra_agregar

            Dim itmX As ListViewItem
            Dim drCOCRow As DataRow

            'Grabamos el detalle en un temporal
            For ix As Integer = 0 To dtOrdenesCompra.Rows.Count - 1
                drCOCRow = dtOrdenesCompra.Rows(ix)

                ' The first column gets empty text. The subitems follow a fixed order: record,
                ' date, both numbers, line, type code, type letter, code, description, unit and
                ' balance. For example, NUMERO1 12 shows as "00012" and NUMERO2 345 as "00000345".
                itmX = .lv.Items.Add("")

                itmX.SubItems.Add(drCOCRow("REGISTRO").ToString())
                itmX.SubItems.Add(Format(drCOCRow("FECHA"), "dd/MM/yyyy"))
                itmX.SubItems.Add(Format(drCOCRow("NUMERO1"), "00000"))
                itmX.SubItems.Add(Format(drCOCRow("NUMERO2"), "00000000"))
                itmX.SubItems.Add(drCOCRow("RENGLON").ToString)
                itmX.SubItems.Add(drCOCRow("TIPO_CONCEPTO").ToString)
                itmX.SubItems.Add(drCOCRow("DESCRIPCION_TIPO_CONCEPTO").ToString)
                itmX.SubItems.Add(drCOCRow("CODIGO").ToString)
                itmX.SubItems.Add(drCOCRow("DESCRIPCION").ToString())

                itmX.SubItems.Add(drCOCRow("UNIDAD_MEDIDA").ToString())

                itmX.SubItems.Add(Format(drCOCRow("CANTIDAD_FALTA_REMITIR"), mVariablesGlobales.FORMATO_CANTIDAD))

            Next

            ' Modal; returns when the add form hides or closes, after which its cancelado and
            ' table are read.
            .ShowDialog()

            If Not .cancelado Then
                Dim dr As DataSetCompras_recepcion_compras_imputar_ordenes_compra.IMPUTACIONES_ORDENES_COMPRARow

                ' For each chosen line, the key and quantity come from the dialog. Date, numbers
                ' and item fields are fetched again through a separate helper call per field.
                For Each oDCIOCRow As DataSetMovimientos_compras_recepcion_imputar_ordenes_compra_agrega.IMPUTACIONES_ORDENES_COMPRARow In .DATATABLE_IMPUTACIONES_ORDENES_COMPRA
                    dr = IMPUTACIONES_ORDENES_COMPRA.NewIMPUTACIONES_ORDENES_COMPRARow

                    dr.REGISTRO_ORDEN_COMPRA = oDCIOCRow.REGISTRO_ORDEN_COMPRA
                    dr.RENGLON_ORDEN_COMPRA = oDCIOCRow.RENGLON_ORDEN_COMPRA
                    dr.FECHA = oCOMPRAS_ORDENES_COMPRA.SELECT_FECHA(oDCIOCRow.REGISTRO_ORDEN_COMPRA)
                    dr.NUMERO1 = oCOMPRAS_ORDENES_COMPRA.SELECT_NUMERO1(oDCIOCRow.REGISTRO_ORDEN_COMPRA)
                    dr.NUMERO2 = oCOMPRAS_ORDENES_COMPRA.SELECT_NUMERO2(oDCIOCRow.REGISTRO_ORDEN_COMPRA)
                    dr.TIPO_CONCEPTO = oCOMPRAS_ORDENES_COMPRA_ITEMS.SELECT_TIPO_CONCEPTO(oDCIOCRow.REGISTRO_ORDEN_COMPRA, oDCIOCRow.RENGLON_ORDEN_COMPRA)
                    ' Same first-letter rule as Load; the concept type is looked up a second time
                    ' to get its description.
                    dr.DESCRIPCION_TIPO_CONCEPTO = oTIPOS_CONCEPTO_COMPRA.SELECT_DESCRIPCION(oCOMPRAS_ORDENES_COMPRA_ITEMS.SELECT_TIPO_CONCEPTO(oDCIOCRow.REGISTRO_ORDEN_COMPRA, oDCIOCRow.RENGLON_ORDEN_COMPRA)).Substring(0, 1)
                    dr.CODIGO = oCOMPRAS_ORDENES_COMPRA_ITEMS.SELECT_CODIGO(oDCIOCRow.REGISTRO_ORDEN_COMPRA, oDCIOCRow.RENGLON_ORDEN_COMPRA)
                    dr.DESCRIPCION = oCOMPRAS_ORDENES_COMPRA_ITEMS.SELECT_DESCRIPCION(oDCIOCRow.REGISTRO_ORDEN_COMPRA, oDCIOCRow.RENGLON_ORDEN_COMPRA)
                    dr.UNIDAD_MEDIDA = oCOMPRAS_ORDENES_COMPRA_ITEMS.SELECT_UNIDAD_MEDIDA(oDCIOCRow.REGISTRO_ORDEN_COMPRA, oDCIOCRow.RENGLON_ORDEN_COMPRA)
                    dr.CANTIDAD = oDCIOCRow.CANTIDAD

                    ' A key clash cannot come from the offered list itself, because lines already
                    ' present were removed from it.
                    IMPUTACIONES_ORDENES_COMPRA.Rows.Add(dr)
                Next

                ' Refreshes the row-count label after the new rows are added.
                Call TOTALIZA()

            End If

            .Dispose()

        End With

    End Sub

    ''' <summary>
    ''' Hiding rather than closing keeps the form and its table readable by the caller; under
    ''' ShowDialog, hiding also ends the modal call.
    ''' </summary>
    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Hide()
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        ' Marks acceptance before hiding, so the caller sees False as soon as the modal call
        ' returns.
        cancelado = False
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Edits the quantity of the grid's current row through a separate quantity dialog.
    ''' </summary>
    Private Sub ModificarToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarToolStripButton1.Click
        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un renglón.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The key is read from the grid cells. RENGLON is converted to Short to fit the FindBy
        ' signature.
        Dim iREGISTRO As Integer = CInt(dg.CurrentRow.Cells(dgcRegistro.Name).Value)
        Dim iRENGLON As Short = CShort(dg.CurrentRow.Cells(dgcRenglon.Name).Value)

        Dim drIMPUTACIONES_ORDENES_COMPRARow As DataSetCompras_recepcion_compras_imputar_ordenes_compra.IMPUTACIONES_ORDENES_COMPRARow
        ' Returns Nothing when no row has that key.
        drIMPUTACIONES_ORDENES_COMPRARow = IMPUTACIONES_ORDENES_COMPRA.FindByREGISTRO_ORDEN_COMPRARENGLON_ORDEN_COMPRA(iREGISTRO, iRENGLON)

        With frmMovimientos_compras_recepcion_compras_imputar_ordenes_compra_cantidad
            ' Passes the order record and line to the quantity form's remito parameters.
            .PARAMETRO_REGISTRO_REMITO = drIMPUTACIONES_ORDENES_COMPRARow.REGISTRO_ORDEN_COMPRA
            .PARAMETRO_RENGLON_REMITO = drIMPUTACIONES_ORDENES_COMPRARow.RENGLON_ORDEN_COMPRA

            .ShowDialog()

            If .cancelado = False Then
                ' Parsed with the current culture, so non-numeric text throws FormatException. The
                ' change shows in the grid through the binding.
                drIMPUTACIONES_ORDENES_COMPRARow.CANTIDAD = Decimal.Parse(.txtCantidad.Text)
            End If

            .Dispose()
        End With

    End Sub

    ''' <summary>
    ''' Deletes every selected grid row or, if none is selected, the current row.
    ''' </summary>
    Private Sub BorrarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BorrarToolStripButton.Click
        If dg.SelectedRows.Count > 0 Then
            For Each dgr As DataGridViewRow In dg.SelectedRows
                ' Removing a bound grid row deletes the matching DataRow of the working table
                ' through the BindingSource.
                dg.Rows.Remove(dgr)
            Next

        Else
            If dg.CurrentRow Is Nothing Then
                MessageBox.Show("Seleccione un renglón.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            dg.Rows.Remove(dg.CurrentRow)

        End If

        ' Makes the deletions final, so later loops over the table do not meet rows in Deleted
        ' state, whose fields cannot be read. It also marks every remaining row Unchanged, so
        ' RowState cannot tell new rows apart.
        IMPUTACIONES_ORDENES_COMPRA.AcceptChanges()

    End Sub

    ''' <summary>
    ''' Shows how many rows the working table holds; only the add button calls it.
    ''' </summary>
    Private Sub TOTALIZA()
        RegistrosToolStripStatusLabel2.Text = IMPUTACIONES_ORDENES_COMPRA.Rows.Count.ToString
    End Sub

End Class
