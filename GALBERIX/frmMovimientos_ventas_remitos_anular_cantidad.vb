' Shows one remito and its item lines, and lets the user record a rejected quantity and a note for
' the selected line. Load reads the header into the text boxes and fills dtITEMS, which the grid
' shows through bsDATAGRID1. The button, or Enter in the grid, opens a dialog seeded with the
' line's quantity and invoiced quantity. If the dialog is not cancelled, the entry is written in a
' transaction and the grid row is updated in place, without a reload. Both PARAMETRO fields must
' be set before the form is shown, since Load uses them.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.oVENTAS_REMITOS, Fenix_Datos_GT.mDB
Imports Fenix_Mensajes_Pantalla

Public Class frmMovimientos_ventas_remitos_anular_cantidad

    ''' <summary>
    ''' Local number of the remito. It is part of every query key and of the update.
    ''' </summary>
    Public PARAMETRO_NUMERO_LOCAL As Byte
    ''' <summary>
    ''' Record number of the remito within the local. It is used together with
    ''' PARAMETRO_NUMERO_LOCAL and REGISTRO_CUIT.
    ''' </summary>
    Public PARAMETRO_REGISTRO As Integer

    ''' <summary>
    ''' Filled once on Load. Later edits change only grid cells, not a fresh query.
    ''' </summary>
    Private dtITEMS As DataTable = New DataTable
	Private bsDATAGRID1 As New BindingSource

    Public Sub New()
        InitializeComponent()
        bsDATAGRID1.DataSource = dtITEMS
        ' Only the designer columns are shown, each bound by its DataPropertyName once loaded.
        dg1.AutoGenerateColumns = False
    End Sub

	Private Sub frmMovimientos_ventas_facturas_rectificar_remitos_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		If e.KeyCode = Keys.Escape Then
			Me.Close()
		End If
	End Sub

    Private Sub frmMovimientos_ventas_facturas_rectificar_remitos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MostrarItemsFactura()
    End Sub

    ''' <summary>
    ''' Runs two queries on one open connection: the header read first, then the items fill.
    ''' </summary>
    Private Sub MostrarItemsFactura()
        Using cnSQL As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            cnSQL.Open()

            Using cmSQL As New SqlCommand("SELECT * FROM VENTAS_REMITOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", cnSQL)
                cmSQL.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                cmSQL.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL)
                cmSQL.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                Dim drSQL As SqlDataReader
                drSQL = cmSQL.ExecuteReader
                drSQL.Read()
                ' The fixed formats pad the number parts, so 12 and 345 show as 00012 and
                ' 00000345.
                txtFecha.Text = Format(drSQL.Item("FECHA"), "dd/MM/yyyy")
                txtTipo.Text = "REMITO " + drSQL.Item("letra").ToString()
                txtNumero1.Text = Format(drSQL.Item("NUMERO1"), "00000")
                txtNumero2.Text = Format(drSQL.Item("NUMERO2"), "00000000")
                drSQL.Close()
            End Using

            ' The pending column is computed as CANTIDAD minus invoiced minus rejected, so 10, 4
            ' and 2 give 4. The inner join leaves out any line whose code has no row in
            ' TABLA_ITEMS_VENTA.
            Dim strSQL As String = "SELECT VENTAS_REMITOS_ITEMS.RENGLON, VENTAS_REMITOS_ITEMS.CODIGO, VENTAS_REMITOS_ITEMS.DESCRIPCION, VENTAS_REMITOS_ITEMS.TIPO_UNIDAD_MEDIDA, VENTAS_REMITOS_ITEMS.UNIDAD_MEDIDA, VENTAS_REMITOS_ITEMS.CANTIDAD, VENTAS_REMITOS_ITEMS.CANTIDAD_FACTURADO, VENTAS_REMITOS_ITEMS.CANTIDAD_RECHAZADO, VENTAS_REMITOS_ITEMS.CANTIDAD - VENTAS_REMITOS_ITEMS.CANTIDAD_FACTURADO - VENTAS_REMITOS_ITEMS.CANTIDAD_RECHAZADO AS CANTIDAD_FALTA_FACTURAR, VENTAS_REMITOS_ITEMS.OBSERVACIONES " & _
                "FROM VENTAS_REMITOS_ITEMS INNER JOIN TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = VENTAS_REMITOS_ITEMS.REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = VENTAS_REMITOS_ITEMS.CODIGO " & _
                "WHERE VENTAS_REMITOS_ITEMS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_REMITOS_ITEMS.NUMERO_LOCAL = @NUMERO_LOCAL AND VENTAS_REMITOS_ITEMS.REGISTRO = @REGISTRO"

            Using da As New SqlDataAdapter(strSQL, cnSQL)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                da.Fill(dtITEMS)
            End Using
            ' Bound once Fill has given the table its columns, which the grid's columns bind to by name.
            dg1.DataSource = bsDATAGRID1

        End Using
    End Sub

    Private Sub AnularCantidadToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnularCantidadToolStripButton.Click
        If dg1.CurrentRow Is Nothing Then
            oMessageBox.MostrarError("Seleccione el renglón de factura.", "Anular factura sin remitir.", "", Nothing)
            Return
        End If

        ' The line number is read before the dialog opens, so the update targets the row that was
        ' current when the action started.
        Dim intRENGLON As Int16 = CShort(dg1.CurrentRow.Cells(dgcRenglon.Name).Value)
        ' Uses the dialog's default instance. Dispose at the end means the next use gets a fresh
        ' instance with cleared fields.
        With frmMovimientos_ventas_remitos_anular_cantidad_dato
            .PARAMETRO_CANTIDAD = CDec(dg1.CurrentRow.Cells(dgcCantidad.Name).Value)
            .PARAMETRO_CANTIDAD_FACTURADO = CDec(dg1.CurrentRow.Cells(dgcCantidad_facturado.Name).Value)
            .ShowDialog()

            If .cancelado = False Then
                Using cnSQL As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    cnSQL.Open()
                    Dim tr As SqlTransaction = cnSQL.BeginTransaction
                    ' The typed quantity is passed as the line's rejected amount. If this call
                    ' throws, disposing the connection without Commit rolls the transaction back.
                    UPDATE_CANTIDAD_RECHAZADO(tr, PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO, intRENGLON, Decimal.Parse(.txtCantidad.Text), .txtObservaciones.Text)
                    tr.Commit()
                End Using
                ' The cell is overwritten with the typed value rather than added to the previous
                ' value, matching what was sent to the update.
                dg1.CurrentRow.Cells(dgcCantidad_rechazado.Name).Value = Decimal.Parse(.txtCantidad.Text)
                ' Recomputes pending the same way the query did, so 10 ordered, 4 invoiced and 3
                ' rejected leave 3.
                dg1.CurrentRow.Cells("dgcCantidad_pendiente").Value = CDec(dg1.CurrentRow.Cells(dgcCantidad.Name).Value) - CDec(dg1.CurrentRow.Cells(dgcCantidad_facturado.Name).Value) - CDec(dg1.CurrentRow.Cells(dgcCantidad_rechazado.Name).Value)
                dg1.CurrentRow.Cells("dgcObservaciones").Value = .txtObservaciones.Text
                MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            .Dispose()
        End With

    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        Call cmdSalir_Click(sender, e)
    End Sub

	Private Sub dg1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dg1.KeyDown
		If e.KeyCode = Keys.Enter Then
			' Enter on a grid row does the same as the button, including the no-row check.
			Call AnularCantidadToolStripButton_Click(sender, e)
		End If
	End Sub
End Class
