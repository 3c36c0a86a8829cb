' Edits the list of remito lines imputed to a sales invoice, using the central SQL Server. The
' caller sets PARAMETRO_NUMERO_CLIENTE and PARAMETRO_DATATABLE_VENTAS_FACTURAS_REMITOS and then
' shows the form. Load copies each incoming line into RETORNO_IMPUTACIONES_REMITOS and fills in
' remito and item details. The grid is bound to that table through bsITEMS, so adding, modifying
' and deleting lines all act on it. Aceptar and Cancelar set cancelado and hide the form, and the
' caller then reads cancelado and RETORNO_IMPUTACIONES_REMITOS.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmMovimientos_ventas_facturas_dialogo_imputar_remitos

    ''' <summary>
    ''' Starts as True, and only cmdAceptar_Click sets it to False. Closing the form any other way
    ''' is therefore read as cancelled.
    ''' </summary>
    Public cancelado As Boolean = True
    Public PARAMETRO_NUMERO_CLIENTE As Long
    ''' <summary>
    ''' Must be assigned before the form loads, because Load enumerates its Rows.
    ''' </summary>
    Public PARAMETRO_DATATABLE_VENTAS_FACTURAS_REMITOS As Fenix_Datos_GT.DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOSDataTable
    ''' <summary>
    ''' The bound table and also the result that the caller reads after the dialog hides.
    ''' </summary>
    Public RETORNO_IMPUTACIONES_REMITOS As New DataSetMovimientos_ventas_facturas_imputar_remitos.IMPUTACIONES_REMITOSDataTable

    ''' <summary>
    ''' Sits between the table and the grid, so the grid can be sorted without reordering the table.
    ''' </summary>
    Dim bsITEMS As New BindingSource()

    Public Sub New()

        InitializeComponent()

        ' Bound in the constructor, so rows added later by Load and by Agregar show up in the
        ' grid.
        bsITEMS.DataSource = RETORNO_IMPUTACIONES_REMITOS
        ' Uses the same date and number order as the ORDER BY of the Agregar query.
        bsITEMS.Sort = "FECHA, NUMERO1, NUMERO2, RENGLON_REMITO"
        ' Only the columns defined in the designer are shown, each tied to a table column by name.
        dg.AutoGenerateColumns = False
        dg.DataSource = bsITEMS

    End Sub

    Private Sub frmMovimientos_ventas_facturas_dialogo_imputar_remitos_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Refresh paints the wait form before the blocking per-row queries begin.
        frmEsperaConsultaServidorCentral.Show()
        frmEsperaConsultaServidorCentral.Refresh()

        Try

        ' Each incoming line opens its own connection and runs one query, so N lines mean N round
        ' trips.
        For Each fila_ventas_remitos As Fenix_Datos_GT.DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOSRow In PARAMETRO_DATATABLE_VENTAS_FACTURAS_REMITOS.Rows

            Dim imp As DataSetMovimientos_ventas_facturas_imputar_remitos.IMPUTACIONES_REMITOSRow = RETORNO_IMPUTACIONES_REMITOS.NewIMPUTACIONES_REMITOSRow
            imp.NUMERO_LOCAL_REMITO = fila_ventas_remitos.NUMERO_LOCAL_REMITO
            imp.REGISTRO_REMITO = fila_ventas_remitos.REGISTRO_REMITO
            imp.RENGLON_REMITO = fila_ventas_remitos.RENGLON_REMITO
            imp.CANTIDAD = fila_ventas_remitos.CANTIDAD

            Using cn As New SqlClient.SqlConnection(Fenix_Datos_GT.oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL)

                cn.Open()

                ' The four parameters match the join key of remito items, so they select a single
                ' item line of one remito. UNIDAD_MEDIDA comes only from the SELECT *.
                Dim cadena_select As String = "" & _
                    "SELECT *, VENTAS_REMITOS.FECHA, VENTAS_REMITOS.NUMERO1, VENTAS_REMITOS.NUMERO2, VENTAS_REMITOS_ITEMS.CODIGO, VENTAS_REMITOS_ITEMS.DESCRIPCION, VENTAS_REMITOS_ITEMS.TIPO_ITEM_STOCK " & _
                    "FROM VENTAS_REMITOS_ITEMS " & _
                    "INNER JOIN VENTAS_REMITOS " & _
                    "ON VENTAS_REMITOS.REGISTRO_CUIT = VENTAS_REMITOS_ITEMS.REGISTRO_CUIT " & _
                    "AND VENTAS_REMITOS.NUMERO_LOCAL = VENTAS_REMITOS_ITEMS.NUMERO_LOCAL " & _
                    "AND VENTAS_REMITOS.REGISTRO = VENTAS_REMITOS_ITEMS.REGISTRO " & _
                    "WHERE VENTAS_REMITOS_ITEMS.REGISTRO_CUIT = @REGISTRO_CUIT " & _
                    "AND VENTAS_REMITOS_ITEMS.NUMERO_LOCAL = @NUMERO_LOCAL " & _
                    "AND VENTAS_REMITOS_ITEMS.REGISTRO = @REGISTRO " & _
                    "AND VENTAS_REMITOS_ITEMS.RENGLON = @RENGLON"

                Using cm As New SqlClient.SqlCommand(cadena_select, cn)

                    ' REGISTRO_CUIT comes from the shared mDB module, the same as in the Agregar
                    ' query.
                    cm.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                    cm.Parameters.AddWithValue("@NUMERO_LOCAL", fila_ventas_remitos.NUMERO_LOCAL_REMITO)
                    cm.Parameters.AddWithValue("@REGISTRO", fila_ventas_remitos.REGISTRO_REMITO)
                    cm.Parameters.AddWithValue("@RENGLON", fila_ventas_remitos.RENGLON_REMITO)

                    Dim consulta_select As SqlClient.SqlDataReader
                    consulta_select = cm.ExecuteReader

                    ' The return value of Read is not checked. If no item matches, the field reads
                    ' below throw, and the Finally still disposes the wait form.
                    consulta_select.Read()

                    imp.FECHA = consulta_select("FECHA")
                    imp.NUMERO1 = consulta_select("NUMERO1")
                    imp.NUMERO2 = consulta_select("NUMERO2")

                    ' ToString turns a DBNull into an empty string. FECHA and the NUMERO fields
                    ' are assigned without that conversion.
                    imp.CODIGO = consulta_select("codigo").ToString

                    imp.DESCRIPCION = consulta_select("descripcion").ToString
                    imp.UNIDAD_MEDIDA = consulta_select("unidad_medida").ToString
                    imp.TIPO_ITEM_STOCK = consulta_select("TIPO_ITEM_STOCK").ToString

                    consulta_select.Close()

                End Using

            End Using

            ' Sets the same quantity as the earlier assignment, so the invoice's quantity is what
            ' ends up in the row.
            imp.CANTIDAD = fila_ventas_remitos.CANTIDAD

            ' The table's key is local, registro and renglon, as its FindBy method shows. An
            ' incoming line with a repeated key raises a constraint error here.
            RETORNO_IMPUTACIONES_REMITOS.Rows.Add(imp)

        Next

        Totaliza()

        Finally
            ' Inside Finally, so the wait form goes away even if a query throws.
            frmEsperaConsultaServidorCentral.Dispose()
        End Try

    End Sub

    Private Sub frmMovimientos_ventas_facturas_dialogo_imputar_remitos_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        ' F12 takes the same path as the Aceptar button.
        If e.KeyCode = Keys.F12 Then

            cmdAceptar_Click(sender, e)

        End If

    End Sub

    Private Sub AgregarTodosToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles AgregarTodosToolStripButton.Click

        Try

            Dim t_remitos_faltan As New DataTable

            Try

                Using cn As New SqlClient.SqlConnection(Fenix_Datos_GT.oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL)

                    cn.Open()

                    ' The pending quantity is CANTIDAD minus CANTIDAD_FACTURADO minus
                    ' CANTIDAD_RECHAZADO. For example, 10 delivered, 4 invoiced and 1 rejected
                    ' leaves 5, so the line is listed. With 10, 7 and 3 the result is 0 and the
                    ' line is excluded. Annulled remitos are also dropped, and the rows are
                    ' filtered to TIPO_CONTROL_FACTURACION = 1 and TIPO_ITEM = 1.
                    Dim cadena_select As String = "" & _
                        "SELECT VENTAS_REMITOS.NUMERO_LOCAL, VENTAS_REMITOS.REGISTRO, VENTAS_REMITOS.FECHA, VENTAS_REMITOS.NUMERO1, VENTAS_REMITOS.NUMERO2, " & _
                        "VENTAS_REMITOS_ITEMS.RENGLON, VENTAS_REMITOS_ITEMS.CODIGO, VENTAS_REMITOS_ITEMS.DESCRIPCION, VENTAS_REMITOS_ITEMS.UNIDAD_MEDIDA, " & _
                        "VENTAS_REMITOS_ITEMS.TIPO_ITEM_STOCK, " & _
                        "VENTAS_REMITOS_ITEMS.CANTIDAD - VENTAS_REMITOS_ITEMS.CANTIDAD_FACTURADO - VENTAS_REMITOS_ITEMS.CANTIDAD_RECHAZADO AS CANTIDAD_FALTA_FACTURAR " & _
                        "FROM VENTAS_REMITOS_ITEMS " & _
                        "INNER JOIN VENTAS_REMITOS " & _
                        "ON VENTAS_REMITOS.REGISTRO_CUIT = VENTAS_REMITOS_ITEMS.REGISTRO_CUIT " & _
                        "AND VENTAS_REMITOS.NUMERO_LOCAL = VENTAS_REMITOS_ITEMS.NUMERO_LOCAL " & _
                        "AND VENTAS_REMITOS.REGISTRO = VENTAS_REMITOS_ITEMS.REGISTRO " & _
                        "INNER JOIN TABLA_ITEMS_VENTA " & _
                        "ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = VENTAS_REMITOS_ITEMS.REGISTRO_CUIT " & _
                        "AND TABLA_ITEMS_VENTA.CODIGO = VENTAS_REMITOS_ITEMS.CODIGO " & _
                        "WHERE VENTAS_REMITOS.REGISTRO_CUIT = @REGISTRO_CUIT " & _
                        "AND VENTAS_REMITOS.NUMERO_CLIENTE = @NUMERO_CLIENTE " & _
                        "AND VENTAS_REMITOS.ANULADO = 0 " & _
                        "AND VENTAS_REMITOS.TIPO_CONTROL_FACTURACION = 1 " & _
                        "AND TABLA_ITEMS_VENTA.TIPO_ITEM = 1 " & _
                        "AND VENTAS_REMITOS_ITEMS.CANTIDAD - VENTAS_REMITOS_ITEMS.CANTIDAD_RECHAZADO - VENTAS_REMITOS_ITEMS.CANTIDAD_FACTURADO > 0 " & _
                        "ORDER BY VENTAS_REMITOS.FECHA, VENTAS_REMITOS.NUMERO1, VENTAS_REMITOS.NUMERO2"

                    Using da As New SqlClient.SqlDataAdapter(cadena_select, cn)
                        da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                        da.SelectCommand.Parameters.AddWithValue("@NUMERO_CLIENTE", PARAMETRO_NUMERO_CLIENTE)
                        da.Fill(t_remitos_faltan)
                    End Using

                End Using

            Catch ex As Exception

                ' A connection failure is reported here and ends the handler before the picker is
                ' touched.
                oMessageBox.MostrarExepcion("La operación necesita acceso al Servidor central pero no fue posible establecer la conexión.", _
                                            "MOVIMIENTOS > VENTAS > FACTURAS > IMPUTACION DE REMITOS > Agregar", _
                                            ex, _
                                            "Verifique y corrija el problema de conectividad.")

                Exit Sub

            End Try

            ' Removes lines that are already in the grid, so they cannot be offered twice and
            ' break the table key. A grid line with local 1, registro 250 and renglon 3 builds the
            ' filter "NUMERO_LOCAL = 1 AND REGISTRO = 250 AND RENGLON = 3".
            For Each imp As DataSetMovimientos_ventas_facturas_imputar_remitos.IMPUTACIONES_REMITOSRow In RETORNO_IMPUTACIONES_REMITOS.Rows

                Dim remitos_sel As DataRow() = t_remitos_faltan.Select("NUMERO_LOCAL = " & imp.NUMERO_LOCAL_REMITO & " AND REGISTRO = " & imp.REGISTRO_REMITO & " AND RENGLON = " & imp.RENGLON_REMITO)

                If remitos_sel.Length > 0 Then

                    t_remitos_faltan.Rows.Remove(remitos_sel(0))

                End If

            Next

            ' If every pending line is already imputed, the user is told so and the picker is
            ' never opened.
            If t_remitos_faltan.Rows.Count = 0 Then

                oMessageBox.MostrarInformacion("No se encontraron remitos sin facturas.", "MOVIMIENTOS > FACTURACION > IMPUTACION DE REMITOS > Agregar")

                Exit Sub

            End If

            ' This is the picker's default instance. The Dispose in Finally makes the next use
            ' start from a fresh instance with an empty list.
            With frmMovimientos_ventas_facturas_dialogo_imputar_remitos_agregar

                Try

                For i As Integer = 0 To t_remitos_faltan.Rows.Count - 1

                    Dim dr As DataRow = t_remitos_faltan.Rows(i)

                    Dim lvi As ListViewItem

                    ' The first column holds empty text and the data starts at subitem 1. This
                    ' order must match the picker's columns.
                    lvi = .lv.Items.Add("")

                    lvi.SubItems.Add(dr("NUMERO_LOCAL").ToString)
                    lvi.SubItems.Add(dr("REGISTRO").ToString)
                    lvi.SubItems.Add(Format(dr("FECHA"), "dd/MM/yyyy"))
                    ' Pads the numbers: NUMERO1 = 3 becomes "00003" and NUMERO2 = 45 becomes
                    ' "00000045".
                    lvi.SubItems.Add(Format(dr("NUMERO1"), "00000"))
                    lvi.SubItems.Add(Format(dr("NUMERO2"), "00000000"))
                    lvi.SubItems.Add(dr("RENGLON").ToString)
                    lvi.SubItems.Add(dr("CODIGO").ToString)
                    lvi.SubItems.Add(dr("DESCRIPCION").ToString)
                    lvi.SubItems.Add(dr("TIPO_ITEM_STOCK").ToString)
                    lvi.SubItems.Add(dr("UNIDAD_MEDIDA").ToString)

                    lvi.SubItems.Add(Format(dr("CANTIDAD_FALTA_FACTURAR"), mVariablesGlobales.FORMATO_CANTIDAD))

                Next

                .ShowDialog()

                If .cancelado = False Then

                    ' The picker returns its own table of chosen lines. For each one, six lookup
                    ' calls fetch the date, numbers, code, description and unit again. CANTIDAD
                    ' and TIPO_ITEM_STOCK come from the picker.
                    For Each for_imp As DataSetMovimientos_ventas_facturas_dialogo_imputar_remitos_agregar.IMPUTACIONES_REMITOSRow In .RETORNO_DATATABLE_IMPUTACIONES_REMITOS.Rows

                        Dim imp As DataSetMovimientos_ventas_facturas_imputar_remitos.IMPUTACIONES_REMITOSRow = RETORNO_IMPUTACIONES_REMITOS.NewIMPUTACIONES_REMITOSRow
                        imp.NUMERO_LOCAL_REMITO = for_imp.NUMERO_LOCAL_REMITO
                        imp.REGISTRO_REMITO = for_imp.REGISTRO_REMITO
                        imp.RENGLON_REMITO = for_imp.RENGLON_REMITO
                        imp.FECHA = oSERVIDOR_CENTRAL_VENTAS_REMITOS.SELECT_FECHA(for_imp.NUMERO_LOCAL_REMITO, for_imp.REGISTRO_REMITO)
                        imp.NUMERO1 = oSERVIDOR_CENTRAL_VENTAS_REMITOS.SELECT_NUMERO1(for_imp.NUMERO_LOCAL_REMITO, for_imp.REGISTRO_REMITO)
                        imp.NUMERO2 = oSERVIDOR_CENTRAL_VENTAS_REMITOS.SELECT_NUMERO2(for_imp.NUMERO_LOCAL_REMITO, for_imp.REGISTRO_REMITO)
                        imp.CODIGO = oSERVIDOR_CENTRAL_VENTAS_REMITOS_ITEMS.SELECT_CODIGO(for_imp.NUMERO_LOCAL_REMITO, for_imp.REGISTRO_REMITO, for_imp.RENGLON_REMITO)
                        imp.DESCRIPCION = oSERVIDOR_CENTRAL_VENTAS_REMITOS_ITEMS.SELECT_DESCRIPCION(for_imp.NUMERO_LOCAL_REMITO, for_imp.REGISTRO_REMITO, for_imp.RENGLON_REMITO)
                        imp.UNIDAD_MEDIDA = oSERVIDOR_CENTRAL_VENTAS_REMITOS_ITEMS.SELECT_UNIDAD_MEDIDA(for_imp.NUMERO_LOCAL_REMITO, for_imp.REGISTRO_REMITO, for_imp.RENGLON_REMITO)
                        imp.CANTIDAD = for_imp.CANTIDAD
                        imp.TIPO_ITEM_STOCK = for_imp.TIPO_ITEM_STOCK
                        RETORNO_IMPUTACIONES_REMITOS.Rows.Add(imp)

                    Next

                    Totaliza()

                End If

                Finally
                    .Dispose()
                End Try

            End With

        Catch ex As Exception

            ' Catches failures in filling the picker, in the per-row lookups and in adding rows.
            oMessageBox.MostrarExepcion("No se pudo realizar el proceso.", _
                                        "MOVIMIENTOS > VENTAS > FACTURAS > IMPUTAR REMITOS > Agregar", _
                                        ex, _
                                        "Es probable que no haya conectividad con el Servidor central.")

        End Try

    End Sub

    ''' <summary>
    ''' Shows the current row count of the result table. It runs after every change to that table.
    ''' </summary>
    Private Sub Totaliza()

        RegistrosToolStripStatusLabel2.Text = RETORNO_IMPUTACIONES_REMITOS.Rows.Count.ToString

    End Sub

    Private Sub cmdCancelar_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelar.Click

        ' Hide keeps the instance alive. ShowDialog returns in the caller, which can still read
        ' cancelado and the table.
        cancelado = True

        Me.Hide()

    End Sub

    Private Sub cmdAceptar_Click(sender As System.Object, e As System.EventArgs) Handles cmdAceptar.Click

        cancelado = False

        Me.Hide()

    End Sub

    Private Sub ModificarToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles ModificarToolStripButton1.Click

        If dg.CurrentRow Is Nothing Then

            MessageBox.Show("Seleccione un renglón.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Exit Sub

        End If

        ' These types must match the key columns of the table for the Find call below.
        Dim local As Byte
        Dim registro As Integer
        Dim renglon As Short

        local = CByte(dg.CurrentRow.Cells(dgcNumero_local.Name).Value)
        registro = CInt(dg.CurrentRow.Cells(dgcRegistro.Name).Value)
        renglon = CShort(dg.CurrentRow.Cells(dgcRenglon.Name).Value)

        Dim imp As DataSetMovimientos_ventas_facturas_imputar_remitos.IMPUTACIONES_REMITOSRow
        ' The row found is edited in place, and the grid shows the change through the binding.
        imp = RETORNO_IMPUTACIONES_REMITOS.FindByNUMERO_LOCAL_REMITOREGISTRO_REMITORENGLON_REMITO(local, registro, renglon)

        With frmMovimientos_ventas_facturas_dialogo_imputar_remitos_modificar

            .PARAMETRO_NUMERO_LOCAL_REMITO = imp.NUMERO_LOCAL_REMITO
            .PARAMETRO_REGISTRO_REMITO = imp.REGISTRO_REMITO
            .PARAMETRO_RENGLON_REMITO = imp.RENGLON_REMITO
            .ShowDialog()

            If .cancelado = False Then

                ' Parsed with the current culture. Non-numeric text raises a FormatException,
                ' which this handler does not catch.
                imp.CANTIDAD = Decimal.Parse(.txtCantidad.Text)

            End If

            .Dispose()

        End With

    End Sub

    Private Sub BorrarToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles BorrarToolStripButton.Click

        ' If rows are selected, all of them are removed; otherwise the current row is removed.
        ' Removing a bound grid row deletes its DataRow through the BindingSource.
        If dg.SelectedRows.Count > 0 Then

            For Each row As DataGridViewRow In dg.SelectedRows
                dg.Rows.Remove(row)
            Next

        Else
            If dg.CurrentRow Is Nothing Then

                MessageBox.Show("Seleccione un renglón.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)

                Exit Sub

            End If

            dg.Rows.Remove(dg.CurrentRow)

        End If

        ' Deleted rows still count in Rows.Count until AcceptChanges detaches them. After this,
        ' both Totaliza and the caller see only the remaining lines.
        RETORNO_IMPUTACIONES_REMITOS.AcceptChanges()

        Totaliza()

    End Sub

End Class
