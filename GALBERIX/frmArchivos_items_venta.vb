' Maintains the sale items of the current company (REGISTRO_CUIT) in a grid, with prices from one
' price list and figures tied to a store and, optionally, a supplier. All of these feed the shared
' query from oTABLA_ITEMS_VENTA_PRECIOS.get_SQL. The grid is bound to bsITEMS, which wraps
' dtITEMS. Load fills dtITEMS and makes CODIGO its primary key, and later steps rely on that key:
' the new-item handler and RefrescarFila fetch a single row by code and import it, and
' BindingSource.Find turns that code into a grid position. Command handlers check permission
' through oSeguridad, refuse master-data edits on a local branch database and open a modal form.
' Afterwards they reload one row, reload the whole table from the stored SQL, or empty it when the
' price list or store changes, and TOTALIZA is called after row changes to keep the status-bar
' count current.
Imports Fenix_Datos_GT
Imports Fenix_Seguridad_SQLServer_GT
Imports Fenix_Mensajes_Pantalla
Imports ZenlaNix

Public Class frmArchivos_items_venta
    ''' <summary>
    ''' Holds the rows shown in the grid; after Load its primary key is CODIGO, so importing a code
    ''' that is already present is rejected, which is why RefrescarFila removes the old row first.
    ''' </summary>
    Private dtITEMS As New DataTable
    ''' <summary>
    ''' Sits between dtITEMS and dg so that the DESCRIPCION sort and the text filter from txtBuscar
    ''' apply without touching the table, and so Find can turn a code into a grid position.
    ''' </summary>
    Private bsITEMS As New BindingSource
    Private LISTA_PRECIOS As Integer = 1
    ''' <summary>
    ''' Store number passed to get_SQL and used when adding stock-control records; with
    ''' Int16.MinValue the store label in the status bar is left untouched.
    ''' </summary>
    Private NUMERO_ALMACEN As Int16
    ''' <summary>
    ''' Last full query used to fill dtITEMS, set by Load or by a search; the activate and
    ''' deactivate handlers re-run it as stored, so they reproduce whichever of those lists is on
    ''' screen.
    ''' </summary>
    Private SQL As String

    ''' <summary>
    ''' Supplier passed to get_SQL; Integer.MinValue means no supplier has been chosen, and adding a
    ''' supplier code is refused until one is set.
    ''' </summary>
    Private NUMERO_PROVEEDOR As Integer = Integer.MinValue

    ''' <summary>
    ''' Applies the settings that don't depend on data: audit columns for supervisors, the optional
    ''' yerba menu, the default store and the price formatting.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        ' Creation date, modification date and user columns are shown only to members of the
        ' SUPERVISORES group and hidden from everyone else.
        If oSEGURIDAD_USUARIOS_GRUPOS.EXISTE(mDB.USUARIO, "SUPERVISORES") Then
            dgcF_alta.Visible = True
            dgcF_modi.Visible = True
            dgcUsuario.Visible = True
        Else
            dgcF_alta.Visible = False
            dgcF_modi.Visible = False
            dgcUsuario.Visible = False
        End If


        'Oculto el item del menú 'Producción de yerba' según el parámetro obtenido desde el HARDLOCK
        If mHARDKeyGT.OPCOINAL_YERBA_MATE() = False Then
            ProduccionYerbaToolStripMenuItem.Visible = False
            ProduccionYerbaToolStripSeparator9.Visible = False
        End If

        ' The store starts from the local company configuration; AlmacenToolStripMenuItem_Click
        ' can change it later.
        NUMERO_ALMACEN = oConfiguracionLocalEmpresa.NUMERO_ALMACEN

        ' Both price columns take the program-wide price format so they read the same as prices
        ' shown elsewhere.
        dg.Columns(dgcPrecio_final.Name).DefaultCellStyle.Format = mVariablesGlobales.FORMATO_PRECIO
        dg.Columns(dgcPrecio_final_cf.Name).DefaultCellStyle.Format = mVariablesGlobales.FORMATO_PRECIO
    End Sub

    ''' <summary>
    ''' Places the window, loads the active items for the current price list and store, binds them
    ''' to the grid and fills the status bar with the list, store and row count.
    ''' </summary>
    Private Sub frmArchivos_items_venta_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' In MDI mode the form goes to the top-left corner and may be maximised; otherwise it gets
        ' the fixed window size and sits 110 pixels below the main menu's top edge, aligned with
        ' its left edge.
        If oConfiguracionLocal.INTERFAZ_MDI = True Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED = True Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = mCONSTANTES._HEIGHT_VENTANA
            Me.Width = mCONSTANTES._WIDTH_VENTANA

            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If

        ' Integer.MinValue is passed to CADENA_CONEXION_SQLSERVER here, as in every connection
        ' this form opens.
        Using oCon As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oCon.Open()

            ' Unlike the single-row queries further down, this one adds ACTIVO = 1, so the first
            ' list holds only active items; the string is kept in SQL so later reloads can repeat
            ' it.
            SQL = oTABLA_ITEMS_VENTA_PRECIOS.get_SQL(NUMERO_ALMACEN, NUMERO_PROVEEDOR) & " WHERE TABLA_ITEMS_VENTA.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_ITEMS_VENTA.ACTIVO = 1 AND TABLA_LISTAS_PRECIOS.CODIGO = @CODIGO_LISTA_PRECIOS"


            Using oDtA As New SqlClient.SqlDataAdapter(SQL, oCon)
                oDtA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                oDtA.SelectCommand.Parameters.AddWithValue("@CODIGO_LISTA_PRECIOS", LISTA_PRECIOS)

                ' Fill adds rows to the existing table; on first load the table is empty, so the
                ' grid shows exactly the query result.
                oDtA.Fill(dtITEMS)

                ' CODIGO becomes the key only after the first Fill, and from then on imports and
                ' Find calls match rows by code.
                dtITEMS.PrimaryKey = New DataColumn() {dtITEMS.Columns("CODIGO")}

                bsITEMS.DataSource = dtITEMS
                ' The sort lives on the binding source, so new or re-imported rows fall into
                ' description order without any manual sorting.
                bsITEMS.Sort = "DESCRIPCION"

                ' The columns are designed by hand and looked up by name (dgcCodigo,
                ' dgcPrecio_final and others), so generated columns are turned off before binding.
                dg.AutoGenerateColumns = False
                dg.DataSource = bsITEMS
            End Using
        End Using

        ListaPreciosToolStripStatusLabel2.Text = LISTA_PRECIOS & " - " & oTABLA_LISTAS_PRECIOS.SELECT_DESCRIPCION(LISTA_PRECIOS)

        ' Only a real store number gets a description; with Int16.MinValue the label keeps its
        ' design-time text.
        If NUMERO_ALMACEN <> Int16.MinValue Then
            NumeroAlmacenToolStripStatusLabel3.Text = NUMERO_ALMACEN & " - " & oTABLA_ALMACENES.SELECT_DESCRIPCION(NUMERO_ALMACEN)
        End If

        TOTALIZA()
    End Sub

    ''' <summary>
    ''' F3 runs the search and F11 adds a supplier code for the current item, both through the same
    ''' handlers as their menu items.
    ''' </summary>
    Private Sub frmArchivos_items_venta_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F3 Then
            BuscarToolStripButton_Click(sender, e)
        ElseIf e.KeyCode = Keys.F11 Then
            NuevoCodigoToolStripMenuItem2_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Creates a new item through the editor dialog, then appends only that item to the grid
    ''' instead of reloading everything.
    ''' </summary>
    Private Sub NuevoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuevoToolStripButton.Click
        ' A non-zero local number marks a branch database, where item master data cannot be
        ' created.
        If oGT_META_DATOS.SELECT_NUMERO_LOCAL <> 0 Then
            oMessageBox.MostrarError("No puede realizar la operación escogida en una base de datos de local.", "PUNTOS DE VENTA > ARCHIVOS > ITEMS DE VENTA", "", Nothing)
            Exit Sub
        End If


        ' The remaining steps run only when the user may add items under GESTION > ARCHIVOS >
        ' ITEMS DE VENTA; otherwise the handler simply ends.
        If oSeguridad.AGREGAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "ITEMS DE VENTA") = True Then
            ' An item needs an activity, so with no activity defined the editor is not opened at
            ' all.
            If oTABLA_ACTIVIDADES.SELECT_COUNT = 0 Then
                oMessageBox.MostrarError("Debe dar de alta al menos una actividad.", "ARCHIVOS > VENTAS > ITEMS DE VENTA > Nuevo", "", Nothing)
                Exit Sub
            End If

            ' Uses the form's default instance; disposing it at the end means the next call gets a
            ' fresh instance with empty fields.
            Dim f As frmArchivos_items_venta_grabar = frmArchivos_items_venta_grabar
            f.ShowDialog()

            If f.CANCELADO = False Then
                Using oCon As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    oCon.Open()

                    ' This query has no ACTIVO filter, so the new item is shown even if it was
                    ' saved as inactive.
                    Dim SQL As String = oTABLA_ITEMS_VENTA_PRECIOS.get_SQL(NUMERO_ALMACEN, NUMERO_PROVEEDOR) & " WHERE TABLA_ITEMS_VENTA.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_LISTAS_PRECIOS.CODIGO = @CODIGO_LISTA_PRECIOS AND TABLA_ITEMS_VENTA.CODIGO = @CODIGO"

                    Using oDtA As New SqlClient.SqlDataAdapter(SQL, oCon)
                        oDtA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        oDtA.SelectCommand.Parameters.AddWithValue("@CODIGO_LISTA_PRECIOS", LISTA_PRECIOS)
                        ' The code typed in the editor identifies the saved item, and the query
                        ' must return a row because Rows(0) is read without a check.
                        oDtA.SelectCommand.Parameters.AddWithValue("@CODIGO", f.txtCodigo.Text)

                        Dim dtITEMS_EXTRA As New DataTable

                        oDtA.Fill(dtITEMS_EXTRA)

                        ' ImportRow copies the row into dtITEMS, and the CODIGO key rejects it if
                        ' that code is already listed.
                        dtITEMS.ImportRow(dtITEMS_EXTRA.Rows(0))
                        ' Find returns the new row's index in the sorted view, which moves the
                        ' grid cursor onto it.
                        bsITEMS.Position = bsITEMS.Find("CODIGO", f.txtCodigo.Text)

                    End Using
                End Using

                TOTALIZA()
            End If

            f.Dispose()
            f = Nothing

        End If
    End Sub

    ''' <summary>
    ''' Edits the current item in the editor dialog and, when it is saved, reloads only that row so
    ''' the grid shows the stored values.
    ''' </summary>
    Private Sub ModificarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarToolStripButton.Click
        If oGT_META_DATOS.SELECT_NUMERO_LOCAL <> 0 Then
            oMessageBox.MostrarError("No puede realizar la operación escogida en una base de datos de local.", "PUNTOS DE VENTA > ARCHIVOS > ITEMS DE VENTA", "", Nothing)
            Exit Sub
        End If

        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "ITEMS DE VENTA") = True Then

            If dg.CurrentRow Is Nothing Then
                MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If


            ' The code is read before the dialog opens, while the current row is known to exist.
            Dim codigoSELECCIONADO As String = dg.CurrentRow.Cells(dgcCodigo.Name).Value.ToString()


            Dim f As frmArchivos_items_venta_grabar = frmArchivos_items_venta_grabar
            f.PARAMETRO_CODIGO = codigoSELECCIONADO
            f.ShowDialog()

            If f.CANCELADO = False Then
                ' RefrescarFila swaps the current grid row for a fresh copy from the database, and
                ' the sort puts it back in place.
                RefrescarFila()
            End If

            f.Dispose()
        End If
    End Sub


    ''' <summary>
    ''' Deletes each selected item after checking that no sale, queued sale, draft sale or purchase
    ''' line refers to its code; the first item found to be referenced stops the whole run.
    ''' </summary>
    Private Sub BorrarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BorrarToolStripButton.Click
        If oGT_META_DATOS.SELECT_NUMERO_LOCAL <> 0 Then
            oMessageBox.MostrarError("No puede realizar la operación escogida en una base de datos de local.", "PUNTOS DE VENTA > ARCHIVOS > ITEMS DE VENTA", "", Nothing)
            Exit Sub
        End If

        If oSeguridad.BORRAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "ITEMS DE VENTA") = True Then
            ' With nothing selected, the current row gets selected, so the count in the
            ' confirmation and the loop below are never zero.
            If dg.SelectedRows.Count = 0 Then
                If IsNothing(dg.CurrentRow) = True Then
                    oMessageBox.MostrarError("No seleccionó el registro.", "ARCHIVOS > ITEMS DE VENTA > Borrar", "", Nothing)
                    Exit Sub
                Else
                    dg.CurrentRow.Selected = True
                End If
            End If


            ' The default button is No, so pressing Enter cancels the deletion.
            If MessageBox.Show("Ha seleccionado Borrar " & dg.SelectedRows.Count.ToString & " registros. " & vbCrLf & "Está seguro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub

            Me.Cursor = Cursors.WaitCursor
            Me.Refresh()

            ' The loop bound is fixed at the start, and each pass works on SelectedRows(0) and
            ' then removes that row, so the next pass reaches the next selected row; with 3
            ' selected rows it runs 3 times on three different codes.
            For x = 0 To dg.SelectedRows.Count - 1
                ' Each item gets its own connection and transaction, so items deleted before a
                ' check fails stay deleted and are already gone from the grid.
                Using oCon As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    oCon.Open()


                    ' ExecuteScalar returns the count as an object, which becomes an Integer on
                    ' assignment; any count above zero blocks the item.
                    Using oCmd As New SqlClient.SqlCommand("SELECT COUNT(*) FROM VENTAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT And CODIGO = @CODIGO", oCon)
                        oCmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        oCmd.Parameters.AddWithValue("@CODIGO", dg.SelectedRows(0).Cells(dgcCodigo.Name).Value.ToString)
                        Dim RESULT As Integer = oCmd.ExecuteScalar
                        If RESULT > 0 Then
                            oMessageBox.MostrarError("No se puede borrar el registro porque hay registros en Comprobantes de venta que referencian el código.", "ARCHIVOS > ITEMS DE VENTA > Borrar", "", Nothing)
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End If
                    End Using

                    Using oCmd As New SqlClient.SqlCommand("SELECT COUNT(*) FROM COLA_VENTAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", oCon)
                        oCmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        oCmd.Parameters.AddWithValue("@CODIGO", dg.SelectedRows(0).Cells(dgcCodigo.Name).Value.ToString)
                        Dim RESULT As Integer = oCmd.ExecuteScalar
                        If RESULT > 0 Then
                            oMessageBox.MostrarError("No se puede borrar el registro porque hay registros en la cola de comprobantes de venta que referencian el código.", "ARCHIVOS > ITEMS DE VENTA > Borrar", "", Nothing)
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End If
                    End Using

                    Using oCmd As New SqlClient.SqlCommand("SELECT COUNT(*) FROM BORRADOR_VENTAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", oCon)
                        oCmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        oCmd.Parameters.AddWithValue("@CODIGO", dg.SelectedRows(0).Cells(dgcCodigo.Name).Value.ToString)
                        Dim RESULT As Integer = oCmd.ExecuteScalar
                        If RESULT > 0 Then
                            oMessageBox.MostrarError("No se puede borrar el registro porque hay registros en comprobantes borrador que referencian el código.", "ARCHIVOS > ITEMS DE VENTA > Borrar", "", Nothing)
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End If
                    End Using

                    ' Purchase lines are counted only where TIPO_CONCEPTO = 1, so purchase lines
                    ' of other concept types do not block the deletion.
                    Using oCmd As New SqlClient.SqlCommand("SELECT COUNT(*) FROM COMPRAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND TIPO_CONCEPTO = 1 AND CODIGO = @CODIGO", oCon)
                        oCmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        oCmd.Parameters.AddWithValue("@CODIGO", dg.SelectedRows(0).Cells(dgcCodigo.Name).Value.ToString)
                        Dim RESULT As Integer = oCmd.ExecuteScalar
                        If RESULT > 0 Then
                            oMessageBox.MostrarError("No se puede borrar el registro porque hay registros en Comprobantes de compra que referencian el código.", "ARCHIVOS > ITEMS DE VENTA > Borrar", "", Nothing)
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End If
                    End Using

                    ' The transaction covers only the delete call, which receives it so that
                    ' oTABLA_ITEMS_VENTA.DELETE runs inside it.
                    Dim TRANS As SqlClient.SqlTransaction = oCon.BeginTransaction

                    oTABLA_ITEMS_VENTA.DELETE(TRANS, dg.SelectedRows(0).Cells(dgcCodigo.Name).Value.ToString)

                    TRANS.Commit()


                    ' Removing the grid row takes it out of view and moves the next selected row
                    ' into position 0 for the following pass.
                    dg.Rows.Remove(dg.SelectedRows(0))

                End Using
            Next

            Me.Cursor = Cursors.Default


            ' TOTALIZA runs only when the loop finishes; an early exit leaves the old count in the
            ' status bar.
            TOTALIZA()

            MessageBox.Show("El registro se ha borrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Opens the search dialog preset to active items and replaces the grid contents with the items
    ''' that match its condition for the current price list.
    ''' </summary>
    Private Sub BuscarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuscarToolStripButton.Click
        Dim f As frmBuscar_items_venta_con_precio1 = frmBuscar_items_venta_con_precio1
        f.chkActivos.Checked = True
        f.chkInactivos.Checked = False
        f.ShowDialog()

        If f.CANCELADO = False Then
            ' Emptying the box fires txtBuscar_TextChanged, which turns the filter into a pattern
            ' that matches any text, so an old filter cannot hide the new result.
            txtBuscar.Text = ""

            dtITEMS.Rows.Clear()

            Using oCon As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' The dialog's SQL_WHERE is appended after the company and price-list conditions,
                ' and the whole string is stored in SQL so later activate and deactivate reloads
                ' repeat this search.
                SQL = oTABLA_ITEMS_VENTA_PRECIOS.get_SQL(NUMERO_ALMACEN, NUMERO_PROVEEDOR) & " WHERE TABLA_ITEMS_VENTA.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_LISTAS_PRECIOS.CODIGO = @CODIGO_LISTA_PRECIOS AND " & f.SQL_WHERE

                ' The connection is not opened here; the data adapter opens and closes it around
                ' Fill.
                Using oDtA As New SqlClient.SqlDataAdapter(SQL, oCon)
                    oDtA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    oDtA.SelectCommand.Parameters.AddWithValue("@CODIGO_LISTA_PRECIOS", LISTA_PRECIOS)

                    ' The rows were cleared above, so the table ends up holding only the search
                    ' result.
                    oDtA.Fill(dtITEMS)

                    TOTALIZA()
                End Using
            End Using
        End If

        f.Dispose()
        f = Nothing
    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        cmdSalir_Click(sender, e)
    End Sub


    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Counts the rows the grid displays, which reflect the text filter rather than everything in
    ''' dtITEMS; for example, 120 loaded rows filtered down to 7 show "REGISTROS: 7".
    ''' </summary>
    Private Sub TOTALIZA()
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg.Rows.Count
    End Sub

    ''' <summary>
    ''' Opens the per-producer price form for the current item, unless that item is liquidated by
    ''' supplier invoice, which cannot go with a purchase liquidation.
    ''' </summary>
    Private Sub PrecioPorProductorToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles YerbaPrecioPuestaEnPlantaToolStripMenuItem.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "ITEMS DE VENTA") = True Then
            If dg.CurrentRow Is Nothing Then
                oMessageBox.MostrarError("Seleccione un registro.", "ARCHIVOS > MATERIA PRIMA", "", Nothing)
                Exit Sub
            End If

            Dim CODIGO As String = dg.CurrentRow.Cells(dgcCodigo.Name).Value.ToString

            If oTABLA_ITEMS_VENTA.SELECT_TIPO_LIQUIDACION(CODIGO) = TiposLiquidacionMateriaPrimaENUM._FACTURA_PROVEEDOR Then
                oMessageBox.MostrarError("El tipo de liquidación de la materia prima se estableció a 'Factura de proveedor' no es compatible con la liquidación de compra.", "ARCHIVOS > ITEMS > Precio por productor.", "", Nothing)
                Exit Sub
            End If

            Dim f As frmArchivos_compras_materia_prima_proveedores = frmArchivos_compras_materia_prima_proveedores
            f.PARAMETRO_CODIGO_MATERIA_PRIMA = CODIGO
            f.ShowDialog()

            f.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Opens the harvest-cost-per-crew-contractor form for the current item, and only when that
    ''' item keeps a current account for crew contractors.
    ''' </summary>
    Private Sub CostoPorCuadrilleroToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles YerbaCostoPorCuadrilleroToolStripMenuItem.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "ITEMS DE VENTA") = True Then
            If dg.CurrentRow Is Nothing Then
                MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim CODIGO As String = dg.CurrentRow.Cells(dgcCodigo.Name).Value.ToString

            If oTABLA_ITEMS_VENTA.SELECT_MANTENER_CTACTE_CUADRILLERO(CODIGO) = False Then
                oMessageBox.MostrarError("La materia prima no admite cuenta corriente de cuadrilleros.", "ARCHIVOS > MATERIA PRIMA", "El costo de cosecha se indica para la materia prima que admite cuenta corriente de cuadrilleros.", Nothing)
                Exit Sub
            End If

            Dim f As frmArchivos_compras_materia_prima_cuadrilleros = frmArchivos_compras_materia_prima_cuadrilleros
            f.PARAMETRO_CODIGO_MATERIA_PRIMA = CODIGO
            f.ShowDialog()

            f.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Opens the price maintenance form for the current price list; a list must be set.
    ''' </summary>
    Private Sub ActualizaciónPorProgramaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActualizaciónPorProgramaToolStripMenuItem.Click
        If LISTA_PRECIOS = Integer.MinValue Then
            oMessageBox.MostrarError("Lista de precios no establecida.", "ARCHIVOS > ITEMS DE VENTA", "El costo de cosecha se indica para la materia prima que admite cuenta corriente de cuadrilleros.", Nothing)
            Exit Sub
        End If


        Dim f As frmArchivos_listas_precios_precios = frmArchivos_listas_precios_precios
        f.PARAMETRO_CODIGO_LISTA_PRECIOS = LISTA_PRECIOS
        f.ShowDialog()

        f.Dispose()

    End Sub

    ''' <summary>
    ''' Imports prices from the program's own spreadsheet layout into the current list; this is
    ''' allowed only on the central database and with a price list set.
    ''' </summary>
    Private Sub ImportarPlanillaExcelPropiaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportarPlanillaExcelPropiaToolStripMenuItem.Click
        If oGT_META_DATOS.SELECT_NUMERO_LOCAL <> 0 Then
            oMessageBox.MostrarError("Operación no admitida en una base de datos local.", "ARCHIVOS > ITEMS VENTA > Importar desde planilla Excel.", "Realice la opración en la base de datos central y luego actualice las tables en forma local.", Nothing)
            Exit Sub
        End If

        If LISTA_PRECIOS = Integer.MinValue Then
            oMessageBox.MostrarError("Lista de precios no establecida.", "ARCHIVOS > ITEMS DE VENTA", "El costo de cosecha se indica para la materia prima que admite cuenta corriente de cuadrilleros.", Nothing)
            Exit Sub
        End If


        Dim f As frmArchivos_listas_precios_importar_excel = frmArchivos_listas_precios_importar_excel
        f.PARAMETRO_CODIGO_LISTA_PRECIOS = LISTA_PRECIOS
        f.ShowDialog()

        f.Dispose()
    End Sub

    ''' <summary>
    ''' Gives a generated in-house barcode to each selected item whose barcode type is internal and
    ''' whose barcode is still empty; every other selected item is counted as ignored and
    ''' deselected.
    ''' </summary>
    Private Sub GenerarCódigoBarrasPropioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GenerarCódigoBarrasPropioToolStripMenuItem.Click
        Dim CODIGO_BARRAS As String
        Dim TIPO_CODIGO_BARRA_INTERNO As mTiposGeneral.TiposCodigoBarraENUM
        Dim TRANS As SqlClient.SqlTransaction


        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "ITEMS DE VENTA") = True Then
            If dg.SelectedRows.Count = 0 Then
                If dg.CurrentRow Is Nothing Then
                    oMessageBox.MostrarError("Seleccione los registros antes de ejecutar este comando.", "ARCHIVOS > ITEMS DE VENTA > Generar código de barras propio.", "", Nothing)
                    Exit Sub
                Else
                    dg.CurrentRow.Selected = True
                End If
            End If

            If MessageBox.Show("Se va a realizar la actualización de los Items de venta seleccionados con el código de barras propio. " & _
                               "Si el producto ya tiene un código de barras asignado el registro será ignorado y no será actualizado." & _
                               vbCrLf & vbCrLf & "Continúa?", _
                               "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub


            Using oCn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                oCn.Open()

                ' All barcode updates share one transaction, committed once after the loop.
                TRANS = oCn.BeginTransaction
                Dim registros_actualizados As Int32 = 0, registros_ignorados As Int32 = 0

                For Each ROW As DataGridViewRow In dg.SelectedRows
                    TIPO_CODIGO_BARRA_INTERNO = oTABLA_ITEMS_VENTA.SELECT_TIPO_CODIGO_BARRAS(ROW.Cells(dgcCodigo.Name).Value.ToString)
                    ' For example, of 5 selected items, 3 internal ones without a barcode, 1
                    ' internal one with a barcode and 1 of another type give 3 updated and 2
                    ' ignored.
                    If TIPO_CODIGO_BARRA_INTERNO = mTiposGeneral.TiposCodigoBarraENUM._INTERNO Then
                        If oTABLA_ITEMS_VENTA.SELECT_CODIGO_BARRAS(ROW.Cells(dgcCodigo.Name).Value.ToString) = "" Then
                            Dim CODIGO As String = ROW.Cells(dgcCodigo.Name).Value.ToString
                            ' GenerarCodigoBarrasPropio builds the barcode from the item code.
                            CODIGO_BARRAS = GenerarCodigoBarrasPropio(CODIGO)
                            oTABLA_ITEMS_VENTA.UPDATE_CODIGO_BARRAS(TRANS, CODIGO, CODIGO_BARRAS)
                            registros_actualizados += 1
                        Else
                            registros_ignorados += 1
                            ' Deselecting the skipped rows leaves only the updated ones selected,
                            ' as the closing message says.
                            ROW.Selected = False
                        End If
                    Else
                        registros_ignorados += 1
                        ROW.Selected = False
                    End If
                Next
                TRANS.Commit()

                ' The grid is not reloaded here, so any barcode value it shows stays as it was
                ' until the next load.
                MessageBox.Show(registros_actualizados & " registros han sido actualizados." & vbCrLf & registros_ignorados & " registros han sido ignorados." & vbCrLf & "Los registros actualizados han quedado seleccioandos.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Using

        End If
    End Sub

    ''' <summary>
    ''' Marks the selected inactive items as active in one transaction, skips and deselects those
    ''' already active, then reloads the whole table with the stored query and puts the cursor back
    ''' near where it was.
    ''' </summary>
    Private Sub ActivarToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActivarToolStripMenuItem2.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "ITEMS DE VENTA") = True Then
            If dg.SelectedRows.Count = 0 Then
                If dg.CurrentRow Is Nothing Then
                    oMessageBox.MostrarError("Seleccione los registros antes de ejecutar este comando.", "ARCHIVOS > ITEMS DE VENTA > Generar código de barras propio.", "", Nothing)
                    Exit Sub
                Else
                    dg.CurrentRow.Selected = True
                End If
            End If

            If MessageBox.Show("Se van a activar los Items de venta seleccionados. Esto hará que en el futuro se oculten para toda busqueda." & _
                               vbCrLf & vbCrLf & "Continúa?", _
                               "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub


            ' The current row index is saved because rebinding the grid moves the cursor.
            Dim ro As Integer = dg.CurrentRow.Index


            Using oCn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                oCn.Open()

                Dim TRANS As SqlClient.SqlTransaction = oCn.BeginTransaction

                Dim registros_actualizados As Int32 = 0
                Dim registros_ignorados As Int32 = 0

                For Each ROW As DataGridViewRow In dg.SelectedRows
                    ' Each item's state is read from the database rather than the grid, so the
                    ' counts reflect what is actually stored.
                    If oTABLA_ITEMS_VENTA.SELECT_ACTIVO(ROW.Cells(dgcCodigo.Name).Value.ToString) = False Then
                        oTABLA_ITEMS_VENTA.UPDATE_ACTIVO(TRANS, ROW.Cells(dgcCodigo.Name).Value.ToString, True)
                        registros_actualizados += 1

                    Else
                        registros_ignorados += 1
                        ROW.Selected = False
                    End If
                Next

                TRANS.Commit()

                ' The refill runs the stored SQL with only @REGISTRO_CUIT and
                ' @CODIGO_LISTA_PRECIOS, the same two parameters that both Load's query and the
                ' search query use.
                dtITEMS.Clear()

                Using oDtA As New SqlClient.SqlDataAdapter(SQL, oCn)
                    oDtA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    oDtA.SelectCommand.Parameters.AddWithValue("@CODIGO_LISTA_PRECIOS", LISTA_PRECIOS)

                    oDtA.Fill(dtITEMS)

                    dtITEMS.PrimaryKey = New DataColumn() {dtITEMS.Columns("CODIGO")}

                    bsITEMS.DataSource = dtITEMS
                    bsITEMS.Sort = "DESCRIPCION"

                    dg.AutoGenerateColumns = False
                    dg.DataSource = bsITEMS
                End Using


                ' Restores the old index if it is still in range, otherwise moves to the last row;
                ' with ro = 40 and 35 rows after the reload the cursor lands on row 34, and an
                ' empty grid gets no current cell.
                If ro <= dg.Rows.Count - 1 Then
                    dg.CurrentCell = dg.Rows(ro).Cells(0)
                ElseIf dg.Rows.Count > 0 Then
                    dg.CurrentCell = dg.Rows(dg.Rows.Count - 1).Cells(0)
                End If

                MessageBox.Show(registros_actualizados & " registros han sido actualizados." & vbCrLf & registros_ignorados & " registros han sido ignorados." & vbCrLf & "Los registros actualizados han quedado seleccioandos.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End Using
        End If
    End Sub

    ''' <summary>
    ''' Works like the activate command in reverse: it sets active items to inactive, skips and
    ''' deselects the rest, then reloads with the stored SQL.
    ''' </summary>
    Private Sub DesactivarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DesactivarToolStripMenuItem.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "ITEMS DE VENTA") = True Then
            If dg.SelectedRows.Count = 0 Then
                If dg.CurrentRow Is Nothing Then
                    oMessageBox.MostrarError("Seleccione los registros antes de ejecutar este comando.", "ARCHIVOS > ITEMS DE VENTA > Generar código de barras propio.", "", Nothing)
                    Exit Sub
                Else
                    dg.CurrentRow.Selected = True
                End If
            End If

            ' Taken before the confirmation so the cursor can be restored after the reload.
            Dim ro As Integer = dg.CurrentRow.Index

            If MessageBox.Show("Se van a desactivar los Items de venta seleccionados. Esto hará que en el futuro se oculten para toda busqueda." & _
                               vbCrLf & vbCrLf & "Continúa?", _
                               "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub

            Using oCn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                oCn.Open()

                Dim TRANS As SqlClient.SqlTransaction = oCn.BeginTransaction

                Dim registros_actualizados As Int32 = 0
                Dim registros_ignorados As Int32 = 0

                For Each ROW As DataGridViewRow In dg.SelectedRows
                    If oTABLA_ITEMS_VENTA.SELECT_ACTIVO(ROW.Cells(dgcCodigo.Name).Value.ToString) = True Then
                        oTABLA_ITEMS_VENTA.UPDATE_ACTIVO(TRANS, ROW.Cells(dgcCodigo.Name).Value.ToString, False)
                        registros_actualizados += 1

                    Else
                        registros_ignorados += 1
                        ROW.Selected = False
                    End If
                Next

                TRANS.Commit()

                ' When SQL holds Load's query, which filters on ACTIVO = 1, the items just
                ' deactivated drop out of the list after this reload.
                dtITEMS.Clear()

                Using oDtA As New SqlClient.SqlDataAdapter(SQL, oCn)
                    oDtA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    oDtA.SelectCommand.Parameters.AddWithValue("@CODIGO_LISTA_PRECIOS", LISTA_PRECIOS)

                    oDtA.Fill(dtITEMS)

                    dtITEMS.PrimaryKey = New DataColumn() {dtITEMS.Columns("CODIGO")}

                    bsITEMS.DataSource = dtITEMS
                    bsITEMS.Sort = "DESCRIPCION"

                    dg.AutoGenerateColumns = False
                    dg.DataSource = bsITEMS
                End Using

                If ro <= dg.Rows.Count - 1 Then
                    dg.CurrentCell = dg.Rows(ro).Cells(0)
                ElseIf dg.Rows.Count > 0 Then
                    dg.CurrentCell = dg.Rows(dg.Rows.Count - 1).Cells(0)
                End If


                MessageBox.Show(registros_actualizados & " registros han sido actualizados." & vbCrLf & registros_ignorados & " registros han sido ignorados." & vbCrLf & "Los registros actualizados han quedado seleccioandos.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Turns on stock control. With a single item it opens the per-item dialog after type checks;
    ''' with several it creates a record in the current store for each item that lacks one.
    ''' </summary>
    Private Sub ActivarControlStockToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActivarControlStockToolStripMenuItem.Click
        If dg.CurrentRow Is Nothing Then
            oMessageBox.MostrarError("Seleccione un registro.", "ARCHIVOS > ITEMS DE VENTA > Activar control de stock.", "", Nothing)
            Exit Sub
        End If

        ' With no explicit selection, the current row counts as the only selected row, which sends
        ' the flow into the single-item branch.
        If dg.SelectedRows.Count = 0 Then dg.CurrentRow.Selected = True

        If dg.SelectedRows.Count = 1 Then
            Dim CODIGO As String = dg.CurrentRow.Cells(dgcCodigo.Name).Value.ToString

            ' Only normal items qualify, and the type is read from the database for the current
            ' row's code.
            If oTABLA_ITEMS_VENTA.SELECT_TIPO_ITEM(CODIGO) <> mTiposGeneral.TiposItemsVentaENUM._NORMAL Then
                oMessageBox.MostrarError("El tipo de Item de venta es incompatible con el control de stock.", "ARCHIVOS > ITEMS DE VENTA > Activar control de stock.", "", Nothing)
                Exit Sub
            End If


            ' Bundle items are refused because their stock has to be kept through their component
            ' items.
            If oTABLA_ITEMS_VENTA.SELECT_BULTO(CODIGO) = True Then
                oMessageBox.MostrarError("Los productos tipo Bulto son incompatibles con el control de Stock. En su lugar debe establecer stock por sus elmentos.", "ARCHIVOS > ITEMS DE VENTA > Activar control de stock.", "", Nothing)
                Exit Sub
            End If


            Dim f As frmArchivos_items_venta_activar_control_stock_grabar = frmArchivos_items_venta_activar_control_stock_grabar
            f.PARAMETRO_CODIGO = CODIGO
            f.ShowDialog()
            f.Dispose()

        Else
            ' For several items the bulk dialog only confirms the run; nothing in it is read here
            ' apart from CANCELADO.
            Dim f As frmArchivos_items_venta_activar_control_stock_grabar_todos = frmArchivos_items_venta_activar_control_stock_grabar_todos
            f.ShowDialog()

            ' CANCELADO is copied before Dispose so the flag can still be used after the form is
            ' released.
            Dim CANCELADO As Boolean = f.CANCELADO
            f.Dispose()


            If CANCELADO = False Then
                Me.Cursor = Cursors.WaitCursor

                Dim REGISTROS_AGREGADOS As Integer = 0

                Using oCon As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    oCon.Open()

                    Dim TRANS As SqlClient.SqlTransaction = oCon.BeginTransaction

                    For x = 0 To dg.SelectedRows.Count - 1
                        Dim CODIGO As String = dg.SelectedRows(x).Cells(dgcCodigo.Name).Value.ToString

                        ' Existing store records are left alone; for example, 4 selected items of
                        ' which 1 already has a record in this store add 3 records.
                        If oTABLA_ITEMS_VENTA_ALMACENES.EXISTE(CODIGO, NUMERO_ALMACEN) = False Then
                            ' Each new record gets two zero values, today's date and
                            ' Date.MinValue, all inside the one transaction committed after the
                            ' loop.
                            oTABLA_ITEMS_VENTA_ALMACENES.INSERT(TRANS, CODIGO, NUMERO_ALMACEN, 0, 0, Date.Today, Date.MinValue)
                            REGISTROS_AGREGADOS += 1
                        End If
                    Next

                    TRANS.Commit()
                End Using


                Me.Cursor = Cursors.Default

                oMessageBox.MostrarInformacion("El proceso ha concluido." & vbCrLf & REGISTROS_AGREGADOS.ToString & " registros han sido actualizados.", "ARCHIVOS > ITEMS > VENTA > Activar control de stock.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the structure editor for the current item's code.
    ''' </summary>
    Private Sub DefinirEstructuraToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefinirEstructuraToolStripMenuItem.Click
        If IsNothing(dg.CurrentRow) = True Then
            oMessageBox.MostrarError("No seleccionó el registro.", "ARCHIVOS > ITEMS DE VENTA > Borrar", "", Nothing)
            Exit Sub
        End If

        Dim CODIGO As String = dg.CurrentRow.Cells(dgcCodigo.Name).Value.ToString


        Dim f As frmArchivos_items_venta_estructura = frmArchivos_items_venta_estructura
        f.PARAMETRO_CODIGO = CODIGO
        f.ShowDialog()
        f.Dispose()

    End Sub

    ''' <summary>
    ''' Lets the user pick another price list. On a valid choice the label changes and the table is
    ''' emptied, so prices from the old list never show under the new one and a new search is
    ''' needed.
    ''' </summary>
    Private Sub ListaDePreciosToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ListaDePreciosToolStripMenuItem.Click
        oBuscar_listas_precio.Buscar(LISTA_PRECIOS)
        If oBuscar_listas_precio.CODIGO <> Integer.MinValue Then
            LISTA_PRECIOS = oBuscar_listas_precio.CODIGO
            ListaPreciosToolStripStatusLabel2.Text = LISTA_PRECIOS & " - " & oTABLA_LISTAS_PRECIOS.SELECT_DESCRIPCION(LISTA_PRECIOS)
            dtITEMS.Rows.Clear()
        End If

    End Sub


    ''' <summary>
    ''' Lets the user pick another store. A result of 0 means nothing was chosen; otherwise the
    ''' label changes and the table is emptied, because the loaded rows were queried for the old
    ''' store.
    ''' </summary>
    Private Sub AlmacenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AlmacenToolStripMenuItem.Click
        oBuscar_numero_almacen.Buscar(NUMERO_ALMACEN)
        If oBuscar_numero_almacen.NUMERO <> 0 Then
            NUMERO_ALMACEN = oBuscar_numero_almacen.NUMERO
            NumeroAlmacenToolStripStatusLabel3.Text = NUMERO_ALMACEN & " - " & oTABLA_ALMACENES.SELECT_DESCRIPCION(NUMERO_ALMACEN)
            dtITEMS.Rows.Clear()
        End If
    End Sub


    ''' <summary>
    ''' Filters the bound view on TEXTO_BUSCAR so that each space-separated word must appear
    ''' somewhere in it, in any order.
    ''' </summary>
    Private Sub txtBuscar_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtBuscar.TextChanged
        ' Each space splits the text into separate LIKE terms; "ACEITE GIRASOL" becomes
        ' TEXTO_BUSCAR LIKE '%ACEITE%' AND TEXTO_BUSCAR LIKE '%GIRASOL%'.
        Dim texto As String = "TEXTO_BUSCAR LIKE '%" & txtBuscar.Text.Replace(" ", "%' AND TEXTO_BUSCAR LIKE '%") & "%'"

        ' Text that doesn't form a valid filter expression, such as text containing an apostrophe,
        ' throws; the exception is swallowed, so the previous filter and count stay in place.
        Try
            bsITEMS.Filter = texto
            TOTALIZA()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Passes each key through KeyPressed in upper-case mode, so the search text is typed in
    ''' capitals.
    ''' </summary>
    Private Sub txtBuscar_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtBuscar.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM._MAYUSCULAS)
    End Sub

    ''' <summary>
    ''' Opens the stock-by-type-and-colour form for the current item; this needs the central
    ''' database and modify permission.
    ''' </summary>
    Private Sub StockPorTipoYoColorToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles StockPorTipoYoColorToolStripMenuItem.Click
        If oGT_META_DATOS.SELECT_NUMERO_LOCAL <> 0 Then
            oMessageBox.MostrarError("No puede realizar la operación escogida en una base de datos de punto de venta.", "PUNTOS DE VENTA > ARCHIVOS > ITEMS DE VENTA", "", Nothing)
            Exit Sub
        End If


        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "ITEMS DE VENTA") = True Then
            If dg.CurrentRow Is Nothing Then
                MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim CODIGO_ITEM As String = dg.CurrentRow.Cells(dgcCodigo.Name).Value.ToString


            Dim f As frmArchivos_tabla_items_venta_tipos_item_stock = frmArchivos_tabla_items_venta_tipos_item_stock
            f.PARAMETRO_CODIGO = CODIGO_ITEM

            f.ShowDialog()
            f.Dispose()

        End If

    End Sub

    ''' <summary>
    ''' Imports a supplier's spreadsheet into the current price list; the supplier is asked for
    ''' first, and the command stops if none is returned.
    ''' </summary>
    Private Sub ImportarPlanillaExcelProveedorToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ImportarPlanillaExcelProveedorToolStripMenuItem.Click
        If oGT_META_DATOS.SELECT_NUMERO_LOCAL <> 0 Then
            oMessageBox.MostrarError("Operación no admitida en una base de datos local.", "ARCHIVOS > ITEMS VENTA > Importar desde planilla Excel.", "Realice la opración en la base de datos central y luego actualice las tables en forma local.", Nothing)
            Exit Sub
        End If

        If LISTA_PRECIOS = Integer.MinValue Then
            oMessageBox.MostrarError("Lista de precios no establecida.", "ARCHIVOS > ITEMS DE VENTA", "El costo de cosecha se indica para la materia prima que admite cuenta corriente de cuadrilleros.", Nothing)
            Exit Sub
        End If

        Dim NUMERO As Integer = oBuscar_proveedor.Buscar
        ' Comparing an Integer with Nothing tests for 0, so a search that returns 0 ends the
        ' command.
        If NUMERO = Nothing Then Exit Sub

        Dim f As frmArchivos_listas_precios_importar_excel_proveedor = frmArchivos_listas_precios_importar_excel_proveedor
        f.PARAMETRO_NUMERO_PROVEEDOR = NUMERO
        f.PARAMETRO_CODIGO_LISTA_PRECIOS = LISTA_PRECIOS
        f.ShowDialog()

        f.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the list of supplier codes for the current item; this is allowed only on the central
    ''' database.
    ''' </summary>
    Private Sub ModificarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarToolStripMenuItem.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "ITEMS DE VENTA") = True Then
            If oGT_META_DATOS.SELECT_NUMERO_LOCAL <> 0 Then
                oMessageBox.MostrarError("No puede realizar la operación escogida en una base de datos de punto de venta.", "ARCHIVOS > ITEMS > Códigos del proveedor", "", Nothing)
                Exit Sub
            End If

            If dg.CurrentRow Is Nothing Then
                oMessageBox.MostrarError("Seleccione un registro.", "ARCHIVOS > ITEMS > Códigos del proveedor", "", Nothing)
                Exit Sub
            End If


            Dim CODIGO_ITEM As String = dg.CurrentRow.Cells(dgcCodigo.Name).Value.ToString


            Dim f As frmArchivos_items_venta_codigo_del_proveedor1 = frmArchivos_items_venta_codigo_del_proveedor1
            f.PARAMETRO_CODIGO = CODIGO_ITEM

            f.ShowDialog()
            f.Dispose()

        End If
    End Sub

    ''' <summary>
    ''' Chooses the supplier whose number later queries pass to get_SQL and that the
    ''' new-supplier-code command needs; the grid is not reloaded here.
    ''' </summary>
    Private Sub EstablecerProveedorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EstablecerProveedorToolStripMenuItem.Click
        If dg.CurrentRow Is Nothing Then
            oMessageBox.MostrarError("Seleccione un registro.", "ARCHIVOS > ITEMS > Códigos del proveedor", "", Nothing)
            Exit Sub
        End If

        Dim CODIGO As String = dg.CurrentRow.Cells(dgcCodigo.Name).Value.ToString


        Dim NUMERO As Integer = oBuscar_proveedor.Buscar
        ' A result of 0 means no supplier was chosen, and the previous one stays in place.
        If NUMERO <> Nothing Then
            NUMERO_PROVEEDOR = NUMERO
            NumeroProveedorToolStripStatusLabel5.Text = NUMERO_PROVEEDOR.ToString & " - " & oTABLA_PROVEEDORES.SELECT_NOMBRE(NUMERO_PROVEEDOR)
        End If
    End Sub

    ''' <summary>
    ''' Adds the current supplier's code for the current item through a dialog. It refuses when no
    ''' supplier is set or a code already exists for that pair, and reloads the row afterwards.
    ''' </summary>
    Private Sub NuevoCodigoToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuevoCodigoToolStripMenuItem2.Click
        If dg.CurrentRow Is Nothing Then
            oMessageBox.MostrarError("Seleccione un registro.", "ARCHIVOS > ITEMS > Códigos del proveedor", "", Nothing)
            Exit Sub
        End If

        ' Integer.MinValue is the field's starting value, so this triggers until a supplier is
        ' chosen with EstablecerProveedorToolStripMenuItem_Click.
        If NUMERO_PROVEEDOR = Integer.MinValue Then
            oMessageBox.MostrarError("No ha establecido el proveedor.", "ARCHIVOS > ITEMS DE VENTA > Establecer el código por proveedor.", "", Nothing)
            Exit Sub
        End If

        Dim CODIGO As String = dg.CurrentRow.Cells(dgcCodigo.Name).Value.ToString


        If oTABLA_ITEMS_VENTA_CODIGO_PROVEEDOR.EXISTE(CODIGO, NUMERO_PROVEEDOR) = True Then
            oMessageBox.MostrarError("El código para este proveedor ya está establecido.", "ARCHIVOS > ITEMS DE VENTA > Código por proveedor", "", Nothing)
            Exit Sub
        End If

        Dim f As frmArchivos_items_venta_codigo_del_proveedor2 = frmArchivos_items_venta_codigo_del_proveedor2
        f.PARAMETRO_CODIGO = CODIGO
        f.PARAMETRO_NUMERO_PROVEEDOR = NUMERO_PROVEEDOR

        f.ShowDialog()


        ' Only a saved dialog reloads the row; a cancelled one leaves the grid as it was.
        If f.CANCELADO = False Then RefrescarFila()


        f.Dispose()
    End Sub

    ''' <summary>
    ''' Swaps the current grid row for a fresh copy from the database, under the same code or a new
    ''' one. A current row is required, and the code must exist because Rows(0) is read without a
    ''' check.
    ''' </summary>
    Private Sub RefrescarFila(Optional ByVal CODIGO_NUEVO As String = Nothing)
        ' If() returns CODIGO_NUEVO unless it is Nothing, so a call without an argument reloads
        ' the current row under its own code.
        Dim CODIGO As String = If(CODIGO_NUEVO, dg.CurrentRow.Cells(dgcCodigo.Name).Value.ToString)

        ' The old row goes first because CODIGO is the table's primary key and importing the same
        ' code again would collide with it.
        dtITEMS.Rows.Remove(CType(dg.CurrentRow.DataBoundItem, DataRowView).Row)


        Dim SQL As String = oTABLA_ITEMS_VENTA_PRECIOS.get_SQL(NUMERO_ALMACEN, NUMERO_PROVEEDOR) & " WHERE TABLA_ITEMS_VENTA.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_LISTAS_PRECIOS.CODIGO = @CODIGO_LISTA_PRECIOS AND TABLA_ITEMS_VENTA.CODIGO = @CODIGO"

        ' Passing the connection string lets the adapter open and close its own connection.
        Using oDtA As New SqlClient.SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oDtA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            oDtA.SelectCommand.Parameters.AddWithValue("@CODIGO_LISTA_PRECIOS", LISTA_PRECIOS)
            oDtA.SelectCommand.Parameters.AddWithValue("@CODIGO", CODIGO)

            Dim dtITEMS_EXTRA As New DataTable

            oDtA.Fill(dtITEMS_EXTRA)

            dtITEMS.ImportRow(dtITEMS_EXTRA.Rows(0))
            ' Find locates the row in the sorted view, so the cursor lands on it even if its
            ' description moved it to another position.
            bsITEMS.Position = bsITEMS.Find("CODIGO", CODIGO)
        End Using

    End Sub

    ''' <summary>
    ''' Runs the code-change tool on the current item and then reloads the row under whichever code
    ''' now exists.
    ''' </summary>
    Private Sub CambiarElCódigoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CambiarElCódigoToolStripMenuItem.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "ITEMS DE VENTA") = True Then
            If dg.CurrentRow Is Nothing Then
                oMessageBox.MostrarError("Seleccione los registros antes de ejecutar este comando.", "ARCHIVOS > ITEMS DE VENTA > Cambiar el código.", "", Nothing)
                Exit Sub
            End If

            Dim CODIGO As String = dg.CurrentRow.Cells(dgcCodigo.Name).Value.ToString

            ' Uses the tool's default instance, preset with the current code and an empty new
            ' code.
            With frmHerramientasCambiarCodigoItem
                .txtCodigo.Text = CODIGO
                .txtCodigo_nuevo.Text = ""
                .ShowDialog()

                ' If the old code still exists, the change did not happen and the row is reloaded
                ' as it was; otherwise it is reloaded under the new code typed in the tool, so
                ' renaming A100 to B200 reloads B200.
                If oTABLA_ITEMS_VENTA.EXISTE(CODIGO) Then RefrescarFila() Else RefrescarFila(.txtCodigo_nuevo.Text)

                .Dispose()
            End With
        End If
    End Sub
End Class
