' Lets the user link weighbridge tickets to the lines of one purchase invoice, chosen by
' PARAMETRO_REGISTRO, and change or remove those links. Load reads the invoice header and its
' lines, with each line's still-imputable quantity worked out in SQL and every quantity multiplied
' by the voucher sign. Entering a line loads the tickets already linked to it. Adding, deleting
' and editing each write through oCOMPRAS_FACTURAS_TIQUES_BASCULA in their own transaction, then
' drop the current line from the grid, re-read just that line with SQL_ITEMS, sign it again and
' select it again. PARAMETRO_REGISTRO must be set before the form is shown, because Load and every
' later query filter on it.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.oTIPOS_COMPROBANTE
Imports Fenix_Datos_GT.oCOMPRAS_FACTURAS
Imports Fenix_Datos_GT.oCOMPRAS_FACTURAS_ITEMS
Imports Fenix_Datos_GT.oCOMPRAS_FACTURAS_REMITOS
Imports Fenix_Datos_GT.oCOMPRAS_FACTURAS_TIQUES_BASCULA
Imports Fenix_Datos_GT.oTIQUES_BASCULA
Imports System.Data.SqlClient
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Mensajes_Pantalla.oMessageBox

Public Class frmMovimientos_compras_facturas_imputacion_tiques_bascula

    Public PARAMETRO_REGISTRO As Integer

    ''' <summary>
    ''' Holds the ITEMS table (invoice lines with signed quantities) and the TIQUES_BASCULA table
    ''' (tickets of the selected line, with PESO_IMPUTABLE kept as formatted text).
    ''' </summary>
    Private dsMovimientos_compras_tiques_bascula As New DataSetMovimientos_compras_tiques_bascula

    Private bsITEMS As New BindingSource
    Private bsTIQUES_BASCULA As New BindingSource

    Private numero_proveedor As Integer
    ''' <summary>
    ''' Set in Load from the invoice's voucher type. Every quantity and weight shown is multiplied
    ''' by it, so it must be loaded before any grid data is signed.
    ''' </summary>
    Private signo_comprobante As Integer

    ''' <summary>
    ''' CANTIDAD_IMPUTABLE is what is still open on a line: 1000 invoiced, 300 remitted and 50
    ''' annulled gives 650. The refresh code wraps this query as a subquery filtered by RENGLON, so
    ''' RENGLON must stay in the select list.
    ''' </summary>
    Dim SQL_ITEMS As String = "SELECT COMPRAS_FACTURAS_ITEMS.RENGLON, COMPRAS_FACTURAS_ITEMS.CODIGO, COMPRAS_FACTURAS_ITEMS.DESCRIPCION, COMPRAS_FACTURAS_ITEMS.UNIDAD_MEDIDA, COMPRAS_FACTURAS_ITEMS.CANTIDAD, " & _
                               "COMPRAS_FACTURAS_ITEMS.CANTIDAD_REMITIDO, COMPRAS_FACTURAS_ITEMS.CANTIDAD_ANULADO, " & _
                               "COMPRAS_FACTURAS_ITEMS.CANTIDAD - COMPRAS_FACTURAS_ITEMS.CANTIDAD_REMITIDO - COMPRAS_FACTURAS_ITEMS.CANTIDAD_ANULADO AS CANTIDAD_IMPUTABLE " & _
                               "FROM COMPRAS_FACTURAS_ITEMS " & _
                               "LEFT JOIN TABLA_ITEMS_VENTA ON  TABLA_ITEMS_VENTA.REGISTRO_CUIT = COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = COMPRAS_FACTURAS_ITEMS.CODIGO " & _
                               "WHERE COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT = @REGISTRO_CUIT AND COMPRAS_FACTURAS_ITEMS.REGISTRO = @REGISTRO"

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        bsITEMS.DataSource = dsMovimientos_compras_tiques_bascula.ITEMS
        bsTIQUES_BASCULA.DataSource = dsMovimientos_compras_tiques_bascula.TIQUES_BASCULA

        ' Only the designer columns appear. Later code reads cells through dgcRenglon, dgcCodigo
        ' and dgc2Registro, so those columns must keep existing.
        dgITEMS.AutoGenerateColumns = False
        dgITEMS.DataSource = bsITEMS

        dgTIQUES_BASCULA.AutoGenerateColumns = False
        dgTIQUES_BASCULA.DataSource = bsTIQUES_BASCULA

    End Sub

    Private Sub frmMovimientos_ventas_facturas_rectificar_remitos_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Call Me.Close()
    End Sub

    Private Sub frmMovimientos_ventas_facturas_rectificar_remitos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Using DB_Connections As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            DB_Connections.Open()

            Using DB_Command As New SqlClient.SqlCommand("SELECT * FROM COMPRAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", DB_Connections)

                DB_Command.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                DB_Command.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)

                Dim DB_Reader As SqlClient.SqlDataReader

                DB_Reader = DB_Command.ExecuteReader
                DB_Reader.Read()

                ' The sign is taken while the reader is still open, before any quantities are
                ' loaded and multiplied.
                signo_comprobante = oTIPOS_COMPROBANTE.SELECT_SIGNO(DB_Reader("tipo_comprobante"))

                txtFecha.Text = Format(DB_Reader("FECHA"), "dd/MM/yyyy")
                txtTipo.Text = oTIPOS_COMPROBANTE.SELECT_DESCRIPCION(DB_Reader("tipo_comprobante"))
                ' Zero-padded numbers: NUMERO1 3 shows as "00003" and NUMERO2 125 as "00000125".
                txtNumero1.Text = Format(DB_Reader("NUMERO1"), "00000")
                txtNumero2.Text = Format(DB_Reader("NUMERO2"), "00000000")

                DB_Reader.Close()

            End Using

        End Using

        Using DB_Adapter As New SqlClient.SqlDataAdapter(SQL_ITEMS, CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            DB_Adapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            DB_Adapter.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)

            ' Clearing first means a repeated Load replaces the lines instead of appending them a
            ' second time.
            dsMovimientos_compras_tiques_bascula.ITEMS.Clear()
            DB_Adapter.Fill(dsMovimientos_compras_tiques_bascula.ITEMS)

            ' The sign is applied on the client after the fill. With a sign of -1, a line of 500
            ' with 0 remitted shows CANTIDAD -500 and CANTIDAD_IMPUTABLE -500.
            For Each oITEMSRow As DataSetMovimientos_compras_tiques_bascula.ITEMSRow In dsMovimientos_compras_tiques_bascula.ITEMS
                oITEMSRow.CANTIDAD = oITEMSRow.CANTIDAD * signo_comprobante
                oITEMSRow.CANTIDAD_REMITIDO = oITEMSRow.CANTIDAD_REMITIDO * signo_comprobante
                oITEMSRow.CANTIDAD_ANULADO = oITEMSRow.CANTIDAD_ANULADO * signo_comprobante
                oITEMSRow.CANTIDAD_IMPUTABLE = oITEMSRow.CANTIDAD_IMPUTABLE * signo_comprobante
            Next

        End Using

    End Sub

    Private Sub dg1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgITEMS.RowEnter

        ' Guards against row entry while the grid is empty.
        If dgITEMS.Rows.Count > 0 Then

            Dim RENGLON As Short = dgITEMS.Rows(e.RowIndex).Cells(dgcRenglon.Name).Value

            ' The ticket table is emptied on every row entry, so the lower grid only ever shows
            ' tickets of the line just entered.
            dsMovimientos_compras_tiques_bascula.TIQUES_BASCULA.Clear()
            Using DB_Connection As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                DB_Connection.Open()
                Dim SQL_SELECT As String = "SELECT * FROM COMPRAS_FACTURAS_TIQUES_BASCULA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO AND RENGLON = @RENGLON"

                Using DB_Adapter As New SqlClient.SqlDataAdapter(SQL_SELECT, DB_Connection)
                    DB_Adapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    DB_Adapter.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                    DB_Adapter.SelectCommand.Parameters.AddWithValue("@RENGLON", RENGLON)
                    Dim DB_DataTable As New DataTable
                    DB_Adapter.Fill(DB_DataTable)

                    ' Each link row names a ticket through REGISTRO_TIQUE_BASCULA. Its details are
                    ' read from TIQUES_BASCULA, and a link whose ticket is not found adds no row.
                    For x As Integer = 0 To DB_DataTable.Rows.Count - 1
                        Dim SQL_SELECT2 = oTIQUES_BASCULA.SQL & " WHERE TIQUES_BASCULA.REGISTRO_CUIT = @REGISTRO_CUIT AND TIQUES_BASCULA.REGISTRO = @REGISTRO"
                        Using DB_Command As New SqlClient.SqlCommand(SQL_SELECT2, DB_Connection)
                            DB_Command.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                            DB_Command.Parameters.AddWithValue("@REGISTRO", DB_DataTable.Rows(x)("REGISTRO_TIQUE_BASCULA").ToString)
                            Dim DB_Reader As SqlClient.SqlDataReader = DB_Command.ExecuteReader
                            If DB_Reader.Read() Then

                                Dim oTIQUES_BASCULARow As DataSetMovimientos_compras_tiques_bascula.TIQUES_BASCULARow = dsMovimientos_compras_tiques_bascula.TIQUES_BASCULA.NewTIQUES_BASCULARow

                                oTIQUES_BASCULARow.REGISTRO = DB_Reader("REGISTRO")
                                oTIQUES_BASCULARow.FECHA = DB_Reader("FECHA")
                                oTIQUES_BASCULARow.NUMERO_BASCULA = DB_Reader("NUMERO_BASCULA")
                                oTIQUES_BASCULARow.NUMERO_TIQUE = DB_Reader("NUMERO_TIQUE")
                                oTIQUES_BASCULARow.CODIGO_MATERIA_PRIMA = DB_Reader("CODIGO_MATERIA_PRIMA").ToString
                                oTIQUES_BASCULARow.DESCRIPCION_MATERIA_PRIMA = DB_Reader("DESCRIPCION_MATERIA_PRIMA").ToString
                                oTIQUES_BASCULARow.UNIDAD_MEDIDA_MATERIA_PRIMA = DB_Reader("UNIDAD_MEDIDA_MATERIA_PRIMA").ToString
                                ' The weight comes from the link row, not from the ticket, so it
                                ' is the weight imputed to this line.
                                oTIQUES_BASCULARow.PESO_IMPUTABLE = DB_DataTable.Rows(x)("PESO").ToString
                                dsMovimientos_compras_tiques_bascula.TIQUES_BASCULA.AddTIQUES_BASCULARow(oTIQUES_BASCULARow)

                            End If
                            ' The reader must be closed before the next iteration runs
                            ' ExecuteReader on the same connection.
                            DB_Reader.Close()
                        End Using
                    Next
                End Using

            End Using

            For Each oTIQUES_BASCULARow As DataSetMovimientos_compras_tiques_bascula.TIQUES_BASCULARow In dsMovimientos_compras_tiques_bascula.TIQUES_BASCULA
                ' Signs and formats the weight in the current culture. With a sign of 1, 1234.5
                ' becomes "1,234.50". With -1 it becomes "-1,234.50". Up to four more decimals
                ' show only if they are non-zero.
                oTIQUES_BASCULARow.PESO_IMPUTABLE = Format(Decimal.Parse(oTIQUES_BASCULARow.PESO_IMPUTABLE) * signo_comprobante, "#,###,##0.00####")
            Next

        End If

    End Sub

    Private Sub AgregarTodosToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgregarTodosToolStripButton.Click

        ' Tickets are always attached to the line selected in dgITEMS, so a line must be selected.
        If dgITEMS.CurrentRow Is Nothing Then
            oMessageBox.MostrarError("Seleccione el renglón de factura.", "Rectificar imputacion de remitos.", "", Nothing)
            Exit Sub
        End If

        Dim RENGLON As Short = dgITEMS.CurrentRow.Cells(dgcRenglon.Name).Value

        ' Uses the form's default instance. It is disposed at the end, so the next click gets a
        ' fresh one.
        Dim frm As frmMovimientos_compras_facturas_imputacion_tiques_bascula_seleccion = frmMovimientos_compras_facturas_imputacion_tiques_bascula_seleccion

        frm.PARAMETRO_REGISTRO = PARAMETRO_REGISTRO
        ' The selection form receives the invoice, the line's item code and the invoice's supplier
        ' number.
        frm.PARAMETRO_CODIGO_MATERIA_PRIMA = dgITEMS.CurrentRow.Cells(dgcCodigo.Index).Value.ToString

        frm.PARAMETRO_NUMERO_PROVEEDOR = oCOMPRAS_FACTURAS.SELECT_NUMERO_PROVEEDOR(PARAMETRO_REGISTRO)
        frm.ShowDialog()

        If Not frm.CANCELADO Then

            Dim dsCOMPRAS_FACTURAS As New DataSetCOMPRAS_FACTURAS

            ' Adds up only the tickets checked in the selection form's own dataset.
            Dim PESO_FACTURAR As Decimal = 0
            For Each oTIQUES_BASCULARow As DataSetMovimientos_compras_tiques_bascula.TIQUES_BASCULARow In frm.dsMovimientos_compras_tiques_bascula.TIQUES_BASCULA
                If oTIQUES_BASCULARow.CHECKED Then
                    PESO_FACTURAR = PESO_FACTURAR + Decimal.Parse(oTIQUES_BASCULARow.PESO_IMPUTABLE)
                End If
            Next
            ' The limit is read fresh from the database, unsigned, not taken from the grid.
            ' Example: with 1000 invoiced, 0 annulled and 300 remitted, checked tickets of 400 and
            ' 250 (650) pass, but adding 100 more (750) is rejected and nothing is written.
            If PESO_FACTURAR > oCOMPRAS_FACTURAS_ITEMS.SELECT_CANTIDAD(PARAMETRO_REGISTRO, RENGLON) - oCOMPRAS_FACTURAS_ITEMS.SELECT_CANTIDAD_ANULADO(PARAMETRO_REGISTRO, RENGLON) - oCOMPRAS_FACTURAS_ITEMS.SELECT_CANTIDAD_REMITIDO(PARAMETRO_REGISTRO, RENGLON) Then
                oMessageBox.MostrarError("El peso total sumado supera la cantidad imputable.", "MOVIMIENTOS > COMPROBANTES DE COMPRA > IMPUTACION DE TIQUES DE BASCULA", "", Nothing)
                Exit Sub
            End If

            'graba DETALLE imputaciones
            For Each oTIQUES_BASCULARow As DataSetMovimientos_compras_tiques_bascula.TIQUES_BASCULARow In frm.dsMovimientos_compras_tiques_bascula.TIQUES_BASCULA
                If oTIQUES_BASCULARow.CHECKED Then

                    Dim oCOMPRAS_FACTURAS_TIQUES_BASCULARow As DataSetCOMPRAS_FACTURAS.COMPRAS_FACTURAS_TIQUES_BASCULARow = dsCOMPRAS_FACTURAS.COMPRAS_FACTURAS_TIQUES_BASCULA.NewCOMPRAS_FACTURAS_TIQUES_BASCULARow

                    oCOMPRAS_FACTURAS_TIQUES_BASCULARow.RENGLON = RENGLON
                    oCOMPRAS_FACTURAS_TIQUES_BASCULARow.REGISTRO_TIQUE_BASCULA = oTIQUES_BASCULARow.REGISTRO
                    ' Only the weight is recorded for each ticket. The amount is stored as 0.
                    oCOMPRAS_FACTURAS_TIQUES_BASCULARow.IMPORTE = 0
                    oCOMPRAS_FACTURAS_TIQUES_BASCULARow.PESO = Decimal.Parse(oTIQUES_BASCULARow.PESO_IMPUTABLE)

                    dsCOMPRAS_FACTURAS.COMPRAS_FACTURAS_TIQUES_BASCULA.AddCOMPRAS_FACTURAS_TIQUES_BASCULARow(oCOMPRAS_FACTURAS_TIQUES_BASCULARow)

                End If
            Next

            Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()
                ' The insert runs in a transaction. If INSERT throws, Commit is never reached, and
                ' disposing the connection rolls the open transaction back.
                Dim lTransaction As SqlClient.SqlTransaction = cn.BeginTransaction
                Call oCOMPRAS_FACTURAS_TIQUES_BASCULA.INSERT(lTransaction, PARAMETRO_REGISTRO, dsCOMPRAS_FACTURAS)
                lTransaction.Commit()

            End Using

            ' The edited line is removed and accepted here, so it can be replaced by a freshly
            ' read copy with updated remitted and imputable amounts.
            dgITEMS.Rows.Remove(dgITEMS.CurrentRow)
            dsMovimientos_compras_tiques_bascula.ITEMS.AcceptChanges()

            ' Reuses SQL_ITEMS as a subquery, so the refreshed line is computed exactly as in
            ' Load.
            Using da2 As New SqlClient.SqlDataAdapter("SELECT * FROM (" & SQL_ITEMS & ") AS SQL_ITEMS WHERE RENGLON = @RENGLON", CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                da2.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                da2.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                da2.SelectCommand.Parameters.AddWithValue("@RENGLON", RENGLON)
                Dim dt As New DataTable
                da2.Fill(dt)
                ' The database values are unsigned, so the same sign as in Load is applied before
                ' the row is imported.
                For Each sCOLUMNA As String In New String() {"CANTIDAD", "CANTIDAD_REMITIDO", "CANTIDAD_ANULADO", "CANTIDAD_IMPUTABLE"}
                    dt.Rows(0)(sCOLUMNA) = CDec(dt.Rows(0)(sCOLUMNA)) * signo_comprobante
                Next
                ' ImportRow appends the row at the end of ITEMS. The Find below locates it again
                ' by RENGLON and makes it current.
                dsMovimientos_compras_tiques_bascula.ITEMS.ImportRow(dt.Rows(0))
            End Using

            bsITEMS.Position = bsITEMS.Find("RENGLON", RENGLON)

            MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

        ' Disposing also runs when the user cancelled, so no state survives to the next selection.
        frm.Dispose()
        frm = Nothing

    End Sub

    Private Sub BorrarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BorrarToolStripButton.Click

        ' Only the ticket grid is checked. RENGLON is read from the current line, so the link
        ' deleted is the one between that line and the selected ticket.
        If dgTIQUES_BASCULA.CurrentRow Is Nothing Then
            oMessageBox.MostrarError("Seleccione el renglón de factura.", "Rectificar imputacion de remitos.", "", Nothing)
            Exit Sub
        End If

        Dim RENGLON As Short = dgITEMS.CurrentRow.Cells(dgcRenglon.Name).Value
        Dim REGISTRO As Integer = dgTIQUES_BASCULA.CurrentRow.Cells(dgc2Registro.Index).Value
        If oMessageBox.MostrarPregunta("Está seguro que desea borrar el registro ?", "MOVIMIENTOS > COMPROBANTES DE COMPRA > IMPUTACION DE TIQUES DE BASCULA > Borrar", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then Exit Sub

        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            cn.Open()
            Dim lTransaction As SqlClient.SqlTransaction = cn.BeginTransaction
            ' The link is identified by invoice, line and ticket registro together.
            Call oCOMPRAS_FACTURAS_TIQUES_BASCULA.DELETE(lTransaction, PARAMETRO_REGISTRO, RENGLON, REGISTRO)
            lTransaction.Commit()

        End Using

        dgTIQUES_BASCULA.Rows.Remove(dgTIQUES_BASCULA.CurrentRow)
        ' AcceptChanges on the whole dataset makes the removal final in memory, so nothing is left
        ' pending.
        dsMovimientos_compras_tiques_bascula.AcceptChanges()

        ' The line's imputable quantity changes after a deletion, so the line is re-read the same
        ' way as after an insert.
        dgITEMS.Rows.Remove(dgITEMS.CurrentRow)
        dsMovimientos_compras_tiques_bascula.ITEMS.AcceptChanges()

        Using da2 As New SqlClient.SqlDataAdapter("SELECT * FROM (" & SQL_ITEMS & ") AS SQL_ITEMS WHERE RENGLON = @RENGLON", CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            da2.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            da2.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
            da2.SelectCommand.Parameters.AddWithValue("@RENGLON", RENGLON)
            Dim dt As New DataTable
            da2.Fill(dt)
            For Each sCOLUMNA As String In New String() {"CANTIDAD", "CANTIDAD_REMITIDO", "CANTIDAD_ANULADO", "CANTIDAD_IMPUTABLE"}
                dt.Rows(0)(sCOLUMNA) = CDec(dt.Rows(0)(sCOLUMNA)) * signo_comprobante
            Next
            dsMovimientos_compras_tiques_bascula.ITEMS.ImportRow(dt.Rows(0))
        End Using

        ' Brings the refreshed line back into view as the current row.
        bsITEMS.Position = bsITEMS.Find("RENGLON", RENGLON)

        MessageBox.Show("El registro ha sido borrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    Private Sub ModificarToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ModificarToolStripButton1.Click

        If dgTIQUES_BASCULA.CurrentRow Is Nothing Then
            oMessageBox.MostrarError("Seleccione el renglón de factura.", "Rectificar imputacion de remitos.", "", Nothing)
            Exit Sub
        End If

        Dim RENGLON As Short = dgITEMS.CurrentRow.Cells(dgcRenglon.Name).Value
        Dim REGISTRO As Integer = dgTIQUES_BASCULA.CurrentRow.Cells(dgc2Registro.Index).Value

        ' No parameters are passed. The new weight is read back from the form's txtCantidad after
        ' it closes.
        Dim frmModificar As frmMovimientos_compras_facturas_imputacion_tiques_bascula_modificar = frmMovimientos_compras_facturas_imputacion_tiques_bascula_modificar

        frmModificar.ShowDialog()

        If Not frmModificar.cancelado Then

            Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                Dim lTransaction As SqlClient.SqlTransaction

                cn.Open()
                lTransaction = cn.BeginTransaction

                ' The new weight is parsed from the text box and stored as typed, without the
                ' voucher sign. Text that is not a number makes Decimal.Parse throw before Commit.
                Call oCOMPRAS_FACTURAS_TIQUES_BASCULA.UPDATE_PESO(lTransaction, PARAMETRO_REGISTRO, RENGLON, REGISTRO, Decimal.Parse(frmModificar.txtCantidad.Text))

                lTransaction.Commit()
            End Using

            ' The weight change alters the line's totals, so the line is replaced with a freshly
            ' read copy.
            dgITEMS.Rows.Remove(dgITEMS.CurrentRow)
            dsMovimientos_compras_tiques_bascula.ITEMS.AcceptChanges()

            Using da2 As New SqlClient.SqlDataAdapter("SELECT * FROM (" & SQL_ITEMS & ") AS SQL_ITEMS WHERE RENGLON = @RENGLON", CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                da2.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                da2.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                da2.SelectCommand.Parameters.AddWithValue("@RENGLON", RENGLON)
                Dim dt As New DataTable
                da2.Fill(dt)
                For Each sCOLUMNA As String In New String() {"CANTIDAD", "CANTIDAD_REMITIDO", "CANTIDAD_ANULADO", "CANTIDAD_IMPUTABLE"}
                    dt.Rows(0)(sCOLUMNA) = CDec(dt.Rows(0)(sCOLUMNA)) * signo_comprobante
                Next
                dsMovimientos_compras_tiques_bascula.ITEMS.ImportRow(dt.Rows(0))
            End Using

            bsITEMS.Position = bsITEMS.Find("RENGLON", RENGLON)
            ' Selects the edited ticket again by its registro, once the ticket list for the
            ' reselected line is shown.
            bsTIQUES_BASCULA.Position = bsTIQUES_BASCULA.Find("REGISTRO", REGISTRO)

            MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

        ' The default instance is disposed whether or not the edit was saved, so the next edit
        ' starts with a new form.
        frmModificar.Dispose()
        frmModificar = Nothing

    End Sub
End Class
