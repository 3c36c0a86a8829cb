' A screen that lists this CUIT's electronically issued invoice queue rows and lets the user
' recover, soft-delete or undelete them. The constructor fills dtREGISTROS once and binds it
' through bsRegistros to the grid dg. Each action then reads the NUMERO_LOCAL and REGISTRO key
' pair from the selected grid rows. It re-checks the row's stored state through
' oCOLA_VENTAS_FACTURAS, writes any change in its own transaction, and then removes the grid row
' or imports it again. TOTALIZA refreshes the row count after every change, and the recovery
' itself is handed to frmHerramientas_recuperar_fe_grabar.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM
Imports Fenix_Mensajes_Pantalla

Public Class frmHerramientas_recuperar_fe


    ''' <summary>
    ''' Backing table for the grid, keyed by NUMERO_LOCAL and REGISTRO after the first fill.
    ''' Removing a grid row marks its DataRow deleted, and the later AcceptChanges calls take it out
    ''' of the table.
    ''' </summary>
    Private dtREGISTROS As New DataTable
    ''' <summary>
    ''' Sits between dtREGISTROS and dg and holds both the REGISTRO sort and the text filter built
    ''' from txtBuscar.
    ''' </summary>
    Private bsRegistros As New BindingSource

    Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        'verificar seguridad usuario
        '-----------------------------
        If oSEGURIDAD_USUARIOS_GRUPOS.EXISTE(mDB.USUARIO, "SUPERVISORES") Then
            ' The creation date, modification date and user columns are shown only to members of
            ' the SUPERVISORES group.
            dgcF_alta.Visible = True
            dgcF_modi.Visible = True
            dgcUsuario.Visible = True
        Else
            dgcF_alta.Visible = False
            dgcF_modi.Visible = False
            dgcUsuario.Visible = False
        End If

        Dim Q As String
        ' When P_NUMERO_LOCAL is 0, every non-deleted row is listed, archived or not. With any
        ' other value, for example 3, only rows still carrying FLAG_ARCHIVAR = 1 appear.
        ' Soft-deleted rows (BORRADO = 1) are never loaded here.
        Q = oCOLA_VENTAS_FACTURAS.SQL + " 
         WHERE 
         (FLAG_ARCHIVAR = 1 OR @P_NUMERO_LOCAL = 0) AND 
         COLA_VENTAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND 
         COLA_VENTAS_FACTURAS.TIPO_FORMA_EMISION = @TIPO_FORMA_EMISION AND 
         BORRADO = 0 
         ORDER BY  
         COLA_VENTAS_FACTURAS.FECHA,  
         COLA_VENTAS_FACTURAS.NUMERO1,  
         COLA_VENTAS_FACTURAS.TIPO_COMPROBANTE,  
         COLA_VENTAS_FACTURAS.NUMERO2
         "

        Using DA As New SqlClient.SqlDataAdapter(Q, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            DA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            DA.SelectCommand.Parameters.AddWithValue("@P_NUMERO_LOCAL", mDB.P_NUMERO_LOCAL)
            ' Limits the list to the electronic issuance type.
            DA.SelectCommand.Parameters.AddWithValue("@TIPO_FORMA_EMISION", mTiposGeneral.TiposFormaEmisionFacturaENUM.ELECTRONICA)

            dtREGISTROS.Rows.Clear()
            DA.Fill(dtREGISTROS)

            'despues de fill, si porque sino se duplican los key y error
            '-----------------------------------------------------------
            dtREGISTROS.PrimaryKey = New DataColumn() {dtREGISTROS.Columns("NUMERO_LOCAL"), dtREGISTROS.Columns("REGISTRO")}

            'definir bs: link con dg (antes de poner el link, hacer el tema keys)
            '--------------------------------------------------------------------
            bsRegistros.DataSource = dtREGISTROS
            ' This display order on REGISTRO replaces the date-and-number order of the SQL.
            bsRegistros.Sort = "REGISTRO"


            'vincular cargador a dg ::para mantener order set "false en las columnas"
            '-----------------------------------------------------------------------
            dg.AutoGenerateColumns = False
            ' Only the designer columns are kept. Every handler below reads cells by
            ' dgcNumero_local.Name and dgcRegistro.Name, so those columns must stay in the grid.
            dg.DataSource = bsRegistros

            TOTALIZA()
        End Using

        TOTALIZA()

    End Sub


    Private Sub frmHerramientas_recuperar_tique_fiscal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Maximized
    End Sub


    Private Sub TOTALIZA()
        ' Counts the rows the grid currently shows, so after a txtBuscar filter it reports only
        ' the matching rows.
        Me.RegistrosToolStripStatusLabel.Text = dg.Rows.Count.ToString
    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        'salir
        '-----
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs a chain of guards and opens the recovery dialog only if every one passes.
    ''' </summary>
    Private Sub RecuperarToolStripButton1_Click(sender As Object, e As EventArgs) Handles RecuperarToolStripButton1.Click
        'recuperar
        '----------

        If IsNothing(dg.CurrentRow) Then
            oMessageBox.MostrarError("Seleccione un registro.", "HERRAMIENTAS > VENTAS > RECUPERACION DE CAE > Recuperar", "", Nothing)
            Return
        End If

        'tomar parametros
        '----------------
        Dim PARAMETRO_NUMERO_LOCAL As Byte = dg.CurrentRow.Cells(dgcNumero_local.Name).Value
        ' NUMERO_LOCAL is converted to Byte, so a cell value above 255 raises an overflow error
        ' here.
        Dim PARAMETRO_REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value

        'verificar que ya no este registrado en facturas
        '-----------------------------------------------
        Dim TIPO_COMPROBANTE As Int16 = oCOLA_VENTAS_FACTURAS.SELECT_TIPO_COMPROBANTE(PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO)
        ' Type and numbers are read again from the database rather than from the grid cells, so
        ' the check below uses the stored values.
        Dim NUMERO1 As Integer = oCOLA_VENTAS_FACTURAS.SELECT_NUMERO1(PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO)
        Dim NUMERO2 As Integer = oCOLA_VENTAS_FACTURAS.SELECT_NUMERO2(PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO)

        ' If a finished invoice with the same type and both numbers already exists, there is
        ' nothing to recover.
        If oVENTAS_FACTURAS.EXISTE(TIPO_COMPROBANTE, NUMERO1, NUMERO2) Then
            oMessageBox.MostrarError("El comprobante ya estaba registrado y no es necesario la recuperación.", "HERRAMIENTAS > VENTAS > COLA DE FACTURAS > Recuperar", "", Nothing)
            Return
        End If


        'verificar que este borrado
        '--------------------------
        Dim BORRADO As Boolean = oCOLA_VENTAS_FACTURAS.SELECT_BORRADO(PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO)

        ' A soft-deleted queue row cannot be recovered.
        If BORRADO Then
            oMessageBox.MostrarError("El registro de cola de factura no está disponible.", "HERRAMIENTAS > VENTAS > RECUPERACION DE CAE > Recuperar", "", Nothing)
            Return
        End If


        'compueba que sea servidor central: si no lo es, no permite recuperar un registro ya archivado
        '--------------------------------------------------------------------------------------------
        If oGT_META_DATOS.SELECT_NUMERO_LOCAL() <> 0 Then
            'verifica que el servidor local todavia tenga el registro, no se haya archivado
            '-----------------------------------------------------------------------------
            If Not oCOLA_VENTAS_FACTURAS.SELECT_FLAG_ARCHIVAR(PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO) Then
                'ya esta archivado
                '-----------------
                oMessageBox.MostrarError("El registro ya fue transmitido y la recuperación deberá realizarse el servidor central.", "HERRAMIENTAS > VENTAS > COLA DE FACTURAS > Recuperar", "", Nothing)
                ' Reached only on a non-central server (SELECT_NUMERO_LOCAL not zero) when
                ' FLAG_ARCHIVAR is already false, meaning the row has been transmitted. There the
                ' recovery is refused.
                Return
            End If
        End If


        ' Passes the queue key to the recovery dialog. After it closes, BORRADO is read again to
        ' decide what happens to the grid row.
        With frmHerramientas_recuperar_fe_grabar
            .PARAMETRO_NUMERO_LOCAL_COLA_VENTAS_FACTURAS = PARAMETRO_NUMERO_LOCAL
            .PARAMETRO_REGISTRO_COLA_VENTAS_FACTURAS = PARAMETRO_REGISTRO
            .ShowDialog()

            ' The row leaves the grid only when the queue row now reads BORRADO; otherwise it
            ' stays listed for another attempt.
            If oCOLA_VENTAS_FACTURAS.SELECT_BORRADO(PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO) Then
                dg.Rows.Remove(dg.CurrentRow)
                dtREGISTROS.AcceptChanges()
                TOTALIZA()
            End If

            ' Disposing the default instance means the next use of the dialog starts with a fresh
            ' form and fresh parameters.
            .Dispose()

        End With

    End Sub


    Private Sub ComoToolStripButton1_Click(sender As Object, e As EventArgs) Handles ComoToolStripButton1.Click
        'como trabaja
        '------------
        With frmWebBrowserComoTrabaja
            .PARAMETRO_ARCHIVO_TXT = "http://ayuda.example/ayudas/gt/como trabaja/frmHerramientas_recuperar_tique_fiscal.txt"
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Soft-deletes every selected row, one database transaction per row.
    ''' </summary>
    Private Sub BorrarToolStripButton1_Click(sender As Object, e As EventArgs) Handles BorrarToolStripButton1.Click
        'borrar
        '--------

        If dg.CurrentRow Is Nothing And dg.SelectedRows.Count = 0 Then
            oMessageBox.MostrarError("Seleccione uno o más comprobantes.", "MOVIMIENTOS > VENTAS > FACTURACION > Borrar", "", Nothing)
            Return
        End If


        'si no hay seleccionados, agregar el actual
        '------------------------------------------
        If dg.SelectedRows.Count = 0 Then
            ' With no multi-selection, the current row is selected so the loop handles a single
            ' row the same way.
            dg.CurrentRow.Selected = True
        End If


        'confirmar
        '---------
        Dim CONFIRMA As DialogResult
        ' Button2 is the default, so pressing Enter does not confirm the deletion.
        CONFIRMA = oMessageBox.MostrarPregunta("Está seguro que desea borrar " & dg.SelectedRows.Count & " registros ?", "HERRAMIENTAS > VENTAS > RECUPERACION DE CAE > Borrar", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question)

        If CONFIRMA = DialogResult.No Then
            Return
        End If


        ' The count is captured first because each pass removes SelectedRows(0) and shrinks the
        ' collection. With 3 rows selected, the loop runs 3 times and always takes index 0.
        Dim CANTIDAD As Integer = dg.SelectedRows.Count
        Dim K As Integer = 0

        Me.Cursor = Cursors.WaitCursor

        For ID As Integer = 1 To CANTIDAD

            'tomar parametros
            '----------------
            Dim PARAMETRO_NUMERO_LOCAL As Byte = dg.SelectedRows(0).Cells(dgcNumero_local.Name).Value
            Dim PARAMETRO_REGISTRO As Integer = dg.SelectedRows(0).Cells(dgcRegistro.Name).Value


            'verificar   borrado
            '-------------------
            Dim BORRADO As Boolean = oCOLA_VENTAS_FACTURAS.SELECT_BORRADO(PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO)
            ' An already-deleted row ends the whole loop. Rows handled before it stay committed
            ' and off the grid, but the AcceptChanges and TOTALIZA calls after the loop are not
            ' reached.
            If BORRADO Then
                oMessageBox.MostrarError("El registro ya estaba borrado.", "MOVIMIENTOS > VENTAS > COLA DE FACTURAS > Borrar", "", Nothing)
                Me.Cursor = Cursors.Default
                Return
            End If


            'updatear BORRADO = TRUE
            '-----------------------

            Using SC As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                SC.Open()
                ' Each row has its own connection and transaction, so each commit stands alone. If
                ' the update throws, the Using block disposes the uncommitted transaction, which
                ' rolls that row back.
                Dim TR As SqlClient.SqlTransaction = SC.BeginTransaction

                oCOLA_VENTAS_FACTURAS.UPDATE_BORRADO_TRUE(TR, PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO, TiposEstadoColaENUM.PROCESADO_Y_FINALIZADO)

                TR.Commit()

            End Using


            ' K counts only committed rows and feeds the final message.
            K += 1

            dg.Rows.Remove(dg.SelectedRows(0))

        Next

        Me.Cursor = Cursors.Default
        ' Finalizes the DataRows deleted by the grid removals inside the loop.
        dtREGISTROS.AcceptChanges()
        TOTALIZA()

        oMessageBox.MostrarInformacion(K.ToString & " registros han sido eliminados.", "HERRAMIENTAS > VENTAS > RECUPERACION DE CAE > Borrar")

    End Sub

    ''' <summary>
    ''' Replaces the grid contents with rows chosen through the search dialog's WHERE fragment.
    ''' </summary>
    Private Sub BuscarToolStripDropDownButton_Click(sender As Object, e As EventArgs) Handles BuscarToolStripDropDownButton.Click

        'frm
        Dim FRM As frmBuscar_cola_ventas_factura1 = frmBuscar_cola_ventas_factura1
        FRM.ShowDialog()
        ' On cancel, the dialog is disposed and the current grid stays untouched.
        If FRM.CANCELADO Then
            FRM.Dispose()
            FRM = Nothing
            Return
        End If


        'carga
        '-----
        dtREGISTROS.Rows.Clear()

        Dim Q As String
        ' This query adds no BORRADO or FLAG_ARCHIVAR condition of its own, so which rows appear,
        ' deleted ones included, depends entirely on FRM.SQL_WHERE.
        Q = oCOLA_VENTAS_FACTURAS.SQL + " WHERE COLA_VENTAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND COLA_VENTAS_FACTURAS.TIPO_FORMA_EMISION = @TIPO_FORMA_EMISION AND " & FRM.SQL_WHERE

        Using DA As New SqlClient.SqlDataAdapter(Q, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            DA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            DA.SelectCommand.Parameters.AddWithValue("@TIPO_FORMA_EMISION", mTiposGeneral.TiposFormaEmisionFacturaENUM.ELECTRONICA)

            dtREGISTROS.Rows.Clear()
            ' The table was emptied just before, so this Fill into the already keyed table cannot
            ' collide with old keys.
            DA.Fill(dtREGISTROS)

            TOTALIZA()

            ' The count is taken after TOTALIZA, so an active txtBuscar filter can also lead to
            ' this message.
            If dg.Rows.Count = 0 Then
                MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End Using

        FRM.Dispose()
        FRM = Nothing

    End Sub

    Private Sub txtBuscar_TextChanged(sender As Object, e As EventArgs) Handles txtBuscar.TextChanged
        Dim FILTER As String

        ' Every space-separated word must appear in TEXTO_BUSCAR. For example, "ab c" becomes
        ' TEXTO_BUSCAR LIKE '%ab%' AND TEXTO_BUSCAR LIKE '%c%'. Quotes are doubled and [, * and %
        ' are bracketed so the filter expression treats them as literal characters. Two spaces in
        ' a row produce LIKE '%%', which matches any value.
        FILTER = "TEXTO_BUSCAR LIKE '%" & txtBuscar.Text.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]").Replace(" ", "%' AND TEXTO_BUSCAR LIKE '%") & "%'"
        bsRegistros.Filter = FILTER
        TOTALIZA()
    End Sub

    Private Sub txtBuscar_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBuscar.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.ENTER)
    End Sub

    ''' <summary>
    ''' Undoes the soft delete for every selected row and then reloads each one from the database.
    ''' </summary>
    Private Sub AnularBorradoToolStripButton1_Click(sender As Object, e As EventArgs) Handles AnularBorradoToolStripButton1.Click
        'no borrado
        '-----------

        If dg.CurrentRow Is Nothing And dg.SelectedRows.Count = 0 Then
            oMessageBox.MostrarError("Seleccione uno o más comprobantes.", "MOVIMIENTOS > VENTAS > FACTURACION > Borrar", "", Nothing)
            Return
        End If


        'si no hay seleccionados, agregar el actual
        '------------------------------------------
        If dg.SelectedRows.Count = 0 Then
            ' Same single-row fallback as in the delete handler.
            dg.CurrentRow.Selected = True
        End If


        'confirmar
        '---------
        Dim CONFIRMA As DialogResult
        CONFIRMA = oMessageBox.MostrarPregunta("Está seguro que desea borrar " & dg.SelectedRows.Count & " registros ?", "HERRAMIENTAS > VENTAS > RECUPERACION DE CAE > Borrar", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question)

        If CONFIRMA = DialogResult.No Then
            Return
        End If

        ' Captured before the loop for the same reason as in the delete handler: SelectedRows
        ' shrinks on every removal.
        Dim CANTIDAD As Integer = dg.SelectedRows.Count
        Dim K As Integer = 0

        Me.Cursor = Cursors.WaitCursor

        For ID As Integer = 1 To CANTIDAD

            'tomar parametros
            '----------------
            Dim PARAMETRO_NUMERO_LOCAL As Byte = dg.SelectedRows(0).Cells(dgcNumero_local.Name).Value
            Dim PARAMETRO_REGISTRO As Integer = dg.SelectedRows(0).Cells(dgcRegistro.Name).Value

            'verificar   borrado
            '-------------------
            Dim BORRADO As Boolean = oCOLA_VENTAS_FACTURAS.SELECT_BORRADO(PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO)
            ' A row that is not deleted ends the loop. Earlier rows remain undeleted, but they are
            ' not re-imported into the table.
            If Not BORRADO Then
                oMessageBox.MostrarError("El registro no estaba borrado.", "MOVIMIENTOS > VENTAS > COLA DE FACTURAS > Borrar", "", Nothing)
                Me.Cursor = Cursors.Default
                Return
            End If

            '01082023: Verificar cambio a no borrado
            Dim TIPO_COMPROBANTE As Int16 = oCOLA_VENTAS_FACTURAS.SELECT_TIPO_COMPROBANTE(PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO)
            Dim NUMERO1 As Int16 = oCOLA_VENTAS_FACTURAS.SELECT_NUMERO1(PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO)
            Dim NUMERO2 As Integer = oCOLA_VENTAS_FACTURAS.SELECT_NUMERO2(PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO)
            Dim FECHA As Date = oCOLA_VENTAS_FACTURAS.SELECT_FECHA(PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO)

            ' Continuing needs both oVENTAS_FACTURAS.EXISTE checks to return true. The first
            ' matches on type, both numbers and the year of the queue row's FECHA; the second
            ' matches on the queue key pair. If either returns false, the loop stops with an
            ' error.
            If Not oVENTAS_FACTURAS.EXISTE(TIPO_COMPROBANTE, NUMERO1, NUMERO2, FECHA.Year) Then
                oMessageBox.MostrarError("El registro ya está en la tabla de comprobantes y puede cambiar a No borrado.", "MOVIMIENTOS > VENTAS > COLA DE FACTURAS > Borrar", "", Nothing)
                Me.Cursor = Cursors.Default
                Return
            End If

            If Not oVENTAS_FACTURAS.EXISTE(PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO) Then
                oMessageBox.MostrarError("El registro ya está en la tabla de comprobantes y no puede cambiar a No borrado.", "MOVIMIENTOS > VENTAS > COLA DE FACTURAS > Borrar", "", Nothing)
                Me.Cursor = Cursors.Default
                Return
            End If

            'updatear BORRADO = False
            '-----------------------
            Using SC As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                SC.Open()
                Dim TR As SqlClient.SqlTransaction = SC.BeginTransaction

                ' Clears BORRADO in a separate transaction per row, passing the same queue state
                ' as the delete does.
                oCOLA_VENTAS_FACTURAS.UPDATE_BORRADO_FALSE(TR, PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO, TiposEstadoColaENUM.PROCESADO_Y_FINALIZADO)

                TR.Commit()

            End Using

            K += 1

            ' The grid row is dropped here and imported again just below, so it comes back with
            ' its freshly stored values.
            dg.Rows.Remove(dg.SelectedRows(0))


            Dim Q As String

            ' Reads back exactly one queue row by CUIT and the full key pair.
            Q = oCOLA_VENTAS_FACTURAS.SQL & " 
            WHERE 
            COLA_VENTAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND
            COLA_VENTAS_FACTURAS.NUMERO_LOCAL = @NUMERO_LOCAL AND 
            COLA_VENTAS_FACTURAS.REGISTRO = @REGISTRO
            "

            Using DA As New SqlClient.SqlDataAdapter(Q, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                DA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                DA.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL)
                DA.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)

                Dim DT2 As New DataTable
                DA.Fill(DT2)

                ' Relies on the row just updated being found. Rows(0) on an empty result would
                ' throw before the table is touched.
                dtREGISTROS.ImportRow(DT2.Rows(0))
            End Using

        Next

        ' Removes the deleted original rows, leaving the imported copies in their place.
        dtREGISTROS.AcceptChanges()

        Me.Cursor = Cursors.Default
        TOTALIZA()

        oMessageBox.MostrarInformacion(K.ToString & " registros han sido cambiados a No borrado.", "HERRAMIENTAS > VENTAS > RECUPERACION DE CAE > Borrar")

    End Sub
End Class
