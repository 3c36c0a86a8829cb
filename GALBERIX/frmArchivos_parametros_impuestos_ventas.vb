''' <summary>
''' Keeps the sales perception and tax table for the current REGISTRO_CUIT. Rows are loaded into a
''' typed DataTable on Load and shown in grid dg through a BindingSource sorted by CODIGO. New,
''' modify and template entries check a permission and open the default instance of
''' frmArchivos_parametros_impuestos_ventas_grabar. If that dialog ends with cancelado False, they
''' reread the saved row by CUIT and code, import it into the local table and move the grid to it.
''' New and modify also stop when SELECT_NUMERO_LOCAL returns nonzero. Delete removes the row in the
''' database through oTABLA_IMPUESTOS_VENTAS.DELETE and then from the grid.
''' </summary>
Public Class frmArchivos_parametros_impuestos_ventas
    ''' <summary>
    ''' Starts True and is set False only by cmdSalir_Click, which the toolbar exit button also
    ''' calls, so a caller reading it after ShowDialog can tell how the form was closed.
    ''' </summary>
    Public cancelado As Boolean = True

    ''' <summary>
    ''' Holds only the rows of the current CUIT: it is filled on Load, it gets each saved row
    ''' imported after a dialog, and Totaliza counts its rows.
    ''' </summary>
    Private dtTABLA_IMPUESTOS As Fenix_Datos_GT.DataSetTABLA_IMPUESTOS_VENTAS.TABLA_IMPUESTOS_VENTASDataTable
    Private bsTABLA_IMPUESTOS As New BindingSource

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()


        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

        dtTABLA_IMPUESTOS = New Fenix_Datos_GT.DataSetTABLA_IMPUESTOS_VENTAS.TABLA_IMPUESTOS_VENTASDataTable

        ' The grid shows the table through this BindingSource, so imported rows take their place
        ' in code order and Find can locate them by code.
        bsTABLA_IMPUESTOS.DataSource = dtTABLA_IMPUESTOS
        bsTABLA_IMPUESTOS.Sort = "CODIGO"

        ' With autogeneration off, only the columns defined in the designer appear, dgcCodigo
        ' among them.
        dg.AutoGenerateColumns = False
        dg.DataSource = bsTABLA_IMPUESTOS


    End Sub

    Private Sub frmArchivos_parametros_impuestos_ventas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Using conn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            conn.Open()

            ' The shared base query is narrowed to the current CUIT, and the value goes in as a
            ' parameter rather than into the SQL text.
            Using adt As New SqlClient.SqlDataAdapter(Fenix_Datos_GT.oTABLA_IMPUESTOS_VENTAS.SQL & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT", conn)
                adt.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)

                ' The connection is already open, so Fill leaves it open and the Using block
                ' closes it.
                adt.Fill(dtTABLA_IMPUESTOS)

            End Using

        End Using

    End Sub

    Private Sub NuevoToolStripButton_Click(sender As Object, e As EventArgs) Handles NuevoToolStripButton.Click

        ' The permission check comes first, so a user without rights never sees the central-table
        ' message.
        If Not Fenix_Seguridad_SQLServer_GT.oSeguridad.AGREGAR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "ARCHIVOS", "PERCEPCIONES Y OTROS TRIBUTOS DE VENTA") Then Exit Sub

        ' A nonzero result stops the edit with the message that the table must be changed in GT
        ' Central and then refreshed at the point of sale. Only zero lets it go on.
        If Fenix_Datos_GT.oGT_META_DATOS.SELECT_NUMERO_LOCAL() <> 0 Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("La tabla de Impuestos debe ser actualizada en GT Central y luego actualizar tablas en el punto de venta.", "ARCHIVOS > PARAMETROS > IMPUESTOS VENTAS", "", Nothing)
            Exit Sub

        End If

        ' The default form instance is used and disposed at the end, so the next opening builds a
        ' fresh dialog with empty fields.
        With frmArchivos_parametros_impuestos_ventas_grabar

            .ShowDialog()

            If Not .cancelado Then

                dtTABLA_IMPUESTOS.NewTABLA_IMPUESTOS_VENTASRow()

                Using conn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    conn.Open()

                    Dim sSQL As String = Fenix_Datos_GT.oTABLA_IMPUESTOS_VENTAS.SQL
                    sSQL &= " WHERE TABLA_IMPUESTOS_VENTAS.REGISTRO_CUIT = @REGISTRO_CUIT"

                    sSQL &= " AND TABLA_IMPUESTOS_VENTAS.CODIGO = @CODIGO"

                    Using adt As New SqlClient.SqlDataAdapter(sSQL, conn)
                        adt.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                        ' The code is read back from the closed dialog. Short.Parse throws if the
                        ' text is not a whole number in the Short range.
                        adt.SelectCommand.Parameters.AddWithValue("@CODIGO", Short.Parse(.txtCodigo.Text))

                        Dim t As New DataTable

                        adt.Fill(t)

                        ' Rows(0) throws if the reread finds no row. ImportRow copies the fetched
                        ' values into the typed table, matching columns by name.
                        dtTABLA_IMPUESTOS.ImportRow(t.Rows(0))

                        ' Find searches the sorted view for the code and returns its index, or -1
                        ' when it is absent.
                        bsTABLA_IMPUESTOS.Position = bsTABLA_IMPUESTOS.Find("CODIGO", Short.Parse(.txtCodigo.Text))

                    End Using

                End Using

            End If

            .Dispose()

        End With

    End Sub

    Private Sub ModificarToolStripButton_Click(sender As Object, e As EventArgs) Handles ModificarToolStripButton.Click
        Dim cod As Short

        If Not Fenix_Seguridad_SQLServer_GT.oSeguridad.MODIFICAR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "ARCHIVOS", "PERCEPCIONES Y OTROS TRIBUTOS DE VENTA") Then Exit Sub

        If Fenix_Datos_GT.oGT_META_DATOS.SELECT_NUMERO_LOCAL() <> 0 Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("La tabla de Impuestos debe ser actualizada en GT Central y luego actualizar tablas en el punto de venta.", "ARCHIVOS > PARAMETROS > IMPUESTOS VENTAS", "", Nothing)
            Exit Sub
        End If

        If dg.CurrentRow Is Nothing Then Exit Sub

        ' The cell value is converted implicitly to Short, so a non-numeric code cell throws here.
        cod = dg.CurrentRow.Cells(dgcCodigo.Index).Value

        With frmArchivos_parametros_impuestos_ventas_grabar

            ' The dialog is told which code to edit. With txtCodigo disabled, the code cannot
            ' change, so the reread below uses the same code.
            .PARAMETRO_CODIGO = cod

            .txtCodigo.Enabled = False

            .ShowDialog()

            If Not .cancelado Then

                ' On a bound grid this removes the row from the BindingSource and its table, so
                ' the reread row replaces the old one instead of sitting beside it.
                dg.Rows.Remove(dg.CurrentRow)

                Using conn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    conn.Open()

                    Dim sSQL As String = Fenix_Datos_GT.oTABLA_IMPUESTOS_VENTAS.SQL
                    sSQL &= " WHERE TABLA_IMPUESTOS_VENTAS.REGISTRO_CUIT = @REGISTRO_CUIT"

                    sSQL &= " AND TABLA_IMPUESTOS_VENTAS.CODIGO = @CODIGO"

                    Using adt As New SqlClient.SqlDataAdapter(sSQL, conn)
                        adt.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                        adt.SelectCommand.Parameters.AddWithValue("@CODIGO", Short.Parse(.txtCodigo.Text))

                        Dim t As New DataTable

                        adt.Fill(t)

                        dtTABLA_IMPUESTOS.ImportRow(t.Rows(0))

                        bsTABLA_IMPUESTOS.Position = bsTABLA_IMPUESTOS.Find("CODIGO", Short.Parse(.txtCodigo.Text))

                    End Using

                End Using

                ' Among the dialog flows, only modify shows a confirmation after saving.
                System.Windows.Forms.MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

            .Dispose()

        End With

    End Sub

    Private Sub BorrarToolStripButton_Click(sender As Object, e As EventArgs) Handles BorrarToolStripButton.Click
        Dim cod As Short

        If Not Fenix_Seguridad_SQLServer_GT.oSeguridad.BORRAR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "ARCHIVOS", "PERCEPCIONES Y OTROS TRIBUTOS DE VENTA") Then Exit Sub

        If IsNothing(dg.CurrentRow) Then
            System.Windows.Forms.MessageBox.Show("No seleccionó el registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Exit Sub

        End If

        ' The code is taken from the first grid column, so this depends on the designer column
        ' order.
        cod = dg.CurrentRow.Cells(0).Value

        ' Button2 makes No the default, so pressing Enter cancels the delete.
        If System.Windows.Forms.MessageBox.Show("Ha seleccionado Borrar el registro. Está seguro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub

        ' The database row is deleted first, and the grid row is removed only if this call returns
        ' without throwing.
        Fenix_Datos_GT.oTABLA_IMPUESTOS_VENTAS.DELETE(cod)

        dg.Rows.Remove(dg.CurrentRow)

        ' The status label is refreshed only after a delete.
        Totaliza()

        System.Windows.Forms.MessageBox.Show("El registro se ha borrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub Totaliza()
        ' The label shows the table's row count, for example 12 rows gives "12 registros".
        RegistrosToolStripStatusLabel.Text = dtTABLA_IMPUESTOS.Rows.Count & " registros"


    End Sub

    ''' <summary>
    ''' Presets every dialog field from a template and then follows the same save, reread and import
    ''' flow as the New button.
    ''' </summary>
    Private Sub AgregarPorPlantilla(descripcion As String, tipo_impuesto As Fenix_Datos_GT.mTiposGeneral.TiposImpuestosENUM,
                                    tipo_jurisdiccion As Short,
                                    formula_poriva As String,
                                    formula_base As String,
                                    formula_alic As String,
                                    formula_importe As String,
                                    formula_incluir As String)

        System.Windows.Forms.MessageBox.Show("El sistema propondrá los datos en base a la plantilla seleccionada. A continuación deberá grabar o cancelar.",
                              "ATENCION",
                              MessageBoxButtons.OK, MessageBoxIcon.Information)

        With frmArchivos_parametros_impuestos_ventas_grabar

            ' The proposed code is the highest stored code plus one. For example, a maximum of 7
            ' proposes 8. The number becomes the text through implicit conversion.
            .txtCodigo.Text = Fenix_Datos_GT.oTABLA_IMPUESTOS_VENTAS.SELECT_MAX_CODIGO() + 1
            .txtDescripcion.Text = descripcion
            .txtTipo_impuesto.SelectedValue = tipo_impuesto
            ' The jurisdiction is chosen in the combo by value, using the number each template
            ' passes.
            .txtCodigo_jurisdiccion_iibb.SelectedValue = tipo_jurisdiccion
            .txtFormula_porciva.Text = formula_poriva

            .txtFormula_base.Text = formula_base
            .txtFormula_alicuota.Text = formula_alic
            .txtFormula_importe.Text = formula_importe
            .txtFormula_incluir.Text = formula_incluir

            ' The user can still edit any preset value before saving or cancelling.
            .ShowDialog()

            If Not .cancelado Then

                dtTABLA_IMPUESTOS.NewTABLA_IMPUESTOS_VENTASRow()

                Using conn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    conn.Open()

                    Dim sSQL As String = Fenix_Datos_GT.oTABLA_IMPUESTOS_VENTAS.SQL
                    sSQL &= " WHERE TABLA_IMPUESTOS_VENTAS.REGISTRO_CUIT = @REGISTRO_CUIT"

                    sSQL &= " AND TABLA_IMPUESTOS_VENTAS.CODIGO = @CODIGO"

                    Using adt As New SqlClient.SqlDataAdapter(sSQL, conn)
                        adt.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                        adt.SelectCommand.Parameters.AddWithValue("@CODIGO", Short.Parse(.txtCodigo.Text))

                        Dim t As New DataTable

                        adt.Fill(t)

                        dtTABLA_IMPUESTOS.ImportRow(t.Rows(0))

                        bsTABLA_IMPUESTOS.Position = bsTABLA_IMPUESTOS.Find("CODIGO", Short.Parse(.txtCodigo.Text))

                    End Using

                End Using

            End If

            .Dispose()

        End With
    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        ' Leaving through this button marks the form as not cancelled for whoever opened it.
        cancelado = False

        Me.Close()

    End Sub

    Private Sub SalirToolStripButton1_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton1.Click
        ' The toolbar exit shares the same close path as the button.
        cmdSalir_Click(sender, e)

    End Sub

    Private Sub PERCIIBBMISIONESRG393ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PERCIIBBMISIONESRG393ToolStripMenuItem.Click
        If Not Fenix_Seguridad_SQLServer_GT.oSeguridad.AGREGAR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "ARCHIVOS", "PERCEPCIONES Y OTROS TRIBUTOS DE VENTA") Then Exit Sub

        ' Left caps the description at 20 characters. This 17-character text passes unchanged.
        Dim sItem As String = Strings.Left("PERC.IIBB RG 3/93", 20)

        ' IIBB template: base NETO, rate 3.31, and the amount read as arithmetic. For example, a
        ' base of 1000 gives 1000 * 3.31 / 100 = 33.1.
        AgregarPorPlantilla(sItem, Fenix_Datos_GT.mTiposGeneral.TiposImpuestosENUM.IIBB, 914,
                            "0.00",
                            "NETO",
                            "3.31",
                            "BASE * ALIC / 100",
                            "SI")

    End Sub

    Private Sub RGIVA2408ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles RGIVA2408ToolStripMenuItem1.Click
        If Not Fenix_Seguridad_SQLServer_GT.oSeguridad.AGREGAR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "ARCHIVOS", "PERCEPCIONES Y OTROS TRIBUTOS DE VENTA") Then Exit Sub

        Dim sItem As String = Strings.Left("PERC.IVA RG 2408", 20)

        ' The doubled quotes put a literal "A" into the include condition, so it reads IMPORTE >
        ' 21.30 AND LETRA = "A".
        AgregarPorPlantilla(sItem, Fenix_Datos_GT.mTiposGeneral.TiposImpuestosENUM.IVA, Short.MinValue, "21.00",
                            "GRIVA(21)",
                            "3", "BASE * ALIC / 100", "IMPORTE > 21.30 AND LETRA = ""A""")

    End Sub

    Private Sub RGIVA2408_105ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles RGIVA2408_50ToolStripMenuItem1.Click
        If Not Fenix_Seguridad_SQLServer_GT.oSeguridad.AGREGAR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "ARCHIVOS", "PERCEPCIONES Y OTROS TRIBUTOS DE VENTA") Then Exit Sub

        ' This text is exactly 20 characters, the same limit applied with Left in the other
        ' templates.
        Dim sItem As String = "PERC.IVA RG 2408 50%"

        ' Same include condition as the 21% template, but on the 10.5 VAT group with rate 1.5. A
        ' base of 1000 gives 15.
        AgregarPorPlantilla(sItem, Fenix_Datos_GT.mTiposGeneral.TiposImpuestosENUM.IVA, Short.MinValue, "10.5",
                            "GRIVA(10.5)",
                            "1.5", "BASE * ALIC / 100", "IMPORTE > 21.30 AND LETRA = ""A""")

    End Sub

    Private Sub TASAFORESTAL2ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TASAFORESTAL2ToolStripMenuItem.Click
        If Not Fenix_Seguridad_SQLServer_GT.oSeguridad.AGREGAR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "ARCHIVOS", "PERCEPCIONES Y OTROS TRIBUTOS DE VENTA") Then Exit Sub

        Dim sItem As String = "TASA FORESTAL 2%"

        ' The base formula carries the literal text <codigo actividad> inside NEAC(...), and it
        ' reaches the dialog unchanged.
        AgregarPorPlantilla(sItem, Fenix_Datos_GT.mTiposGeneral.TiposImpuestosENUM.OTROS, Short.MaxValue, "0.00",
                            "NEAC(<codigo actividad>)",
                            "2.00", "BASE * ALIC / 100", "SI")

    End Sub

End Class
