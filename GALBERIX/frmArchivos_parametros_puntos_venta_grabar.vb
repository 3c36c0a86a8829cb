' Edits or creates one point-of-sale record for the current company (REGISTRO_CUIT) and its
' document counters. The constructor builds an in-memory counter table and fills the combo boxes.
' Load then reads the TABLA_PUNTOS_VENTA row for PARAMETRO_PUNTO_VENTA into the controls, or
' prepares a new record when none exists. cmdGrabar validates the inputs and writes everything in
' two successive transactions. The caller sets PARAMETRO_PUNTO_VENTA before showing the form and
' reads CANCELADO (and, for a new record, PARAMETRO_PUNTO_VENTA) after it hides itself.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

''' <summary>
''' The form hides rather than closes on Save or Cancel, so its public fields can still be read by
''' whoever showed it.
''' </summary>
Public Class frmArchivos_parametros_puntos_venta_grabar

    ''' <summary>
    ''' Starts True so that leaving the form by any path other than a successful save reports a
    ''' cancellation.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Must be set before the form loads, because Load looks the record up with it. After a new
    ''' record is saved it holds the number just inserted.
    ''' </summary>
    Public PARAMETRO_PUNTO_VENTA As Integer
    Public PARAMETRO_TIPO_FORMA_EMISION As TiposFormaEmisionFacturaENUM

    ''' <summary>
    ''' Holds one row per document type with TIPO, DESCRIPCION and an editable CONTADOR. It is bound
    ''' to the grid and is the only place the counters live between Load and Save.
    ''' </summary>
    Private dtContadores As DataTable = New DataTable
    Private bsContadores As BindingSource = New BindingSource
    ''' <summary>
    ''' Number of rows that came from TIPOS_COMPROBANTE. Those rows occupy indexes 0 to
    ''' nContadores-1 of dtContadores, ahead of the fixed rows appended later. Load and Save rely on
    ''' this boundary to treat the two groups differently.
    ''' </summary>
    Private nContadores As Integer = 0
    ''' <summary>
    ''' True when Load finds no existing row. This decides between INSERT and UPDATE, enables the
    ''' duplicate-number check and unlocks txtNumero.
    ''' </summary>
    Private flag_nuevo As Boolean

    ''' <summary>
    ''' Everything filled here must exist before Load runs, since Load writes into dtContadores and
    ''' sets the combo selections.
    ''' </summary>
    Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

        If oTABLA_CUITS.SELECT_CONDICION_IVA(REGISTRO_CUIT) = TiposCondicionIvaEmpresasENUM.RESPONSABLE_INSCRIPTO Then
            ' The company's IVA condition picks which flag columns filter the document types. The
            ' constant 0 AS CONTADOR gives every row an editable counter column before any saved
            ' values are loaded.
            Using da As New SqlDataAdapter("SELECT TIPO, DESCRIPCION, 0 AS CONTADOR FROM TIPOS_COMPROBANTE WHERE (RIRI = 1 OR RIOT = 1) AND ADMITE_CONTROL_CONTADOR = 1", CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                da.Fill(dtContadores)
            End Using
        Else
            Using da As New SqlDataAdapter("SELECT TIPO, DESCRIPCION, 0 AS CONTADOR FROM TIPOS_COMPROBANTE WHERE (OTRI = 1 OR OTOT = 1) AND ADMITE_CONTROL_CONTADOR = 1", CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                da.Fill(dtContadores)
            End Using
        End If

        ' Making TIPO the primary key is what lets Rows.Find locate the fixed rows by code. It
        ' also means an appended code equal to one already loaded from the database would throw a
        ' constraint error on Rows.Add.
        dtContadores.PrimaryKey = New DataColumn() {dtContadores.Columns("TIPO")}

        ' Captured before the fixed rows are added, so it counts only the database types.
        nContadores = dtContadores.Rows.Count

        ' Eight fixed document types are appended with counters starting at 0. They are saved
        ' through their own dedicated columns and methods rather than through the per-type counter
        ' columns.
        Dim drR1 As DataRow = dtContadores.NewRow
        drR1("tipo") = CShort(10001)
        drR1("descripcion") = "RECIBO X"
        drR1("contador") = 0
        dtContadores.Rows.Add(drR1)

        Dim drD1 As DataRow = dtContadores.NewRow
        drD1("tipo") = CShort(10002)
        drD1("descripcion") = "ORDEN DE PAGO"
        drD1("contador") = 0
        dtContadores.Rows.Add(drD1)

        Dim drD2 As DataRow = dtContadores.NewRow
        drD2("tipo") = CShort(10004)
        drD2("descripcion") = "REMITO X"
        drD2("contador") = 0
        dtContadores.Rows.Add(drD2)

        Dim drD3 As DataRow = dtContadores.NewRow
        drD3("tipo") = CShort(10003)
        drD3("descripcion") = "REMITO R"
        drD3("contador") = 0
        dtContadores.Rows.Add(drD3)

        Dim drD4 As DataRow = dtContadores.NewRow
        drD4("tipo") = CShort(10005)
        drD4("descripcion") = "PRESUPUESTO"
        drD4("contador") = 0
        dtContadores.Rows.Add(drD4)

        Dim drD5 As DataRow = dtContadores.NewRow
        drD5("tipo") = CShort(10006)
        drD5("descripcion") = "PEDIDO"
        drD5("contador") = 0
        dtContadores.Rows.Add(drD5)

        Dim drD6 As DataRow = dtContadores.NewRow
        drD6("tipo") = CShort(10007)
        drD6("descripcion") = "ORDEN DE COMPRA"
        drD6("contador") = 0
        dtContadores.Rows.Add(drD6)

        Dim drD7 As DataRow = dtContadores.NewRow
        drD7("tipo") = CShort(10008)
        drD7("descripcion") = "ORDEN DE REPARTO"
        drD7("contador") = 0
        dtContadores.Rows.Add(drD7)

        bsContadores.DataSource = dtContadores
        ' The sort changes only the order shown in the grid. The code elsewhere uses Rows(n),
        ' which follows the table's insertion order, so the database rows still come first.
        bsContadores.Sort = "TIPO"

        ' The grid shows only its designer-defined columns, including dgcContador, which Load uses
        ' to place the cursor.
        dg.AutoGenerateColumns = False
        dg.DataSource = bsContadores

        'Buscamos las jurisdicciones.
        Using da As New SqlDataAdapter("SELECT * FROM TIPOS_PROVINCIA ORDER BY NOMBRE", CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim dt As New DataTable
            da.Fill(dt)
            Dim bs As New BindingSource
            bs.DataSource = dt
            bs.Sort = "NOMBRE"

            txtCodigo_jurisdiccion.DataSource = bs
            txtCodigo_jurisdiccion.DisplayMember = "NOMBRE"
            txtCodigo_jurisdiccion.ValueMember = "CODIGO"

            ' The combo starts with no selection, so Save's check of SelectedValue catches a
            ' jurisdiction that was never chosen.
            txtCodigo_jurisdiccion.SelectedIndex = -1
        End Using

        Using da As New SqlDataAdapter("SELECT * FROM TIPOS_FORMA_EMISION_FACTURA ORDER BY TIPO", CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim dt As New DataTable
            da.Fill(dt)
            Dim bs As New BindingSource
            bs.DataSource = dt
            bs.Sort = "TIPO"

            txtTipo_forma_emision_factura.DataSource = bs
            txtTipo_forma_emision_factura.DisplayMember = "DESCRIPCION"
            txtTipo_forma_emision_factura.ValueMember = "TIPO"

            ' Left unselected for the same reason: Save refuses to continue until an emission type
            ' is picked.
            txtTipo_forma_emision_factura.SelectedIndex = -1
        End Using

        ' Lists the company's business units as "number - description", with the number as the
        ' stored value.
        Using da As New SqlDataAdapter("SELECT NUMERO, LTRIM(STR(NUMERO)) + ' - ' + DESCRIPCION AS DESCRIPCION FROM TABLA_UNIDADES_NEGOCIO WHERE REGISTRO_CUIT = " & REGISTRO_CUIT, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim dt As New DataTable
            da.Fill(dt)
            Dim bs As New BindingSource
            bs.DataSource = dt
            ' A blank row is added whose NUMERO is null. It lets the user pick "no unit" and sorts
            ' ahead of the real units.
            dt.Rows.Add(dt.NewRow)
            bs.Sort = "NUMERO"

            txtNumero_unidad_negocio.DataSource = bs
            txtNumero_unidad_negocio.DisplayMember = "DESCRIPCION"
            txtNumero_unidad_negocio.ValueMember = "NUMERO"

            ' Two rows means exactly one real unit plus the blank row. After sorting, that unit
            ' sits at index 1, so it is selected and the combo is locked. With zero or several
            ' units, the user must choose.
            If dt.Rows.Count = 2 Then
                txtNumero_unidad_negocio.SelectedIndex = 1
                txtNumero_unidad_negocio.Enabled = False
            Else
                txtNumero_unidad_negocio.SelectedIndex = -1
            End If
        End Using

        ' Defaults for a new record. Load replaces them with stored values, or with P_NUMERO_LOCAL
        ' for a new point of sale.
        txtNumero_base_datos_local.Text = "0"
        txtNumero_establecimiento.Text = "1"
    End Sub

    ''' <summary>
    ''' Runs after the constructor, so dtContadores, nContadores and the combo data sources are
    ''' already in place.
    ''' </summary>
    Private Sub frmArchivos_parametros_puntos_venta_editar_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Using cn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            ' The point-of-sale number and the company register together identify the row. A
            ' missing row means the form is creating a new point of sale.
            Using cm As New SqlCommand("SELECT * FROM TABLA_PUNTOS_VENTA WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & " AND NUMERO = " & PARAMETRO_PUNTO_VENTA, cn)
                Dim dr As SqlDataReader = cm.ExecuteReader
                If dr.Read Then
                    flag_nuevo = False
                    ' Only the database document types have per-type columns. The column name is
                    ' built from the type code; for example, type 1 is read from
                    ' CONTADOR_FACTURAS_1.
                    For n As Integer = 0 To nContadores - 1
                        dtContadores.Rows(n)("CONTADOR") = dr("CONTADOR_FACTURAS_" & dtContadores.Rows(n)("tipo").ToString)
                    Next
                    txtCAI.Text = dr("cai").ToString
                    If dr("fecha_vence_cai") IsNot DBNull.Value Then
                        ' The date is shown only when stored, so an empty date mask stays empty
                        ' for records without one.
                        txtFecha_vence_cai.Text = Format(dr("fecha_vence_cai"), "dd/MM/yyyy")
                    End If
                    If dr("codigo_jurisdiccion") IsNot DBNull.Value Then
                        txtCodigo_jurisdiccion.SelectedValue = dr("codigo_jurisdiccion")
                    Else
                        ' A record with no stored jurisdiction gets the first province in name
                        ' order, so the jurisdiction check in Save does not stop the user later.
                        txtCodigo_jurisdiccion.SelectedIndex = 0
                    End If
                    txtTipo_forma_emision_factura.SelectedValue = dr("TIPO_FORMA_EMISION_FACTURA")
                    txtObservaciones.Text = dr("OBSERVACIONES").ToString
                    If dr("REGISTRO_CENTRO_COSTO") IsNot DBNull.Value Then
                        ' The stored value is the cost center's internal register, turned back
                        ' into its code and description for display.
                        txtCodigo_centro_costo.Text = oTABLA_CENTROS_COSTO.SELECT_CODIGO(CInt(dr("REGISTRO_CENTRO_COSTO")))
                        txtDescripcion_centro_costo.Text = oTABLA_CENTROS_COSTO.SELECT_DESCRIPCION(CInt(dr("REGISTRO_CENTRO_COSTO")))
                    End If
                    txtNumero_unidad_negocio.SelectedValue = dr("NUMERO_UNIDAD_NEGOCIO")
                    txtNumero_base_datos_local.Text = dr("NUMERO_LOCAL").ToString

                    txtNumero_establecimiento.Text = dr("NUMERO_ESTABLECIMIENTO").ToString
                    txtDomicilio1.Text = dr("DOMICILIO1").ToString
                    txtDomicilio2.Text = dr("DOMICILIO2").ToString
                    ' The fixed rows are found by code through the primary key, and each takes its
                    ' counter from its own named column.
                    dtContadores.Rows.Find(CShort(10001))("CONTADOR") = dr("numero_recibo")
                    dtContadores.Rows.Find(CShort(10002))("CONTADOR") = dr("numero_orden_pago")
                    dtContadores.Rows.Find(CShort(10004))("CONTADOR") = dr("numero_remito_x")
                    dtContadores.Rows.Find(CShort(10003))("CONTADOR") = dr("numero_remito_r")
                    dtContadores.Rows.Find(CShort(10005))("CONTADOR") = dr("numero_presupuesto")
                    dtContadores.Rows.Find(CShort(10006))("CONTADOR") = dr("numero_pedido")
                    dtContadores.Rows.Find(CShort(10007))("CONTADOR") = dr("numero_orden_compra")
                    dtContadores.Rows.Find(CShort(10008))("CONTADOR") = dr("numero_orden_reparto")
                Else
                    flag_nuevo = True
                    ' A new point of sale starts with the company's own two address lines as its
                    ' printing address.
                    txtDomicilio1.Text = oTABLA_CUITS.SELECT_DOMICILIO(REGISTRO_CUIT)
                    txtDomicilio2.Text = oTABLA_CUITS.SELECT_DOMICILIO2(REGISTRO_CUIT)
                End If
            End Using
        End Using

        If flag_nuevo Then
            txtNumero.Enabled = True
            ' A new record takes the local database number from P_NUMERO_LOCAL instead of the
            ' constructor's default of "0".
            txtNumero_base_datos_local.Text = P_NUMERO_LOCAL.ToString
        Else
            ' The number is shown zero-padded to five digits, for example 5 becomes "00005". It is
            ' locked because it identifies the existing row.
            txtNumero.Text = Format(PARAMETRO_PUNTO_VENTA, "00000")
            txtNumero.Enabled = False
        End If

        ' When P_NUMERO_LOCAL is nonzero, the local database number cannot be changed here.
        If P_NUMERO_LOCAL <> 0 Then
            txtNumero_base_datos_local.Enabled = False
        End If

        ' Places the cursor on the counter of the first grid row so counters can be typed straight
        ' away.
        If dg.Rows.Count > 0 Then
            dg.CurrentCell = dg.Rows(0).Cells("dgcContador")
        End If

    End Sub

    ''' <summary>
    ''' Each check below shows a message, focuses the offending control and leaves without saving,
    ''' keeping CANCELADO unchanged. Only when every check passes are the two transactions run.
    ''' </summary>
    Private Sub cmdGrabar_Click(sender As Object, e As EventArgs) Handles cmdGrabar.Click

        Dim punto_venta As Integer
        If Not Integer.TryParse(txtNumero.Text, punto_venta) Then
            MessageBox.Show("Número incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero.Focus()
            Exit Sub
        End If

        ' The duplicate check applies only to new records. An existing record keeps its locked
        ' number.
        If flag_nuevo And oTABLA_PUNTOS_VENTA.EXISTE(punto_venta) Then
            MessageBox.Show("Número duplicado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero.Focus()
            Exit Sub
        End If

        Dim fecha As Date
        ' A date is required only when the text box beside it has text.
        If txtCAI.Text <> "" Then
            If Not Date.TryParse(txtFecha_vence_cai.Text, fecha) Then
                MessageBox.Show("Fecha inválida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_vence_cai.Focus()
                Exit Sub
            End If
        End If

        ' "  /  /" is the text of the unfilled date mask. Any partly or fully typed date must
        ' parse, even when the first check did not apply.
        If txtFecha_vence_cai.Text <> "  /  /" Then
            If Not Date.TryParse(txtFecha_vence_cai.Text, fecha) Then
                MessageBox.Show("Fecha inválida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_vence_cai.Focus()
                Exit Sub
            End If
        End If

        If txtTipo_forma_emision_factura.SelectedValue Is Nothing Then
            MessageBox.Show("Seleccione el tipo de emisión de facturas en este punto de venta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtTipo_forma_emision_factura.Focus()
            Exit Sub
        End If

        ' Without text in txtCAI, the date is reset to the default Date value, discarding whatever
        ' was typed in the date box.
        If txtCAI.Text = "" Then
            fecha = Nothing
        End If

        If txtCodigo_jurisdiccion.SelectedValue Is Nothing Then
            MessageBox.Show("Seleccione la jurisdicción.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCodigo_jurisdiccion.Focus()
            Exit Sub
        End If

        ' SelectedValue is an Object holding the CODIGO column, and it is converted to Short on
        ' assignment.
        Dim codigo_jurisdiccion As Short = txtCodigo_jurisdiccion.SelectedValue

        Dim numero_local As Byte
        ' The local database number must fit in a Byte (0 to 255); for example, "300" fails here
        ' and the form switches to tab 1.
        If Not Byte.TryParse(txtNumero_base_datos_local.Text, numero_local) Then
            Me.TabControl1.SelectedIndex = 1
            oMessageBox.MostrarError("Número de base de datos inválido.", "ARCHIVOS > PARAMETROS > PUNTOS DE VENTA", "", Nothing)
            txtNumero_base_datos_local.Focus()
            Exit Sub
        End If

        If txtNumero_establecimiento.Text = "" Then
            ' The default button is No, so pressing Enter cancels the save rather than accepting
            ' an empty establishment number.
            If MessageBox.Show("Si no establece ahora el número de establecimiento le será requerida en cada venta." & ControlChars.CrLf & ControlChars.CrLf & "Ignorar y continuar?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        End If

        Dim numero_establecimiento As Short
        If txtNumero_establecimiento.Text <> "" Then
            If Not Short.TryParse(txtNumero_establecimiento.Text, numero_establecimiento) Then
                Me.TabControl1.SelectedIndex = 1
                oMessageBox.MostrarError("Número de establecimiento inválido.", "ARCHIVOS > PARAMETROS > PUNTOS DE VENTA", "", Nothing)
                txtNumero_establecimiento.Focus()
                Exit Sub
            End If
        Else
            ' An empty establishment number is saved as 0.
            numero_establecimiento = New Integer
        End If

        If txtDomicilio1.Text = "" Then
            Me.TabControl1.SelectedIndex = TabPageDomicilio.ImageIndex
            oMessageBox.MostrarError("Falta el domicilio para la impresión de comprobantes.", "ARCHIVOS > PARAMETROS > PUNTOS DE VENTA", "", Nothing)
            txtDomicilio1.Focus()
            Exit Sub
        End If

        If txtDomicilio2.Text = "" Then
            Me.TabControl1.SelectedIndex = TabPageDomicilio.ImageIndex
            oMessageBox.MostrarError("Falta el domicilio para la impresión de comprobantes.", "ARCHIVOS > PARAMETROS > PUNTOS DE VENTA", "", Nothing)
            txtDomicilio2.Focus()
            Exit Sub
        End If

        ' The cost center is optional, but a typed code must exist.
        If txtCodigo_centro_costo.Text <> "" And Not oTABLA_CENTROS_COSTO.EXISTE(txtCodigo_centro_costo.Text) Then
            Me.TabControl1.SelectedIndex = 2
            oMessageBox.MostrarError("El centro de costo indicado no existe.", "ARCHIVOS > PARAMETROS > PUNTOS DE VENTA > Grabar", "", Nothing)
            txtCodigo_centro_costo.Focus()
            Exit Sub
        End If

        ' Nothing means no item is selected; DBNull means the blank row was picked. Both count as
        ' "no business unit" and require confirmation.
        If txtNumero_unidad_negocio.SelectedValue Is Nothing OrElse txtNumero_unidad_negocio.SelectedValue Is DBNull.Value Then
            If MessageBox.Show("Si no establece ahora la Unidad de negocio le será requerida en cada venta." & ControlChars.CrLf & ControlChars.CrLf & "Ignorar y continuar?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        End If

        Dim REGISTRO_CENTRO_COSTO As Integer
        If txtCodigo_centro_costo.Text <> "" Then
            REGISTRO_CENTRO_COSTO = oTABLA_CENTROS_COSTO.SELECT_REGISTRO(txtCodigo_centro_costo.Text)
        Else
            ' With no cost center entered, Integer.MinValue is the register value passed to INSERT
            ' or UPDATE.
            REGISTRO_CENTRO_COSTO = Integer.MinValue
        End If

        Dim numero_unidad_negocio As Byte
        ' The blank row yields DBNull and is stored as 0. With no selection, SelectedValue is
        ' Nothing, which also converts to 0 for a Byte.
        If txtNumero_unidad_negocio.SelectedValue IsNot DBNull.Value Then
            numero_unidad_negocio = txtNumero_unidad_negocio.SelectedValue
        Else
            numero_unidad_negocio = 0
        End If

        ' First transaction: the main record plus the per-type counters. If anything throws before
        ' Commit, disposing the connection ends the transaction uncommitted.
        Using cn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            cn.Open()

            Dim tr As SqlTransaction = cn.BeginTransaction

            If flag_nuevo Then
                oTABLA_PUNTOS_VENTA.INSERT(tr, punto_venta, codigo_jurisdiccion, txtTipo_forma_emision_factura.SelectedValue, txtDomicilio1.Text, txtDomicilio2.Text, txtCAI.Text, fecha, txtObservaciones.Text, REGISTRO_CENTRO_COSTO, numero_unidad_negocio, numero_local, numero_establecimiento)
                ' From here on PARAMETRO_PUNTO_VENTA is the key for every counter update. For an
                ' existing record it already equals punto_venta, because txtNumero was filled from
                ' it and locked.
                PARAMETRO_PUNTO_VENTA = punto_venta
            Else
                oTABLA_PUNTOS_VENTA.UPDATE(tr, punto_venta, codigo_jurisdiccion, txtTipo_forma_emision_factura.SelectedValue, txtDomicilio1.Text, txtDomicilio2.Text, txtCAI.Text, fecha, txtObservaciones.Text, REGISTRO_CENTRO_COSTO, numero_unidad_negocio, numero_local, numero_establecimiento)
            End If

            ' Only the rows loaded from TIPOS_COMPROBANTE are written here; the fixed rows beyond
            ' nContadores are written in the next transaction.
            For n As Integer = 0 To nContadores - 1
                oTABLA_PUNTOS_VENTA.UPDATE_CONTADOR_FACTURAS(tr, PARAMETRO_PUNTO_VENTA, dtContadores.Rows(n)("tipo"), dtContadores.Rows(n)("CONTADOR"))
            Next

            tr.Commit()

        End Using

        ' The fixed counters are read back by code after any grid edits, converting each CONTADOR
        ' to Integer.
        Dim numero_recibo As Integer = dtContadores.Rows.Find(CShort(10001))("CONTADOR")
        Dim numero_orden_pago As Integer = dtContadores.Rows.Find(CShort(10002))("CONTADOR")
        Dim numero_remito_r As Integer = dtContadores.Rows.Find(CShort(10003))("CONTADOR")
        Dim numero_remito_x As Integer = dtContadores.Rows.Find(CShort(10004))("CONTADOR")
        Dim numero_presupuesto As Integer = dtContadores.Rows.Find(CShort(10005))("CONTADOR")
        Dim numero_pedido As Integer = dtContadores.Rows.Find(CShort(10006))("CONTADOR")
        Dim numero_orden_compra As Integer = dtContadores.Rows.Find(CShort(10007))("CONTADOR")
        Dim numero_orden_reparto As Integer = dtContadores.Rows.Find(CShort(10008))("CONTADOR")

        ' This is a separate second transaction. Once the first has committed, a failure here
        ' leaves the main record saved without these counters.
        Using cn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            cn.Open()

            Dim tr As SqlTransaction = cn.BeginTransaction

            oTABLA_PUNTOS_VENTA.UPDATE_NUMERO_RECIBO(tr, PARAMETRO_PUNTO_VENTA, numero_recibo)
            oTABLA_PUNTOS_VENTA.UPDATE_NUMERO_ORDEN_PAGO(tr, PARAMETRO_PUNTO_VENTA, numero_orden_pago)
            oTABLA_PUNTOS_VENTA.UPDATE_NUMERO_REMITO_R(tr, PARAMETRO_PUNTO_VENTA, numero_remito_r)
            oTABLA_PUNTOS_VENTA.UPDATE_NUMERO_REMITO_X(tr, PARAMETRO_PUNTO_VENTA, numero_remito_x)
            oTABLA_PUNTOS_VENTA.UPDATE_NUMERO_PRESUPUESTO(tr, PARAMETRO_PUNTO_VENTA, numero_presupuesto)
            oTABLA_PUNTOS_VENTA.UPDATE_NUMERO_PEDIDO(tr, PARAMETRO_PUNTO_VENTA, numero_pedido)
            oTABLA_PUNTOS_VENTA.UPDATE_NUMERO_ORDEN_COMPRA(tr, PARAMETRO_PUNTO_VENTA, numero_orden_compra)
            oTABLA_PUNTOS_VENTA.UPDATE_NUMERO_ORDEN_REPARTO(tr, PARAMETRO_PUNTO_VENTA, numero_orden_reparto)
            ' The jurisdiction is written again here, after it was already passed to INSERT or
            ' UPDATE.
            oTABLA_PUNTOS_VENTA.UPDATE_CODIGO_JURISDICCION(tr, PARAMETRO_PUNTO_VENTA, codigo_jurisdiccion)

            tr.Commit()

        End Using

        MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.None)
        ' Only a completed save clears CANCELADO. Hiding keeps the instance alive for the caller
        ' to read.
        CANCELADO = False
        Me.Hide()

    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Shows the grid's conversion error message, for example from non-numeric text typed into a
    ''' counter cell, in place of the grid's default error dialog.
    ''' </summary>
    Private Sub dg_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dg.DataError
        MessageBox.Show(e.Exception.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        e.Cancel = False
    End Sub

    Private Sub txtCAI_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCAI.KeyPress
        ' Each KeyPress handler passes the keystroke to the shared KeyPressed routine with the
        ' filter mode named in its call.
        KeyPressed(e, KeyPressedENUM.Fecha)
    End Sub

    Private Sub txtFecha_vence_cai_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_vence_cai.KeyPress
        KeyPressed(e, KeyPressedENUM.Fecha)
    End Sub

    Private Sub txtTipo_forma_emision_factura_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_forma_emision_factura.KeyPress
        KeyPressed(e, KeyPressedENUM.Combo)
    End Sub

    Private Sub txtCodigo_jurisdiccion_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_jurisdiccion.KeyPress
        KeyPressed(e, KeyPressedENUM.Combo)
    End Sub

    Private Sub txtNumero_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero.KeyPress
        KeyPressed(e, KeyPressedENUM.Fecha)
    End Sub

    Private Sub txtTipo_forma_emision_remitos_R_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, KeyPressedENUM.Combo)
    End Sub

    Private Sub txtObservaciones_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtObservaciones.KeyPress
        KeyPressed(e, KeyPressedENUM.TodoSinFiltro)
    End Sub

    ''' <summary>
    ''' An empty result from the search, or a code that no longer exists, clears the description and
    ''' keeps the previous code.
    ''' </summary>
    Private Sub cmdBuscarCentroCosto_Click(sender As Object, e As EventArgs) Handles cmdBuscarCentroCosto.Click

        Dim CODIGO As String

        CODIGO = oBuscar_centro_costo.Buscar

        If CODIGO = "" Then
            txtDescripcion_centro_costo.Text = ""
            Exit Sub
        End If

        If Not oTABLA_CENTROS_COSTO.EXISTE(CODIGO) Then
            txtDescripcion_centro_costo.Text = ""
            Exit Sub
        End If

        txtCodigo_centro_costo.Text = CODIGO

        Dim REGISTRO_CENTRO_COSTO As Integer

        REGISTRO_CENTRO_COSTO = oTABLA_CENTROS_COSTO.SELECT_REGISTRO(txtCodigo_centro_costo.Text)

        txtDescripcion_centro_costo.Text = oTABLA_CENTROS_COSTO.SELECT_DESCRIPCION(REGISTRO_CENTRO_COSTO)

        ' Moving focus to the code box and then sending TAB makes focus leave it again, which runs
        ' the LostFocus handler below on the new code.
        txtCodigo_centro_costo.Focus()

        System.Windows.Forms.SendKeys.Send("{TAB}")

    End Sub

    Private Sub txtCodigo_centro_costo_GotFocus(sender As Object, e As EventArgs) Handles txtCodigo_centro_costo.GotFocus

        ' Selecting all on focus lets a new code replace the old one as it is typed.
        txtCodigo_centro_costo.SelectAll()

    End Sub

    Private Sub txtCodigo_centro_costo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo_centro_costo.KeyPress
        KeyPressed(e, KeyPressedENUM.TodoSinFiltro)
    End Sub

    ''' <summary>
    ''' Trims the code so lookups and Save's existence check use the same text. An unknown or empty
    ''' code clears the description.
    ''' </summary>
    Private Sub txtCodigo_centro_costo_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo_centro_costo.LostFocus

        txtCodigo_centro_costo.Text = txtCodigo_centro_costo.Text.Trim

        If Not oTABLA_CENTROS_COSTO.EXISTE(txtCodigo_centro_costo.Text) Then
            txtDescripcion_centro_costo.Text = ""
            Exit Sub
        End If

        txtDescripcion_centro_costo.Text = oTABLA_CENTROS_COSTO.SELECT_DESCRIPCION(oTABLA_CENTROS_COSTO.SELECT_REGISTRO(txtCodigo_centro_costo.Text))

    End Sub

    Private Sub txtNumero_establecimiento_GotFocus(sender As Object, e As System.EventArgs) Handles txtNumero_establecimiento.GotFocus
        txtNumero_establecimiento.SelectAll()
    End Sub

    Private Sub txtNumero_establecimiento_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_establecimiento.KeyPress
        KeyPressed(e, KeyPressedENUM.Fecha)
    End Sub

    ''' <summary>
    ''' The description is refreshed only when the text parses as a Short and the establishment
    ''' exists. Otherwise the previous description stays.
    ''' </summary>
    Private Sub txtNumero_establecimiento_LostFocus(sender As Object, e As System.EventArgs) Handles txtNumero_establecimiento.LostFocus

        Dim numero_establecimiento As Short
        If Short.TryParse(txtNumero_establecimiento.Text, numero_establecimiento) Then
            If oTABLA_ESTABLECIMIENTOS.EXISTE(numero_establecimiento) Then
                txtDescripcion_establecimiento.Text = oTABLA_ESTABLECIMIENTOS.SELECT_DESCRIPCION(numero_establecimiento)
            End If
        End If

    End Sub

    Private Sub txtDomicilio_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtDomicilio1.TextChanged

    End Sub

    ''' <summary>
    ''' Trimming turns a spaces-only address into an empty string, which Save then rejects as a
    ''' missing address.
    ''' </summary>
    Private Sub txtDomicilio_LostFocus(sender As Object, e As EventArgs) Handles txtDomicilio1.LostFocus
        txtDomicilio1.Text = txtDomicilio1.Text.Trim
    End Sub

    Private Sub txtDomicilio1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDomicilio1.KeyPress
        KeyPressed(e, KeyPressedENUM.TodoSinFiltro)
    End Sub

    Private Sub txtDomicilio2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDomicilio2.KeyPress
        KeyPressed(e, KeyPressedENUM.TodoSinFiltro)
    End Sub

    ''' <summary>
    ''' Same trimming for the second address line, so Save's empty check also applies to it.
    ''' </summary>
    Private Sub txtDomicilio2_LostFocus(sender As Object, e As EventArgs) Handles txtDomicilio2.LostFocus
        txtDomicilio2.Text = txtDomicilio2.Text.Trim
    End Sub
End Class
