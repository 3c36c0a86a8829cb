' Lets the user see one sales invoice with its item lines and record a cancelled quantity on a
' chosen line. On load, MostrarItemsFactura reads the invoice header using the shared
' REGISTRO_CUIT plus the two public parameters, then fills dtITEMS1 with the lines. The grid shows
' that table through bsDATAGRID1. Choosing a row opens a dialog for the quantity and notes. If the
' dialog is confirmed, the value is saved in a transaction and copied into the grid. The caller
' must set PARAMETRO_NUMERO_LOCAL and PARAMETRO_REGISTRO before the form loads.
Imports Fenix_Datos_GT.mDB 
Imports Fenix_Datos_GT.mUSUARIOS 
Imports Fenix_Datos_GT.mEMPRESA
Imports Fenix_Datos_GT.oVENTAS_FACTURAS 
Imports Fenix_Datos_GT.oVENTAS_FACTURAS_ITEMS 
Imports Fenix_Datos_GT.oTABLA_ITEMS_VENTA
Imports Fenix_Datos_GT.oTIPOS_COMPROBANTE
Imports Fenix_Mensajes_Pantalla 
imports System.Data.SqlClient 
Public Class frmMovimientos_ventas_facturas_anular_cantidad
    ''' <summary>
    ''' Together with REGISTRO_CUIT, these two values pick out the invoice. They are also passed on
    ''' to the dialog and to the update.
    ''' </summary>
    Public PARAMETRO_NUMERO_LOCAL As Byte
    Public PARAMETRO_REGISTRO As Integer
    ''' <summary>
    ''' Holds the invoice lines for the grid. It is filled once at load and edited one cell at a
    ''' time after each saved cancellation.
    ''' </summary>
    Dim dtITEMS1 As New DataSetMovimientos_ventas_facturas_rectificar_imputacion_remitos.ITEMSDataTable
    Dim bsDATAGRID1 As New BindingSource

    Public Sub New()
        InitializeComponent()
        bsDATAGRID1.DataSource = dtITEMS1
        ' With column generation turned off, only the columns already defined on dg1 are shown,
        ' bound to matching fields of dtITEMS1.
        dg1.AutoGenerateColumns = False
        dg1.DataSource = bsDATAGRID1
    End Sub

    Private Sub frmMovimientos_ventas_facturas_rectificar_remitos_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape : Me.Close()
        End Select
    End Sub

    Private Sub frmMovimientos_ventas_facturas_rectificar_remitos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        MostrarItemsFactura()

    End Sub
    ''' <summary>
    ''' Uses one connection for both queries: a reader fills the header text boxes, then an adapter
    ''' loads the item lines into dtITEMS1.
    ''' </summary>
    Private Sub MostrarItemsFactura()

        Using c As New SqlConnection(CADENA_CONEXION_SQLSERVER)
            c.Open()

            Using cmd As New SqlCommand("SELECT * FROM VENTAS_FACTURAS WHERE " & _
                                                      "REGISTRO_CUIT = @REGISTRO_CUIT AND " & _
                                                      "NUMERO_LOCAL = @NUMERO_LOCAL AND " & _
                                                      "REGISTRO = @REGISTRO", c)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL)
                cmd.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                Dim dr As SqlDataReader

                dr = cmd.ExecuteReader()
                ' Only the first matching row is read, since the three keys select a single
                ' invoice.
                dr.Read()
                txtFecha.Text = Format(dr("FECHA"), "dd/MM/yyyy")
                txtTipo.Text = oTIPOS_COMPROBANTE.SELECT_DESCRIPCION(CInt(dr("tipo_comprobante")))
                ' The zero-padded formats give fixed-width numbers. For example, NUMERO1 = 3 shows
                ' as 00003 and NUMERO2 = 125 shows as 00000125.
                txtNumero1.Text = Format(dr("NUMERO1"), "00000")
                txtNumero2.Text = Format(dr("NUMERO2"), "00000000")
                dr.Close()

            End Using

            Dim _SQL As String

            ' CANTIDAD_FALTA_REMITIR is the quantity minus the amounts already delivered and
            ' already cancelled. For example, 10 − 4 − 1 = 5. Because of the inner join, only
            ' lines whose CODIGO exists in TABLA_ITEMS_VENTA for the same CUIT are listed.
            _SQL = "SELECT " & _
                        "VENTAS_FACTURAS_ITEMS.RENGLON, " & _
                        "VENTAS_FACTURAS_ITEMS.CODIGO, " & _
                        "VENTAS_FACTURAS_ITEMS.DESCRIPCION, " & _
                        "VENTAS_FACTURAS_ITEMS.TIPO_UNIDAD_MEDIDA, " & _
                        "VENTAS_FACTURAS_ITEMS.UNIDAD_MEDIDA, " & _
                        "VENTAS_FACTURAS_ITEMS.CANTIDAD, " & _
                        "VENTAS_FACTURAS_ITEMS.CANTIDAD_REMITIDO, " & _
                        "VENTAS_FACTURAS_ITEMS.CANTIDAD_ANULADO, " & _
                        "VENTAS_FACTURAS_ITEMS.CANTIDAD - VENTAS_FACTURAS_ITEMS.CANTIDAD_REMITIDO - VENTAS_FACTURAS_ITEMS.CANTIDAD_ANULADO AS CANTIDAD_FALTA_REMITIR " & _
                    "FROM VENTAS_FACTURAS_ITEMS " & _
                        "INNER JOIN TABLA_ITEMS_VENTA ON " & _
                        "TABLA_ITEMS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND " & _
                        "TABLA_ITEMS_VENTA.CODIGO = VENTAS_FACTURAS_ITEMS.CODIGO " & _
                        "WHERE " & _
                            "VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = @REGISTRO_CUIT AND " & _
                            "VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL = @NUMERO_LOCAL AND " & _
                            "VENTAS_FACTURAS_ITEMS.REGISTRO = @REGISTRO"

            Using daITEMS As New SqlDataAdapter(_SQL, c)
                daITEMS.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                daITEMS.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL)
                daITEMS.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                ' Fill adds rows to dtITEMS1 without clearing it first. Loading happens only once,
                ' from the Load event.
                daITEMS.Fill(dtITEMS1)
            End Using

        End Using

    End Sub

    Private Sub ModificarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarToolStripButton.Click

        ' A selected grid row is required because its RENGLON tells the dialog and the update
        ' which line to change.
        If dg1.CurrentRow Is Nothing Then
            oMessageBox.MostrarError("Seleccione el renglón de factura.", "Anular factura sin remitir.", "", Nothing)
            Return
        End If

        Dim renglon As Short = CShort(dg1.CurrentRow.Cells(dgcRenglon.Name).Value)

        ' Uses the dialog's default instance. Its fields are set before ShowDialog, and cancelado,
        ' txtCantidad and txtObservaciones are read after the dialog closes.
        With frmMovimientos_ventas_facturas_anular_cantidad_dato
            .PARAMETRO_NUMERO_LOCAL = PARAMETRO_NUMERO_LOCAL
            .PARAMETRO_REGISTRO = PARAMETRO_REGISTRO
            .PARAMETRO_RENGLON = renglon
            .ShowDialog()

            If Not .cancelado Then
                Using c As New SqlConnection(CADENA_CONEXION_SQLSERVER)
                    c.Open()
                    Dim tr As SqlTransaction = c.BeginTransaction
                    ' The transaction is committed only after the update returns. If the update
                    ' throws, Commit is skipped and disposing the connection ends the transaction
                    ' without committing it.
                    oVENTAS_FACTURAS.UPDATE_CANTIDAD_ANULADO(tr, PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO, renglon, Decimal.Parse(.txtCantidad.Text), .txtObservaciones.Text)
                    tr.Commit()
                End Using

                ' Only the cancelled-quantity cell is refreshed, with the typed value. The other
                ' cells keep the values loaded at startup.
                dg1.CurrentRow.Cells("dgcCantidad_anulado").Value = Decimal.Parse(.txtCantidad.Text)

                MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            ' Disposing the default instance means the next access creates a new dialog, so no
            ' values carry over between edits.
            .Dispose()

        End With
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        cmdSalir_Click(sender, e)
    End Sub

    Private Sub dg1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dg1.KeyDown
        ' Pressing Enter in the grid does the same as the Modify toolbar button for the current
        ' row.
        If e.KeyCode = Keys.Enter Then
            ModificarToolStripButton_Click(sender, e)
        End If
    End Sub
End Class
