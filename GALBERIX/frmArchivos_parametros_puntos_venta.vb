' Shows the points of sale registered for the current tax ID (mDB.REGISTRO_CUIT) in a grid and
' lets the user add, edit or delete them, or open their tax settings. The constructor loads the
' table, builds one counter column per voucher type allowed by the company's VAT condition, adds
' fixed counter columns and binds everything through a sorted BindingSource. Add and edit open a
' dialog; when it is not cancelled, only the saved row is read back and merged into the in-memory
' table instead of reloading the grid. Add, edit and delete each clear the public cancelado flag
' so the caller can tell after the form is hidden whether anything changed.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_parametros_puntos_venta

    ''' <summary>
    ''' Starts True and is only ever set to False here, never back to True, so it means "at least
    ''' one change was made while this instance lived".
    ''' </summary>
    Public cancelado As Boolean = True


    ''' <summary>
    ''' In-memory copy of the points of sale; it gets a primary key on "numero" so the edit handler
    ''' can locate and replace a row with Rows.Find.
    ''' </summary>
    Private dtPuntosVenta As New DataTable
    ''' <summary>
    ''' Sits between the table and the grid so the grid stays sorted by NUMERO and rows can be
    ''' located by value with Find.
    ''' </summary>
    Private bsPuntosVenta As New BindingSource


    Public Sub New()
        InitializeComponent()
        'ahora cargo los contadores dinamicos
        Using cnn = New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cnn.Open()
            ' Restricting by REGISTRO_CUIT keeps other companies' points of sale out of the table.
            Dim SQL As String = oTABLA_PUNTOS_VENTA.SQL & " WHERE TABLA_PUNTOS_VENTA.REGISTRO_CUIT = @REGISTRO_CUIT"
            Using adp = New SqlDataAdapter(SQL, cnn)
                adp.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                adp.Fill(dtPuntosVenta)
                ' Set after Fill because Rows.Find needs it; if two rows for this tax ID shared a
                ' number, setting the key would throw.
                dtPuntosVenta.PrimaryKey = New DataColumn() {dtPuntosVenta.Columns("numero")}
            End Using
        End Using
        'luego planchamos los datos que queremos
        Dim condi = oTABLA_CUITS.SELECT_CONDICION_IVA(mDB.REGISTRO_CUIT)
        Dim dt = New DataTable
        ' The VAT condition picks which flag pair on TIPOS_COMPROBANTE qualifies a voucher type
        ' (RIRI/RIOT for a registered taxpayer, OTRI/OTOT otherwise); both branches keep only
        ' types that admit counter control.
        If condi = mTiposGeneral.TiposCondicionIvaEmpresasENUM.RESPONSABLE_INSCRIPTO Then
            Using cnn = New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cnn.Open()
                Using ada = New SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_COMPROBANTE WHERE (RIRI = 1 OR RIOT = 1) AND ADMITE_CONTROL_CONTADOR = 1", cnn)
                    ada.Fill(dt)
                End Using
            End Using
        Else
            Using cnn = New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cnn.Open()
                Using ada = New SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_COMPROBANTE WHERE (OTRI = 1 OR OTOT = 1) AND ADMITE_CONTROL_CONTADOR = 1", cnn)
                    ada.Fill(dt)
                End Using
            End Using
        End If
        ' Each voucher type becomes a column bound to CONTADOR_FACTURAS_ plus its trimmed code,
        ' e.g. a tipo of " 1 " yields dgcCONTADOR_FACTURAS_1 bound to CONTADOR_FACTURAS_1, so the
        ' select in oTABLA_PUNTOS_VENTA.SQL must return a field with that exact name.
        For Each dr As DataRow In dt.Rows
            Dim dgc = New DataGridViewColumn(New DataGridViewTextBoxCell)
            dgc.Name = "dgcCONTADOR_FACTURAS_" & dr("tipo").ToString.Trim
            dgc.DataPropertyName = "CONTADOR_FACTURAS_" & dr("tipo").ToString.Trim
            dgc.HeaderText = dr("descripcion").ToString
            dg.Columns.Add(dgc)
        Next
        ' The fixed counters are added after the dynamic ones, so they appear to the right of the
        ' voucher-type columns.
        Dim dgcNUMERO_RECIBO = New DataGridViewColumn(New DataGridViewTextBoxCell)
        dgcNUMERO_RECIBO.Name = "dgcNUMERO_RECIBO"
        dgcNUMERO_RECIBO.DataPropertyName = "NUMERO_RECIBO"
        dgcNUMERO_RECIBO.HeaderText = "RECIBO X"
        dg.Columns.Add(dgcNUMERO_RECIBO)
        Dim dgcNUMERO_ORDEN_PAGO = New DataGridViewColumn(New DataGridViewTextBoxCell)
        dgcNUMERO_ORDEN_PAGO.Name = "dgcNUMERO_ORDEN_PAGO"
        dgcNUMERO_ORDEN_PAGO.DataPropertyName = "NUMERO_ORDEN_PAGO"
        dgcNUMERO_ORDEN_PAGO.HeaderText = "ORDEN DE PAGO"
        dg.Columns.Add(dgcNUMERO_ORDEN_PAGO)
        Dim dgcNUMERO_REMITO_X = New DataGridViewColumn(New DataGridViewTextBoxCell)
        dgcNUMERO_REMITO_X.Name = "dgcNUMERO_REMITO_X"
        dgcNUMERO_REMITO_X.DataPropertyName = "NUMERO_REMITO_X"
        dgcNUMERO_REMITO_X.HeaderText = "NUMERO REMITO X"
        dg.Columns.Add(dgcNUMERO_REMITO_X)
        Dim dgcNUMERO_REMITO_R = New DataGridViewColumn(New DataGridViewTextBoxCell)
        dgcNUMERO_REMITO_R.Name = "dgcNUMERO_REMITO_R"
        dgcNUMERO_REMITO_R.DataPropertyName = "NUMERO_REMITO_R"
        dgcNUMERO_REMITO_R.HeaderText = "NUMERO REMITO R"
        dg.Columns.Add(dgcNUMERO_REMITO_R)
        Dim dgcNUMERO_PRESUPUESTO = New DataGridViewColumn(New DataGridViewTextBoxCell)
        dgcNUMERO_PRESUPUESTO.Name = "dgcNUMERO_PRESUPUESTO"
        dgcNUMERO_PRESUPUESTO.DataPropertyName = "NUMERO_PRESUPUESTO"
        dgcNUMERO_PRESUPUESTO.HeaderText = "NUMERO DE PRESUPUESTO"
        dg.Columns.Add(dgcNUMERO_PRESUPUESTO)
        Dim dgcNUMERO_PEDIDO = New DataGridViewColumn(New DataGridViewTextBoxCell)
        dgcNUMERO_PEDIDO.Name = "dgcNUMERO_PEDIDO"
        dgcNUMERO_PEDIDO.DataPropertyName = "NUMERO_PEDIDO"
        dgcNUMERO_PEDIDO.HeaderText = "NUMERO DE PEDIDO"
        dg.Columns.Add(dgcNUMERO_PEDIDO)
        Dim dgcNUMERO_ORDEN_COMPRA = New DataGridViewColumn(New DataGridViewTextBoxCell)
        dgcNUMERO_ORDEN_COMPRA.Name = "dgcNUMERO_ORDEN_COMPRA"
        dgcNUMERO_ORDEN_COMPRA.DataPropertyName = "NUMERO_ORDEN_COMPRA"
        dgcNUMERO_ORDEN_COMPRA.HeaderText = "NUMERO DE ORDEN DE COMPRA"
        dg.Columns.Add(dgcNUMERO_ORDEN_COMPRA)
        Dim dgcNUMERO_ORDEN_REPARTO = New DataGridViewColumn(New DataGridViewTextBoxCell)
        dgcNUMERO_ORDEN_REPARTO.Name = "dgcNUMERO_ORDEN_REPARTO"
        dgcNUMERO_ORDEN_REPARTO.DataPropertyName = "NUMERO_ORDEN_REPARTO"
        dgcNUMERO_ORDEN_REPARTO.HeaderText = "NUMERO DE ORDEN DE REPARTO"
        dg.Columns.Add(dgcNUMERO_ORDEN_REPARTO)
        bsPuntosVenta.DataSource = dtPuntosVenta
        bsPuntosVenta.Sort = "NUMERO"
        ' Auto-generation is turned off before assigning the data source so only the columns
        ' declared above are shown, not every field of the query.
        dg.AutoGenerateColumns = False
        dg.DataSource = bsPuntosVenta
    End Sub


    ''' <summary>
    ''' Left empty; all loading happens in the constructor, so the grid is ready before the form is
    ''' first shown.
    ''' </summary>
    Private Sub frmArchivos_parametros_puntos_venta_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub NuevoToolStripButton_Click(sender As Object, e As EventArgs) Handles NuevoToolStripButton.Click
        ' Uses the dialog's default instance; disposing it at the end makes the next access create
        ' a fresh one.
        Dim frm = frmArchivos_parametros_puntos_venta_grabar
        ' Enabled here so the user can type the new number; the edit handler leaves it as is and
        ' passes the number instead.
        frm.txtNumero.Enabled = True
        frm.ShowDialog()
        If frm.cancelado = False Then
            Me.cancelado = False
            'no tengo funcion semiclonar
            Using cnn = New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cnn.Open()
                ' Re-reads only the row just saved, by tax ID and the number typed in the dialog,
                ' instead of reloading the whole table.
                Dim SQL As String = oTABLA_PUNTOS_VENTA.SQL & " WHERE TABLA_PUNTOS_VENTA.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_PUNTOS_VENTA.NUMERO = @NUMERO"
                Using adp = New SqlDataAdapter(SQL, cnn)
                    adp.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    adp.SelectCommand.Parameters.AddWithValue("@NUMERO", frm.txtNumero.Text)
                    Dim dt = New DataTable
                    adp.Fill(dt)
                    ' Assumes the dialog wrote the row; an empty result would make Rows(0) throw.
                    dtPuntosVenta.ImportRow(dt.Rows(0))
                    ' Moves the grid's current row onto the new record; Find returns its index in
                    ' the sorted view.
                    bsPuntosVenta.Position = bsPuntosVenta.Find("NUMERO", frm.txtNumero.Text)
                End Using
            End Using
        End If
        frm.Dispose()
        frm = Nothing
    End Sub

    Private Sub ModificarToolStripButton_Click(sender As Object, e As EventArgs) Handles ModificarToolStripButton.Click
        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Debe seleccionar un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If MessageBox.Show("Cambie los contadores únicamente si comprende lo que está haciendo y sus efectos. Se recomienda leer el manual.", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ' The cell value goes through CShort, so a number outside the Short range throws here
        ' before the dialog opens.
        Dim NUMERO As Integer = CShort(dg.CurrentRow.Cells("dgcNumero").Value)
        Dim frm = frmArchivos_parametros_puntos_venta_grabar
        frm.PARAMETRO_PUNTO_VENTA = NUMERO
        frm.ShowDialog()
        If frm.cancelado = False Then
            Me.cancelado = False
            ' The old row is removed first because importing the updated row with the same primary
            ' key would otherwise raise a constraint error.
            dtPuntosVenta.Rows.Remove(dtPuntosVenta.Rows.Find(NUMERO))
            Using cnn = New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cnn.Open()
                Dim SQL As String = oTABLA_PUNTOS_VENTA.SQL & " WHERE TABLA_PUNTOS_VENTA.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_PUNTOS_VENTA.NUMERO = @NUMERO"
                Using adp = New SqlDataAdapter(SQL, cnn)
                    adp.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    ' Reads txtNumero after the dialog closed but before Dispose, which is why
                    ' disposal comes last.
                    adp.SelectCommand.Parameters.AddWithValue("@NUMERO", frm.txtNumero.Text)
                    Dim dt = New DataTable
                    adp.Fill(dt)
                    dtPuntosVenta.ImportRow(dt.Rows(0))
                    bsPuntosVenta.Position = bsPuntosVenta.Find("NUMERO", NUMERO)
                End Using
            End Using
        End If
        frm.Dispose()
        frm = Nothing
    End Sub

    Private Sub QuitarToolStripButton_Click(sender As Object, e As EventArgs) Handles QuitarToolStripButton.Click
        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Debe seleccionar un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' Button2 as default makes Enter answer No, so a stray key press does not delete.
        If oMessageBox.MostrarPregunta("Está seguro que desea eliminar el registro?", "ARCHIVOS > PARAMETROS > PUNTOS DE VENTAS > Borrar",
                MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Dim Numero As Integer = dg.CurrentRow.Cells("dgcNumero").Value
        Using cnn = New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cnn.Open()
            ' If DELETE throws, Commit is never reached and disposing the connection discards the
            ' uncommitted transaction.
            Dim tr = cnn.BeginTransaction
            oTABLA_PUNTOS_VENTA.DELETE(tr, Numero)
            tr.Commit()
        End Using
        ' Removing the row from the bound grid also removes it from the BindingSource and the
        ' table, keeping them in step without a reload.
        dg.Rows.Remove(dg.CurrentRow)
        Me.cancelado = False
        MessageBox.Show("El registro ha sido borrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        ' Hidden rather than closed so the caller can still read cancelado from this instance.
        Me.Hide()
    End Sub

    Private Sub SalirToolStripButton1_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton1.Click
        cmdSalir_Click(sender, e)
    End Sub

    Private Sub ImpuestosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImpuestosToolStripMenuItem.Click
        ' Only an informational warning; execution continues and the tax window still opens.
        If oGT_META_DATOS.SELECT_NUMERO_LOCAL() <> 0 Then oMessageBox.MostrarInformacion("Se va a abrir la ventana pero no podrá editar datos, no está admitido en un punto de venta.", "ARCHIVOS > PARAMETROS > PERCEPCIONES MISIONES")
        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' Same Short conversion as in the edit handler; the number is passed to the tax form so it
        ' loads that point of sale.
        Dim Numero As Integer = CShort(dg.CurrentRow.Cells("dgcNumero").Value)
        Dim frm = frmArchivos_parametros_puntos_venta_impuestos
        frm.PARAMETRO_NUMERO = Numero
        frm.ShowDialog()
        frm.Dispose()
    End Sub
End Class
