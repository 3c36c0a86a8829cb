' Lets the user switch stock control on or off for one item in each warehouse registered under
' mDB.REGISTRO_CUIT, and change its settings. Load lists every such warehouse in the typed table
' behind the grid and sets CHECKED where oTABLA_ITEMS_VENTA_ALMACENES.EXISTE finds a record for
' PARAMETRO_CODIGO. Each toolbar handler acts on the selected grid rows, or on the current row if
' none are selected. It first checks that every one of them is in the required state, then writes
' through a single SqlTransaction. Finally it replaces each touched grid row with a newly built
' row, so the grid shows the committed state without a reload.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_items_venta_activar_control_stock_grabar
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Key sent as the first argument of every EXISTE, SELECT_*, INSERT and DELETE call; Load reads
    ''' it, so it must be assigned before the form is shown.
    ''' </summary>
    Public PARAMETRO_CODIGO As String = ""
    ''' <summary>
    ''' Holds the rows the grid displays; no code in this form saves this dataset, and all
    ''' persistence goes through oTABLA_ITEMS_VENTA_ALMACENES calls.
    ''' </summary>
    Private ds As New DataSetArchivos_tabla_items_venta_almacenes
    Private bs As BindingSource

    Public Sub New()

        InitializeComponent()
        ' Binding through a BindingSource sorted by NUMERO makes rows that the handlers add later
        ' appear in warehouse-number order rather than at the end.
        bs = New BindingSource()
        bs.DataSource = ds.TABLA_ITEMS_VENTA_ALMACENES
        bs.Sort = "NUMERO"
        dg.AutoGenerateColumns = False
        dg.DataSource = bs
    End Sub
    Private Sub frmArchivos_stock_items_stock_grabar_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Using oCon As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oCon.Open()

            ' Only warehouses whose REGISTRO_CUIT matches the current one are listed.
            Dim SQL As String = "SELECT TABLA_ALMACENES.* FROM TABLA_ALMACENES WHERE REGISTRO_CUIT = @REGISTRO_CUIT"
            Using da As New SqlClient.SqlDataAdapter(SQL, oCon)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@CODIGO", Me.PARAMETRO_CODIGO)

                Dim oTabla As New DataTable
                da.Fill(oTabla)
                ' One grid row per warehouse; CShort throws OverflowException if a NUMERO falls
                ' outside the Int16 range.
                For Each oRow As DataRow In oTabla.Rows
                    Dim oNewRowTabla_items_venta_almacenes As DataSetArchivos_tabla_items_venta_almacenes.TABLA_ITEMS_VENTA_ALMACENESRow
                    oNewRowTabla_items_venta_almacenes = ds.TABLA_ITEMS_VENTA_ALMACENES.NewTABLA_ITEMS_VENTA_ALMACENESRow

                    oNewRowTabla_items_venta_almacenes.NUMERO = CShort(oRow("NUMERO"))
                    oNewRowTabla_items_venta_almacenes.DESCRIPCION = oRow("DESCRIPCION").ToString

                    ' When a record exists for this key and warehouse, its four settings are
                    ' copied in and CHECKED is set; otherwise only NUMERO and DESCRIPCION are
                    ' filled.
                    If oTABLA_ITEMS_VENTA_ALMACENES.EXISTE(Me.PARAMETRO_CODIGO, CShort(oRow("NUMERO"))) Then
                        oNewRowTabla_items_venta_almacenes.STOCK_MINIMO = oTABLA_ITEMS_VENTA_ALMACENES.SELECT_STOCK_MINIMO(PARAMETRO_CODIGO, CShort(oRow("NUMERO")))
                        oNewRowTabla_items_venta_almacenes.STOCK_MAXIMO = oTABLA_ITEMS_VENTA_ALMACENES.SELECT_STOCK_MAXIMO(PARAMETRO_CODIGO, CShort(oRow("NUMERO")))
                        oNewRowTabla_items_venta_almacenes.FECHA_INICIO = oTABLA_ITEMS_VENTA_ALMACENES.SELECT_FECHA_INICIO(PARAMETRO_CODIGO, CShort(oRow("NUMERO")))
                        oNewRowTabla_items_venta_almacenes.FECHA_INVENTARIO = oTABLA_ITEMS_VENTA_ALMACENES.SELECT_FECHA_INVENTARIO(PARAMETRO_CODIGO, CShort(oRow("NUMERO")))
                        oNewRowTabla_items_venta_almacenes.CHECKED = True
                    Else
                        oNewRowTabla_items_venta_almacenes.CHECKED = False
                    End If

                    ds.TABLA_ITEMS_VENTA_ALMACENES.AddTABLA_ITEMS_VENTA_ALMACENESRow(oNewRowTabla_items_venta_almacenes)
                Next

                Dim bs As New BindingSource()
                bs.DataSource = ds.TABLA_ITEMS_VENTA_ALMACENES
                bs.Sort = "NUMERO"
                dg.AutoGenerateColumns = False
                dg.DataSource = bs

            End Using

        End Using
    End Sub

    ''' <summary>
    ''' Activation: every selected warehouse must lack a record; the shared dialog then collects
    ''' minimum, maximum and start date, and one INSERT per warehouse runs inside a single
    ''' transaction.
    ''' </summary>
    Private Sub ActivarControlStockToolStripButton1_Click(sender As Object, e As EventArgs) Handles ActivarControlStockToolStripButton1.Click

        If dg.CurrentRow Is Nothing Then
            Return
        End If

        ' Falls back to the current row, so a click with nothing highlighted still acts on one
        ' warehouse.
        If dg.SelectedRows.Count = 0 Then
            dg.CurrentRow.Selected = True
        End If

        ' Checks every row before any write: a single already-active warehouse in a
        ' multi-selection aborts the whole action, so nothing is inserted.
        For Each oRow As DataGridViewRow In dg.SelectedRows
            Dim intNumero As Int16 = CShort(oRow.Cells("dgcNumero").Value)
            If oTABLA_ITEMS_VENTA_ALMACENES.EXISTE(PARAMETRO_CODIGO, intNumero) Then
                oMessageBox.MostrarError("El control de stock ya está activado en este almacén.", "ARCHIVOS > ITEMS DE VENTA > Desactivar control de stock.", "", Nothing)
                Return
            End If
        Next

        ' The dialog opens with both stock boxes showing "0"; dtParam_INVENTARIO keeps Date's
        ' default value and is passed to INSERT as the inventory date.
        Dim decParam_MINIMO As Decimal = 0
        Dim decParam_MAXIMO As Decimal = 0
        Dim dtParam_INVENTARIO As Date = Nothing

        ' Uses the VB default instance of the dialog; after the Dispose below, the next reference
        ' creates a new instance, so each click starts with a new form.
        With frmArchivos_items_venta_almacenes_grabar_grabar
            .txtStock_minimo.Text = decParam_MINIMO.ToString
            .txtStock_maximo.Text = decParam_MAXIMO.ToString
            .ShowDialog()

            If Not .CANCELADO Then
                ' Date.Parse throws FormatException on text it cannot read, and here that happens
                ' before any connection is opened.
                Dim dtINICIO As Date = Date.Parse(.txtFecha_inicio.Text)
                Using oCon As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    oCon.Open()
                    ' All inserts share this transaction; if one throws, Commit is never reached,
                    ' and disposing the connection at End Using rolls the pending work back, so no
                    ' warehouse is partly activated.
                    Dim tr As SqlClient.SqlTransaction = oCon.BeginTransaction
                    For Each oRow As DataGridViewRow In dg.SelectedRows
                        Dim intNumero As Int16 = CShort(oRow.Cells("dgcNumero").Value)
                        oTABLA_ITEMS_VENTA_ALMACENES.INSERT(tr, PARAMETRO_CODIGO, intNumero, Decimal.Parse(.txtStock_minimo.Text), Decimal.Parse(.txtStock_maximo.Text), Date.Parse(.txtFecha_inicio.Text), dtParam_INVENTARIO)
                    Next
                    ' Grid edits run only after the commit, so the screen never shows rows the
                    ' database did not accept.
                    tr.Commit()

                    ' The upper bound is evaluated once, before removals shrink SelectedRows, and
                    ' each pass takes and removes the first selected row; with 3 rows selected,
                    ' passes i=0,1,2 each remove SelectedRows(0) until none remain.
                    For i As Integer = 0 To dg.SelectedRows.Count - 1
                        Dim intNumero As Int16 = CShort(dg.SelectedRows(0).Cells("dgcNumero").Value)
                        dg.Rows.Remove(dg.SelectedRows(0))

                        ' The replacement row is rebuilt from the dialog's values and
                        ' SELECT_DESCRIPCION rather than by re-reading the stored record.
                        Dim oNewRowTabla_items_venta_almacenes As DataSetArchivos_tabla_items_venta_almacenes.TABLA_ITEMS_VENTA_ALMACENESRow
                        oNewRowTabla_items_venta_almacenes = ds.TABLA_ITEMS_VENTA_ALMACENES.NewTABLA_ITEMS_VENTA_ALMACENESRow
                        oNewRowTabla_items_venta_almacenes.NUMERO = intNumero
                        oNewRowTabla_items_venta_almacenes.DESCRIPCION = oTABLA_ALMACENES.SELECT_DESCRIPCION(intNumero)
                        oNewRowTabla_items_venta_almacenes.STOCK_MINIMO = Decimal.Parse(.txtStock_minimo.Text)
                        oNewRowTabla_items_venta_almacenes.STOCK_MAXIMO = Decimal.Parse(.txtStock_maximo.Text)
                        oNewRowTabla_items_venta_almacenes.FECHA_INICIO = Date.Parse(.txtFecha_inicio.Text)
                        ' dtParam_INVENTARIO is still Date's default here, so the comparison is
                        ' False and FECHA_INVENTARIO receives DBNull.
                        If dtParam_INVENTARIO <> Nothing Then
                            oNewRowTabla_items_venta_almacenes.FECHA_INVENTARIO = dtParam_INVENTARIO
                        Else
                            oNewRowTabla_items_venta_almacenes.FECHA_INVENTARIO = DBNull.Value
                        End If
                        oNewRowTabla_items_venta_almacenes.CHECKED = True
                        ds.TABLA_ITEMS_VENTA_ALMACENES.AddTABLA_ITEMS_VENTA_ALMACENESRow(oNewRowTabla_items_venta_almacenes)
                    Next
                    ' Marks the removals and additions as unchanged, so the table holds no pending
                    ' edits afterwards.
                    ds.TABLA_ITEMS_VENTA_ALMACENES.AcceptChanges()
                End Using
            End If

            ' Runs whether or not the dialog was cancelled.
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Deactivation: every selected warehouse must have a record; after a Yes answer, each record
    ''' is deleted in one transaction and its grid line is rebuilt with only NUMERO and DESCRIPCION.
    ''' </summary>
    Private Sub DesactivarToolStripButton1_Click(sender As Object, e As EventArgs) Handles DesactivarToolStripButton1.Click

        If dg.CurrentRow Is Nothing Then
            Return
        End If

        If dg.SelectedRows.Count = 0 Then
            dg.CurrentRow.Selected = True
        End If

        ' Mirrors the activation check: one inactive warehouse in the selection stops the action
        ' before the confirmation prompt appears.
        For Each oRow As DataGridViewRow In dg.SelectedRows
            Dim intNumero As Int16 = CShort(oRow.Cells("dgcNumero").Value)
            If Not oTABLA_ITEMS_VENTA_ALMACENES.EXISTE(PARAMETRO_CODIGO, intNumero) Then
                oMessageBox.MostrarError("El control de stock no está activado en este almacén.", "ARCHIVOS > ITEMS DE VENTA > Desactivar control de stock.", "", Nothing)
                Return
            End If
        Next

        ' Button2 (No) is the default button, so pressing Enter cancels.
        If MessageBox.Show("Desea desactivar el control de stock en este almacén ?.", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then
            Return
        End If

        ' Same all-or-nothing pattern as activation: the deletes are committed together or not at
        ' all.
        Using oCon As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oCon.Open()
            Dim tr As SqlClient.SqlTransaction = oCon.BeginTransaction
            For Each oRow As DataGridViewRow In dg.SelectedRows
                Dim intNumero As Int16 = CShort(oRow.Cells("dgcNumero").Value)
                oTABLA_ITEMS_VENTA_ALMACENES.DELETE(tr, PARAMETRO_CODIGO, intNumero)
            Next
            tr.Commit()

            ' Runs from 1 To Count instead of 0 To Count-1; the number of passes is the same, and
            ' each pass removes the first selected row.
            For i As Integer = 1 To dg.SelectedRows.Count
                Dim intNumero As Int16 = CShort(dg.SelectedRows(0).Cells("dgcNumero").Value)
                dg.Rows.Remove(dg.SelectedRows(0))

                ' The rebuilt line sets only NUMERO and DESCRIPCION, leaving the stock fields and
                ' CHECKED unassigned.
                Dim oNewRowTabla_items_venta_almacenes As DataSetArchivos_tabla_items_venta_almacenes.TABLA_ITEMS_VENTA_ALMACENESRow
                oNewRowTabla_items_venta_almacenes = ds.TABLA_ITEMS_VENTA_ALMACENES.NewTABLA_ITEMS_VENTA_ALMACENESRow
                oNewRowTabla_items_venta_almacenes.NUMERO = intNumero
                oNewRowTabla_items_venta_almacenes.DESCRIPCION = oTABLA_ALMACENES.SELECT_DESCRIPCION(intNumero)
                ds.TABLA_ITEMS_VENTA_ALMACENES.AddTABLA_ITEMS_VENTA_ALMACENESRow(oNewRowTabla_items_venta_almacenes)
            Next
            ds.TABLA_ITEMS_VENTA_ALMACENES.AcceptChanges()
        End Using
    End Sub

    ''' <summary>
    ''' Changes the settings of warehouses that already have stock control: each record is deleted
    ''' and re-inserted with the dialog's values inside one transaction, so if anything fails the
    ''' old values stay.
    ''' </summary>
    Private Sub ModificarToolStripButton1_Click(sender As Object, e As EventArgs) Handles ModificarToolStripButton1.Click
        If dg.CurrentRow Is Nothing Then
            Return
        End If

        If dg.SelectedRows.Count = 0 Then
            dg.CurrentRow.Selected = True
        End If

        ' Requires every selected warehouse to be active already; otherwise nothing is changed.
        For Each oRow As DataGridViewRow In dg.SelectedRows
            Dim intNumero As Int16 = CShort(oRow.Cells("dgcNumero").Value)
            If Not oTABLA_ITEMS_VENTA_ALMACENES.EXISTE(PARAMETRO_CODIGO, intNumero) Then
                oMessageBox.MostrarError("El control de no está activado en este almacén.", "ARCHIVOS > ITEMS DE VENTA > Desactivar control de stock.", "", Nothing)
                Return
            End If
        Next

        Dim decParam_MINIMO As Decimal = 0
        Dim decParam_MAXIMO As Decimal = 0
        Dim dtParam_INICIO As Date = Date.Now
        Dim dtParam_INVENTARIO As Date = Nothing

        With frmArchivos_items_venta_almacenes_grabar_grabar
            .txtStock_minimo.Text = decParam_MINIMO.ToString
            .txtStock_maximo.Text = decParam_MAXIMO.ToString
            .ShowDialog()

            If Not .CANCELADO Then
                Using oCon As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    oCon.Open()
                    Dim tr As SqlClient.SqlTransaction = oCon.BeginTransaction
                    For Each oRow As DataGridViewRow In dg.SelectedRows
                        Dim intNumero As Int16 = CShort(oRow.Cells("dgcNumero").Value)
                        ' The record is replaced through delete-then-insert rather than updated;
                        ' both steps share the transaction, so a failed INSERT also undoes its
                        ' DELETE.
                        oTABLA_ITEMS_VENTA_ALMACENES.DELETE(tr, PARAMETRO_CODIGO, intNumero)
                        oTABLA_ITEMS_VENTA_ALMACENES.INSERT(tr, PARAMETRO_CODIGO, intNumero, Decimal.Parse(.txtStock_minimo.Text), Decimal.Parse(.txtStock_maximo.Text), Date.Parse(.txtFecha_inicio.Text), dtParam_INVENTARIO)
                    Next
                    tr.Commit()

                    ' Same removal pattern as activation: the bound is fixed at the starting
                    ' selection count, and SelectedRows(0) is taken on each pass.
                    For i As Integer = 0 To dg.SelectedRows.Count - 1
                        Dim intNumero As Int16 = CShort(dg.SelectedRows(0).Cells("dgcNumero").Value)
                        dg.Rows.Remove(dg.SelectedRows(0))

                        Dim oNewRowTabla_items_venta_almacenes As DataSetArchivos_tabla_items_venta_almacenes.TABLA_ITEMS_VENTA_ALMACENESRow
                        oNewRowTabla_items_venta_almacenes = ds.TABLA_ITEMS_VENTA_ALMACENES.NewTABLA_ITEMS_VENTA_ALMACENESRow
                        oNewRowTabla_items_venta_almacenes.NUMERO = intNumero
                        oNewRowTabla_items_venta_almacenes.DESCRIPCION = oTABLA_ALMACENES.SELECT_DESCRIPCION(intNumero)
                        oNewRowTabla_items_venta_almacenes.STOCK_MINIMO = Decimal.Parse(.txtStock_minimo.Text)
                        oNewRowTabla_items_venta_almacenes.STOCK_MAXIMO = Decimal.Parse(.txtStock_maximo.Text)
                        oNewRowTabla_items_venta_almacenes.FECHA_INICIO = Date.Parse(.txtFecha_inicio.Text)
                        If dtParam_INVENTARIO <> Nothing Then
                            oNewRowTabla_items_venta_almacenes.FECHA_INVENTARIO = dtParam_INVENTARIO
                        Else
                            oNewRowTabla_items_venta_almacenes.FECHA_INVENTARIO = DBNull.Value
                        End If
                        oNewRowTabla_items_venta_almacenes.CHECKED = True
                        ds.TABLA_ITEMS_VENTA_ALMACENES.AddTABLA_ITEMS_VENTA_ALMACENESRow(oNewRowTabla_items_venta_almacenes)
                    Next
                    ds.TABLA_ITEMS_VENTA_ALMACENES.AcceptChanges()
                End Using
            End If

            .Dispose()
        End With
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click

    End Sub
End Class
