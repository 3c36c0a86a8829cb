' Lets the user choose which kinds of accounting entries to generate for the period typed in
' txtPeriodo: sales, cash-sale income, receipts, purchases, payment orders, treasury transactions,
' issued purchase vouchers and taxes. Each kind that succeeds is exported as an XML file in a
' folder the user picks. The shared object oListados_contabilidad_archivos_asientos_xml does the
' work. The Procesar button locks the form and calls CalcularAsientos, which initialises that
' object with the period, runs one calculation per checked row and writes a tick or an X with the
' error text into the row; if anything succeeded, Grabar then serializes every checked row whose
' error column is still empty. Rows are found by a key built from the entry-type enum, so adding
' and reading rows must build that key the same way.
Imports System.ComponentModel
Imports ZenlaNix
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmListados_contabilidad_archivos_asientos_xml
    ''' <summary>
    ''' Set by CalcularAsientos when any checked entry type fails. It makes both the process button
    ''' and Grabar tell the user that some entries were left out, and it is reset at the start of
    ''' every run.
    ''' </summary>
    Dim existen_errores As Boolean = False
    ''' <summary>
    ''' Set when at least one checked entry type calculates successfully. CalcularAsientos calls
    ''' Grabar only when it is True, and Grabar checks it again itself.
    ''' </summary>
    Dim existen_asiertos As Boolean = False
    Dim proceso_cancelado As Boolean

    ''' <summary>
    ''' Builds one row per entry type, in the same order the calculations and file writes run later.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Dim oItem As ListViewItem

        ' Each row is added with the enum value turned into text by CStr as its key, an empty text
        ' and image 0. It then gets four sub-items: display name, an empty slot, a description and
        ' another empty slot. The key is what lv.Items.Item(key) matches in CalcularAsientos and
        ' Grabar. If the key is built differently here than in those lookups, the lookups return
        ' Nothing. The empty slots give the row sub-items for later indexing by column index.
        oItem = lv.Items.Add(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_VENTA), "", 0)
        oItem.SubItems.Add("VENTAS")
        oItem.SubItems.Add("")
        oItem.SubItems.Add("Genera el asiento de ventas incluyendo ventas al contado y en cuenta correinte con debito a la cuenta de Clientes.")
        oItem.SubItems.Add("")

        oItem = lv.Items.Add(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_INGRESO_VENTA_CONTADO), "", 0)
        oItem.SubItems.Add("INGRESOS POR VENTA AL CONTADO")
        oItem.SubItems.Add("")
        oItem.SubItems.Add("Genera el asiento de ingresos por cada venta al contado con crédito la cuenta de Clientes.")
        oItem.SubItems.Add("")

        oItem = lv.Items.Add(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_COBRO_CLIENTE), "", 0)
        oItem.SubItems.Add("RECIBOS")
        oItem.SubItems.Add("")
        oItem.SubItems.Add("Genera el asiento de cobros por venta en cuenta correinte con crédito a la cuenta de Clientes.")
        oItem.SubItems.Add("")

        oItem = lv.Items.Add(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_COMPRA), "", 0)
        oItem.SubItems.Add("COMPRAS")
        oItem.SubItems.Add("")
        oItem.SubItems.Add("Genera el asiento de compras incluyendo compras al contado y en cuenta correinte con crédito a la cuenta de Proveedores.")
        oItem.SubItems.Add("")

        oItem = lv.Items.Add(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_PAGO_PROVEEDOR), "", 0)
        oItem.SubItems.Add("ORDENES DE PAGO")
        oItem.SubItems.Add("")
        oItem.SubItems.Add("Genera el asiento de pagos por compra en cuenta correinte con débito a la cuenta de Proveedores.")
        oItem.SubItems.Add("")

        oItem = lv.Items.Add(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_ASIENTO_TESORERIA), "", 0)
        oItem.SubItems.Add("TRANSACCIONES DE TESORERIA")
        oItem.SubItems.Add("")
        oItem.SubItems.Add("Genera el asiento de los movimienntos cargados por Asientos de tesorería debitando o acreditando las cuentas especificadas en el registro.")
        oItem.SubItems.Add("")

        oItem = lv.Items.Add(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_VALE_COMPRA_EMITIDO), "", 0)
        oItem.SubItems.Add("VALES DE COMPRA EMITIDOS")
        oItem.SubItems.Add("")
        oItem.SubItems.Add("Genera el asiento de los vales emitidos debitando la cuenta Deudores por ventas (Activo) y acreditando Vales emitidos (Pasivo).")
        oItem.SubItems.Add("")

        oItem = lv.Items.Add(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_IMPUESTOS), "", 0)
        oItem.SubItems.Add("IMPUESTOS")
        oItem.SubItems.Add("")
        oItem.SubItems.Add("Genera el asiento de devengamiento de impuestos originados en comprobante de compras tipo impuesto.")
        oItem.SubItems.Add("")

        ' All eight types start checked, so pressing Procesar right away generates every kind of
        ' entry.
        For Each oItem In lv.Items
            oItem.Checked = True
        Next
    End Sub

    ''' <summary>
    ''' In MDI mode the form sits at the parent's top-left corner and maximises if configured.
    ''' Otherwise it takes the standard window size and opens 110 pixels below the main menu form,
    ''' aligned with its left edge.
    ''' </summary>
    Private Sub frmListados_contabilidad_imputaciones_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Top = 0
            Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED Then
                WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If
    End Sub

    ''' <summary>
    ''' Runs the whole generation synchronously on the UI thread. It needs at least one checked row;
    ''' with none, it shows an error and changes nothing.
    ''' </summary>
    Private Sub ProcesarToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProcesarToolStripButton1.Click
        If lv.CheckedItems.Count = 0 Then
            oMessageBox.MostrarError("No se han seleccionado las imputaciones que se desea generar.", "Generar imputaciones", "", Nothing)
            Exit Sub
        End If
        ' The inputs and toolbar are locked for the run. Disabling SalirToolStripButton is what
        ' the Closing handler reads to refuse closing the form mid-run. The re-enabling block
        ' below runs only when CalcularAsientos returns normally, so the two blocks must stay
        ' paired.
        lv.Enabled = False
        txtPeriodo.Enabled = False
        ProcesarToolStripButton1.Visible = False
        SalirToolStripButton.Enabled = False
        SeleccionarTodoToolStripButton.Enabled = False
        DeseleccionarTodoToolStripButton.Enabled = False
        ImprimirToolStripButton1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        CalcularAsientos()
        Me.Cursor = Cursors.Default
        ProcesarToolStripButton1.Visible = True
        SalirToolStripButton.Enabled = True
        SeleccionarTodoToolStripButton.Enabled = True
        DeseleccionarTodoToolStripButton.Enabled = True
        ImprimirToolStripButton1.Enabled = True
        txtPeriodo.Enabled = True
        lv.Enabled = True
        ' The error notice comes after the controls are unlocked. The final "finished" message
        ' follows in every case, including when the user cancelled the folder choice or nothing
        ' was saved.
        If existen_errores Then
            oMessageBox.MostrarError("Se han encontrado errores en uno o más subdiarios. Dichos asientos no serán generados.", "Generar imputaciones", "Ayúdese del detalle indicado en la columna de ERROR para resolverlo", Nothing)
        End If
        oMessageBox.MostrarInformacion("Proceso concluido.")
    End Sub

    ''' <summary>
    ''' Clears status and error text on every row, checked or not, so results from an earlier run
    ''' never linger beside rows skipped in this one.
    ''' </summary>
    Private Sub CalcularAsientos()
        Dim oRow As ListViewItem
        For Each oRow In lv.Items
            oRow.SubItems(lvcEstado.Index).Text = ""
            oRow.SubItems(lvcError.Index).Text = ""
        Next
        ' Both flags are reset per run so a previous outcome cannot trigger saving or the error
        ' notice.
        existen_asiertos = False
        existen_errores = False
        ' Inicializa receives the raw period text before any calculation, and every Calcular call
        ' below works on this same shared object, so this call has to come first.
        oListados_contabilidad_archivos_asientos_xml.Inicializa(txtPeriodo.Text)
        ' Each checked type follows the same pattern. A success writes the tick and clears the
        ' error text; a failure writes X and copies LAST_ERROR into the error column. A failure
        ' does not stop the types after it. Grabar decides whether to write a type's file from the
        ' error column, not from the tick.
        If lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_VENTA)).Checked Then
            If oListados_contabilidad_archivos_asientos_xml.CalcularImputacionesVentas() Then
                lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_VENTA)).SubItems(lvcEstado.Index).Text = "√"
                lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_VENTA)).SubItems(lvcError.Index).Text = ""
                existen_asiertos = True
            Else
                lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_VENTA)).SubItems(lvcEstado.Index).Text = "X"
                lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_VENTA)).SubItems(lvcError.Index).Text = oListados_contabilidad_archivos_asientos_xml.LAST_ERROR

                existen_errores = True
            End If
        End If
        ' Cash-sale income is calculated independently of the sales result above; only its own
        ' checkbox matters.
        If lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_INGRESO_VENTA_CONTADO)).Checked Then
            If oListados_contabilidad_archivos_asientos_xml.CalcularImputacionesIngresosVentasContado() Then
                lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_INGRESO_VENTA_CONTADO)).SubItems(lvcEstado.Index).Text = "√"
                lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_INGRESO_VENTA_CONTADO)).SubItems(lvcError.Index).Text = ""
                existen_asiertos = True
            Else
                lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_INGRESO_VENTA_CONTADO)).SubItems(lvcEstado.Index).Text = "X"
                lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_INGRESO_VENTA_CONTADO)).SubItems(lvcError.Index).Text = oListados_contabilidad_archivos_asientos_xml.LAST_ERROR
                existen_errores = True
            End If
        End If
        If lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_COBRO_CLIENTE)).Checked Then
            If oListados_contabilidad_archivos_asientos_xml.CalcularImputacionesRecibos() Then
                lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_COBRO_CLIENTE)).SubItems(lvcEstado.Index).Text = "√"
                lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_COBRO_CLIENTE)).SubItems(lvcError.Index).Text = ""
                existen_asiertos = True
            Else
                lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_COBRO_CLIENTE)).SubItems(lvcEstado.Index).Text = "X"
                lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_COBRO_CLIENTE)).SubItems(lvcError.Index).Text = oListados_contabilidad_archivos_asientos_xml.LAST_ERROR
                existen_errores = True
            End If
        End If
        ' Purchases and the blocks after it repeat the same success and failure handling, each
        ' with its own calculation method.
        If lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_COMPRA)).Checked Then
            If oListados_contabilidad_archivos_asientos_xml.CalcularImputacionesCompra() Then
                lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_COMPRA)).SubItems(lvcEstado.Index).Text = "√"
                lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_COMPRA)).SubItems(lvcError.Index).Text = ""
                existen_asiertos = True
            Else
                lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_COMPRA)).SubItems(lvcEstado.Index).Text = "X"
                lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_COMPRA)).SubItems(lvcError.Index).Text = oListados_contabilidad_archivos_asientos_xml.LAST_ERROR
                existen_errores = True
            End If
        End If
        If lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_PAGO_PROVEEDOR)).Checked Then
            If oListados_contabilidad_archivos_asientos_xml.CalcularImputacionesOrdenesPago() Then
                lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_PAGO_PROVEEDOR)).SubItems(lvcEstado.Index).Text = "√"
                lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_PAGO_PROVEEDOR)).SubItems(lvcError.Index).Text = ""
                existen_asiertos = True
            Else
                lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_PAGO_PROVEEDOR)).SubItems(lvcEstado.Index).Text = "X"
                lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_PAGO_PROVEEDOR)).SubItems(lvcError.Index).Text = oListados_contabilidad_archivos_asientos_xml.LAST_ERROR
                existen_errores = True
            End If
        End If
        If lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_ASIENTO_TESORERIA)).Checked Then
            If oListados_contabilidad_archivos_asientos_xml.CalcularImputacionesTransaccionesTesoreria() Then
                lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_ASIENTO_TESORERIA)).SubItems(lvcEstado.Index).Text = "√"
                lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_ASIENTO_TESORERIA)).SubItems(lvcError.Index).Text = ""
                existen_asiertos = True
            Else
                lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_ASIENTO_TESORERIA)).SubItems(lvcEstado.Index).Text = "X"
                lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_ASIENTO_TESORERIA)).SubItems(lvcError.Index).Text = oListados_contabilidad_archivos_asientos_xml.LAST_ERROR
                existen_errores = True
            End If
        End If

        If lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_VALE_COMPRA_EMITIDO)).Checked Then
            If oListados_contabilidad_archivos_asientos_xml.CalcularImputacionesValesCompraEmitidos() Then
                lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_VALE_COMPRA_EMITIDO)).SubItems(lvcEstado.Index).Text = "√"
                lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_VALE_COMPRA_EMITIDO)).SubItems(lvcError.Index).Text = ""
                existen_asiertos = True
            Else
                lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_VALE_COMPRA_EMITIDO)).SubItems(lvcEstado.Index).Text = "X"
                lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_VALE_COMPRA_EMITIDO)).SubItems(lvcError.Index).Text = oListados_contabilidad_archivos_asientos_xml.LAST_ERROR
                existen_errores = True
            End If
        End If
        ' Taxes run last. After this block both flags reflect every checked type.
        If lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_IMPUESTOS)).Checked Then
            If oListados_contabilidad_archivos_asientos_xml.CalcularImputacionesImpuestos() Then
                lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_IMPUESTOS)).SubItems(lvcEstado.Index).Text = "√"
                lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_IMPUESTOS)).SubItems(lvcError.Index).Text = ""
                existen_asiertos = True
            Else
                lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_IMPUESTOS)).SubItems(lvcEstado.Index).Text = "X"
                lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_IMPUESTOS)).SubItems(lvcError.Index).Text = oListados_contabilidad_archivos_asientos_xml.LAST_ERROR
                existen_errores = True
            End If
        End If
        ' Example: sales succeed and purchases fail. Both flags end True, Grabar writes only the
        ' sales file, and the purchases row keeps its X and error text. If every checked type
        ' fails, no folder is asked for.
        If existen_asiertos Then
            Grabar()
        End If


    End Sub

    ''' <summary>
    ''' CREATE_REPORT is called before the wait cursor is set. The viewer is shown modally and
    ''' disposed, and only after the dialog returns is the report closed and disposed, since the
    ''' viewer uses it as its source until then.
    ''' </summary>
    Private Sub ImprimirToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImprimirToolStripButton1.Click
        Dim oRpt As crListados_contabilidad_imputaciones = oListados_contabilidad_archivos_asientos_xml.CREATE_REPORT()
        Me.Cursor = Cursors.WaitCursor
        With frmReportesViewer
            .crv.ReportSource = oRpt
            .Text = Me.Text
            .ShowDialog()
            .Dispose()
        End With
        oRpt.Close()
        oRpt.Dispose()
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Delegates to the cmdSalir handler so both exit controls go through Me.Close and therefore
    ''' through the Closing check.
    ''' </summary>
    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        cmdSalir_Click(sender, e)
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only changes check marks. Status and error text from the last run stay until the next run
    ''' clears them.
    ''' </summary>
    Private Sub DeseleccionarTodoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeseleccionarTodoToolStripButton.Click
        Dim oItem As ListViewItem
        For Each oItem In lv.Items
            oItem.Checked = False
        Next
    End Sub

    Private Sub SeleccionarTodoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeleccionarTodoToolStripButton.Click
        Dim oItem As ListViewItem
        For Each oItem In lv.Items
            oItem.Checked = True
        Next
    End Sub

    Private Sub GrabarToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub EventoProceso()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Cancels any close request, from the toolbar or from the window itself, while
    ''' SalirToolStripButton is disabled. The shown code disables it only during a run started by
    ''' Procesar.
    ''' </summary>
    Private Sub frmListados_contabilidad_imputaciones_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        If Not SalirToolStripButton.Enabled Then
            e.Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' Writes one XML file per checked, error-free entry type into a folder chosen by the user,
    ''' then reports completion.
    ''' </summary>
    Private Sub Grabar()
        ' This check repeats the one in CalcularAsientos, so Grabar refuses to run without
        ' successful entries even if it is called from elsewhere.
        If Not existen_asiertos Then
            oMessageBox.MostrarError("No existen asientos para grabar.", "LISTADOS > CONTABILIDAD > GENERAR ARCHIVOS DE ASIENTOS XML", "", Nothing)
            Exit Sub
        End If
        ' The dialog's result value is not checked. Only an empty SelectedPath ends the save,
        ' which is what cancelling without choosing a folder leaves.
        Using oDialogo As New FolderBrowserDialog
        oDialogo.ShowDialog()
        If oDialogo.SelectedPath = "" Then
            Exit Sub
        End If
        ' The Checked state read here matches the one CalcularAsientos used, because the list
        ' stays disabled for the whole run. A row is written only when its error column is empty,
        ' and VB's And evaluates both sides. The file name is the folder, a fixed prefix, the
        ' year, a dash, the month padded by ToString("00") and ".XML". For month 3, the sales file
        ' is named VENTAS <year>-03.XML.
        If lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_VENTA)).Checked And lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_VENTA)).SubItems(lvcError.Index).Text = "" Then
            oListados_contabilidad_archivos_asientos_xml.serialize(oDialogo.SelectedPath & "\" & "VENTAS " & GetAnioPeriodo(txtPeriodo.Text) & "-" & GetMesPeriodo(txtPeriodo.Text).ToString("00") & ".XML", mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_VENTA)
        End If
        If lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_INGRESO_VENTA_CONTADO)).Checked And lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_INGRESO_VENTA_CONTADO)).SubItems(lvcError.Index).Text = "" Then
            oListados_contabilidad_archivos_asientos_xml.serialize(oDialogo.SelectedPath & "\" & "INGRESOS POR VENTAS AL CONTADO " & GetAnioPeriodo(txtPeriodo.Text) & "-" & GetMesPeriodo(txtPeriodo.Text).ToString("00") & ".XML", mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_INGRESO_VENTA_CONTADO)
        End If
        If lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_COBRO_CLIENTE)).Checked And lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_COBRO_CLIENTE)).SubItems(lvcError.Index).Text = "" Then
            oListados_contabilidad_archivos_asientos_xml.serialize(oDialogo.SelectedPath & "\" & "RECIBOS " & GetAnioPeriodo(txtPeriodo.Text) & "-" & GetMesPeriodo(txtPeriodo.Text).ToString("00") & ".XML", mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_COBRO_CLIENTE)
        End If
        If lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_COMPRA)).Checked And lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_COMPRA)).SubItems(lvcError.Index).Text = "" Then
            oListados_contabilidad_archivos_asientos_xml.serialize(oDialogo.SelectedPath & "\" & "COMPRAS " & GetAnioPeriodo(txtPeriodo.Text) & "-" & GetMesPeriodo(txtPeriodo.Text).ToString("00") & ".XML", mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_COMPRA)
        End If
        If lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_PAGO_PROVEEDOR)).Checked And lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_PAGO_PROVEEDOR)).SubItems(lvcError.Index).Text = "" Then
            ' File prefixes do not always match the list labels; payment orders are saved with the
            ' prefix PAGOS.
            oListados_contabilidad_archivos_asientos_xml.serialize(oDialogo.SelectedPath & "\" & "PAGOS " & GetAnioPeriodo(txtPeriodo.Text) & "-" & GetMesPeriodo(txtPeriodo.Text).ToString("00") & ".XML", mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_PAGO_PROVEEDOR)
        End If
        If lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_ASIENTO_TESORERIA)).Checked And lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_ASIENTO_TESORERIA)).SubItems(lvcError.Index).Text = "" Then
            oListados_contabilidad_archivos_asientos_xml.serialize(oDialogo.SelectedPath & "\" & "ASIENTOS DE TESORERIA " & GetAnioPeriodo(txtPeriodo.Text) & "-" & GetMesPeriodo(txtPeriodo.Text).ToString("00") & ".XML", mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_ASIENTO_TESORERIA)
        End If
        If lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_VALE_COMPRA_EMITIDO)).Checked And lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_VALE_COMPRA_EMITIDO)).SubItems(lvcError.Index).Text = "" Then
            ' Issued purchase vouchers are saved with the prefix VALES DE COMPRA PROPIOS.
            oListados_contabilidad_archivos_asientos_xml.serialize(oDialogo.SelectedPath & "\" & "VALES DE COMPRA PROPIOS " & GetAnioPeriodo(txtPeriodo.Text) & "-" & GetMesPeriodo(txtPeriodo.Text).ToString("00") & ".XML", mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_VALE_COMPRA_EMITIDO)
        End If
        If lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_IMPUESTOS)).Checked And lv.Items.Item(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_IMPUESTOS)).SubItems(lvcError.Index).Text = "" Then
            ' The enum value passed with each path tells serialize which calculated entry set to
            ' write, so path prefix and enum must be changed together.
            oListados_contabilidad_archivos_asientos_xml.serialize(oDialogo.SelectedPath & "\" & "IMPUESTOS Y OTROS " & GetAnioPeriodo(txtPeriodo.Text) & "-" & GetMesPeriodo(txtPeriodo.Text).ToString("00") & ".XML", mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_IMPUESTOS)
        End If

        ' Shown after every serialize call has returned. When any type failed, the message adds
        ' that those entries were skipped.
        If existen_errores Then
            oMessageBox.MostrarInformacion("Los archivos ha sido genrados." & vbCrLf & "´Los asientos con errores fueron omitidos.", "LISTADOS > CONTABILIDAD > GENERAR ASIENTOS XML")
        Else
            oMessageBox.MostrarInformacion("Los archivos ha sido genrados.", "LISTADOS > CONTABILIDAD > GENERAR ASIENTOS XML")
        End If
        End Using
    End Sub

End Class
