' Lets the user review and change which delivery-note (remito) lines are imputed to each line of
' one sales invoice. The invoice header and its items come from the local database and fill dg1.
' Entering an item row loads its imputations: the links are read locally and the remito details
' are read from the central database, then shown in dg2. The add, delete and modify buttons write
' through oVENTAS_FACTURAS_REMITOS with one transaction open on each database. After each write
' the form reloads the items and puts dg1 back on the same invoice line.
Imports Fenix_Mensajes_Pantalla.oMessageBox
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.oDBCentral
Imports Fenix_Datos_GT.oVENTAS_FACTURAS
Imports Fenix_Datos_GT.oTIPOS_COMPROBANTE
Imports Fenix_Datos_GT.mDB
Imports System.Data.SqlClient

Public Class frmMovimientos_ventas_facturas_imputacion_remitos

    ''' <summary>
    ''' Together with REGISTRO_CUIT, these two parameters identify the invoice. The caller must set
    ''' them before the form loads, because every query on the form filters by them.
    ''' </summary>
    Public PARAMETRO_NUMERO_LOCAL As Byte
    Public PARAMETRO_REGISTRO As Integer

    ''' <summary>
    ''' Holds the invoice items shown in dg1, including the computed pending-to-deliver quantity. It
    ''' is refilled on each reload.
    ''' </summary>
    Dim dtITEMS1 As New DataSetMovimientos_ventas_facturas_rectificar_imputacion_remitos.ITEMSDataTable
    Dim bsDATAGRID1 As New BindingSource

    ''' <summary>
    ''' Holds the remito lines imputed to the invoice line currently selected in dg1. RowEnter
    ''' rebuilds it.
    ''' </summary>
    Dim dtDATAGRID2 As New DataSetMovimientos_ventas_facturas_imputar_remitos.IMPUTACIONES_REMITOSDataTable
    Dim bsDATAGRID2 As New BindingSource

    Dim numero_cliente As Integer

    ''' <summary>
    ''' Set from the invoice type in MostrarItemsFactura and reused by RowEnter, so the items must
    ''' load before any imputation row is built.
    ''' </summary>
    Dim signo_comprobante As Integer

    Sub New()

        InitializeComponent()

        bsDATAGRID1.DataSource = dtITEMS1
        bsDATAGRID2.DataSource = dtDATAGRID2

        ' With auto-generation off, the grids show only their designer columns. Those columns
        ' include the dgcRenglon and dgc*_remito cells that the handlers read by name.
        dg1.AutoGenerateColumns = False
        dg2.AutoGenerateColumns = False

        dg1.DataSource = bsDATAGRID1
        dg2.DataSource = bsDATAGRID2

    End Sub
    ''' <summary>
    ''' Escape closes the form from anywhere, because the form itself receives the key event.
    ''' </summary>
    Private Sub frmMovimientos_ventas_facturas_rectificar_remitos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select

    End Sub
    Private Sub frmMovimientos_ventas_facturas_rectificar_remitos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        MostrarItemsFactura()

    End Sub
    ''' <summary>
    ''' Reads the invoice header to get its sign and fill the header text boxes, then loads its
    ''' items. Every quantity is multiplied by the sign, so with a sign of -1 a line of 5 units with
    ''' 2 delivered shows 5, 2 and 3 as -5, -2 and -3.
    ''' </summary>
    Private Sub MostrarItemsFactura()

        dtITEMS1.Rows.Clear()

        Using cnn As New SqlConnection(CADENA_CONEXION_SQLSERVER())

            cnn.Open()

            ' Only the first row is read. The same three keys identify the invoice here and in
            ' every other query on the form.
            Using cmd As New SqlCommand("SELECT * FROM VENTAS_FACTURAS AS VENTAS_FACTURAS WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & " AND NUMERO_LOCAL = " & PARAMETRO_NUMERO_LOCAL & " AND REGISTRO = " & PARAMETRO_REGISTRO, cnn)

                Dim rd As SqlDataReader

                rd = cmd.ExecuteReader

                rd.Read()

                ' The sign must be known before the items loop below and before RowEnter scales
                ' imputed quantities.
                signo_comprobante = oTIPOS_COMPROBANTE.SELECT_SIGNO(rd.Item("tipo_comprobante"))

                numero_cliente = rd.Item("NUMERO_CLIENTE")

                txtFecha.Text = Format(rd.Item("FECHA"), "dd/MM/yyyy")

                txtTipo.Text = oTIPOS_COMPROBANTE.SELECT_DESCRIPCION(rd.Item("tipo_comprobante"))
                txtNumero1.Text = Format(rd.Item("NUMERO1"), "00000")
                txtNumero2.Text = Format(rd.Item("NUMERO2"), "00000000")

                rd.Close()

            End Using

            Dim sSQL As String

            ' The pending quantity is computed in SQL as CANTIDAD - CANTIDAD_REMITIDO -
            ' CANTIDAD_ANULADO, so 10 sold, 4 delivered and 1 cancelled gives 5. The inner join
            ' keeps only items whose code exists in TABLA_ITEMS_VENTA.
            sSQL = "SELECT VENTAS_FACTURAS_ITEMS.RENGLON, VENTAS_FACTURAS_ITEMS.CODIGO, VENTAS_FACTURAS_ITEMS.DESCRIPCION, VENTAS_FACTURAS_ITEMS.TIPO_UNIDAD_MEDIDA, VENTAS_FACTURAS_ITEMS.UNIDAD_MEDIDA, VENTAS_FACTURAS_ITEMS.CANTIDAD, VENTAS_FACTURAS_ITEMS.CANTIDAD_REMITIDO, VENTAS_FACTURAS_ITEMS.CANTIDAD_ANULADO, VENTAS_FACTURAS_ITEMS.CANTIDAD - VENTAS_FACTURAS_ITEMS.CANTIDAD_REMITIDO - VENTAS_FACTURAS_ITEMS.CANTIDAD_ANULADO AS CANTIDAD_FALTA_REMITIR " & _
                   "FROM VENTAS_FACTURAS_ITEMS INNER JOIN TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = VENTAS_FACTURAS_ITEMS.CODIGO " & _
                   "WHERE VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL = " & PARAMETRO_NUMERO_LOCAL & " AND VENTAS_FACTURAS_ITEMS.REGISTRO = " & PARAMETRO_REGISTRO

            Using da As New SqlDataAdapter(sSQL, cnn)

                dtITEMS1.Clear()

                da.Fill(dtITEMS1)

                ' The sign is applied after the fill, so the database values stay unsigned and
                ' only the displayed copy changes.
                For Each r As DataSetMovimientos_ventas_facturas_rectificar_imputacion_remitos.ITEMSRow In dtITEMS1.Rows

                    r.CANTIDAD = r.CANTIDAD * signo_comprobante
                    r.CANTIDAD_REMITIDO = r.CANTIDAD_REMITIDO * signo_comprobante
                    r.CANTIDAD_ANULADO = r.CANTIDAD_ANULADO * signo_comprobante
                    r.CANTIDAD_FALTA_REMITIR = r.CANTIDAD_FALTA_REMITIR * signo_comprobante

                Next

            End Using

        End Using

    End Sub
    ''' <summary>
    ''' Each time a row is entered, its invoice line number is taken from the dgcRenglon cell and
    ''' its imputations are reloaded. The count check avoids reading a cell while the grid is empty.
    ''' </summary>
    Private Sub dg1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter

        If dg1.Rows.Count > 0 Then

            Dim renglon As Short = dg1.Rows(e.RowIndex).Cells(dgcRenglon.Name).Value

            RowEnter(renglon)

        End If

    End Sub
    ''' <summary>
    ''' Builds dg2 in two stages. First it reads the local link rows for this invoice line, which
    ''' hold the remito keys and the imputed quantity. Then, for each link, it reads the remito's
    ''' date, numbers, item data and cancelled flag from the central database. A link with no
    ''' matching central remito line is skipped, so dg2 can show fewer rows than there are links.
    ''' </summary>
    Private Sub RowEnter(ByVal renglon As Short)

        dtDATAGRID2.Rows.Clear()

        Using cnn As New SqlConnection(CADENA_CONEXION_SQLSERVER())

            cnn.Open()

            'en esta consulta, si aparecen numeros locales y registros remito repetidos, significa que la tabla viene vacia, no estan mal los datos...

            Dim sSQL As String = "SELECT * FROM VENTAS_FACTURAS_REMITOS WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & " AND NUMERO_LOCAL = " & PARAMETRO_NUMERO_LOCAL & " AND REGISTRO = " & PARAMETRO_REGISTRO & " AND RENGLON = " & renglon

            Using da As New SqlDataAdapter(sSQL, cnn)

                Dim dt As New DataTable

                da.Fill(dt)

                Using cnn2 As New SqlConnection(oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL)

                    cnn2.Open()

                    ' A single central connection is reused for every link instead of opening one
                    ' per row.
                    For r As Integer = 0 To dt.Rows.Count - 1

                        Dim sSQL3 As String

                        sSQL3 = "SELECT VENTAS_REMITOS.ANULADO, VENTAS_REMITOS.FECHA, VENTAS_REMITOS.LETRA, VENTAS_REMITOS.NUMERO1, VENTAS_REMITOS.NUMERO2, VENTAS_REMITOS_ITEMS.NUMERO_LOCAL, VENTAS_REMITOS_ITEMS.REGISTRO, VENTAS_REMITOS_ITEMS.RENGLON, VENTAS_REMITOS_ITEMS.CODIGO, VENTAS_REMITOS_ITEMS.DESCRIPCION, VENTAS_REMITOS_ITEMS.UNIDAD_MEDIDA " & _
                                "FROM VENTAS_REMITOS_ITEMS INNER JOIN VENTAS_REMITOS ON VENTAS_REMITOS.REGISTRO_CUIT = VENTAS_REMITOS_ITEMS.REGISTRO_CUIT AND VENTAS_REMITOS.NUMERO_LOCAL = VENTAS_REMITOS_ITEMS.NUMERO_LOCAL AND VENTAS_REMITOS.REGISTRO = VENTAS_REMITOS_ITEMS.REGISTRO " & _
                                "WHERE VENTAS_REMITOS_ITEMS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_REMITOS_ITEMS.NUMERO_LOCAL = @NUMERO_LOCAL AND VENTAS_REMITOS_ITEMS.REGISTRO = @REGISTRO AND VENTAS_REMITOS_ITEMS.RENGLON = @RENGLON"

                        Using cmd As New SqlCommand(sSQL3, cnn2)

                            cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                            ' The remito keys come from the link row's *_REMITO columns. They are
                            ' passed as parameters, unlike the local queries, which concatenate
                            ' values into the SQL.
                            cmd.Parameters.AddWithValue("@NUMERO_LOCAL", dt.Rows(r).Item("NUMERO_LOCAL_REMITO").ToString)
                            cmd.Parameters.AddWithValue("@REGISTRO", dt.Rows(r).Item("REGISTRO_REMITO").ToString)
                            cmd.Parameters.AddWithValue("@RENGLON", dt.Rows(r).Item("RENGLON_REMITO").ToString)

                            Dim rd3 As SqlDataReader = cmd.ExecuteReader

                            If rd3.Read Then

                                Dim rowDATAGRID2 As DataSetMovimientos_ventas_facturas_imputar_remitos.IMPUTACIONES_REMITOSRow = dtDATAGRID2.NewIMPUTACIONES_REMITOSRow

                                rowDATAGRID2.NUMERO_LOCAL_REMITO = rd3.Item("NUMERO_LOCAL")
                                rowDATAGRID2.REGISTRO_REMITO = rd3.Item("REGISTRO")
                                rowDATAGRID2.RENGLON_REMITO = rd3.Item("RENGLON")
                                rowDATAGRID2.FECHA = rd3.Item("FECHA")
                                rowDATAGRID2.NUMERO1 = rd3.Item("NUMERO1")
                                rowDATAGRID2.NUMERO2 = rd3.Item("NUMERO2")
                                rowDATAGRID2.CODIGO = rd3.Item("CODIGO").ToString
                                rowDATAGRID2.DESCRIPCION = rd3.Item("DESCRIPCION").ToString
                                rowDATAGRID2.UNIDAD_MEDIDA = rd3.Item("UNIDAD_MEDIDA").ToString
                                rowDATAGRID2("ANULADO") = rd3.Item("ANULADO")
                                rowDATAGRID2("LETRA") = rd3.Item("LETRA").ToString

                                ' The quantity comes from the link row, not from the remito,
                                ' because it is the amount imputed to this invoice line.
                                rowDATAGRID2.CANTIDAD = dt.Rows(r).Item("CANTIDAD")

                                dtDATAGRID2.AddIMPUTACIONES_REMITOSRow(rowDATAGRID2)

                            End If

                            rd3.Close()

                        End Using

                    Next

                End Using

            End Using

            ' The sign is applied once, after all rows are added, matching how MostrarItemsFactura
            ' signs the invoice items.
            For Each reg As DataSetMovimientos_ventas_facturas_imputar_remitos.IMPUTACIONES_REMITOSRow In dtDATAGRID2.Rows

                reg.CANTIDAD = reg.CANTIDAD * signo_comprobante

            Next

        End Using

    End Sub
    ''' <summary>
    ''' Adds one imputation to the selected invoice line. Candidate remito lines go into a picker
    ''' dialog, then a quantity dialog, and finally both databases are written. Any failure along
    ''' the way, including a non-numeric quantity, ends in the single Catch below.
    ''' </summary>
    Private Sub AgregarTodosToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgregarTodosToolStripButton.Click

        If dg1.CurrentRow Is Nothing Then

            MostrarError("Seleccione el renglón de factura.", "Rectificar imputacion de remitos.", "", Nothing)

            Exit Sub

        End If

        Dim renglon As Short = dg1.CurrentRow.Cells(dgcRenglon.Name).Value

        Try

            Dim dt As New DataTable

            Using cnn2 As New SqlConnection(oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL)

                cnn2.Open()

                Dim sSQL As String

                ' Candidates are remito lines on the central server for the invoice's client and
                ' the same item code, with TIPO_CONTROL_FACTURACION = 1. They also need pending
                ' quantity CANTIDAD - CANTIDAD_FACTURADO - CANTIDAD_RECHAZADO above zero; for
                ' example 8 - 3 - 1 = 4 qualifies, while 8 - 5 - 3 = 0 does not. Results are
                ' ordered by date and then remito number.
                sSQL = "SELECT VENTAS_REMITOS.ANULADO, VENTAS_REMITOS.NUMERO_LOCAL, VENTAS_REMITOS.REGISTRO, VENTAS_REMITOS.FECHA, VENTAS_REMITOS.LETRA, VENTAS_REMITOS.NUMERO1, VENTAS_REMITOS.NUMERO2, VENTAS_REMITOS_ITEMS.RENGLON, VENTAS_REMITOS_ITEMS.CODIGO, VENTAS_REMITOS_ITEMS.DESCRIPCION, VENTAS_REMITOS_ITEMS.UNIDAD_MEDIDA, VENTAS_REMITOS_ITEMS.CANTIDAD - VENTAS_REMITOS_ITEMS.CANTIDAD_FACTURADO - VENTAS_REMITOS_ITEMS.CANTIDAD_RECHAZADO AS CANTIDAD_FALTA_FACTURAR " & _
                         "FROM VENTAS_REMITOS_ITEMS INNER JOIN VENTAS_REMITOS ON VENTAS_REMITOS.REGISTRO_CUIT = VENTAS_REMITOS_ITEMS.REGISTRO_CUIT " & _
                         "And VENTAS_REMITOS.NUMERO_LOCAL = VENTAS_REMITOS_ITEMS.NUMERO_LOCAL And VENTAS_REMITOS.REGISTRO = VENTAS_REMITOS_ITEMS.REGISTRO And Not VENTAS_REMITOS_ITEMS.CODIGO Is NULL " & _
                         "WHERE VENTAS_REMITOS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " And VENTAS_REMITOS.NUMERO_CLIENTE = " & SELECT_NUMERO_CLIENTE(PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO) & " And VENTAS_REMITOS_ITEMS.CODIGO = @CODIGO" & _
                         " AND VENTAS_REMITOS.TIPO_CONTROL_FACTURACION = 1 AND VENTAS_REMITOS_ITEMS.CANTIDAD - VENTAS_REMITOS_ITEMS.CANTIDAD_RECHAZADO - VENTAS_REMITOS_ITEMS.CANTIDAD_FACTURADO > 0 ORDER BY VENTAS_REMITOS.FECHA, VENTAS_REMITOS.NUMERO1, VENTAS_REMITOS.NUMERO2"

                Using cmd2 As New SqlCommand(sSQL, cnn2)

                    ' Appending "" turns a Nothing code into an empty string, so the parameter
                    ' always has a value.
                    cmd2.Parameters.AddWithValue("@CODIGO", SELECT_ITEMS_CODIGO(PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO, renglon) & "")

                    Using da2 As New SqlDataAdapter(cmd2)

                        da2.Fill(dt)

                    End Using

                End Using

            End Using

            Dim dt2 As New DataTable

            dt2 = dt.Clone

            ' Removes remito lines already imputed to this invoice line, so the same remito line
            ' cannot be added twice. Clone gives dt2 the same columns without rows, so ImportRow
            ' copies fit.
            For Each row As DataRow In dt.Rows

                If Not oVENTAS_FACTURAS_REMITOS.EXISTE(PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO, renglon, row.Item("NUMERO_LOCAL"), row.Item("REGISTRO"), row.Item("RENGLON")) Then

                    dt2.ImportRow(row)

                End If

            Next

            ' This check runs after that filter, so it also fires when every candidate is already
            ' imputed.
            If dt2.Rows.Count = 0 Then

                MostrarError("No se encontraron remitos sin facturar.", "Rectificar imputracion de remitos en Facturas.", "", Nothing)

                Exit Sub

            End If

            'iterador de datos...
            With frmMovimientos_ventas_facturas_imputacion_remitos_agregar_imputacion

                Try

                ' The first column is left blank, and the sub-items follow the order of the
                ' picker's ListView columns. The picker reads back the chosen remito's keys
                ' through NUMERO_LOCAL_REMITO, REGISTRO_REMITO and RENGLON_REMITO.
                For i As Integer = 0 To dt2.Rows.Count - 1

                    Dim row As DataRow = dt2.Rows(i)

                    Dim listRow As ListViewItem = .lv.Items.Add("")

                    listRow.SubItems.Add(row.Item("NUMERO_LOCAL").ToString)
                    listRow.SubItems.Add(row.Item("REGISTRO").ToString)

                    listRow.SubItems.Add(Format(row.Item("FECHA"), "dd/MM/yyyy"))

                    listRow.SubItems.Add(row.Item("LETRA").ToString)
                    listRow.SubItems.Add(Format(row.Item("NUMERO1"), "00000"))
                    listRow.SubItems.Add(Format(row.Item("NUMERO2"), "00000000"))

                    listRow.SubItems.Add(row.Item("RENGLON").ToString)

                    listRow.SubItems.Add(row.Item("CODIGO").ToString)
                    listRow.SubItems.Add(row.Item("DESCRIPCION").ToString)
                    listRow.SubItems.Add(row.Item("UNIDAD_MEDIDA").ToString)

                    listRow.SubItems.Add(Format(row.Item("CANTIDAD_FALTA_FACTURAR"), mVariablesGlobales.FORMATO_CANTIDAD))

                Next

                .ShowDialog()

                If Not .cancelado Then

                    With frmMovimientos_ventas_facturas_imputacion_remitos_agregar_imputacion_cantidad

                        Try

                        ' The quantity dialog receives both the invoice line and the chosen remito
                        ' line, so it can work with that specific pairing.
                        .PARAMETRO_NUMERO_LOCAL = PARAMETRO_NUMERO_LOCAL
                        .PARAMETRO_REGISTRO = PARAMETRO_REGISTRO

                        .PARAMETRO_RENGLON = renglon

                        .PARAMETRO_NUMERO_LOCAL_REMITO = frmMovimientos_ventas_facturas_imputacion_remitos_agregar_imputacion.NUMERO_LOCAL_REMITO
                        .PARAMETRO_REGISTRO_REMITO = frmMovimientos_ventas_facturas_imputacion_remitos_agregar_imputacion.REGISTRO_REMITO
                        .PARAMETRO_RENGLON_REMITO = frmMovimientos_ventas_facturas_imputacion_remitos_agregar_imputacion.RENGLON_REMITO

                        .ShowDialog()

                        If Not .cancelado Then

                            ' Each database gets its own transaction. The central one commits
                            ' first and the local one second. If INSERT or Decimal.Parse throws,
                            ' neither Commit runs, and disposing the connections discards both
                            ' open transactions.
                            Dim cn2 As New SqlClient.SqlConnection(oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL)

                            Try

                            cn2.Open()

                            Using cnn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER())

                                cnn.Open()

                                Dim Transaccion As SqlClient.SqlTransaction

                                Transaccion = cnn.BeginTransaction

                                Dim Transaccion2 As SqlClient.SqlTransaction

                                Transaccion2 = cn2.BeginTransaction

                                oVENTAS_FACTURAS_REMITOS.INSERT(Transaccion, Transaccion2, PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO, renglon, .PARAMETRO_NUMERO_LOCAL_REMITO, .PARAMETRO_REGISTRO_REMITO, .PARAMETRO_RENGLON_REMITO, Decimal.Parse(.txtCantidad.Text))

                                Transaccion2.Commit()

                                Transaccion.Commit()

                            End Using

                            cn2.Close()

                            ' Clearing the variable after a normal close makes the Finally skip
                            ' Dispose; on an exception path, the Finally disposes the still-open
                            ' connection.
                            cn2 = Nothing

                            Finally
                                If cn2 IsNot Nothing Then cn2.Dispose()
                            End Try

                            ' The reload refreshes the remitted and pending quantities. It also
                            ' replaces dg1's rows, so the position is restored by line number with
                            ' Find, and RowEnter is then called directly to rebuild dg2 for that
                            ' line.
                            Me.MostrarItemsFactura()

                            'posiciono para que actualice los remitos correctamente
                            bsDATAGRID1.Position = bsDATAGRID1.Find("RENGLON", renglon)

                            Me.RowEnter(renglon)

                            MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

                        End If

                        Finally
                            ' Disposing each default form instance in a Finally means the next use
                            ' builds a fresh form. The picker's ListView therefore starts empty,
                            ' with no leftover cancel state.
                            .Dispose()
                        End Try

                    End With

                End If

                Finally

                .Dispose()

                End Try

            End With

        Catch ex As Exception

            ' Every failure in this handler lands here: queries, dialogs, parsing and the writes.
            MostrarExepcion("Error al intentar la operación Agregar imputación de remito.", "MOVIMIENTOS > VENTAS > FACTURAS > RECTIFICAR IMPUTACION DE REMITOS", ex, "Verifique conectividad con el Servidor central")

        End Try

    End Sub
    ''' <summary>
    ''' Deletes the imputation selected in dg2 from both databases after a Yes/No confirmation. The
    ''' confirmation defaults to No, so pressing Enter does not delete.
    ''' </summary>
    Private Sub BorrarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BorrarToolStripButton.Click

        If dg2.CurrentRow Is Nothing Then

            MostrarError("Seleccione el renglón de factura.", "Rectificar imputacion de remitos.", "", Nothing)

            Exit Sub

        End If

        If MessageBox.Show("Está seguro que desea borrar el registro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.No Then

            Exit Sub

        End If

        ' The invoice line comes from dg1 and the remito keys from dg2's hidden key columns.
        ' Together they form the full key of the imputation.
        Dim renglon_factura As Short = dg1.CurrentRow.Cells(dgcRenglon.Name).Value

        Dim numero_local_remito As Byte = dg2.CurrentRow.Cells("dgcNumero_local_remito").Value
        Dim registro_remito As Integer = dg2.CurrentRow.Cells("dgcRegistro_remito").Value
        Dim renglon_remito As Short = dg2.CurrentRow.Cells("dgcRenglon_remito").Value

        Try

            Dim cn2 As New SqlClient.SqlConnection(oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL)

            Try

            cn2.Open()

            Using cnn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER())

                cnn.Open()

                Dim Transaccion As SqlClient.SqlTransaction

                Transaccion = cnn.BeginTransaction

                Dim Transaccion2 As SqlClient.SqlTransaction

                Transaccion2 = cn2.BeginTransaction

                ' The commit order is the same as in the add path: central first, then local.
                oVENTAS_FACTURAS_REMITOS.DELETE(Transaccion, Transaccion2, PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO, renglon_factura, numero_local_remito, registro_remito, renglon_remito)

                Transaccion2.Commit()

                Transaccion.Commit()

            End Using

            cn2.Close()

            cn2 = Nothing

            Finally
                If cn2 IsNot Nothing Then cn2.Dispose()
            End Try

        Catch ex As Exception

            MostrarExepcion("Error al intentar la operación Agregar imputación de remito.", "MOVIMIENTOS > VENTAS > FACTURAS > RECTIFICAR IMPUTACION DE REMITOS", ex, "Verifique conectividad con el Servidor central")

            ' On failure the method exits before touching the grid, so dg2 still shows the row.
            Exit Sub

        End Try

        ' Removing the grid row removes its bound DataRow. AcceptChanges then settles dtDATAGRID2
        ' so no pending deletion is left in it, and dg2 reflects the delete without a requery.
        dg2.Rows.Remove(dg2.CurrentRow)

        dtDATAGRID2.AcceptChanges()

        ' The reload updates the invoice line's remitted and pending quantities after the
        ' imputation is gone.
        Me.MostrarItemsFactura()

        'posiciono para que actualice los remitos correctamente
        bsDATAGRID1.Position = bsDATAGRID1.Find("RENGLON", renglon_factura)

        MessageBox.Show("El registro ha sido borrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub
    ''' <summary>
    ''' Changes the quantity of the imputation selected in dg2. The quantity dialog receives the
    ''' imputation's full key, and then both databases are updated in one transaction each.
    ''' </summary>
    Private Sub ModificarToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ModificarToolStripButton1.Click

        If dg2.CurrentRow Is Nothing Then

            MostrarError("Seleccione el renglón de factura.", "Rectificar imputacion de remitos.", "", Nothing)

            Exit Sub

        End If

        Dim renglon_factura As Short = dg1.CurrentRow.Cells(dgcRenglon.Name).Value

        Dim numero_local_remito As Byte = dg2.CurrentRow.Cells("dgcNumero_local_remito").Value
        Dim registro_remito As Integer = dg2.CurrentRow.Cells("dgcRegistro_remito").Value
        Dim renglon_remito As Short = dg2.CurrentRow.Cells("dgcRenglon_remito").Value

        With frmMovimientos_ventas_facturas_imputacion_remitos_agregar_imputacion_cantidad

            .PARAMETRO_NUMERO_LOCAL = PARAMETRO_NUMERO_LOCAL
            .PARAMETRO_REGISTRO = PARAMETRO_REGISTRO

            .PARAMETRO_RENGLON = renglon_factura

            .PARAMETRO_NUMERO_LOCAL_REMITO = numero_local_remito
            .PARAMETRO_REGISTRO_REMITO = registro_remito
            .PARAMETRO_RENGLON_REMITO = renglon_remito

            .ShowDialog()

            ' Nothing is written if the dialog was cancelled, but the form is still disposed at
            ' the end.
            If Not .cancelado Then

                Try

                    Dim cn2 As New SqlClient.SqlConnection(oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL)

                    Try

                    cn2.Open()

                    Using cnn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER())

                        cnn.Open()

                        Dim Transaccion As SqlClient.SqlTransaction

                        Transaccion = cnn.BeginTransaction

                        Dim Transaccion2 As SqlClient.SqlTransaction

                        Transaccion2 = cn2.BeginTransaction

                        ' The keys are read back from the dialog's parameters, which were set from
                        ' the selected dg2 row just above.
                        oVENTAS_FACTURAS_REMITOS.UPDATE_CANTIDAD(Transaccion, Transaccion2, PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO, renglon_factura, .PARAMETRO_NUMERO_LOCAL_REMITO, .PARAMETRO_REGISTRO_REMITO, .PARAMETRO_RENGLON_REMITO, Decimal.Parse(.txtCantidad.Text))

                        Transaccion2.Commit()

                        Transaccion.Commit()

                    End Using

                    cn2.Close()

                    cn2 = Nothing

                    Finally
                        If cn2 IsNot Nothing Then cn2.Dispose()
                    End Try

                Catch ex As Exception

                    MostrarExepcion("Error al intentar la operación Agregar imputación de remito.", "MOVIMIENTOS > VENTAS > FACTURAS > RECTIFICAR IMPUTACION DE REMITOS", ex, "Verifique conectividad con el Servidor central")

                    ' The error path must dispose the dialog itself, because Exit Sub skips the
                    ' Dispose at the end of the With block.
                    .Dispose()

                    Exit Sub

                End Try

                Me.MostrarItemsFactura()

                'posiciono para que actualice los remitos correctamente
                bsDATAGRID1.Position = bsDATAGRID1.Find("RENGLON", renglon_factura)
                ' dg2 is rebuilt explicitly so the new quantity shows, since the write does not
                ' touch dtDATAGRID2.
                Me.RowEnter(renglon_factura)

                MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

            ' Disposing the default instance makes the next modify or add open a fresh quantity
            ' dialog.
            .Dispose()

        End With

    End Sub
End Class
