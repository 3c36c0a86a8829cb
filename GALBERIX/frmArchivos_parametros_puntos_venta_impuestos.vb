' Shows the sales taxes linked to one point of sale and lets the user add, change or remove them.
' Load reads the rows for the current REGISTRO_CUIT and PARAMETRO_NUMERO into dtImpuestos, which
' the grid sees through bs sorted by CODIGO_IMPUESTO. Each edit first passes a permission check
' and writes to the database in its own committed transaction. It then updates dtImpuestos in
' place, reloading just the saved row instead of refilling the table. The caller must set
' PARAMETRO_NUMERO before the form loads and can read CANCELADO after it closes.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Seguridad_SQLServer_GT
Public Class frmArchivos_parametros_puntos_venta_impuestos

    ''' <summary>
    ''' Starts True and is set False only by the exit buttons, so a caller can tell that exit apart
    ''' from closing the window any other way.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Point-of-sale number used as the filter in Load and as the key in every insert, update and
    ''' delete; it must be assigned before the form is shown so Load sees it.
    ''' </summary>
    Public PARAMETRO_NUMERO As Integer
    ''' <summary>
    ''' Client-side copy of the rows; every handler edits it directly so the grid stays in step
    ''' without a full reload.
    ''' </summary>
    Private dtImpuestos As New DataTable
    Private bs As New BindingSource
    Public Sub New()
        Me.InitializeComponent()
        ' When the local number is not zero, the three editing buttons start disabled; the New and
        ' Modify handlers test the same value again.
        If (oGT_META_DATOS.SELECT_NUMERO_LOCAL() <> 0) Then
            Me.NuevoToolStripButton.Enabled = False
            Me.ModificarToolStripButton.Enabled = False
            Me.BorrarToolStripButton.Enabled = False
        End If
    End Sub

    Private Sub frmArchivos_parametros_impuestos_ventas_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Each handler opens and disposes its own connection; none is held between calls.
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using da As New SqlDataAdapter(oTABLA_PUNTOS_VENTA_IMPUESTOS.SQL &
                                           " WHERE TABLA_PUNTOS_VENTA_IMPUESTOS.REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", cn)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@NUMERO", PARAMETRO_NUMERO)
                ' Fill appends to dtImpuestos; the table is filled once here, and later changes
                ' are applied one row at a time.
                da.Fill(Me.dtImpuestos)
                Me.bs.DataSource = Me.dtImpuestos
                ' Sorting by CODIGO_IMPUESTO keeps the grid ordered by code, and imported rows
                ' take their sorted place, so the handlers locate them with Find rather than by
                ' index.
                Me.bs.Sort = "CODIGO_IMPUESTO"
                ' Columns come from the designer; AutoGenerateColumns must be off before
                ' DataSource is set, or a column would be added for every table field.
                Me.dg.AutoGenerateColumns = False
                Me.dg.DataSource = Me.bs
            End Using
        End Using
    End Sub
    Private Sub NuevoToolStripButton_Click(sender As Object, e As EventArgs) Handles NuevoToolStripButton.Click
        If (oSeguridad.AGREGAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "PERCEPCIONES Y OTROS TRIBUTOS DE VENTA") = False) Then
            Exit Sub
        End If
        If (oGT_META_DATOS.SELECT_NUMERO_LOCAL() <> 0) Then
            oMessageBox.MostrarError("La tabla de Impuestos debe ser actualizada en GT Central y luego actualizar tablas en el punto de venta.", "ARCHIVOS > PARAMETROS > IMPUESTOS VENTAS", "", Nothing)
            Exit Sub
        End If
        ' Uses the dialog's default instance; the Dispose at the end makes the next click get a
        ' fresh one, so no values carry over between uses.
        With frmArchivos_parametros_puntos_venta_impuestos_grabar
            .PARAMETRO_NUMERO = Me.PARAMETRO_NUMERO
            .ShowDialog()
            If .CANCELADO = False Then
                Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    cn.Open()
                    Dim tr As SqlTransaction = cn.BeginTransaction
                    ' Short.Parse throws if the code text is not a whole number within
                    ' -32768..32767. If INSERT throws, Commit is never reached and disposing the
                    ' connection rolls the transaction back.
                    oTABLA_PUNTOS_VENTA_IMPUESTOS.INSERT(tr, Me.PARAMETRO_NUMERO, Short.Parse(.txtCodigo_impuesto.Text), .txtPeriodo_desde.Text, .txtPeriodo_hasta.Text)
                    tr.Commit()
                    ' The saved row is read back from the database rather than built from the
                    ' dialog fields, so it carries every column the SQL query returns.
                    Dim sSQL As String = oTABLA_PUNTOS_VENTA_IMPUESTOS.SQL &
                                         " WHERE TABLA_PUNTOS_VENTA_IMPUESTOS.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_PUNTOS_VENTA_IMPUESTOS.NUMERO = @NUMERO AND TABLA_PUNTOS_VENTA_IMPUESTOS.CODIGO_IMPUESTO = @CODIGO_IMPUESTO"
                    Using da As New SqlDataAdapter(sSQL, cn)
                        da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        da.SelectCommand.Parameters.AddWithValue("@NUMERO", Me.PARAMETRO_NUMERO)
                        da.SelectCommand.Parameters.AddWithValue("@CODIGO_IMPUESTO", Short.Parse(.txtCodigo_impuesto.Text))
                        Dim dtLinea1 As New DataTable
                        da.Fill(dtLinea1)
                        ' Rows(0) assumes the reload found the row; an empty result throws
                        ' IndexOutOfRangeException. ImportRow copies the row into dtImpuestos with
                        ' its values and state.
                        Me.dtImpuestos.ImportRow(dtLinea1.Rows(0))
                        ' Find returns the row's index in the sorted view, e.g. codes 1, 5, 9 with
                        ' 5 just added gives index 1, and the grid's current row moves there.
                        Me.bs.Position = Me.bs.Find("CODIGO_IMPUESTO", Short.Parse(.txtCodigo_impuesto.Text))
                        oMessageBox.MostrarInformacion("El registro ha sido grabado.", "ARCHIVOS > PARAMETROS > PUNTOS DE VENTA")
                    End Using
                End Using
            End If
            .Dispose()
        End With
    End Sub
    Private Sub ModificarToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ModificarToolStripButton.Click
        If (oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "PERCEPCIONES Y OTROS TRIBUTOS DE VENTA") = False) Then
            Exit Sub
        End If
        If (oGT_META_DATOS.SELECT_NUMERO_LOCAL() <> 0) Then
            oMessageBox.MostrarError("La tabla de Impuestos debe ser actualizada en GT Central y luego actualizar tablas en el punto de venta.", "ARCHIVOS > PARAMETROS > IMPUESTOS VENTAS", "", Nothing)
        End If
        If (Me.dg.CurrentRow Is Nothing) Then Exit Sub
        ' The cell value converts implicitly to Short and is passed to the dialog as
        ' PARAMETRO_CODIGO_IMPUESTO.
        Dim codigo_impuesto As Short = Me.dg.CurrentRow.Cells("dgcCodigo_impuesto").Value
        With frmArchivos_parametros_puntos_venta_impuestos_grabar
            .PARAMETRO_NUMERO = Me.PARAMETRO_NUMERO
            .PARAMETRO_CODIGO_IMPUESTO = codigo_impuesto
            .ShowDialog()
            If .CANCELADO = False Then
                Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    cn.Open()
                    Dim tr As SqlTransaction = cn.BeginTransaction
                    ' The update is keyed by point of sale and the code read back from the
                    ' dialog's text box, and carries the new period dates.
                    oTABLA_PUNTOS_VENTA_IMPUESTOS.UPDATE(tr, Me.PARAMETRO_NUMERO, Short.Parse(.txtCodigo_impuesto.Text), .txtPeriodo_desde.Text, .txtPeriodo_hasta.Text)
                    tr.Commit()
                    Dim sSQL As String = oTABLA_PUNTOS_VENTA_IMPUESTOS.SQL &
                                         " WHERE TABLA_PUNTOS_VENTA_IMPUESTOS.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_PUNTOS_VENTA_IMPUESTOS.NUMERO = @NUMERO AND TABLA_PUNTOS_VENTA_IMPUESTOS.CODIGO_IMPUESTO = @CODIGO_IMPUESTO"
                    Using da As New SqlDataAdapter(sSQL, cn)
                        da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        da.SelectCommand.Parameters.AddWithValue("@NUMERO", Me.PARAMETRO_NUMERO)
                        da.SelectCommand.Parameters.AddWithValue("@CODIGO_IMPUESTO", Short.Parse(.txtCodigo_impuesto.Text))
                        Dim dtLinea1 As New DataTable
                        da.Fill(dtLinea1)
                        Dim drNueva As DataRow = dtLinea1.Rows(0)
                        ' The old grid row is dropped here, just before the reloaded row is
                        ' imported, so the table never holds two rows with the same code.
                        Me.dg.Rows.Remove(Me.dg.CurrentRow)
                        Me.dtImpuestos.ImportRow(drNueva)
                        Me.bs.Position = Me.bs.Find("CODIGO_IMPUESTO", Short.Parse(.txtCodigo_impuesto.Text))
                    End Using
                End Using
                ' Shown after the connection is closed, and only when the dialog was not
                ' cancelled.
                oMessageBox.MostrarInformacion("El registro ha sido grabado.", "ARCHIVOS > PARAMETROS > PUNTOS DE VENTA")
            End If
            .Dispose()
        End With
    End Sub
    Private Sub BorrarToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BorrarToolStripButton.Click
        If (oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "PERCEPCIONES Y OTROS TRIBUTOS DE VENTA") = False) Then
            Exit Sub
        End If
        If IsNothing(Me.dg.CurrentRow) Then
            MessageBox.Show("No seleccionó el registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            Dim cod_imp As Short = Me.dg.CurrentRow.Cells("dgcCodigo_impuesto").Value
            ' Any answer other than No goes ahead with the delete; Button2 makes the second button
            ' the default.
            If oMessageBox.MostrarPregunta("Ha seleccionado Borrar el registro. Está seguro?", "ARCHIVOS > PARAMETROS > PUNTOS DE VENTA > IMPUESTOS > Borrar", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.No Then
                Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    cn.Open()
                    Dim tr As SqlTransaction = cn.BeginTransaction()
                    oTABLA_PUNTOS_VENTA_IMPUESTOS.DELETE(tr, Me.PARAMETRO_NUMERO, cod_imp)
                    tr.Commit()

                End Using
                ' The grid row is removed only after Commit, so a failed DELETE leaves both
                ' database and grid unchanged. Removing a bound row marks its DataRow as Deleted.
                Me.dg.Rows.Remove(Me.dg.CurrentRow)
                ' AcceptChanges drops rows marked Deleted from the table; without it, deleting one
                ' of 4 rows would still leave Totaliza showing 4.
                Me.dtImpuestos.AcceptChanges()
                Totaliza()
                MessageBox.Show("El registro se ha borrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub
    Private Sub Totaliza()
        ' Counts every DataRow in dtImpuestos, including rows marked Deleted if AcceptChanges has
        ' not run.
        Me.RegistrosToolStripStatusLabel.Text = Me.dtImpuestos.Rows.Count & " registros"
    End Sub
    ''' <summary>
    ''' Opens the sales-tax dialog with fields prefilled from a template. It performs no insert
    ''' itself; when the dialog closes uncancelled it reads the row with the dialog's code from
    ''' TABLA_IMPUESTOS_VENTAS and imports it into dtImpuestos.
    ''' </summary>
    Private Sub AgregarPorPlantilla(ByVal descripcion As String,
                                    ByVal tipo_impuesto As TiposImpuestosENUM,
                                    ByVal tipo_jurisdiccion As Short,
                                    ByVal formula_poriva As String,
                                    ByVal formula_base As String,
                                    ByVal formula_alic As String,
                                    ByVal formula_importe As String,
                                    ByVal formula_incluir As String) ' Solamente para tipo jurisdiccion y tipos: interno, percepcion y retencion
        MessageBox.Show("El sistema propondrá los datos en base a la plantilla seleccionada. A continuación deberá grabar o cancelar.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        With frmArchivos_parametros_impuestos_ventas_grabar
            ' Proposes the next code as the current maximum plus one, e.g. a highest code of 12
            ' gives 13.
            .txtCodigo.Text = oTABLA_IMPUESTOS_VENTAS.SELECT_MAX_CODIGO() + 1
            .txtDescripcion.Text = descripcion
            .txtTipo_impuesto.SelectedValue = tipo_impuesto
            .txtCodigo_jurisdiccion_iibb.SelectedValue = tipo_jurisdiccion
            .txtFormula_porciva.Text = formula_poriva
            .txtFormula_base.Text = formula_base
            .txtFormula_alicuota.Text = formula_alic
            .txtFormula_importe.Text = formula_importe
            .txtFormula_incluir.Text = formula_incluir
            .ShowDialog()
            If .cancelado = False Then
                Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    cn.Open()
                    Dim sSQL As String = oTABLA_IMPUESTOS_VENTAS.SQL & " WHERE TABLA_IMPUESTOS_VENTAS.REGISTRO_CUIT = @REGISTRO_CUIT" &
                                                        " AND TABLA_IMPUESTOS_VENTAS.CODIGO = @CODIGO"
                    Using da As New SqlDataAdapter(sSQL, cn)
                        da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        da.SelectCommand.Parameters.AddWithValue("@CODIGO", Short.Parse(.txtCodigo.Text))
                        Dim dtLinea1 As New DataTable
                        da.Fill(dtLinea1)
                        Me.dtImpuestos.ImportRow(dtLinea1.Rows(0))
                        ' Locates the imported row by the CODIGO value the dialog held when it
                        ' closed.
                        Me.bs.Position = Me.bs.Find("CODIGO", Short.Parse(.txtCodigo.Text))
                    End Using
                End Using
            End If
            .Dispose()
        End With
    End Sub
    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        ' Set before Close so the caller can read it once ShowDialog returns.
        Me.CANCELADO = False
        Me.Close()
    End Sub

    Private Sub SalirToolStripButton1_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton1.Click
        ' Delegates to cmdSalir_Click so both exit controls set CANCELADO the same way.
        Call cmdSalir_Click(sender, e)
    End Sub
End Class
