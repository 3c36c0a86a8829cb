' A form that shows the items of one remito and, for the selected item, the invoice lines it is
' imputed to, and lets the user add, requantify or delete those imputations. The caller sets
' PARAMETRO_NUMERO_LOCAL and PARAMETRO_REGISTRO before showing it. Load then writes the client to
' the status labels and calls MostrarItemsRemito, which fills dtITEMS1 behind dg1. Entering a dg1
' row calls RowEnter, which refills dtVENTAS_REMITOS_FACTURAS behind dg2 for that item's RENGLON.
' Each change goes through oVENTAS_REMITOS_FACTURAS inside a committed transaction, after which
' both grids are reloaded and dg1 is put back on the same RENGLON.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmMovimientos_ventas_remitos_rectificar_imputacion_facturas

    ''' <summary>
    ''' Together with PARAMETRO_REGISTRO this is the remito key, and every query in the form filters
    ''' on it, so both must be set before Load runs.
    ''' </summary>
    Public PARAMETRO_NUMERO_LOCAL As Byte
    Public PARAMETRO_REGISTRO As Integer

    ''' <summary>
    ''' Holds the remito items, including the computed CANTIDAD_FALTA_FACTURAR column.
    ''' MostrarItemsRemito clears and refills it, and dg1 shows it through bsVENTAS_REMITOS_ITEMS.
    ''' </summary>
    Dim dtITEMS1 As New DataSetMovimientos_ventas_remitos_rectificar_imputacion_facturas.ITEMSDataTable
    Dim bsVENTAS_REMITOS_ITEMS As New BindingSource
    ''' <summary>
    ''' Holds the imputations of the item currently selected in dg1. RowEnter refills it, and dg2
    ''' shows it through bsDATAGRID2.
    ''' </summary>
    Dim dtVENTAS_REMITOS_FACTURAS As New DataSetMovimientos_ventas_remitos_imputar_facturas.IMPUTACIONES_FACTURASDataTable
    Dim bsDATAGRID2 As New BindingSource
    ''' <summary>
    ''' Set by MostrarItemsRemito from the remito header, with Integer.MinValue when NUMERO_CLIENTE
    ''' is null.
    ''' </summary>
    Dim numero_cliente As Integer

    ''' <summary>
    ''' Binds each table to a BindingSource and each BindingSource to its grid. With
    ''' AutoGenerateColumns off, only the designer columns appear, so any new query column also
    ''' needs a grid column to show up.
    ''' </summary>
    Public Sub New()

        InitializeComponent()

        bsVENTAS_REMITOS_ITEMS.DataSource = dtITEMS1
        bsDATAGRID2.DataSource = dtVENTAS_REMITOS_FACTURAS

        dg1.AutoGenerateColumns = False
        dg2.AutoGenerateColumns = False

        dg1.DataSource = bsVENTAS_REMITOS_ITEMS
        dg2.DataSource = bsDATAGRID2

    End Sub

    ''' <summary>
    ''' The form receives this key only when its KeyPreview is enabled, because otherwise the
    ''' focused control gets it.
    ''' </summary>
    Private Sub frmMovimientos_ventas_remitos_rectificar_imputacion_facturas_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If

    End Sub

    Private Sub frmMovimientos_ventas_remitos_rectificar_imputacion_facturas_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The status label becomes the working copy of the client number:
        ' AgregarTodosToolStripButton_Click parses it back, and
        ' NumeroClienteToolStripButton1_Click can replace it.
        NumeroClienteToolStripStatusLabel4.Text = oVENTAS_REMITOS.SELECT_NUMERO_CLIENTE(PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO).ToString
        NombreClienteToolStripStatusLabel5.Text = oTABLA_CLIENTES.SELECT_NOMBRE(Integer.Parse(NumeroClienteToolStripStatusLabel4.Text))

        MostrarItemsRemito()

    End Sub

    ''' <summary>
    ''' Reads the remito header with a data reader into the text boxes and numero_cliente, then
    ''' fills dtITEMS1 on the same connection. CANTIDAD_FALTA_FACTURAR is computed in SQL, so
    ''' CANTIDAD 10, CANTIDAD_RECHAZADO 2 and CANTIDAD_FACTURADO 5 give 3.
    ''' </summary>
    Private Sub MostrarItemsRemito()

        ' Clearing first keeps rows from an earlier load from staying next to the refilled ones
        ' after an add, update or delete.
        dtITEMS1.Rows.Clear()

        Using SQLConn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            SQLConn.Open()

            Using SQLComm As New SqlClient.SqlCommand("SELECT * FROM VENTAS_REMITOS WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND NUMERO_LOCAL = " & PARAMETRO_NUMERO_LOCAL & " AND REGISTRO = " & PARAMETRO_REGISTRO, SQLConn)

                Dim rd As SqlClient.SqlDataReader

                rd = SQLComm.ExecuteReader

                ' Only the first row is read, since the filter on REGISTRO_CUIT, NUMERO_LOCAL and
                ' REGISTRO picks a single remito.
                rd.Read()

                If rd("NUMERO_CLIENTE") IsNot DBNull.Value Then
                    numero_cliente = rd("NUMERO_CLIENTE")
                Else
                    numero_cliente = Integer.MinValue
                End If

                txtFecha.Text = Format(rd("FECHA"), "dd/MM/yyyy")
                txtTipo.Text = oTIPOS_REMITO_VENTA.SELECT_DESCRIPCION(rd("TIPO_REMITO"))
                ' The formats zero-pad the numbers, so NUMERO1 7 shows as "00007" and NUMERO2 123
                ' as "00000123".
                txtNumero1.Text = Format(rd("NUMERO1"), "00000")
                txtNumero2.Text = Format(rd("NUMERO2"), "00000000")

                ' The reader must be closed before the adapter below runs a second command on the
                ' same connection, because a connection allows only one open reader unless
                ' multiple active result sets are enabled.
                rd.Close()

            End Using

            ' The inner join with TABLA_ITEMS_VENTA keeps only items whose CODIGO exists in that
            ' table under the same REGISTRO_CUIT.
            Dim SQLSelect As String = "SELECT " _
                                    & "VENTAS_REMITOS_ITEMS.RENGLON, " _
                                    & "VENTAS_REMITOS_ITEMS.CODIGO, " _
                                    & "VENTAS_REMITOS_ITEMS.DESCRIPCION, " _
                                    & "VENTAS_REMITOS_ITEMS.TIPO_UNIDAD_MEDIDA, " _
                                    & "VENTAS_REMITOS_ITEMS.UNIDAD_MEDIDA, " _
                                    & "VENTAS_REMITOS_ITEMS.CANTIDAD, " _
                                    & "VENTAS_REMITOS_ITEMS.CANTIDAD_FACTURADO, " _
                                    & "VENTAS_REMITOS_ITEMS.CANTIDAD_RECHAZADO, " _
                                    & "VENTAS_REMITOS_ITEMS.CANTIDAD - VENTAS_REMITOS_ITEMS.CANTIDAD_RECHAZADO - VENTAS_REMITOS_ITEMS.CANTIDAD_FACTURADO AS CANTIDAD_FALTA_FACTURAR " _
                                    & "FROM VENTAS_REMITOS_ITEMS " _
                                    & "INNER JOIN TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = VENTAS_REMITOS_ITEMS.REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = VENTAS_REMITOS_ITEMS.CODIGO " _
                                    & "WHERE VENTAS_REMITOS_ITEMS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND VENTAS_REMITOS_ITEMS.NUMERO_LOCAL = " & PARAMETRO_NUMERO_LOCAL & " AND VENTAS_REMITOS_ITEMS.REGISTRO = " & PARAMETRO_REGISTRO

            Using SQLDA As New SqlClient.SqlDataAdapter(SQLSelect, SQLConn)

                SQLDA.Fill(dtITEMS1)

            End Using

        End Using

    End Sub

    ''' <summary>
    ''' Passes the RENGLON of the entered row to RowEnter so that dg2 follows the dg1 selection.
    ''' </summary>
    Private Sub dg1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.RowEnter

        If dg1.Rows.Count > 0 Then

            Dim renglon As Short = dg1.Rows(e.RowIndex).Cells(dgcRenglon.Name).Value

            RowEnter(renglon)

        End If

    End Sub

    ''' <summary>
    ''' Lists the VENTAS_REMITOS_FACTURAS links for one item of this remito. It joins each link to
    ''' its invoice line and invoice header to show the invoice data, and CANTIDAD is the quantity
    ''' stored on the link itself.
    ''' </summary>
    Private Sub RowEnter(renglon As Short)

        dtVENTAS_REMITOS_FACTURAS.Rows.Clear()

        Using SQLconn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            SQLconn.Open()

            Dim SQLSelect As String = "SELECT " _
                                    & "VENTAS_REMITOS_FACTURAS.NUMERO_LOCAL_FACTURA, " _
                                    & "VENTAS_REMITOS_FACTURAS.REGISTRO_FACTURA, " _
                                    & "VENTAS_REMITOS_FACTURAS.RENGLON_FACTURA, " _
                                    & "VENTAS_FACTURAS.ANULADO, " _
                                    & "VENTAS_FACTURAS.FECHA, " _
                                    & "VENTAS_FACTURAS.LETRA, " _
                                    & "VENTAS_FACTURAS.NUMERO1, " _
                                    & "VENTAS_FACTURAS.NUMERO2, " _
                                    & "VENTAS_FACTURAS.NUMERO_CLIENTE, " _
                                    & "VENTAS_FACTURAS.NOMBRE, " _
                                    & "VENTAS_FACTURAS_ITEMS.CODIGO, " _
                                    & "VENTAS_FACTURAS_ITEMS.DESCRIPCION, " _
                                    & "VENTAS_FACTURAS_ITEMS.UNIDAD_MEDIDA, " _
                                    & "VENTAS_REMITOS_FACTURAS.CANTIDAD " _
                                    & "FROM VENTAS_REMITOS_FACTURAS " _
                                    & "INNER JOIN VENTAS_FACTURAS_ITEMS ON VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = VENTAS_REMITOS_FACTURAS.REGISTRO_CUIT AND VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL = VENTAS_REMITOS_FACTURAS.NUMERO_LOCAL_FACTURA AND VENTAS_FACTURAS_ITEMS.REGISTRO = VENTAS_REMITOS_FACTURAS.REGISTRO_FACTURA AND VENTAS_FACTURAS_ITEMS.RENGLON = VENTAS_REMITOS_FACTURAS.RENGLON_FACTURA " _
                                    & "INNER JOIN VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_REMITOS_FACTURAS.REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_REMITOS_FACTURAS.NUMERO_LOCAL_FACTURA AND VENTAS_FACTURAS.REGISTRO = VENTAS_REMITOS_FACTURAS.REGISTRO_FACTURA " _
                                    & "WHERE VENTAS_REMITOS_FACTURAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND VENTAS_REMITOS_FACTURAS.NUMERO_LOCAL = " & PARAMETRO_NUMERO_LOCAL & " AND VENTAS_REMITOS_FACTURAS.REGISTRO = " & PARAMETRO_REGISTRO & " AND VENTAS_REMITOS_FACTURAS.RENGLON = " & renglon

            Using SQLDA As New SqlClient.SqlDataAdapter(SQLSelect, SQLconn)

                SQLDA.Fill(dtVENTAS_REMITOS_FACTURAS)

            End Using

        End Using

    End Sub

    ''' <summary>
    ''' Offers the invoice lines for the same client and item code that still have quantity to
    ''' deliver and are not yet linked to this item. The user picks one line in one dialog and
    ''' enters the quantity in a second one, and the link is then inserted.
    ''' </summary>
    Private Sub AgregarTodosToolStripButton_Click(sender As Object, e As EventArgs) Handles AgregarTodosToolStripButton.Click

        If dg1.CurrentRow Is Nothing Then oMessageBox.MostrarError("Seleccione el renglón de factura.", "Rectificar imputacion de remitos.", "", Nothing) : Exit Sub

        ' Read from the label, not from the header, so a client chosen with
        ' NumeroClienteToolStripButton1 decides which invoices are offered.
        Dim numero_cliente As Integer = Integer.Parse(NumeroClienteToolStripStatusLabel4.Text)

        Dim renglon As Short = dg1.CurrentRow.Cells(dgcRenglon.Name).Value

        Dim dt As New DataTable

        Using SQLconn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            SQLconn.Open()

            ' The item's code is what matches invoice lines to this remito line.
            Dim codigo As String = oVENTAS_REMITOS_ITEMS.SELECT_CODIGO(PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO, renglon)

            ' Pending quantity is CANTIDAD minus CANTIDAD_ANULADO minus CANTIDAD_REMITIDO, and
            ' only lines where it is above zero come back. For example, 10 - 1 - 9 = 0 is excluded
            ' and 10 - 1 - 4 = 5 is included. Only invoices whose TIPO_CONTROL_ENTREGA is FACTURA
            ' are offered, oldest date first.
            Dim SQLSelect As String = "SELECT " _
                                    & "VENTAS_FACTURAS.NUMERO_LOCAL, " _
                                    & "VENTAS_FACTURAS.REGISTRO, " _
                                    & "VENTAS_FACTURAS.FECHA, " _
                                    & "VENTAS_FACTURAS.LETRA, " _
                                    & "VENTAS_FACTURAS.NUMERO1, " _
                                    & "VENTAS_FACTURAS.NUMERO2, " _
                                    & "VENTAS_FACTURAS.NUMERO_CLIENTE, " _
                                    & "VENTAS_FACTURAS.NOMBRE, " _
                                    & "VENTAS_FACTURAS_ITEMS.RENGLON, " _
                                    & "VENTAS_FACTURAS_ITEMS.CODIGO, " _
                                    & "VENTAS_FACTURAS_ITEMS.DESCRIPCION, " _
                                    & "VENTAS_FACTURAS_ITEMS.UNIDAD_MEDIDA, " _
                                    & "VENTAS_FACTURAS_ITEMS.CANTIDAD - VENTAS_FACTURAS_ITEMS.CANTIDAD_ANULADO - VENTAS_FACTURAS_ITEMS.CANTIDAD_REMITIDO AS CANTIDAD_FALTA_REMITIR " _
                                    & "FROM VENTAS_FACTURAS_ITEMS " _
                                    & "INNER JOIN VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO " _
                                    & "WHERE VENTAS_FACTURAS.TIPO_CONTROL_ENTREGA = " & Fenix_Datos_GT.VENTA_TIPO_CONTROL_ENTREGA.FACTURA & " " _
                                    & "AND VENTAS_FACTURAS.NUMERO_CLIENTE = " & numero_cliente.ToString & " " _
                                    & "AND VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " " _
                                    & "AND VENTAS_FACTURAS_ITEMS.CODIGO = @CODIGO " _
                                    & "AND VENTAS_FACTURAS_ITEMS.CANTIDAD - VENTAS_FACTURAS_ITEMS.CANTIDAD_ANULADO - VENTAS_FACTURAS_ITEMS.CANTIDAD_REMITIDO > 0 " _
                                    & "ORDER BY VENTAS_FACTURAS.FECHA, VENTAS_FACTURAS.NUMERO1, VENTAS_FACTURAS.NUMERO2"

            Using SQLDA As New SqlClient.SqlDataAdapter(SQLSelect, SQLconn)

                SQLDA.SelectCommand.Parameters.AddWithValue("@CODIGO", codigo)

                SQLDA.Fill(dt)

            End Using

        End Using

        Dim dtNEW As New DataTable

        ' Clone copies only the schema, so ImportRow can copy the rows that pass the filter below
        ' into a table with matching columns.
        dtNEW = dt.Clone

        For Each dr As DataRow In dt.Rows

            ' Makes one lookup per candidate and drops invoice lines already imputed to this
            ' remito RENGLON, so the same pair cannot be offered twice.
            If Not oVENTAS_REMITOS_FACTURAS.EXISTE(PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO, renglon, dr("NUMERO_LOCAL"), dr("REGISTRO"), dr("RENGLON")) Then

                dtNEW.ImportRow(dr)

            End If

        Next

        ' When every candidate is filtered out, or none was found, no picker is shown.
        If dtNEW.Rows.Count = 0 Then

            oMessageBox.MostrarError("No se encontraron facturas sin remitir.", "Rectificar imputracion de facturas en Remitos.", "", Nothing)
            Exit Sub

        End If

        ' The picker is the default form instance, and the ListView gets one row per candidate
        ' with an empty first column. The quantity format shows two to six decimals, so 1234.5
        ' becomes 1,234.50 with culture separators.
        With frmMovimientos_ventas_remitos_rectificar_imputacion_facturas_agregar_imputacion

            For x As Integer = 0 To dtNEW.Rows.Count - 1

                With .lv.Items.Add("")
                    .SubItems.Add(dtNEW.Rows(x).Item("NUMERO_LOCAL").ToString)
                    .SubItems.Add(dtNEW.Rows(x).Item("REGISTRO").ToString)
                    .SubItems.Add(Format(dtNEW.Rows(x).Item("FECHA"), "dd/MM/yyyy"))
                    .SubItems.Add(dtNEW.Rows(x).Item("LETRA").ToString)
                    .SubItems.Add(Format(dtNEW.Rows(x).Item("NUMERO1"), "00000"))
                    .SubItems.Add(Format(dtNEW.Rows(x).Item("NUMERO2"), "00000000"))
                    .SubItems.Add(dtNEW.Rows(x).Item("RENGLON").ToString)
                    .SubItems.Add(dtNEW.Rows(x).Item("CODIGO").ToString)
                    .SubItems.Add(dtNEW.Rows(x).Item("DESCRIPCION").ToString)
                    .SubItems.Add(dtNEW.Rows(x).Item("UNIDAD_MEDIDA").ToString)
                    .SubItems.Add(Format(dtNEW.Rows(x).Item("CANTIDAD_FALTA_REMITIR"), "#,###,##0.00####"))
                    .SubItems.Add(dtNEW.Rows(x).Item("NUMERO_CLIENTE").ToString)
                    .SubItems.Add(dtNEW.Rows(x).Item("NOMBRE").ToString)
                End With

            Next

            .ShowDialog()

            ' A cancelado of False means a line was chosen. Its invoice key is then passed,
            ' together with the remito item key, to the quantity dialog.
            If .cancelado = False Then

                With frmMovimientos_ventas_remitos_rectificar_imputacion_facturas_agregar_imputacion_cantidad

                    .PARAMETRO_NUMERO_LOCAL = PARAMETRO_NUMERO_LOCAL
                    .PARAMETRO_REGISTRO = PARAMETRO_REGISTRO
                    .PARAMETRO_RENGLON = renglon

                    .PARAMETRO_NUMERO_LOCAL_FACTURA = frmMovimientos_ventas_remitos_rectificar_imputacion_facturas_agregar_imputacion.NUMERO_LOCAL
                    .PARAMETRO_REGISTRO_FACTURA = frmMovimientos_ventas_remitos_rectificar_imputacion_facturas_agregar_imputacion.REGISTRO_FACTURA
                    .PARAMETRO_RENGLON_FACTURA = frmMovimientos_ventas_remitos_rectificar_imputacion_facturas_agregar_imputacion.RENGLON_FACTURA

                    .ShowDialog()

                    If .cancelado = False Then

                        Using SQLconn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                            SQLconn.Open()

                            ' The insert runs inside this transaction. If it throws, the
                            ' connection is disposed without Commit and the pending transaction is
                            ' rolled back.
                            Dim SQLtrans As SqlClient.SqlTransaction = SQLconn.BeginTransaction

                            ' Decimal.Parse uses the current culture and throws on text it cannot
                            ' parse.
                            oVENTAS_REMITOS_FACTURAS.INSERT(SQLtrans, PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO, renglon, .PARAMETRO_NUMERO_LOCAL_FACTURA, .PARAMETRO_REGISTRO_FACTURA, .PARAMETRO_RENGLON_FACTURA, Decimal.Parse(.txtCantidad.Text))

                            SQLtrans.Commit()

                        End Using

                        ' The items are reloaded because the change can alter the quantities
                        ' shown. Find returns the index of the row with this RENGLON, or -1 if
                        ' there is none, so the same item stays selected, and RowEnter then
                        ' refreshes dg2 explicitly.
                        MostrarItemsRemito()
                        bsVENTAS_REMITOS_ITEMS.Position = bsVENTAS_REMITOS_ITEMS.Find("RENGLON", renglon)

                        RowEnter(renglon)

                        MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    End If

                    ' Disposing the default instance makes the next access create a new form, so
                    ' its fields and controls start fresh.
                    .Dispose()

                End With

            End If

            ' Disposing the picker likewise means its ListView starts empty the next time rows are
            ' added.
            .Dispose()

        End With

    End Sub

    ''' <summary>
    ''' The link to delete is identified by the remito key, the dg1 item RENGLON and the invoice key
    ''' read from the dg2 row.
    ''' </summary>
    Private Sub BorrarToolStripButton_Click(sender As Object, e As EventArgs) Handles BorrarToolStripButton.Click

        If dg2.CurrentRow Is Nothing Then oMessageBox.MostrarError("Seleccione el renglón del remito.", "Rectificar imputacion de facturas.", "", Nothing) : Exit Sub

        If MessageBox.Show("Está seguro que desea borrar el registro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub

        Dim renglon As Short = dg1.CurrentRow.Cells(dgcRenglon.Name).Value

        Dim numero_local_factura As Byte = dg2.CurrentRow.Cells("dgcNumero_local_factura").Value
        Dim registro_factura As Integer = dg2.CurrentRow.Cells("dgcRegistro_factura").Value
        Dim renglon_factura As Short = dg2.CurrentRow.Cells("dgcRenglon_factura").Value

        Using SQLconn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            SQLconn.Open()

            Dim SQLtrans As SqlClient.SqlTransaction = SQLconn.BeginTransaction

            oVENTAS_REMITOS_FACTURAS.DELETE(SQLtrans, PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO, renglon, numero_local_factura, registro_factura, renglon_factura)

            SQLtrans.Commit()

        End Using

        ' The row is removed from the grid instead of re-running RowEnter. Removing it marks the
        ' bound DataRow as deleted, and AcceptChanges then drops it from the table.
        dg2.Rows.Remove(dg2.CurrentRow)
        dtVENTAS_REMITOS_FACTURAS.AcceptChanges()

        ' The items are reloaded so the quantity columns reflect the removed link, and the
        ' position is restored to the same RENGLON.
        MostrarItemsRemito()

        bsVENTAS_REMITOS_ITEMS.Position = bsVENTAS_REMITOS_ITEMS.Find("RENGLON", renglon)

        MessageBox.Show("El registro ha sido borrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    ''' <summary>
    ''' Reuses the quantity dialog with the key of the existing link and rewrites only its CANTIDAD
    ''' through UPDATE_CANTIDAD, then refreshes the grids in the same way as the add path.
    ''' </summary>
    Private Sub ModificarToolStripButton1_Click(sender As Object, e As EventArgs) Handles ModificarToolStripButton1.Click

        If dg2.CurrentRow Is Nothing Then oMessageBox.MostrarError("Seleccione el renglón de factura.", "Rectificar imputacion de remitos.", "", Nothing) : Exit Sub

        Dim renglon As Short = dg1.CurrentRow.Cells(dgcRenglon.Name).Value

        Dim numero_local_factura As Byte = dg2.CurrentRow.Cells("dgcNumero_local_factura").Value
        Dim registro_factura As Integer = dg2.CurrentRow.Cells("dgcRegistro_factura").Value
        Dim renglon_factura As Short = dg2.CurrentRow.Cells("dgcRenglon_factura").Value

        With frmMovimientos_ventas_remitos_rectificar_imputacion_facturas_agregar_imputacion_cantidad

            .PARAMETRO_NUMERO_LOCAL = PARAMETRO_NUMERO_LOCAL
            .PARAMETRO_REGISTRO = PARAMETRO_REGISTRO
            .PARAMETRO_RENGLON = renglon

            .PARAMETRO_NUMERO_LOCAL_FACTURA = numero_local_factura
            .PARAMETRO_REGISTRO_FACTURA = registro_factura
            .PARAMETRO_RENGLON_FACTURA = renglon_factura

            .ShowDialog()

            If .cancelado = False Then

                Using SQLconn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                    SQLconn.Open()

                    Dim SQLtrans As SqlClient.SqlTransaction = SQLconn.BeginTransaction

                    oVENTAS_REMITOS_FACTURAS.UPDATE_CANTIDAD(SQLtrans, PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO, renglon, .PARAMETRO_NUMERO_LOCAL_FACTURA, .PARAMETRO_REGISTRO_FACTURA, .PARAMETRO_RENGLON_FACTURA, Decimal.Parse(.txtCantidad.Text))

                    SQLtrans.Commit()

                End Using

                MostrarItemsRemito()
                bsVENTAS_REMITOS_ITEMS.Position = bsVENTAS_REMITOS_ITEMS.Find("RENGLON", renglon)

                RowEnter(renglon)

                MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

            .Dispose()

        End With

    End Sub

    ''' <summary>
    ''' Only the two status labels change here, and nothing is written to the database. A NUMERO of
    ''' 0 after the search is treated as no selection, so the labels keep their old values.
    ''' </summary>
    Private Sub NumeroClienteToolStripButton1_Click(sender As Object, e As EventArgs) Handles NumeroClienteToolStripButton1.Click

        If oMessageBox.MostrarPregunta("Está seguro que desea cambiar el número de cliente?", "MOVIMIENTOS > REMITOS > IMPUTACION DE FACTURAS", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub

        oBuscar_cliente.Buscar()

        If oBuscar_cliente.NUMERO <> 0 Then

            NumeroClienteToolStripStatusLabel4.Text = oBuscar_cliente.NUMERO.ToString
            NombreClienteToolStripStatusLabel5.Text = oTABLA_CLIENTES.SELECT_NOMBRE(oBuscar_cliente.NUMERO)

        End If

    End Sub

End Class
