''' <summary>
''' Builds or edits a payment order for harvest crew work. The order is made of three in-memory
''' tables bound to grids: scale tickets, other concepts and applied advance payments. When
''' PARAMETRO_REGISTRO is nonzero, Load fills those tables and the treasury entries from the stored
''' order; otherwise it prepares a new one with a default account. Every change to a table ends in
''' TOTALIZA, which writes the totals into text boxes that validation and saving later parse back.
''' Saving runs in a fixed order: the number dialog, ValidaDatos (whose last step is the treasury
''' dialog that replaces dsASIENTOS_TESORERIA), then GRABAR_ORDEN_PAGO in one transaction, after
''' which CANCELADO becomes False and the form hides.
''' </summary>
Public Class frmMovimientos_ordenes_pago_grabar_cuadrillero

    ''' <summary>
    ''' Starts True, so leaving the form any way other than a successful save reports cancellation
    ''' to the caller; only the save and print handlers set it False, and only after
    ''' GRABAR_ORDEN_PAGO has returned.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' VB converts this Integer to Boolean in the bare If tests below, so any nonzero value takes
    ''' the edit path and zero takes the new-order path.
    ''' </summary>
    Public PARAMETRO_REGISTRO As Integer = 0 '0 si es un registro nuevo sino es el registro que se desea modificar
    ''' <summary>
    ''' Used only for new orders: it is shown in the status bar and becomes NUMERO1, and its counter
    ''' plus one becomes the proposed NUMERO2.
    ''' </summary>
    Public PARAMETRO_PUNTO_VENTA As Integer
    ''' <summary>
    ''' In edit mode Load overwrites the caller's value with the NUMERO_CAJA stored on the order. It
    ''' is then passed to the treasury dialogs and to INSERT/UPDATE, together with that box's
    ''' closure number.
    ''' </summary>
    Public PARAMETRO_NUMERO_CAJA As Short

    Private numero_proveedor_mostrado As Integer = Integer.MinValue

    ''' <summary>
    ''' Holds the three tables behind the grids; TOTALIZA sums them and GRABAR_ORDEN_PAGO copies
    ''' their persisted columns into a fresh DataSetORDENES_PAGO.
    ''' </summary>
    Private dsMovimientos_ordenes_pago_cuadrilleros As New DataSetMovimientos_compras_ordenes_pago_cuadrillero

    ''' <summary>
    ''' Each BindingSource sits between one grid and one table of the dataset above; the constructor
    ''' wires them.
    ''' </summary>
    Private bsDATAGRID_TIQUES_BASCULA As New BindingSource
    Private bsDATAGRID_IMPUTACION_PAGOS_A_CUENTA As New BindingSource
    Private bsDATAGRID_OTROS_CONCEPTOS As New BindingSource

    ''' <summary>
    ''' Treasury entries for the order. Load fills them in edit mode, an accepted payment dialog
    ''' replaces the whole dataset, IMPORTE_RETENCIONES sums them, and INSERT/UPDATE receive them.
    ''' </summary>
    Private dsASIENTOS_TESORERIA As New DataSetASIENTOS_TESORERIA
    ''' <summary>
    ''' Last line number handed to an other-concepts row. It is set to the loaded row count, raised
    ''' on each add and never lowered on removal, so RENGLON stays unique for FindByRENGLON: load 3
    ''' rows, remove row 2, add one, and the new row gets 4.
    ''' </summary>
    Private renglon_otros_conceptos As Integer = 0
    ''' <summary>
    ''' Together with NUMERO1 and NUMERO2, this is the voucher's date and two-part number. Load
    ''' fills them from the stored order, the number dialog overwrites them before each save, and
    ''' ValidaDatos uses them for the duplicate-number check.
    ''' </summary>
    Private FECHA As Date
    Private NUMERO1 As Integer
    Private NUMERO2 As Integer
    ''' <summary>
    ''' Read from the stored order in edit mode and set to zero for a new order; only the UPDATE
    ''' call receives it.
    ''' </summary>
    Private importe_pago_a_cuenta_imputado As Decimal
    Private nombre_modulo As String = "Ordenes de pago a cuadrilleros"
    Private renglon_tiques_neto As Integer = 0

    ''' <summary>
    ''' Runs after InitializeComponent because the grids are created there. AutoGenerateColumns is
    ''' turned off so that only the designer-defined columns are shown.
    ''' </summary>
    Sub New()

        ' Llamada necesaria para el Diseñador.
        InitializeComponent()

        'Agrega cualquier inicialización después de la llamada a InitializeComponent().
        bsDATAGRID_TIQUES_BASCULA.DataSource = dsMovimientos_ordenes_pago_cuadrilleros.DATAGRID_TIQUES_BASCULA
        ' Sorting by FECHA then REGISTRO keeps tickets in date order, whatever order the ticket
        ' dialog or Load inserted them in.
        bsDATAGRID_TIQUES_BASCULA.Sort = "FECHA, REGISTRO"
        dgTIQUES_BASCULA.AutoGenerateColumns = False
        dgTIQUES_BASCULA.DataSource = bsDATAGRID_TIQUES_BASCULA

        'DATAGRID_IMPORTACION_PAGOS_A_CUENTA
        bsDATAGRID_IMPUTACION_PAGOS_A_CUENTA.DataSource = dsMovimientos_ordenes_pago_cuadrilleros.ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA
        dgDATAGRID_IMPUTACION_PAGOS_A_CUENTA.AutoGenerateColumns = False
        dgDATAGRID_IMPUTACION_PAGOS_A_CUENTA.DataSource = bsDATAGRID_IMPUTACION_PAGOS_A_CUENTA

        bsDATAGRID_OTROS_CONCEPTOS.DataSource = dsMovimientos_ordenes_pago_cuadrilleros.ORDENES_PAGO_OTROS_CONCEPTOS
        dgDATAGRID_OTROS_CONCEPTOS.AutoGenerateColumns = False
        dgDATAGRID_OTROS_CONCEPTOS.DataSource = bsDATAGRID_OTROS_CONCEPTOS

        ' Shows a formatted zero until TOTALIZA runs at the end of Load.
        txtTotal_orden_pago.Text = Format(0, "###,###,##0.00")

    End Sub


    ''' <summary>
    ''' Escape goes through the cancel confirmation. F12 triggers whichever of the save or print
    ''' buttons Load left visible: save in edit mode, save-and-print for a new order.
    ''' </summary>
    Private Sub frmMovimientos_ordenes_pago_editar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape : cmdCancelar_Click(sender, e)
            Case Keys.F12
                If cmdGrabar.Visible Then
                    cmdGrabar_Click(sender, e)
                Else
                    cmdImprimir_impresora_windows_Click(sender, e)
                End If
        End Select
    End Sub

    Private Sub frmMovimientos_ordenes_pago_grabar_cuadrillero_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Edit path: rebuild the three grid tables and the treasury entries from the stored order.
        If PARAMETRO_REGISTRO Then

            Dim dsORDENES_PAGO As New DataSetORDENES_PAGO
            Dim renglon As Integer

            ' One connection serves the header, the per-ticket lookups and the detail adapters.
            ' Each reader is closed before the next command runs on cn, because a connection can't
            ' hold two open readers by default.
            Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()

                Using cm As New SqlClient.SqlCommand("SELECT * FROM ORDENES_PAGO " & _
                    "WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & _
                    " AND REGISTRO = " & PARAMETRO_REGISTRO, cn)
                    Dim dr As SqlClient.SqlDataReader = cm.ExecuteReader
                    ' If no header row matches, the text boxes stay empty and FECHA, NUMERO1 and
                    ' NUMERO2 keep their defaults, while the detail tables are still loaded below.
                    If dr.Read() Then

                        FECHA = dr.Item("FECHA")

                        NUMERO1 = dr.Item("NUMERO1")
                        NUMERO2 = dr.Item("NUMERO2")

                        txtNumero_proveedor.Text = dr.Item("numero_proveedor").ToString
                        txtNombre.Text = dr.Item("NOMBRE").ToString
                        txtDescripcion.Text = dr.Item("descripcion").ToString

                        importe_pago_a_cuenta_imputado = dr.Item("importe_pago_a_cuenta_imputado")

                        txtCodigo_imputacion.Text = dr.Item("CODIGO_IMPUTACION").ToString
                        ' The account description is looked up from the stored code rather than
                        ' read from the order.
                        txtDescripcion_imputacion.Text = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(dr.Item("CODIGO_IMPUTACION").ToString)

                        ' Later saves and the treasury dialog use the cash box the order was
                        ' stored with, not the one the caller passed.
                        PARAMETRO_NUMERO_CAJA = dr.Item("NUMERO_CAJA")

                    End If

                    dr.Close()
                End Using

                'compras
                Using da As New SqlClient.SqlDataAdapter("SELECT * FROM ORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROS " & _
                        "WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & _
                        " AND REGISTRO = " & _
                        PARAMETRO_REGISTRO, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    ' This adapter opens its own connection from the connection string. The ticket
                    ' lookups inside the loop use cn, which is free because the header reader was
                    ' closed.
                    da.Fill(dsORDENES_PAGO.ORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROS)

                    ' Each saved ticket link yields one grid row. Date, scale, ticket number, raw
                    ' material and notes come from TIQUES_BASCULA, while IMPORTE comes from the
                    ' order's own link row, so the grid shows the amount that was paid, not one
                    ' recomputed from the ticket.
                    For Each drTiqueBascula As DataSetORDENES_PAGO.ORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROSRow In dsORDENES_PAGO.ORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROS
                        Dim drDATAGRID_TIQUES_BASCULA As DataSetMovimientos_compras_ordenes_pago_cuadrillero.DATAGRID_TIQUES_BASCULARow = dsMovimientos_ordenes_pago_cuadrilleros.DATAGRID_TIQUES_BASCULA.NewDATAGRID_TIQUES_BASCULARow

                        'buscar datos del tique
                        Dim sql As String = "SELECT TIQUES_BASCULA.* FROM TIQUES_BASCULA " & _
                                "WHERE TIQUES_BASCULA.REGISTRO_CUIT = " & REGISTRO_CUIT & _
                                " AND TIQUES_BASCULA.REGISTRO = " & drTiqueBascula.REGISTRO_TIQUE_BASCULA
                        Using cm As New SqlClient.SqlCommand(sql, cn)

                            Dim dr As SqlClient.SqlDataReader = cm.ExecuteReader
                            dr.Read()

                            drDATAGRID_TIQUES_BASCULA.REGISTRO = drTiqueBascula.REGISTRO_TIQUE_BASCULA
                            drDATAGRID_TIQUES_BASCULA.FECHA = dr.Item("FECHA")
                            drDATAGRID_TIQUES_BASCULA.NUMERO_BASCULA = dr.Item("NUMERO_BASCULA")
                            drDATAGRID_TIQUES_BASCULA.NUMERO_TIQUE = dr.Item("NUMERO_TIQUE")
                            drDATAGRID_TIQUES_BASCULA.IMPORTE = drTiqueBascula.IMPORTE
                            drDATAGRID_TIQUES_BASCULA.CODIGO_MATERIA_PRIMA = dr.Item("CODIGO_MATERIA_PRIMA").ToString
                            ' Raw material description is resolved from its code at load time, so
                            ' the grid reflects the current item table.
                            drDATAGRID_TIQUES_BASCULA.DESCRIPCION_MATERIA_PRIMA = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(dr.Item("CODIGO_MATERIA_PRIMA").ToString, Nothing)
                            drDATAGRID_TIQUES_BASCULA("OBSERVACIONES") = dr.Item("OBSERVACIONES").ToString


                            'buscar número de cuadrillero
                            Dim numero_cuadrillero As Integer = oTIQUES_BASCULA.SELECT_NUMERO_CUADRILLERO(drTiqueBascula.REGISTRO_TIQUE_BASCULA)

                            If numero_cuadrillero <> Integer.MinValue Then
                                txtNumero_cuadrillero.Text = oTIQUES_BASCULA.SELECT_NUMERO_CUADRILLERO(drTiqueBascula.REGISTRO_TIQUE_BASCULA).ToString
                                txtNombre_cuadrillero.Text = oTABLA_CUADRILLEROS.SELECT_NOMBRE(numero_cuadrillero)
                            End If

                            dr.Close()

                            ' The row is added only after all its columns are set and the reader
                            ' is closed.
                            dsMovimientos_ordenes_pago_cuadrilleros.DATAGRID_TIQUES_BASCULA.Rows.Add(drDATAGRID_TIQUES_BASCULA)
                        End Using

                    Next
                End Using

                'OTROS CONCEPTOS
                Using da As New SqlClient.SqlDataAdapter("SELECT * FROM ORDENES_PAGO_OTROS_CONCEPTOS " & _
                        "WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & _
                        " AND REGISTRO = " & _
                        PARAMETRO_REGISTRO, cn)
                    da.Fill(dsORDENES_PAGO.ORDENES_PAGO_OTROS_CONCEPTOS)

                    renglon = 0

                    For Each OtrosConceptosRow As DataSetORDENES_PAGO.ORDENES_PAGO_OTROS_CONCEPTOSRow In dsORDENES_PAGO.ORDENES_PAGO_OTROS_CONCEPTOS

                        renglon += 1

                        Dim drOTROS_CONCEPTOS As DataSetMovimientos_compras_ordenes_pago_cuadrillero.ORDENES_PAGO_OTROS_CONCEPTOSRow = dsMovimientos_ordenes_pago_cuadrilleros.ORDENES_PAGO_OTROS_CONCEPTOS.NewORDENES_PAGO_OTROS_CONCEPTOSRow

                        drOTROS_CONCEPTOS.RENGLON = renglon
                        drOTROS_CONCEPTOS.DETALLE = OtrosConceptosRow.DETALLE
                        drOTROS_CONCEPTOS.IMPORTE = OtrosConceptosRow.IMPORTE

                        dsMovimientos_ordenes_pago_cuadrilleros.ORDENES_PAGO_OTROS_CONCEPTOS.Rows.Add(drOTROS_CONCEPTOS)

                    Next
                End Using

                ' Later additions continue numbering after the loaded rows.
                renglon_otros_conceptos = renglon

                bsDATAGRID_OTROS_CONCEPTOS.DataSource = dsMovimientos_ordenes_pago_cuadrilleros.ORDENES_PAGO_OTROS_CONCEPTOS

                'pagos_a_cuenta
                renglon = 0

                ' The order numbers and description of each applied advance are looked up from the
                ' referenced order through oORDENES_PAGO; only IMPORTE comes from the imputation
                ' row.
                Using da As New SqlClient.SqlDataAdapter("SELECT * FROM ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA " & _
                        "WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & _
                        " AND REGISTRO = " & _
                        PARAMETRO_REGISTRO, cn)
                    da.Fill(dsORDENES_PAGO.ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA)
                    For Each OrdenPagoImputacionRow As DataSetORDENES_PAGO.ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow In dsORDENES_PAGO.ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA
                        renglon += 1

                        Dim drODRDEN_PAGO_IMPUTACION As DataSetMovimientos_compras_ordenes_pago_cuadrillero.ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow = dsMovimientos_ordenes_pago_cuadrilleros.ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.NewORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow

                        drODRDEN_PAGO_IMPUTACION.REGISTRO_ORDEN_PAGO = OrdenPagoImputacionRow.REGISTRO_ORDEN_PAGO
                        drODRDEN_PAGO_IMPUTACION.NUMERO1 = oORDENES_PAGO.SELECT_NUMERO1(OrdenPagoImputacionRow.REGISTRO_ORDEN_PAGO)
                        drODRDEN_PAGO_IMPUTACION.NUMERO2 = oORDENES_PAGO.SELECT_NUMERO2(OrdenPagoImputacionRow.REGISTRO_ORDEN_PAGO)
                        drODRDEN_PAGO_IMPUTACION.DESCRIPCION = oORDENES_PAGO.SELECT_DESCRIPCION(OrdenPagoImputacionRow.REGISTRO_ORDEN_PAGO)
                        drODRDEN_PAGO_IMPUTACION.IMPORTE = OrdenPagoImputacionRow.IMPORTE

                        dsMovimientos_ordenes_pago_cuadrilleros.ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.Rows.Add(drODRDEN_PAGO_IMPUTACION)

                    Next

                    'dsASIENTOS_TESORERIA
                    Dim registro_tesoreria As Integer = oASIENTOS_TESORERIA.SELECT_REGISTRO(TiposMovimientosTesoreriaENUM.OrdenPago, P_NUMERO_LOCAL, PARAMETRO_REGISTRO)

                    Using DA_ASIENTOS_TESORERIA_IMPUTACIONES As New SqlClient.SqlDataAdapter("SELECT * FROM ASIENTOS_TESORERIA_IMPUTACIONES " & _
                     "WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & _
                     " AND REGISTRO = " & registro_tesoreria, cn)
                        DA_ASIENTOS_TESORERIA_IMPUTACIONES.Fill(dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES)
                    End Using
                    Using DA_ASIENTOS_TESORERIA_CHEQUES_TERCEROS As New SqlClient.SqlDataAdapter("SELECT * FROM ASIENTOS_TESORERIA_CHEQUES_TERCEROS " & _
                         "WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & _
                         " AND REGISTRO = " & registro_tesoreria, cn)
                        DA_ASIENTOS_TESORERIA_CHEQUES_TERCEROS.Fill(dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROS)
                    End Using
                    Using DA_ASIENTOS_TESORERIA_CHEQUES_PROPIOS As New SqlClient.SqlDataAdapter("SELECT * FROM ASIENTOS_TESORERIA_CHEQUES_PROPIOS " & _
                         "WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & _
                         " AND REGISTRO = " & registro_tesoreria, cn)
                        DA_ASIENTOS_TESORERIA_CHEQUES_PROPIOS.Fill(dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOS)
                    End Using
                End Using
            End Using
            ' Edit mode offers only save, while a new order offers only save-and-print. The F12
            ' handler relies on this visibility to pick the action.
            cmdImprimir_impresora_windows.Visible = False
            cmdGrabar.Visible = True
        Else
            cmdImprimir_impresora_windows.Visible = True
            cmdGrabar.Visible = False
            ' The point of sale is padded to five digits, so 3 shows as "PUNTO DE VENTA: 00003".
            PuntoVentaToolStripStatusLabel2.Text = "PUNTO DE VENTA: " & Format(PARAMETRO_PUNTO_VENTA, "00000")

            importe_pago_a_cuenta_imputado = 0

            ' A new order takes its default account from entry 1 of the payment-order account
            ' table, and the description is resolved from that code.
            txtCodigo_imputacion.Text = oTABLA_IMPUTACIONES_CONTABLES_ORDENES_PAGO.SELECT_CODIGO(1) 'PAGO DE SERVICIO DE COSECHA
            txtDescripcion_imputacion.Text = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(txtCodigo_imputacion.Text)
        End If

        ' Runs on both paths so the total text boxes match the loaded tables before anything
        ' parses them.
        TOTALIZA()
    End Sub

    Private Sub txtDescripcion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescripcion.KeyPress
        ' Restricts typed characters through the shared KeyPressed filter.
        KeyPressed(e, KeyPressedENUM.Numeros_Letras_Otros_Simbolos)
    End Sub

    ''' <summary>
    ''' Checks run in order, and the first failure shows a message and returns False. The treasury
    ''' dialog is opened last, so it only appears when everything else has passed. An empty account
    ''' code is accepted.
    ''' </summary>
    Private Function ValidaDatos() As Boolean

        If txtCodigo_imputacion.Text <> "" AndAlso Not oTABLA_CUENTAS_CONTABLES.EXISTE(txtCodigo_imputacion.Text) Then
            oMessageBox.MostrarError("Código de cuenta inexistente.", "Ordenes de pago", "", Nothing)
            txtCodigo_imputacion.Focus()
            Return False
        End If

        ' In edit mode, the number chosen in the number dialog may belong only to this same order.
        ' The AndAlso below treats a nonzero registro as True, meaning a match was found.
        If PARAMETRO_REGISTRO Then 'validar que el número de comprobante ya existente ponga en el mismo registro

            Dim registro_orden_pago As Integer = oORDENES_PAGO.SELECT_REGISTRO(NUMERO1, NUMERO2)

            If registro_orden_pago AndAlso registro_orden_pago <> PARAMETRO_REGISTRO Then
                MessageBox.Show("Número de comprobante existente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

        End If

        ' The provider number must parse and exist, because GRABAR_ORDEN_PAGO later uses
        ' Integer.Parse on it and copies that provider's data.
        Dim numero_proveedor As Integer
        If Not Integer.TryParse(txtNumero_proveedor.Text, numero_proveedor) Then
            MessageBox.Show("Número de proveedor incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        If Not oTABLA_PROVEEDORES.EXISTE(numero_proveedor) Then
            MessageBox.Show("Número de proveedor inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        ' en caso de modificacion
        Dim registro_numero As Integer = oORDENES_PAGO.SELECT_REGISTRO(NUMERO1, NUMERO2)
        If registro_numero <> 0 AndAlso registro_numero <> PARAMETRO_REGISTRO Then
            MessageBox.Show("El número de orden de pago existente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        ' The formatted total is parsed back, and a nonzero amount converts to True. A zero total
        ' skips the treasury dialog, while both positive and negative totals open it.
        If Decimal.Parse(txtTotal_orden_pago.Text) Then

            ' Cancelling the treasury dialog cancels the whole save.
            If Not MostrarDialogoPago() Then Return False

        End If

        Return True

    End Function

    ''' <summary>
    ''' Returns the order's registro. The saved order is assembled in three steps: grid tables are
    ''' copied into a new DataSetORDENES_PAGO with only the stored columns, the provider's data is
    ''' read, and then INSERT or UPDATE runs in one transaction. It must be called only after
    ''' ValidaDatos succeeds, since it parses the provider number and totals without checking.
    ''' </summary>
    Private Function GRABAR_ORDEN_PAGO() As Integer
        Dim dsORDENES_PAGO As New DataSetORDENES_PAGO
        Dim renglon As Integer

        'TIQUES 
        For i = 0 To dsMovimientos_ordenes_pago_cuadrilleros.DATAGRID_TIQUES_BASCULA.Rows.Count - 1 Step 1

            Dim drCUADRILLEROS_TIQUE As DataSetMovimientos_compras_ordenes_pago_cuadrillero.DATAGRID_TIQUES_BASCULARow = dsMovimientos_ordenes_pago_cuadrilleros.DATAGRID_TIQUES_BASCULA.Rows(i)

            Dim drTIQUES_BASCULA As DataSetORDENES_PAGO.ORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROSRow = dsORDENES_PAGO.ORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROS.NewORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROSRow

            drTIQUES_BASCULA.REGISTRO_TIQUE_BASCULA = drCUADRILLEROS_TIQUE.REGISTRO
            drTIQUES_BASCULA.IMPORTE = drCUADRILLEROS_TIQUE.IMPORTE

            dsORDENES_PAGO.ORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROS.AddORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROSRow(drTIQUES_BASCULA)
        Next

        'OTROS CONCEPTOS
        renglon = 0
        ' Only DETALLE and IMPORTE are copied. RENGLON is not written, which is why Load renumbers
        ' these rows.
        For Each drOtrosConceptos As DataSetMovimientos_compras_ordenes_pago_cuadrillero.ORDENES_PAGO_OTROS_CONCEPTOSRow In dsMovimientos_ordenes_pago_cuadrilleros.ORDENES_PAGO_OTROS_CONCEPTOS
            renglon += 1

            Dim drORDENES_PAGO_OTROS_CONCEPTOS As DataSetORDENES_PAGO.ORDENES_PAGO_OTROS_CONCEPTOSRow = dsORDENES_PAGO.ORDENES_PAGO_OTROS_CONCEPTOS.NewORDENES_PAGO_OTROS_CONCEPTOSRow
            drORDENES_PAGO_OTROS_CONCEPTOS.DETALLE = drOtrosConceptos.DETALLE
            drORDENES_PAGO_OTROS_CONCEPTOS.IMPORTE = drOtrosConceptos.IMPORTE

            dsORDENES_PAGO.ORDENES_PAGO_OTROS_CONCEPTOS.AddORDENES_PAGO_OTROS_CONCEPTOSRow(drORDENES_PAGO_OTROS_CONCEPTOS)

        Next

        'IMPUTACION DE PAGOS A CUENTA
        For Each drADELANTOS As DataSetMovimientos_compras_ordenes_pago_cuadrillero.ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow In dsMovimientos_ordenes_pago_cuadrilleros.ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.Rows
            Dim drORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA As DataSetORDENES_PAGO.ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow = dsORDENES_PAGO.ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.NewORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow
            drORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.REGISTRO_ORDEN_PAGO = drADELANTOS.REGISTRO_ORDEN_PAGO
            drORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.IMPORTE = drADELANTOS.IMPORTE

            dsORDENES_PAGO.ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.AddORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow(drORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA)
        Next

        ' Safe to parse here because ValidaDatos has already confirmed the text is a valid,
        ' existing provider number.
        Dim numero_proveedor As Integer = Integer.Parse(txtNumero_proveedor.Text)

        Dim tipo_documento As TiposDocumentoENUM
        Dim numero_documento As String
        Dim codigo_provincia As Short
        Dim calle As String
        Dim numero_casa As String
        Dim piso As String
        Dim dpto As String
        Dim localidad As String
        Dim cp As String

        ' The provider's document and address are read on a separate connection before the
        ' transaction starts, and are stored on the order as a snapshot.
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()

            Using cm As New SqlClient.SqlCommand("SELECT * FROM TABLA_PROVEEDORES " & _
                        "WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & _
                        " AND NUMERO = " & numero_proveedor, cn)
                Dim dr As SqlClient.SqlDataReader = cm.ExecuteReader
                dr.Read()

                tipo_documento = dr.Item("TIPO_DOCUMENTO")
                numero_documento = dr.Item("NUMERO_DOCUMENTO").ToString
                codigo_provincia = dr.Item("CODIGO_PROVINCIA")
                calle = dr.Item("CALLE").ToString
                numero_casa = dr.Item("NUMERO_CASA").ToString
                piso = dr.Item("PISO").ToString
                dpto = dr.Item("DPTO").ToString
                localidad = dr.Item("LOCALIDAD").ToString
                cp = dr.Item("CP").ToString

                dr.Close()
            End Using

        End Using

        ' The order write and the point-of-sale counter update share tr. If any call throws before
        ' Commit, the Using disposes the connection and the uncommitted transaction is rolled
        ' back.
        Using cn2 As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn2.Open()

            Dim tr As SqlClient.SqlTransaction = cn2.BeginTransaction

            Dim retencion_practicada_ganancias As TRetencionPracticadaGanancias

            ' Zero means a new order is inserted; any other value updates that registro.
            If PARAMETRO_REGISTRO = 0 Then

                retencion_practicada_ganancias = Nothing

                ' Assigning to the function name sets the return value to the registro INSERT
                ' produces. The totals are parsed from the text boxes TOTALIZA filled, retentions
                ' are summed from dsASIENTOS_TESORERIA at this moment, and the cash box closure
                ' number is looked up at save time.
                GRABAR_ORDEN_PAGO = oORDENES_PAGO.INSERT(tr, _
                                                        TiposFormaEmisionOrdenPagoENUM.SERVICIO_DE_COSECHA_AGRICOLA, _
                                                        FECHA, _
                                                        NUMERO1, NUMERO2, _
                                                        txtCodigo_imputacion.Text, _
                                                        numero_proveedor, _
                                                        txtNombre.Text, _
                                                        tipo_documento, numero_documento, _
                                                        calle, numero_casa, piso, dpto, localidad, cp, _
                                                        codigo_provincia, _
                                                        txtDescripcion.Text, _
                                                        0, 0, _
                                                        Decimal.Parse(txtTotal_tiques.Text), _
                                                        Decimal.Parse(txtTotal_importe_imputaciones_pago_a_cuenta.Text), _
                                                        Decimal.Parse(txtTotal_orden_pago.Text), _
                                                        IMPORTE_RETENCIONES, _
                                                        TiposMonedaENUM.PesoArgentino, 1, _
                                                        PARAMETRO_NUMERO_CAJA, oTABLA_CAJAS.SELECT_NUMERO_CIERRE(PARAMETRO_NUMERO_CAJA), 0, _
                                                        dsORDENES_PAGO, _
                                                        dsASIENTOS_TESORERIA, _
                                                        retencion_practicada_ganancias,
                                                       Nothing,
                                                       Nothing,
                                                       Application.ProductVersion,
                                                       Nothing)

                ' Updated inside the same transaction, so the point-of-sale counter advances only
                ' if the insert commits; the next new order proposes counter + 1.
                oTABLA_PUNTOS_VENTA.UPDATE_NUMERO_ORDEN_PAGO(tr, NUMERO1, NUMERO2)


            Else

                retencion_practicada_ganancias = Nothing

                ' The update also passes importe_pago_a_cuenta_imputado as it was read in Load.
                oORDENES_PAGO.UPDATE(tr, _
                                     PARAMETRO_REGISTRO, _
                                     TiposFormaEmisionOrdenPagoENUM.SERVICIO_DE_COSECHA_AGRICOLA, _
                                     FECHA, _
                                     NUMERO1, NUMERO2, _
                                     txtCodigo_imputacion.Text, _
                                     numero_proveedor, _
                                     txtNombre.Text, _
                                     tipo_documento, numero_documento, _
                                     calle, numero_casa, piso, dpto, localidad, cp, _
                                     codigo_provincia, _
                                     txtDescripcion.Text, _
                                     0, _
                                     0, _
                                     Decimal.Parse(txtTotal_tiques.Text), _
                                     Decimal.Parse(txtTotal_importe_imputaciones_pago_a_cuenta.Text), _
                                     Decimal.Parse(txtTotal_orden_pago.Text), _
                                     importe_pago_a_cuenta_imputado, _
                                     IMPORTE_RETENCIONES, _
                                     TiposMonedaENUM.PesoArgentino, 1, _
                                     PARAMETRO_NUMERO_CAJA, 0, _
                                     dsORDENES_PAGO, dsASIENTOS_TESORERIA, retencion_practicada_ganancias, _
                                     Nothing, Nothing)

                ' An update keeps the existing registro, which is what the caller receives.
                GRABAR_ORDEN_PAGO = PARAMETRO_REGISTRO
            End If

            tr.Commit()
        End Using

    End Function

    ''' <summary>
    ''' The sign of the total picks the dialog. A positive total opens the payments dialog with that
    ''' amount; otherwise the collections dialog receives the total negated, so -1,500.00 is offered
    ''' as 1,500.00. Accepting replaces dsASIENTOS_TESORERIA with the dialog's dataset, while
    ''' cancelling leaves it untouched and returns False.
    ''' </summary>
    Private Function MostrarDialogoPago() As Boolean
        MostrarDialogoPago = False

        If Math.Sign(Decimal.Parse(txtTotal_orden_pago.Text)) = 1 Then

            With frmMovimientos_tesoreria_pagos

                ' An empty provider box is passed as Integer.MinValue instead of being parsed.
                If txtNumero_proveedor.Text <> "" Then
                    .PARAMETRO_NUMERO_PROVEEDOR = Integer.Parse(txtNumero_proveedor.Text)
                Else
                    .PARAMETRO_NUMERO_PROVEEDOR = Integer.MinValue
                End If

                .PARAMETRO_NUMERO_CAJA = PARAMETRO_NUMERO_CAJA
                .PARAMETRO_TIPO_MOVIMIENTO = TiposMovimientosTesoreriaENUM.OrdenPago
                .PARAMETRO_NUMERO_LOCAL_MOVIMIENTO = P_NUMERO_LOCAL
                .PARAMETRO_REGISTRO_MOVIMIENTO = PARAMETRO_REGISTRO
                .PARAMETRO_ADMITE_RETENCIONES = True
                .PARAMETRO_TOTAL_COMPROBANTE = Decimal.Parse(txtTotal_orden_pago.Text)
                ' Handing over the current dataset lets the dialog start from payments already
                ' loaded or entered.
                .PARAMETRO_DATASET_ASIENTOS_TESORERIA = dsASIENTOS_TESORERIA
                .PARAMETRO_RETENCION_PRACTICADA_GANANCIAS = Nothing 'sin retencion de ganacias.
                .PARAMETRO_TESORERIA_ORDENES_PAGO = Nothing
                ' FECHA has just been set by the number dialog, so the payment uses the voucher
                ' date.
                .PARAMETRO_FECHA = FECHA
                .ShowDialog()

                If Not .CANCELADO Then
                    dsASIENTOS_TESORERIA = .PARAMETRO_DATASET_ASIENTOS_TESORERIA

                    MostrarDialogoPago = True
                Else
                    MostrarDialogoPago = False
                End If

                ' Disposing the default form instance makes the next access create a fresh one, so
                ' no state from this call carries over.
                .Dispose()
            End With

        Else

            With frmMovimientos_tesoreria_cobros
                .PARAMETRO_NUMERO_CAJA = PARAMETRO_NUMERO_CAJA
                .PARAMETRO_NOMBRE = txtNombre.Text
                .PARAMETRO_TIPO_MOVIMIENTO = TiposMovimientosTesoreriaENUM.OrdenPago 'solo para imputar los cheques
                .PARAMETRO_NUMERO_LOCAL_MOVIMIENTO = P_NUMERO_LOCAL
                .PARAMETRO_REGISTRO_MOVIMIENTO = PARAMETRO_REGISTRO
                ' The collections dialog expects a positive amount, so the negative total is
                ' flipped.
                .PARAMETRO_TOTAL_COMPROBANTE = Decimal.Parse(txtTotal_orden_pago.Text) * -1
                .PARAMETRO_ADMITE_RETENCIONES = True
                .PARAMETRO_ASIENTOS_TESORERIA = dsASIENTOS_TESORERIA
                .PARAMETRO_FECHA = FECHA
                .ShowDialog()

                If Not .CANCELADO Then
                    dsASIENTOS_TESORERIA = .PARAMETRO_ASIENTOS_TESORERIA

                    MostrarDialogoPago = True
                Else
                    MostrarDialogoPago = False
                End If

                .Dispose()
            End With
        End If
    End Function

    ''' <summary>
    ''' Resets the provider-dependent display before a new provider is looked up.
    ''' </summary>
    Private Sub LimpiarPantalla()
        txtNombre.Text = ""
        SaldoAdelantosProveedorToolStripStatusLabel3.Text = "SALDO PROVEEDOR: $ ____________"
    End Sub
    Private Sub txtNumero_proveedor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumero_proveedor.KeyDown
        If e.KeyCode = Keys.F3 Then cmdBuscarProveedor_Click(sender, e)
    End Sub

    Private Sub txtNumero_proveedor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_proveedor.KeyPress
        KeyPressed(e, KeyPressedENUM.SoloNumeros)
    End Sub

    ''' <summary>
    ''' Trims and parses the number. When it parses, the name is loaded (left blank if no provider
    ''' row matches), the totals are refreshed, and the provider's advance balance is shown.
    ''' Non-numeric input just leaves the screen cleared.
    ''' </summary>
    Private Sub txtNumero_proveedor_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_proveedor.LostFocus
        LimpiarPantalla()

        Dim numero_proveedor As Integer

        txtNumero_proveedor.Text = txtNumero_proveedor.Text.Trim

        If Integer.TryParse(txtNumero_proveedor.Text, numero_proveedor) Then


            Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()

                Using cm As New SqlClient.SqlCommand("SELECT * FROM TABLA_PROVEEDORES " & _
                    "WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & _
                    " AND NUMERO = " & numero_proveedor, cn)

                    Dim dr As SqlClient.SqlDataReader = cm.ExecuteReader
                    If dr.Read Then
                        txtNombre.Text = dr.Item("NOMBRE").ToString
                    End If

                    dr.Close()
                End Using
            End Using

            TOTALIZA()

            'SALDO DE PROVEEDORES
            Dim adelanto As Decimal = oTABLA_PROVEEDORES.SELECT_SALDO_ADELANTO_TIPO_PROVEEDORES(numero_proveedor)

            SaldoAdelantosProveedorToolStripStatusLabel3.Text = "ADELANTOS: " & Format(adelanto, "###,###,##0.00")
        End If
    End Sub

    Private Sub cmdBuscarProveedor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBuscarProveedor.Click
        Dim numero_proveedor As Integer = oBuscar_proveedor.Buscar

        ' A zero result means nothing was chosen. Otherwise, focusing the box and sending Tab
        ' fires its LostFocus, which loads the name and balance.
        If numero_proveedor Then
            txtNumero_proveedor.Text = numero_proveedor.ToString

            txtNumero_proveedor.Focus()
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click

        ' The default button is No, so an accidental Enter keeps the order open.
        If MessageBox.Show("Está seguro que desea cancelar el comprobante?", _
                       "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        CANCELADO = True
        ' Hiding rather than closing keeps the instance alive, so the caller can still read
        ' CANCELADO.
        Me.Hide()
    End Sub

    ''' <summary>
    ''' The total is tickets minus applied advances plus other concepts: tickets 10,000.00, advances
    ''' 2,500.00 and others 300.00 give 7,800.00. All four text boxes are later parsed back by
    ''' ValidaDatos, MostrarDialogoPago and GRABAR_ORDEN_PAGO, so they must keep a parseable number
    ''' format.
    ''' </summary>
    Private Sub TOTALIZA()

        Dim importe_compras As Decimal = 0
        Dim importe_pagos_a_cuenta As Decimal = 0

        txtTotal_orden_pago.Text = ""

        'materia prima
        For Each drTique As DataSetMovimientos_compras_ordenes_pago_cuadrillero.DATAGRID_TIQUES_BASCULARow In dsMovimientos_ordenes_pago_cuadrilleros.DATAGRID_TIQUES_BASCULA
            importe_compras += drTique.IMPORTE
        Next

        'total otros conceptos
        Dim importe_otros_conceptos As Decimal = 0

        For Each drOtrosConceptos As DataSetMovimientos_compras_ordenes_pago_cuadrillero.ORDENES_PAGO_OTROS_CONCEPTOSRow In dsMovimientos_ordenes_pago_cuadrilleros.ORDENES_PAGO_OTROS_CONCEPTOS
            importe_otros_conceptos += drOtrosConceptos.IMPORTE
        Next

        'importe de pagos a cuenta
        For Each drADELANTOS As DataSetMovimientos_compras_ordenes_pago_cuadrillero.ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow In dsMovimientos_ordenes_pago_cuadrilleros.ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA
            importe_pagos_a_cuenta += drADELANTOS.IMPORTE
        Next

        txtTotal_tiques.Text = Format(importe_compras, "###,###,##0.00")
        txtTotal_otros.Text = Format(importe_otros_conceptos, "###,###,##0.00")

        'total importe pago a cuenta imputado
        txtTotal_importe_imputaciones_pago_a_cuenta.Text = Format(importe_pagos_a_cuenta, "###,###,##0.00")


        ' Other concepts add to the amount due, while applied advances reduce it, which can make
        ' the total negative.
        txtTotal_orden_pago.Text = Format(importe_compras - importe_pagos_a_cuenta + importe_otros_conceptos, "###,###,##0.00")

    End Sub

    Private Sub cmdBuscarCuentaContable_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBuscarCuentaContable.Click
        Dim codigo_cuenta As String = oBuscar_cuenta_contable.Buscar

        ' An empty code means the search was cancelled, so nothing is changed.
        If codigo_cuenta <> "" Then
            txtCodigo_imputacion.Text = codigo_cuenta
            txtDescripcion_imputacion.Text = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(codigo_cuenta)

            txtCodigo_imputacion.Focus()
        End If
    End Sub

    Private Sub txtCodigo_imputacion_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo_imputacion.GotFocus
        ' Selecting all lets a new code replace the old one directly.
        txtCodigo_imputacion.SelectAll()
    End Sub

    Private Sub txtCodigo_imputacion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_imputacion.KeyPress
        KeyPressed(e, KeyPressedENUM.Numeros_Letras_Otros_Simbolos)
    End Sub

    ''' <summary>
    ''' The edit-mode save first shows the number dialog prefilled with the stored date and number.
    ''' On acceptance those values replace FECHA, NUMERO1 and NUMERO2, then validation and saving
    ''' follow. If validation fails, the form stays open with the new values already in these
    ''' fields.
    ''' </summary>
    Private Sub cmdGrabar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGrabar.Click

        With frmMovimientos_ordenes_pago_grabar_numero
            .txtFecha.Text = Format(FECHA, "dd/MM/yyyy")
            .txtNumero1.Text = Format(NUMERO1, "00000")
            .txtNumero2.Text = Format(NUMERO2, "00000000")

            .ShowDialog()

            Dim dialogo_cancelado As Boolean

            If Not .cancelado Then
                dialogo_cancelado = False
                ' The date text is converted to Date by implicit conversion under the current
                ' culture.
                FECHA = .txtFecha.Text
                ' The first number part is parsed as Short, so it must fit that range before being
                ' widened to the Integer field.
                NUMERO1 = Short.Parse(.txtNumero1.Text)
                NUMERO2 = Integer.Parse(.txtNumero2.Text)
            Else
                dialogo_cancelado = True
            End If
            .Dispose()

            If dialogo_cancelado Then Exit Sub

        End With

        If Not ValidaDatos() Then Exit Sub

        GRABAR_ORDEN_PAGO()

        CANCELADO = False

        Me.Hide()

    End Sub

    ''' <summary>
    ''' The new-order save proposes today's date, the point of sale, and the counter plus one
    ''' (counter 119 gives 00000120). It then validates, saves, and shows the order's report for the
    ''' returned registro before hiding.
    ''' </summary>
    Private Sub cmdImprimir_impresora_windows_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdImprimir_impresora_windows.Click

        FECHA = Date.Today
        NUMERO1 = PARAMETRO_PUNTO_VENTA
        ' The counter is only read here; GRABAR_ORDEN_PAGO stores the number actually used, inside
        ' its transaction.
        NUMERO2 = oTABLA_PUNTOS_VENTA.SELECT_CONTADOR_ORDEN_PAGO(PARAMETRO_PUNTO_VENTA) + 1

        With frmMovimientos_ordenes_pago_grabar_numero
            .txtFecha.Text = Format(FECHA, "dd/MM/yyyy")
            .txtNumero1.Text = Format(NUMERO1, "00000")
            .txtNumero2.Text = Format(NUMERO2, "00000000")

            .ShowDialog()

            Dim dialogo_cancelado As Boolean

            If Not .cancelado Then
                dialogo_cancelado = False
                FECHA = .txtFecha.Text
                NUMERO1 = Short.Parse(.txtNumero1.Text)
                NUMERO2 = Integer.Parse(.txtNumero2.Text)
            Else
                dialogo_cancelado = True
            End If
            .Dispose()

            If dialogo_cancelado Then Exit Sub

        End With

        If Not ValidaDatos() Then Exit Sub

        Dim registro_orden_pago As Integer = GRABAR_ORDEN_PAGO()

        ' The wait cursor covers only the report building; it is restored before the report is
        ' shown modally.
        Me.Cursor = Cursors.WaitCursor
        With oMovimientos_ordenes_pago.ReporteOrdenPagoCuadrillero(registro_orden_pago)
            Me.Cursor = Cursors.Default

            .ShowDialog()
            .Dispose()
        End With


        CANCELADO = False

        Me.Hide()


    End Sub

    ''' <summary>
    ''' The function name serves as the accumulator, starting at 0. It adds HABER minus DEBE for
    ''' each treasury imputation whose TIPO_MEDIO_PAGO is 20 through 24, and returns 0 when there
    ''' are no rows. For example, a type 21 row with haber 150 and debe 0, plus a type 1 row, gives
    ''' 150.
    ''' </summary>
    Private Function IMPORTE_RETENCIONES() As Decimal
        For Each drASIENTOS_TESORERIA_IMPUTACIONES As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow In dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Rows
            If drASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 20 _
            Or drASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 21 _
            Or drASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 22 _
            Or drASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 23 _
            Or drASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 24 Then
                IMPORTE_RETENCIONES += drASIENTOS_TESORERIA_IMPUTACIONES.IMPORTE_HABER - drASIENTOS_TESORERIA_IMPUTACIONES.IMPORTE_DEBE
            End If
        Next
    End Function

    'CUADRILLEROS
    Private Sub txtNumero_cuadrillero_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_cuadrillero.KeyPress
        ' Only digits are accepted, so the LostFocus parse normally succeeds.
        KeyPressed(e, KeyPressedENUM.SoloNumeros)
    End Sub

    ''' <summary>
    ''' An empty box clears the name. A number that parses and exists loads the name, while any
    ''' other input leaves the previous name in place.
    ''' </summary>
    Private Sub txtNumero_cuadrillero_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_cuadrillero.LostFocus
        If txtNumero_cuadrillero.Text <> "" Then
            Dim numero_cuadrillero As Integer

            If Integer.TryParse(txtNumero_cuadrillero.Text, numero_cuadrillero) Then

                If oTABLA_CUADRILLEROS.EXISTE(numero_cuadrillero) Then
                    txtNombre_cuadrillero.Text = oTABLA_CUADRILLEROS.SELECT_NOMBRE(numero_cuadrillero)
                End If
            End If
        Else
            txtNombre_cuadrillero.Text = ""
        End If
    End Sub

    Private Sub cmdBuscarCuadrillero_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBuscarCuadrillero.Click
        Dim numero_cuadrillero As Integer = mBuscarCuadrillero.BuscarCuadrillero()

        ' A zero result means nothing was chosen. Otherwise the name is filled directly, and Tab
        ' moves focus on.
        If numero_cuadrillero Then
            txtNumero_cuadrillero.Text = numero_cuadrillero.ToString
            txtNombre_cuadrillero.Text = oTABLA_CUADRILLEROS.SELECT_NOMBRE(numero_cuadrillero)

            txtNumero_cuadrillero.Focus()
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' A valid, existing provider is required, but the crew is optional; with the box empty,
    ''' numero_cuadrillero stays 0 when it is passed to the ticket dialog. And evaluates both sides,
    ''' so EXISTE runs even when the box is empty, but the empty-text side makes its result
    ''' irrelevant.
    ''' </summary>
    Private Sub AgregarTiquesBasculaToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AgregarTiquesBasculaToolStripButton1.Click

        'Validar si se eligió cuadrillero
        Dim numero_proveedor As Integer
        Dim numero_cuadrillero As Integer

        If Not Integer.TryParse(txtNumero_proveedor.Text, numero_proveedor) Then
            oMessageBox.MostrarError("Número de proveedor inválido.", nombre_modulo, "", Nothing)
            Exit Sub
        End If

        If Not oTABLA_PROVEEDORES.EXISTE(numero_proveedor) Then
            oMessageBox.MostrarError("Número de proveedor inexistente.", nombre_modulo, "", Nothing)
            Exit Sub
        End If

        If txtNumero_cuadrillero.Text <> "" And Not Integer.TryParse(txtNumero_cuadrillero.Text, numero_cuadrillero) Then
            oMessageBox.MostrarError("Número de cuadrillero inválido.", nombre_modulo, "", Nothing)
            Exit Sub
        End If

        If txtNumero_cuadrillero.Text <> "" And Not oTABLA_CUADRILLEROS.EXISTE(numero_cuadrillero) Then
            oMessageBox.MostrarError("Número de cuadrillero inexistente.", nombre_modulo, "", Nothing)
            Exit Sub
        End If

        With frmMovimientos_ordenes_pago_cuadrilleros_bascula1

            .PARAMETRO_REGISTRO_ORDEN_PAGO = PARAMETRO_REGISTRO
            .PARAMETRO_NUMERO_PROVEEDOR = numero_proveedor
            .PARAMETRO_NUMERO_CUADRILLERO = numero_cuadrillero
            ' The dialog receives the current ticket table so it knows what is already applied. On
            ' acceptance, that table is emptied and refilled with the dialog's rows, so the
            ' dialog's list fully replaces the previous selection.
            .PARAMETRO_TIQUES_IMPUTADOS = dsMovimientos_ordenes_pago_cuadrilleros.DATAGRID_TIQUES_BASCULA
            .ShowDialog()

            If Not .CANCELADO Then

                dsMovimientos_ordenes_pago_cuadrilleros.DATAGRID_TIQUES_BASCULA.Rows.Clear()

                For Each drCuadrilleros_bascula As DataSetMovimientos_compras_ordenes_pago_cuadrillero.DATAGRID_TIQUES_BASCULARow In .dtDATAGRID.Rows
                    ' ImportRow copies each row's values into this table, leaving the dialog's
                    ' table untouched before the dialog is disposed.
                    dsMovimientos_ordenes_pago_cuadrilleros.DATAGRID_TIQUES_BASCULA.ImportRow(drCuadrilleros_bascula)
                Next

                TOTALIZA()

            End If

            .Dispose()
        End With


    End Sub

    ''' <summary>
    ''' Offers the provider's advance payments that still have a balance. These come from non-voided
    ''' orders of this provider that are not crew orders, are not already in the grid, and still
    ''' have an unapplied balance. The chosen amounts are added to the imputation table as new rows.
    ''' </summary>
    Private Sub AgregarImputacionAdelantosToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AgregarImputacionAdelantosToolStripButton1.Click

        Dim numero_proveedor As Integer

        If Not Integer.TryParse(txtNumero_proveedor.Text, numero_proveedor) Then
            oMessageBox.MostrarError("Número de proveedor inválido.", "ORDENES DE PAGO > PAGO DE SERVICIO DE COSECHA > Imputar adelantos", "", Nothing)
            txtNumero_proveedor.Focus()
            Exit Sub
        End If

        If Not oTABLA_PROVEEDORES.EXISTE(numero_proveedor) Then
            oMessageBox.MostrarError("Número inexistente.", "ORDENES DE PAGO > PAGO DE SERVICIO DE COSECHA > Imputar adelantos", "", Nothing)
            txtNumero_proveedor.Focus()
            Exit Sub
        End If

        Dim dt As New DataTable

        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Dim cadena As String = "SELECT REGISTRO, IMPORTE_PAGO_A_CUENTA - IMPORTE_PAGO_A_CUENTA_IMPUTADO AS SALDO_IMPORTE_PAGO_A_CUENTA " & _
                "FROM ORDENES_PAGO " & _
                "WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & _
                " AND TIPO_FORMA_EMISION <> " & TiposFormaEmisionOrdenPagoENUM.SERVICIO_DE_COSECHA_AGRICOLA & _
                " AND NUMERO_PROVEEDOR = " & numero_proveedor & _
                    " AND IMPORTE_PAGO_A_CUENTA - IMPORTE_PAGO_A_CUENTA_IMPUTADO <> 0 AND ANULADO = 0"

            Using da As New SqlClient.SqlDataAdapter(cadena, cn)
                da.Fill(dt)
            End Using
        End Using

        'adelantos ya grabados
        If PARAMETRO_REGISTRO Then
            ' The key is set before the extra fills so that Fill merges rows with the same
            ' registro instead of duplicating them.
            dt.PrimaryKey = {dt.Columns.Item(0)}
            Dim cadena2 As String = "SELECT * FROM ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA " & _
                    "WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & _
                    " AND REGISTRO = " & PARAMETRO_REGISTRO
            Using da As New SqlClient.SqlDataAdapter(cadena2, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                Dim dt2 As New DataTable
                da.Fill(dt2)

                For Each dr2 As DataRow In dt2.Rows
                    ' In edit mode, each advance this order already used is re-read with its saved
                    ' amount added back. For example, an advance of 1,000 with 800 applied
                    ' overall, 300 of it by this order, shows 200 from the first query and is
                    ' refreshed to 500 here. Str writes the amount with a period decimal
                    ' separator, so the SQL literal does not depend on the culture.
                    Dim cadena3 As String = "SELECT REGISTRO, IMPORTE_PAGO_A_CUENTA - IMPORTE_PAGO_A_CUENTA_IMPUTADO + " & Str(CDec(dr2("IMPORTE"))) & " AS SALDO_IMPORTE_PAGO_A_CUENTA " & _
                  "FROM ORDENES_PAGO " & _
                  "WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & _
                  " AND REGISTRO = " & dr2("REGISTRO_ORDEN_PAGO").ToString

                    Using da2 As New SqlClient.SqlDataAdapter(cadena3, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        da2.Fill(dt)
                    End Using
                Next
            End Using
        End If

        'elimnar los adelantos ya imputados
        dt.PrimaryKey = {dt.Columns.Item(0)}

        For Each drAdelantos As DataSetMovimientos_compras_ordenes_pago_cuadrillero.ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow In dsMovimientos_ordenes_pago_cuadrilleros.ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.Rows
            Dim dr As DataRow = dt.Rows.Find(drAdelantos.REGISTRO_ORDEN_PAGO)
            If Not IsNothing(dr) Then dt.Rows.Remove(dr)
        Next

        ' An empty list ends here without opening the dialog.
        If dt.Rows.Count = 0 Then
            MessageBox.Show("No hay pagos a cuenta para imputar.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        With frmMovimientos_compras_ordenes_pago_dialogo_imputacion_pagos_a_cuenta
            .parametro_dtPagos_a_cuenta = dt
            .ShowDialog()

            If Not .cancelado Then

                Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    cn.Open()
                    ' Each selection's first column is the advance order's registro and its
                    ' "importe" column the amount to apply. The order header supplies the number,
                    ' date and description, restricted to non-voided orders.
                    For Each drSeleccion As DataRow In .dtSeleccion.Rows
                        Dim drIMPUTACION_NEW As DataSetMovimientos_compras_ordenes_pago_cuadrillero.ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow = dsMovimientos_ordenes_pago_cuadrilleros.ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.NewORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow

                        Using cmImputacion As New SqlClient.SqlCommand("SELECT REGISTRO, NUMERO1, NUMERO2, FECHA, DESCRIPCION FROM ORDENES_PAGO " & _
                                "WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & _
                                " AND REGISTRO = " & drSeleccion.Item(0).ToString & _
                                " AND ANULADO = 0", cn)

                            Dim drImputacion As SqlClient.SqlDataReader = cmImputacion.ExecuteReader
                            drImputacion.Read()

                            drIMPUTACION_NEW.REGISTRO_ORDEN_PAGO = drImputacion.Item("registro")
                            drIMPUTACION_NEW.NUMERO1 = drImputacion.Item("NUMERO1")
                            drIMPUTACION_NEW.NUMERO2 = drImputacion.Item("NUMERO2")
                            drIMPUTACION_NEW.FECHA = Convert.ToDateTime(drImputacion.Item("FECHA"))
                            drIMPUTACION_NEW.IMPORTE = CDec(drSeleccion.Item("importe"))
                            drIMPUTACION_NEW.DESCRIPCION = drImputacion.Item("descripcion").ToString
                            dsMovimientos_ordenes_pago_cuadrilleros.ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.Rows.Add(drIMPUTACION_NEW)

                            drImputacion.Close()
                        End Using

                    Next
                End Using

            End If

            .Dispose()

            ' Runs whether or not the dialog was accepted; with no change the totals simply stay
            ' the same.
            TOTALIZA()
        End With


    End Sub

    ''' <summary>
    ''' Changes the amount applied from the advance in the current grid row. The same provider
    ''' checks run first, and a row must be selected.
    ''' </summary>
    Private Sub ModificarImputacionAdelantosToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ModificarImputacionAdelantosToolStripButton2.Click

        Dim numero_proveedor As Integer

        If Not Integer.TryParse(txtNumero_proveedor.Text, numero_proveedor) Then
            oMessageBox.MostrarError("Número de proveedor inválido.", "ORDENES DE PAGO > PAGO DE SERVICIO DE COSECHA > Imputar adelantos", "", Nothing)
            txtNumero_proveedor.Focus()
            Exit Sub
        End If

        If Not oTABLA_PROVEEDORES.EXISTE(numero_proveedor) Then
            oMessageBox.MostrarError("Número inexistente.", "ORDENES DE PAGO > PAGO DE SERVICIO DE COSECHA > Imputar adelantos", "", Nothing)
            txtNumero_proveedor.Focus()
            Exit Sub
        End If

        If dgDATAGRID_IMPUTACION_PAGOS_A_CUENTA.CurrentRow Is Nothing Then
            MessageBox.Show("No ha seleccionado el registro que desea modificar.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim orden_pago_imputado As Integer = dgDATAGRID_IMPUTACION_PAGOS_A_CUENTA.CurrentRow.Cells("dgcRegistro_orden_pago").Value

        'DECIMAL porque se actualiza cuando se rectifican los datos del dialogo de pagos
        Dim importe_pago_a_cuenta_imputado As Decimal = oORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.SELECT_IMPUTACIONES_PAGOS_A_CUENTA_MONTO(PARAMETRO_REGISTRO, orden_pago_imputado)

        With frmMovimientos_compras_pagos_a_cuenta_modificar_importe_pago_a_cuenta
            ' The dialog's limit is the advance's remaining balance plus what this order had
            ' already saved against it, so saldo 200 plus saved 300 allows up to 500.
            .importe_saldo_pago_a_cuenta = oORDENES_PAGO.SELECT_SALDO_PAGO_A_CUENTA(orden_pago_imputado) + importe_pago_a_cuenta_imputado
            .ShowDialog()

            If Not .cancelado Then
                ' REGISTRO_ORDEN_PAGO is the key of the imputation table, which is why each
                ' advance can appear only once in the grid.
                dsMovimientos_ordenes_pago_cuadrilleros.ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.FindByREGISTRO_ORDEN_PAGO(dgDATAGRID_IMPUTACION_PAGOS_A_CUENTA.CurrentRow.Cells("dgcRegistro_orden_pago").Value).IMPORTE = Decimal.Parse(.txtImporte.Text)
                TOTALIZA()
            End If

            .Dispose()
        End With


    End Sub

    Private Sub QuitarImputacionAdelantosToolStripButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles QuitarImputacionAdelantosToolStripButton3.Click
        If dgDATAGRID_IMPUTACION_PAGOS_A_CUENTA.CurrentRow Is Nothing Then
            MessageBox.Show("No ha seleccionado el comprobante que desea quitar.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Removing the grid row deletes the bound table row. AcceptChanges then drops it from the
        ' table, so TOTALIZA never reads a deleted row, whose values can't be accessed.
        dgDATAGRID_IMPUTACION_PAGOS_A_CUENTA.Rows.Remove(dgDATAGRID_IMPUTACION_PAGOS_A_CUENTA.CurrentRow)
        dsMovimientos_ordenes_pago_cuadrilleros.ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.AcceptChanges()
        TOTALIZA()
    End Sub

    ''' <summary>
    ''' A new concept gets the next RENGLON, and the grid is positioned on it through the
    ''' BindingSource.
    ''' </summary>
    Private Sub AgregarOtrosConceptosToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AgregarOtrosConceptosToolStripButton.Click
        With frmMovimientos_ordenes_pago_otros_conceptos
            .ShowDialog()

            If Not .cancelado Then
                renglon_otros_conceptos += 1
                Dim dr As DataSetMovimientos_compras_ordenes_pago_cuadrillero.ORDENES_PAGO_OTROS_CONCEPTOSRow = dsMovimientos_ordenes_pago_cuadrilleros.ORDENES_PAGO_OTROS_CONCEPTOS.NewORDENES_PAGO_OTROS_CONCEPTOSRow

                dr.RENGLON = renglon_otros_conceptos
                dr.DETALLE = .txtDetalle.Text
                dr.IMPORTE = Decimal.Parse(.txtImporte.Text)

                dsMovimientos_ordenes_pago_cuadrilleros.ORDENES_PAGO_OTROS_CONCEPTOS.Rows.Add(dr)

                bsDATAGRID_OTROS_CONCEPTOS.Position = bsDATAGRID_OTROS_CONCEPTOS.Find("RENGLON", renglon_otros_conceptos)

                TOTALIZA()
            End If

            .Dispose()
        End With

    End Sub

    ''' <summary>
    ''' The selected row's detail and amount prefill the dialog. On acceptance, the same row is
    ''' found by its RENGLON key and updated in place before the totals are refreshed.
    ''' </summary>
    Private Sub ModificarOtrosConceptosToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ModificarOtrosConceptosToolStripButton.Click
        If dgDATAGRID_OTROS_CONCEPTOS.CurrentRow Is Nothing Then
            MessageBox.Show("No ha seleccionado el registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        With frmMovimientos_ordenes_pago_otros_conceptos
            .txtDetalle.Text = dgDATAGRID_OTROS_CONCEPTOS.CurrentRow.Cells("dgcOtros_conceptos_detalle").Value.ToString
            ' The amount is shown formatted, so the Decimal.Parse below must accept group
            ' separators.
            .txtImporte.Text = Format(dgDATAGRID_OTROS_CONCEPTOS.CurrentRow.Cells("dgcOtros_conceptos_importe").Value, "###,###,##0.00")
            .ShowDialog()

            If Not .cancelado Then
                Dim dr As DataSetMovimientos_compras_ordenes_pago_cuadrillero.ORDENES_PAGO_OTROS_CONCEPTOSRow = dsMovimientos_ordenes_pago_cuadrilleros.ORDENES_PAGO_OTROS_CONCEPTOS.FindByRENGLON(dgDATAGRID_OTROS_CONCEPTOS.CurrentRow.Cells("dgcOtros_conceptos_renglon").Value)
                dr.DETALLE = .txtDetalle.Text
                dr.IMPORTE = Decimal.Parse(.txtImporte.Text)

                bsDATAGRID_OTROS_CONCEPTOS.DataSource = dsMovimientos_ordenes_pago_cuadrilleros.ORDENES_PAGO_OTROS_CONCEPTOS
                TOTALIZA()
            End If
            .Dispose()
        End With

    End Sub

    ''' <summary>
    ''' Removal goes through the grid and AcceptChanges as for advances. renglon_otros_conceptos is
    ''' not lowered, so later additions never reuse a number.
    ''' </summary>
    Private Sub QuitarOtrosConceptosToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles QuitarOtrosConceptosToolStripButton.Click
        If dgDATAGRID_OTROS_CONCEPTOS.CurrentRow Is Nothing Then
            MessageBox.Show("No ha seleccionado el registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        dgDATAGRID_OTROS_CONCEPTOS.Rows.Remove(dgDATAGRID_OTROS_CONCEPTOS.CurrentRow)
        dsMovimientos_ordenes_pago_cuadrilleros.ORDENES_PAGO_OTROS_CONCEPTOS.AcceptChanges()
        TOTALIZA()
    End Sub

End Class
