' Lets the user assign an accounting account code to each document type in six areas (sales,
' purchases, receipts, payment orders, purchase vouchers and taxes) and save those assignments.
' The constructor reads each area's type catalog from the database. It adds the account code
' already stored for each type and that account's description, then binds the result to a grid
' through a BindingSource sorted by type. Users type a code or pick one with F3, and cell
' validation refreshes the description beside it. Each area's save button checks every non-empty
' code against the account table, and only if all of them exist does it write every row back as an
' insert or update keyed by type.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla

''' <summary>
''' All grid data lives in ds, filled once in the constructor; the shown code never reloads it, so
''' after a save the grids keep showing the values the user edited.
''' </summary>
Public Class frmArchivosImputacionesContables

    ''' <summary>
    ''' Typed dataset with one table per area; each row holds TIPO, the type description, the
    ''' assigned code, the account description and comments. The save handlers loop over these
    ''' tables directly, not over the grids.
    ''' </summary>
    Dim ds As New DataSetArchivos_imputaciones_contables

    ''' <summary>
    ''' One BindingSource per table sits between ds and its grid. Each save handler calls its
    ''' EndEdit so that a pending row edit reaches the table before the rows are read, and uses its
    ''' Find to move the grid to a failing row.
    ''' </summary>
    Dim bsVentas As New BindingSource
    Dim bsCompras As New BindingSource
    Dim bsRecibos As New BindingSource
    Dim bsOrdenesPago As New BindingSource
    Dim bsValesCompra As New BindingSource
    Dim bsImpuestos As New BindingSource

    ''' <summary>
    ''' Builds all six tables over one open connection, running one command per catalog table in a
    ''' fixed order. Any database or conversion error here propagates out of New, so the form is
    ''' never created.
    ''' </summary>
    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

        Using oSQLConnection As SqlConnection = New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oSQLConnection.Open()

            ' Each catalog row becomes one grid row. The stored code comes from a separate lookup
            ' per type, so a type with no stored assignment still appears, holding whatever
            ' SELECT_CODIGO returns for it.
            Using oSQLCommand As New SqlCommand("SELECT * FROM TIPOS_IMPUTACION_CONTABLE_VENTAS", oSQLConnection)
                Dim reader As SqlDataReader = oSQLCommand.ExecuteReader
                While reader.Read()
                    Dim drNewRow As DataSetArchivos_imputaciones_contables.VENTASRow = ds.VENTAS.NewVENTASRow
                    ' CByte throws an OverflowException for a TIPO outside 0 to 255 and an
                    ' InvalidCastException for DBNull, which aborts construction of the whole
                    ' form.
                    drNewRow.TIPO = CByte(reader("TIPO"))
                    drNewRow.DESCRIPCION_TIPO = reader("DESCRIPCION").ToString
                    drNewRow.CODIGO_IMPUTACION = oTABLA_IMPUTACIONES_CONTABLES_VENTAS.SELECT_CODIGO(CByte(reader("TIPO")))
                    ' The description is derived from the code assigned just above, so these two
                    ' assignments must stay in this order. For example, type 1 with stored code
                    ' "4300" gets the description of account "4300".
                    drNewRow.DESCRIPCION_IMPUTACION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(drNewRow.CODIGO_IMPUTACION)
                    ' DBNull.ToString yields an empty string, so a null comment arrives in the
                    ' typed row as "" rather than as null.
                    drNewRow.COMENTARIOS = reader("COMENTARIOS").ToString

                    ds.VENTAS.AddVENTASRow(drNewRow)

                End While
                ' The reader must be closed before the next command runs on this connection,
                ' because a SqlConnection without multiple active result sets allows only one open
                ' reader at a time.
                reader.Close()
                bsVentas.DataSource = ds.VENTAS
                ' Sorting by TIPO fixes the grid order regardless of the order the query returns.
                ' It also makes the index returned by Find in the save handler match the row the
                ' grid shows.
                bsVentas.Sort = "TIPO"
                ' This is set before DataSource so the grid keeps only its designer columns
                ' instead of adding one column per table field.
                dgVentas.AutoGenerateColumns = False
                dgVentas.DataSource = bsVentas
            End Using

            ' Same steps as the sales block, reading the purchase types and their stored codes.
            Using oSQLCommand As New SqlCommand("SELECT * FROM TIPOS_IMPUTACION_CONTABLE_COMPRAS", oSQLConnection)
                Dim reader As SqlDataReader = oSQLCommand.ExecuteReader
                While reader.Read()
                    Dim drNewRow As DataSetArchivos_imputaciones_contables.COMPRASRow = ds.COMPRAS.NewCOMPRASRow
                    drNewRow.TIPO = CByte(reader("TIPO"))
                    drNewRow.DESCRIPCION_TIPO = reader("DESCRIPCION").ToString
                    drNewRow.CODIGO_IMPUTACION = oTABLA_IMPUTACIONES_CONTABLES_COMPRAS.SELECT_CODIGO(CByte(reader("TIPO")))
                    drNewRow.DESCRIPCION_IMPUTACION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(drNewRow.CODIGO_IMPUTACION)
                    drNewRow.COMENTARIOS = reader("COMENTARIOS").ToString

                    ds.COMPRAS.AddCOMPRASRow(drNewRow)

                End While
                reader.Close()
                bsCompras.DataSource = ds.COMPRAS
                bsCompras.Sort = "TIPO"
                dgCompras.AutoGenerateColumns = False
                dgCompras.DataSource = bsCompras
            End Using

            Using oSQLCommand As New SqlCommand("SELECT * FROM TIPOS_IMPUTACION_CONTABLE_RECIBOS", oSQLConnection)
                Dim reader As SqlDataReader = oSQLCommand.ExecuteReader
                While reader.Read()
                    Dim drNewRow As DataSetArchivos_imputaciones_contables.RECIBOSRow = ds.RECIBOS.NewRECIBOSRow
                    drNewRow.TIPO = CByte(reader("TIPO"))
                    drNewRow.DESCRIPCION_TIPO = reader("DESCRIPCION").ToString
                    ' Receipts take their stored code through CODIGO rather than SELECT_CODIGO;
                    ' the rest of the block follows the same pattern.
                    drNewRow.CODIGO_IMPUTACION = oTABLA_IMPUTACIONES_CONTABLES_RECIBOS.CODIGO(CByte(reader("TIPO")))
                    drNewRow.DESCRIPCION_IMPUTACION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(drNewRow.CODIGO_IMPUTACION)
                    drNewRow.COMENTARIOS = reader("COMENTARIOS").ToString

                    ds.RECIBOS.AddRECIBOSRow(drNewRow)

                End While
                reader.Close()
                bsRecibos.DataSource = ds.RECIBOS
                bsRecibos.Sort = "TIPO"
                dgRecibos.AutoGenerateColumns = False
                dgRecibos.DataSource = bsRecibos
            End Using

            ' Same steps for payment orders, filling ORDENES_PAGO.
            Using oSQLCommand As New SqlCommand("SELECT * FROM TIPOS_IMPUTACION_CONTABLE_ORDENES_PAGO", oSQLConnection)
                Dim reader As SqlDataReader = oSQLCommand.ExecuteReader
                While reader.Read()
                    Dim drNewRow As DataSetArchivos_imputaciones_contables.ORDENES_PAGORow = ds.ORDENES_PAGO.NewORDENES_PAGORow
                    drNewRow.TIPO = CByte(reader("TIPO"))
                    drNewRow.DESCRIPCION_TIPO = reader("DESCRIPCION").ToString
                    drNewRow.CODIGO_IMPUTACION = oTABLA_IMPUTACIONES_CONTABLES_ORDENES_PAGO.SELECT_CODIGO(CByte(reader("TIPO")))
                    drNewRow.DESCRIPCION_IMPUTACION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(drNewRow.CODIGO_IMPUTACION)
                    drNewRow.COMENTARIOS = reader("COMENTARIOS").ToString

                    ds.ORDENES_PAGO.AddORDENES_PAGORow(drNewRow)

                End While
                reader.Close()
                bsOrdenesPago.DataSource = ds.ORDENES_PAGO
                bsOrdenesPago.Sort = "TIPO"
                dgOrdenes_pago.AutoGenerateColumns = False
                dgOrdenes_pago.DataSource = bsOrdenesPago
            End Using

            ' Same steps for purchase vouchers; the catalog table is read into the VALES_COMPRAS
            ' table of ds.
            Using oSQLCommand As New SqlCommand("SELECT * FROM TIPOS_IMPUTACION_CONTABLE_VALES_COMPRA", oSQLConnection)
                Dim reader As SqlDataReader = oSQLCommand.ExecuteReader
                While reader.Read()
                    Dim drNewRow As DataSetArchivos_imputaciones_contables.VALES_COMPRASRow = ds.VALES_COMPRAS.NewVALES_COMPRASRow
                    drNewRow.TIPO = CByte(reader("TIPO"))
                    drNewRow.DESCRIPCION_TIPO = reader("DESCRIPCION").ToString
                    drNewRow.CODIGO_IMPUTACION = oTABLA_IMPUTACIONES_CONTABLES_VALES_COMPRA.SELECT_CODIGO(CByte(reader("TIPO")))
                    drNewRow.DESCRIPCION_IMPUTACION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(drNewRow.CODIGO_IMPUTACION)
                    drNewRow.COMENTARIOS = reader("COMENTARIOS").ToString

                    ds.VALES_COMPRAS.AddVALES_COMPRASRow(drNewRow)

                End While
                reader.Close()
                bsValesCompra.DataSource = ds.VALES_COMPRAS
                bsValesCompra.Sort = "TIPO"
                dgValesCompra.AutoGenerateColumns = False
                dgValesCompra.DataSource = bsValesCompra
            End Using

            ' Same steps for taxes, the last of the six tables.
            Using oSQLCommand As New SqlCommand("SELECT * FROM TIPOS_IMPUTACION_CONTABLE_IMPUESTOS", oSQLConnection)
                Dim reader As SqlDataReader = oSQLCommand.ExecuteReader
                While reader.Read()
                    Dim drNewRow As DataSetArchivos_imputaciones_contables.IMPUESTOSRow = ds.IMPUESTOS.NewIMPUESTOSRow
                    drNewRow.TIPO = CByte(reader("TIPO"))
                    drNewRow.DESCRIPCION_TIPO = reader("DESCRIPCION").ToString
                    drNewRow.CODIGO_IMPUTACION = oTABLA_IMPUTACIONES_CONTABLES_IMPUESTOS.SELECT_CODIGO(CByte(reader("TIPO")))
                    drNewRow.DESCRIPCION_IMPUTACION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(drNewRow.CODIGO_IMPUTACION)
                    drNewRow.COMENTARIOS = reader("COMENTARIOS").ToString

                    ds.IMPUESTOS.AddIMPUESTOSRow(drNewRow)

                End While
                reader.Close()
                bsImpuestos.DataSource = ds.IMPUESTOS
                bsImpuestos.Sort = "TIPO"
                dgImpuestos.AutoGenerateColumns = False
                dgImpuestos.DataSource = bsImpuestos
            End Using

        End Using

    End Sub

    ''' <summary>
    ''' Escape closes the form through the same path as the exit button.
    ''' </summary>
    Private Sub frmArchivosImputacionesContables_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            SalirToolStripButton1_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Placement depends on local configuration. In MDI mode the form is pinned to the top-left of
    ''' its parent and maximized only if FORMS_MAXIMIZED is set. Otherwise it gets the shared window
    ''' size and sits below the main menu form.
    ''' </summary>
    Private Sub frmArchivosImputacionesContables_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        If oConfiguracionLocal.INTERFAZ_MDI = True Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED = True Then
                WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA
            ' For example, with frmMenu at Top 50 and Left 20, this form opens at Top 160 and Left
            ' 20.
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If

    End Sub

    ''' <summary>
    ''' Only the column whose header text is exactly "CODIGO" is handled, so a changed header in the
    ''' designer would stop the lookup without any error. The typed text is copied into the code
    ''' cell and the description is looked up from it. An unknown code therefore shows whatever
    ''' SELECT_DESCRIPCION returns for it.
    ''' </summary>
    Private Sub dgVentas_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles dgVentas.CellValidating
        If dgVentas.Columns(e.ColumnIndex).HeaderText = "CODIGO" Then
            dgVentas.Rows(e.RowIndex).Cells("dgcCodigo_cuenta_ventas").Value = e.FormattedValue.ToString
            dgVentas.Rows(e.RowIndex).Cells("dgcDescripcion_imputacion_ventas").Value = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(e.FormattedValue.ToString)
        End If
        ' Leaving the cell is never blocked; a code that does not exist is reported only when the
        ' sales table is saved.
        e.Cancel = False
    End Sub

    ''' <summary>
    ''' Same handling as sales, for purchases. Cancel keeps its default of False, so the cell is
    ''' never held in edit mode.
    ''' </summary>
    Private Sub dgCompras_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles dgCompras.CellValidating
        If dgCompras.Columns(e.ColumnIndex).HeaderText = "CODIGO" Then
            dgCompras.Rows(e.RowIndex).Cells("dgcCodigo_cuenta_compra").Value = e.FormattedValue.ToString
            dgCompras.Rows(e.RowIndex).Cells("dgcDescripcion_imputacion_compras").Value = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(e.FormattedValue.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Same lookup for the tax grid, writing its own code and description cells.
    ''' </summary>
    Private Sub dgImpuestos_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles dgImpuestos.CellValidating
        If dgImpuestos.Columns(e.ColumnIndex).HeaderText = "CODIGO" Then
            dgImpuestos.Rows(e.RowIndex).Cells("dgcCodigo_cuenta_impuestos").Value = e.FormattedValue.ToString
            dgImpuestos.Rows(e.RowIndex).Cells("dgcDescripcion_imputacion_impuestos").Value = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(e.FormattedValue.ToString)
        End If
    End Sub


    ''' <summary>
    ''' Same lookup for the receipts grid.
    ''' </summary>
    Private Sub dgRecibos_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles dgRecibos.CellValidating
        If dgRecibos.Columns(e.ColumnIndex).HeaderText = "CODIGO" Then
            dgRecibos.Rows(e.RowIndex).Cells("dgcCodigo_cuenta_recibos").Value = e.FormattedValue.ToString
            dgRecibos.Rows(e.RowIndex).Cells("dgcDescripcion_imputacion_recibos").Value = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(e.FormattedValue.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Same lookup for the payment orders grid.
    ''' </summary>
    Private Sub dgOrdenes_pago_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles dgOrdenes_pago.CellValidating
        If dgOrdenes_pago.Columns(e.ColumnIndex).HeaderText = "CODIGO" Then
            dgOrdenes_pago.Rows(e.RowIndex).Cells("dgcCodigo_cuenta_ordenes_pago").Value = e.FormattedValue.ToString
            dgOrdenes_pago.Rows(e.RowIndex).Cells("dgcDescripcion_imputacion_ordenes_pago").Value = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(e.FormattedValue.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Same lookup for the purchase vouchers grid, whose description cell is
    ''' dgcCodigo_descripcion_cuenta_vales_compra.
    ''' </summary>
    Private Sub dgVales_compra_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles dgValesCompra.CellValidating
        If dgValesCompra.Columns(e.ColumnIndex).HeaderText = "CODIGO" Then
            dgValesCompra.Rows(e.RowIndex).Cells("dgcCodigo_cuenta_vales_compra").Value = e.FormattedValue.ToString
            dgValesCompra.Rows(e.RowIndex).Cells("dgcCodigo_descripcion_cuenta_vales_compra").Value = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(e.FormattedValue.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Saves the sales assignments in two phases: first it validates every row, then it writes
    ''' every row. Writing starts only if validation finds no unknown code.
    ''' </summary>
    Private Sub GrabarVentasToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles GrabarVentasToolStripButton1.Click
        ' Commits a cell still in edit mode, so its value is validated and reaches the table.
        dgVentas.EndEdit()
        ' Pushes any pending row edit into the VENTAS table, so the loops below see the last value
        ' the user typed.
        bsVentas.EndEdit()

        For Each drVentas As DataSetArchivos_imputaciones_contables.VENTASRow In ds.VENTAS
            ' Empty codes skip the existence check and go straight to the write phase. A code
            ' cleared with Delete is therefore saved as an empty assignment.
            If drVentas.IsCODIGO_IMPUTACIONNull = False AndAlso drVentas.CODIGO_IMPUTACION <> "" Then
                If oTABLA_CUENTAS_CONTABLES.EXISTE(drVentas.CODIGO_IMPUTACION) = False Then
                    ' Moves the grid to the failing row before showing the message. Rows are
                    ' checked in table order and the handler stops at the first failure. For
                    ' example, if TIPO 3 holds a code missing from the account table, the grid
                    ' selects TIPO 3 and no row of any type is written.
                    bsVentas.Position = bsVentas.Find("TIPO", drVentas.TIPO)
                    oMessageBox.MostrarError("El código de cuenta " & drVentas.CODIGO_IMPUTACION & " no existe.", "Imputaciones contables.", "", Nothing)
                    Exit Sub
                End If
            End If
        Next

        ' This point is reached only after every non-empty code has been confirmed to exist.
        Using oSQLConnection As SqlConnection = New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oSQLConnection.Open()

            For Each drVentas As DataSetArchivos_imputaciones_contables.VENTASRow In ds.VENTAS
                ' Every row is written, whether or not it changed. A type with no stored
                ' assignment is inserted, and any other type is updated with its current code.
                If oTABLA_IMPUTACIONES_CONTABLES_VENTAS.EXISTE(drVentas.TIPO) = False Then
                    ' Each row gets its own transaction, committed at once. If a later row throws,
                    ' the rows already committed stay saved and the success message is not shown.
                    Dim oSQLTransaction As SqlTransaction = oSQLConnection.BeginTransaction()
                    oTABLA_IMPUTACIONES_CONTABLES_VENTAS.INSERT(oSQLTransaction, CByte(drVentas.TIPO), drVentas.CODIGO_IMPUTACION)
                    oSQLTransaction.Commit()
                Else
                    Dim oSQLTransaction As SqlTransaction = oSQLConnection.BeginTransaction()
                    oTABLA_IMPUTACIONES_CONTABLES_VENTAS.UPDATE(oSQLTransaction, CByte(drVentas.TIPO), drVentas.CODIGO_IMPUTACION)
                    oSQLTransaction.Commit()
                End If
            Next
        End Using

        ' Shown only after every row has been committed without an exception.
        MessageBox.Show("Los cambios han sido grabados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    ''' <summary>
    ''' Same two-phase save as sales, applied to the purchase table and its stored assignments.
    ''' </summary>
    Private Sub GrabarComprasToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles GrabarComprasToolStripButton1.Click
        dgCompras.EndEdit()
        ' Commits the pending purchase row edit before the rows are checked.
        bsCompras.EndEdit()
        For Each drVentas As DataSetArchivos_imputaciones_contables.COMPRASRow In ds.COMPRAS
            If drVentas.IsCODIGO_IMPUTACIONNull = False AndAlso drVentas.CODIGO_IMPUTACION <> "" Then
                If oTABLA_CUENTAS_CONTABLES.EXISTE(drVentas.CODIGO_IMPUTACION) = False Then
                    bsCompras.Position = bsCompras.Find("TIPO", drVentas.TIPO)
                    oMessageBox.MostrarError("El código de cuenta " & drVentas.CODIGO_IMPUTACION & " no existe.", "Imputaciones contables.", "", Nothing)
                    Exit Sub
                End If
            End If
        Next

        Using oSQLConnection As SqlConnection = New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oSQLConnection.Open()

            ' Inserts or updates each purchase type with its current code, one transaction per
            ' row.
            For Each drCompras As DataSetArchivos_imputaciones_contables.COMPRASRow In ds.COMPRAS
                If oTABLA_IMPUTACIONES_CONTABLES_COMPRAS.EXISTE(drCompras.TIPO) = False Then
                    Dim oSQLTransaction As SqlTransaction = oSQLConnection.BeginTransaction()
                    oTABLA_IMPUTACIONES_CONTABLES_COMPRAS.INSERT(oSQLTransaction, CByte(drCompras.TIPO), drCompras.CODIGO_IMPUTACION)
                    oSQLTransaction.Commit()
                Else
                    Dim oSQLTransaction As SqlTransaction = oSQLConnection.BeginTransaction()
                    oTABLA_IMPUTACIONES_CONTABLES_COMPRAS.UPDATE(oSQLTransaction, CByte(drCompras.TIPO), drCompras.CODIGO_IMPUTACION)
                    oSQLTransaction.Commit()
                End If
            Next
        End Using

        MessageBox.Show("Los cambios han sido grabados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub


    ''' <summary>
    ''' Same two-phase save for receipts: first validate every non-empty code, then insert or update
    ''' every type.
    ''' </summary>
    Private Sub GrabarRecibosToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles GrabarRecibosToolStripButton.Click
        dgRecibos.EndEdit()
        bsRecibos.EndEdit()
        For Each drVentas As DataSetArchivos_imputaciones_contables.RECIBOSRow In ds.RECIBOS
            If drVentas.IsCODIGO_IMPUTACIONNull = False AndAlso drVentas.CODIGO_IMPUTACION <> "" Then
                If oTABLA_CUENTAS_CONTABLES.EXISTE(drVentas.CODIGO_IMPUTACION) = False Then
                    bsRecibos.Position = bsRecibos.Find("TIPO", drVentas.TIPO)
                    oMessageBox.MostrarError("El código de cuenta " & drVentas.CODIGO_IMPUTACION & " no existe.", "Imputaciones contables.", "", Nothing)
                    Exit Sub
                End If
            End If
        Next

        Using oSQLConnection As SqlConnection = New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oSQLConnection.Open()

            ' Receipt rows are written one transaction each, so a failure part way through leaves
            ' the earlier ones committed.
            For Each drRecibos As DataSetArchivos_imputaciones_contables.RECIBOSRow In ds.RECIBOS
                If oTABLA_IMPUTACIONES_CONTABLES_RECIBOS.EXISTE(drRecibos.TIPO) = False Then
                    Dim oSQLTransaction As SqlTransaction = oSQLConnection.BeginTransaction()
                    oTABLA_IMPUTACIONES_CONTABLES_RECIBOS.INSERT(oSQLTransaction, CByte(drRecibos.TIPO), drRecibos.CODIGO_IMPUTACION)
                    oSQLTransaction.Commit()
                Else
                    Dim oSQLTransaction As SqlTransaction = oSQLConnection.BeginTransaction()
                    oTABLA_IMPUTACIONES_CONTABLES_RECIBOS.UPDATE(oSQLTransaction, CByte(drRecibos.TIPO), drRecibos.CODIGO_IMPUTACION)
                    oSQLTransaction.Commit()
                End If
            Next
        End Using

        MessageBox.Show("Los cambios han sido grabados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    ''' <summary>
    ''' Same two-phase save for payment orders.
    ''' </summary>
    Private Sub GrabarOrdenesPagoToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles GrabarOrdenesPagoToolStripButton.Click
        dgOrdenes_pago.EndEdit()
        bsOrdenesPago.EndEdit()
        For Each drVentas As DataSetArchivos_imputaciones_contables.ORDENES_PAGORow In ds.ORDENES_PAGO
            If drVentas.IsCODIGO_IMPUTACIONNull = False AndAlso drVentas.CODIGO_IMPUTACION <> "" Then
                If oTABLA_CUENTAS_CONTABLES.EXISTE(drVentas.CODIGO_IMPUTACION) = False Then
                    bsOrdenesPago.Position = bsOrdenesPago.Find("TIPO", drVentas.TIPO)
                    oMessageBox.MostrarError("El código de cuenta " & drVentas.CODIGO_IMPUTACION & " no existe.", "Imputaciones contables.", "", Nothing)
                    Exit Sub
                End If
            End If
        Next

        Using oSQLConnection As SqlConnection = New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oSQLConnection.Open()

            ' Iterates ds.ORDENES_PAGO.Rows, which holds the same rows as the validation loop
            ' above.
            For Each drOrdenespago As DataSetArchivos_imputaciones_contables.ORDENES_PAGORow In ds.ORDENES_PAGO.Rows
                If oTABLA_IMPUTACIONES_CONTABLES_ORDENES_PAGO.EXISTE(drOrdenespago.TIPO) = False Then
                    Dim oSQLTransaction As SqlTransaction = oSQLConnection.BeginTransaction()
                    oTABLA_IMPUTACIONES_CONTABLES_ORDENES_PAGO.INSERT(oSQLTransaction, CByte(drOrdenespago.TIPO), drOrdenespago.CODIGO_IMPUTACION)
                    oSQLTransaction.Commit()
                Else
                    Dim oSQLTransaction As SqlTransaction = oSQLConnection.BeginTransaction()
                    oTABLA_IMPUTACIONES_CONTABLES_ORDENES_PAGO.UPDATE(oSQLTransaction, CByte(drOrdenespago.TIPO), drOrdenespago.CODIGO_IMPUTACION)
                    oSQLTransaction.Commit()
                End If
            Next
        End Using

        MessageBox.Show("Los cambios han sido grabados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Same two-phase save for taxes; a tax row with an unknown code selects that row and stops
    ''' before anything is written.
    ''' </summary>
    Private Sub GrabarImpuestosToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles GrabarImpuestosToolStripButton1.Click
        dgImpuestos.EndEdit()
        bsImpuestos.EndEdit()
        For Each drImpuestos As DataSetArchivos_imputaciones_contables.IMPUESTOSRow In ds.IMPUESTOS
            If drImpuestos.IsCODIGO_IMPUTACIONNull = False AndAlso drImpuestos.CODIGO_IMPUTACION <> "" Then
                If oTABLA_CUENTAS_CONTABLES.EXISTE(drImpuestos.CODIGO_IMPUTACION) = False Then
                    bsImpuestos.Position = bsImpuestos.Find("TIPO", drImpuestos.TIPO)
                    oMessageBox.MostrarError("El código de cuenta " & drImpuestos.CODIGO_IMPUTACION & " no existe.", "Imputaciones contables.", "", Nothing)
                    Exit Sub
                End If
            End If
        Next

        Using oSQLConnection As SqlConnection = New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oSQLConnection.Open()

            ' Inserts or updates each tax type with its current code.
            For Each drImpuestos As DataSetArchivos_imputaciones_contables.IMPUESTOSRow In ds.IMPUESTOS
                If oTABLA_IMPUTACIONES_CONTABLES_IMPUESTOS.EXISTE(drImpuestos.TIPO) = False Then
                    Dim oSQLTransaction As SqlTransaction = oSQLConnection.BeginTransaction()
                    oTABLA_IMPUTACIONES_CONTABLES_IMPUESTOS.INSERT(oSQLTransaction, CByte(drImpuestos.TIPO), drImpuestos.CODIGO_IMPUTACION)
                    oSQLTransaction.Commit()
                Else
                    Dim oSQLTransaction As SqlTransaction = oSQLConnection.BeginTransaction()
                    oTABLA_IMPUTACIONES_CONTABLES_IMPUESTOS.UPDATE(oSQLTransaction, CByte(drImpuestos.TIPO), drImpuestos.CODIGO_IMPUTACION)
                    oSQLTransaction.Commit()
                End If
            Next
        End Using

        MessageBox.Show("Los cambios han sido grabados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Same two-phase save for purchase vouchers.
    ''' </summary>
    Private Sub GrabarValesToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles GrabarValesToolStripButton.Click
        dgValesCompra.EndEdit()
        bsValesCompra.EndEdit()
        For Each drValesCompra As DataSetArchivos_imputaciones_contables.VALES_COMPRASRow In ds.VALES_COMPRAS
            If drValesCompra.IsCODIGO_IMPUTACIONNull = False AndAlso drValesCompra.CODIGO_IMPUTACION <> "" Then
                If oTABLA_CUENTAS_CONTABLES.EXISTE(drValesCompra.CODIGO_IMPUTACION) = False Then
                    bsValesCompra.Position = bsValesCompra.Find("TIPO", drValesCompra.TIPO)
                    oMessageBox.MostrarError("El código de cuenta " & drValesCompra.CODIGO_IMPUTACION & " no existe.", "Imputaciones contables.", "", Nothing)
                    Exit Sub
                End If
            End If
        Next

        Using oSQLConnection As SqlConnection = New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oSQLConnection.Open()

            ' Voucher rows follow the same rule: insert when the type has no stored assignment,
            ' otherwise update.
            For Each drValesCompra As DataSetArchivos_imputaciones_contables.VALES_COMPRASRow In ds.VALES_COMPRAS
                If oTABLA_IMPUTACIONES_CONTABLES_VALES_COMPRA.EXISTE(drValesCompra.TIPO) = False Then
                    Dim oSQLTransaction As SqlTransaction = oSQLConnection.BeginTransaction()
                    oTABLA_IMPUTACIONES_CONTABLES_VALES_COMPRA.INSERT(oSQLTransaction, CByte(drValesCompra.TIPO), drValesCompra.CODIGO_IMPUTACION)
                    oSQLTransaction.Commit()
                Else
                    Dim oSQLTransaction As SqlTransaction = oSQLConnection.BeginTransaction()
                    oTABLA_IMPUTACIONES_CONTABLES_VALES_COMPRA.UPDATE(oSQLTransaction, CByte(drValesCompra.TIPO), drValesCompra.CODIGO_IMPUTACION)
                    oSQLTransaction.Commit()
                End If
            Next
        End Using

        MessageBox.Show("Los cambios han sido grabados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Nothing here saves pending edits; any area not saved with its own button is left unwritten
    ''' when the form closes.
    ''' </summary>
    Private Sub SalirToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles SalirToolStripButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Does nothing when the grid has no current row. F3 opens the account search and writes the
    ''' chosen code into the code cell; an empty result means nothing was chosen and leaves the cell
    ''' as it was. Delete clears the code, which the save then writes as an empty assignment.
    ''' </summary>
    Private Sub dgCompras_KeyDown(sender As Object, e As KeyEventArgs) Handles dgCompras.KeyDown
        Dim sCodigo As String = ""

        If dgCompras.CurrentRow IsNot Nothing Then
            If e.KeyCode = Keys.F3 Then
                ' Marking the key handled stops the grid from also acting on F3.
                e.Handled = True
                sCodigo = oBuscar_cuenta_contable.Buscar()
                If sCodigo <> "" Then
                    dgCompras.CurrentRow.Cells("dgcCodigo_cuenta_compra").Value = sCodigo
                End If
            ElseIf e.KeyCode = Keys.Delete Then
                dgCompras.CurrentRow.Cells("dgcCodigo_cuenta_compra").Value = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same F3 search and Delete clearing for the tax grid's code cell.
    ''' </summary>
    Private Sub dgImpuestos_KeyDown(sender As Object, e As KeyEventArgs) Handles dgImpuestos.KeyDown
        Dim sCodigo As String = ""

        If dgImpuestos.CurrentRow IsNot Nothing Then
            If e.KeyCode = Keys.F3 Then
                ' Marks F3 handled so the tax grid does not process it as well.
                e.Handled = True
                sCodigo = oBuscar_cuenta_contable.Buscar()
                If sCodigo <> "" Then
                    dgImpuestos.CurrentRow.Cells("dgcCodigo_cuenta_impuestos").Value = sCodigo
                End If
            ElseIf e.KeyCode = Keys.Delete Then
                dgImpuestos.CurrentRow.Cells("dgcCodigo_cuenta_impuestos").Value = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same F3 search and Delete clearing for the sales grid.
    ''' </summary>
    Private Sub dgVentas_KeyDown(sender As Object, e As KeyEventArgs) Handles dgVentas.KeyDown
        Dim sCodigo As String = ""

        If dgVentas.CurrentRow IsNot Nothing Then
            If e.KeyCode = Keys.F3 Then
                e.Handled = True
                sCodigo = oBuscar_cuenta_contable.Buscar()
                If sCodigo <> "" Then
                    dgVentas.CurrentRow.Cells("dgcCodigo_cuenta_ventas").Value = sCodigo
                End If
            ElseIf e.KeyCode = Keys.Delete Then
                dgVentas.CurrentRow.Cells("dgcCodigo_cuenta_ventas").Value = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other grids, an empty search result exits the handler outright, and Delete is
    ''' tested in a separate If. A key cannot be both F3 and Delete, so the outcome matches the
    ''' other grids.
    ''' </summary>
    Private Sub dgOrdenes_pago_KeyDown(sender As Object, e As KeyEventArgs) Handles dgOrdenes_pago.KeyDown
        Dim sCodigo As String = ""

        If dgOrdenes_pago.CurrentRow IsNot Nothing Then
            If e.KeyCode = Keys.F3 Then
                e.Handled = True
                sCodigo = oBuscar_cuenta_contable.Buscar()
                If sCodigo = "" Then Exit Sub
                dgOrdenes_pago.CurrentRow.Cells("dgcCodigo_cuenta_ordenes_pago").Value = sCodigo
            End If
            If e.KeyCode = Keys.Delete Then
                dgOrdenes_pago.CurrentRow.Cells("dgcCodigo_cuenta_ordenes_pago").Value = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same F3 search and Delete clearing for the receipts grid.
    ''' </summary>
    Private Sub dgRecibos_KeyDown(sender As Object, e As KeyEventArgs) Handles dgRecibos.KeyDown
        Dim sCodigo As String = ""

        If dgRecibos.CurrentRow IsNot Nothing Then
            If e.KeyCode = Keys.F3 Then
                e.Handled = True
                sCodigo = oBuscar_cuenta_contable.Buscar()
                If sCodigo <> "" Then
                    dgRecibos.CurrentRow.Cells("dgcCodigo_cuenta_recibos").Value = sCodigo
                End If
            ElseIf e.KeyCode = Keys.Delete Then
                dgRecibos.CurrentRow.Cells("dgcCodigo_cuenta_recibos").Value = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same F3 search and Delete clearing for the purchase vouchers grid's code cell.
    ''' </summary>
    Private Sub dgValesCompra_KeyDown(sender As Object, e As KeyEventArgs) Handles dgValesCompra.KeyDown
        Dim sCodigo As String = ""

        If dgValesCompra.CurrentRow IsNot Nothing Then
            If e.KeyCode = Keys.F3 Then
                e.Handled = True
                sCodigo = oBuscar_cuenta_contable.Buscar()
                If sCodigo <> "" Then
                    dgValesCompra.CurrentRow.Cells("dgcCodigo_cuenta_vales_compra").Value = sCodigo
                End If
            ElseIf e.KeyCode = Keys.Delete Then
                dgValesCompra.CurrentRow.Cells("dgcCodigo_cuenta_vales_compra").Value = ""
            End If
        End If
    End Sub

End Class
