' Shows one purchase reception's header and its coded item lines so the user can record how much
' of each accepted quantity was invoiced, then saves the edited lines in one transaction. The
' caller sets PARAMETRO_REGISTRO before the form loads. Load fills the typed ITEMS table, and the
' grid edits it through bsITEMS. Grabar checks and writes only rows whose state is Modified. The
' form hides rather than closes, so the caller can read CANCELADO afterwards.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Public Class frmMovimientos_compras_recepcion_control_facturacion

    ''' <summary>
    ''' Key of the reception being shown. Load and Grabar use it together with mDB.REGISTRO_CUIT.
    ''' </summary>
    Public PARAMETRO_REGISTRO As Integer

    ''' <summary>
    ''' Starts True and becomes False only after a save that wrote at least one row, so closing by
    ''' any other route reports a cancel.
    ''' </summary>
    Public CANCELADO As Boolean = True
    Private dsMovimientos_compras_recepcion_items As New DataSetMovimientos_compras_recepcion_compra
    Private bsITEMS As New BindingSource

    Public Sub New()

        ' Llamada necesaria para el Diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

        'Enlazo datasets con tablas virtuales (Items de la factura)
        bsITEMS.DataSource = dsMovimientos_compras_recepcion_items.ITEMS
        'Enlazo grilla con tabla de items virtual
        dg.AutoGenerateColumns = False
        dg.DataSource = bsITEMS
    End Sub
    Private Sub frmMovimientos_compras_recepcion_control_facturacion_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape follows the same path as the Cancel button.
        If e.KeyCode = Keys.Escape Then
            e.Handled = True
            cmdCancelar_Click(sender, e)
        End If
    End Sub


    Private Sub frmMovimientos_ventas_facturas_rectificar_remitos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Using oConn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            oConn.Open()
            Dim qry As String

            'CONSULTO LAS VISTA BASE
            '******************************************
            Using oCmd As New SqlCommand("SELECT * FROM COMPRAS_RECEPCION WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", oConn)
                oCmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                oCmd.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                ' Read's result is not checked, so the header row is expected to exist.
                With oCmd.ExecuteReader
                    .Read()
                    txtTipo.Text = oTIPOS_COMPROBANTE_RECEPCION.SELECT_DESCRIPCION(CByte(.Item("tipo_comprobante")))
                    ' Numbers are zero-padded to fixed widths, e.g. NUMERO1 12 shows as "00012"
                    ' and NUMERO2 345 as "00000345".
                    txtNumero1.Text = Format(.Item("NUMERO1"), "00000")
                    txtNumero2.Text = Format(.Item("NUMERO2"), "00000000")
                    txtFecha.Text = Format(.Item("FECHA"), "dd/MM/yyyy")
                    .Close()
                End With
            End Using

            'Genero base para columnas Totales con la cantidad_facturada
            '******************************************
            qry = "SELECT " _
                & "COMPRAS_RECEPCION_ITEMS.RENGLON, " _
                & "COMPRAS_RECEPCION_ITEMS.CODIGO, " _
                & "COMPRAS_RECEPCION_ITEMS.DESCRIPCION, " _
                & "COMPRAS_RECEPCION_ITEMS.UNIDAD_MEDIDA_COMPRA, " _
                & "COMPRAS_RECEPCION_ITEMS.CANTIDAD_ACEPTADO, " _
                & "COMPRAS_RECEPCION_ITEMS.CANTIDAD_RECHAZADO, " _
                & "COMPRAS_RECEPCION_ITEMS.CANTIDAD_FACTURADO, " _
                & "COMPRAS_RECEPCION_ITEMS.LETRA_FACTURA, " _
                & "COMPRAS_RECEPCION_ITEMS.NUMERO1_FACTURA, " _
                & "COMPRAS_RECEPCION_ITEMS.NUMERO2_FACTURA, " _
                & "COMPRAS_RECEPCION_ITEMS.OBSERVACIONES " _
                & "FROM COMPRAS_RECEPCION_ITEMS " _
                & "WHERE COMPRAS_RECEPCION_ITEMS.REGISTRO_CUIT = @REGISTRO_CUIT AND COMPRAS_RECEPCION_ITEMS.REGISTRO = @REGISTRO AND COMPRAS_RECEPCION_ITEMS.CODIGO <>''"
            'Ejecuto consulta
            Using oDa As New SqlDataAdapter(qry, oConn)
                oDa.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                oDa.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                ' Fill leaves every loaded row Unchanged, so only rows the user edits in the grid
                ' become Modified and are seen by Grabar.
                oDa.Fill(dsMovimientos_compras_recepcion_items.ITEMS)
            End Using

        End Using

    End Sub


    Private Sub cmdGrabar_Click(sender As Object, e As EventArgs) Handles cmdGrabar.Click

        Dim grabo As Boolean = False

        'Verifico que la cantidad facturada sea inferior al aceptado.
        For Each oItem As DataSetMovimientos_compras_recepcion_compra.ITEMSRow In dsMovimientos_compras_recepcion_items.ITEMS

            ' Only edited rows are checked. With CANTIDAD_ACEPTADO 10, a facturado of "12" stops
            ' the save here before any database work is done.
            If (oItem.RowState = DataRowState.Modified) AndAlso (Decimal.Parse(oItem.CANTIDAD_FACTURADO) > oItem.CANTIDAD_ACEPTADO) Then
                'Posiciono en la grilla la fila errónea.
                bsITEMS.Position = bsITEMS.Find("RENGLON", oItem.RENGLON)
                dg.CurrentRow.ErrorText = "Ha indicado una cantidad facturada superior al aceptado."
                oMessageBox.MostrarError("Ha indicado una cantidad facturada superior al aceptado.", "Registro de cantidad facturada en control de facturación de Recepción de compra.", "", Nothing)
                Exit Sub
            End If
        Next


        'Grabo todos los items modificados.
        '******************************************************************************
        Using oConn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oConn.Open()
            Dim oTrans As SqlTransaction
            ' All item updates share this transaction. If one throws, Commit is never reached and
            ' the connection is disposed with the transaction still open, so none of the updates
            ' remain.
            oTrans = oConn.BeginTransaction

            'Graba detalle modificado
            For Each oItem As DataSetMovimientos_compras_recepcion_compra.ITEMSRow In dsMovimientos_compras_recepcion_items.ITEMS

                If oItem.RowState = DataRowState.Modified Then

                    Dim v1 As Int16
                    ' A null invoice number is passed as Int16.MinValue, because the Int16
                    ' argument cannot carry a null.
                    If Not oItem.IsNUMERO1_FACTURANull Then
                        v1 = oItem.NUMERO1_FACTURA
                    Else
                        v1 = Int16.MinValue
                    End If

                    Dim v2 As Int32

                    ' Same treatment for the second number, using Int32.MinValue.
                    If Not oItem.IsNUMERO2_FACTURANull Then
                        v2 = oItem.NUMERO2_FACTURA
                    Else
                        v2 = Int32.MinValue
                    End If

                    oCOMPRAS_RECEPCION.UPDATE_COMPRAS_RECEPCION_ITEMS_FACTURADO(oTrans, PARAMETRO_REGISTRO, oItem.RENGLON, Decimal.Parse(oItem.CANTIDAD_FACTURADO), oItem.LETRA_FACTURA, v1, v2, oItem.OBSERVACIONES)

                    grabo = True

                End If

            Next

            oTrans.Commit()
            ' Rows become Unchanged only once saved, so after a failed save a second click on
            ' Grabar still writes them.
            dsMovimientos_compras_recepcion_items.ITEMS.AcceptChanges()

        End Using

        ' Reached when no row was Modified. The empty transaction has already committed, and the
        ' form stays open with CANCELADO unchanged.
        If Not grabo Then
            oMessageBox.MostrarError("No ha realizado cambios.", "Grabar registro de recepción de compras en Control de facturación de compras.", "", Nothing)
            Exit Sub
        End If

        MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' CANCELADO is cleared only on this path.
        CANCELADO = False
        Me.Hide()

    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub dg_RowValidating(sender As Object, e As DataGridViewCellCancelEventArgs) Handles dg.RowValidating

        Dim RESULTADO_ENCONTRADO As Boolean
        Dim decResultado As Decimal

        ' A cell holding DBNull gives "", which fails TryParse, so a row cannot be left with an
        ' empty quantity. This runs for every row the user leaves, edited or not.
        RESULTADO_ENCONTRADO = Decimal.TryParse(dg.Rows(e.RowIndex).Cells(dgcCantidad_facturado.Name).Value.ToString, decResultado)

        '¿DATO INCORRECTO?
        If Not RESULTADO_ENCONTRADO Then

            oMessageBox.MostrarError("Cantidad incorrecta.", "Evento de validación de fila en grilla de datos.", "Ingrese un valor válido o pulse Escape para anular eliminar la fila.", Nothing)
            ' Cancelling keeps the focus on the row until a number is entered or the edit is
            ' undone.
            e.Cancel = True

        End If
    End Sub

    Private Sub dg_CancelRowEdit(sender As Object, e As QuestionEventArgs) Handles dg.CancelRowEdit
        e.Response = True
    End Sub

    Private Sub dg_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dg.DataError
        ' Handling the event keeps the grid's default error dialog from appearing when a typed
        ' value cannot be stored in the bound column.
        e.Cancel = True
    End Sub

    Private Sub dg_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dg.CellValueChanged

        If dg.Columns(e.ColumnIndex).Name = "dgcCantidad_facturado" Then
            'Controlo que se ingrese coma o punto según la configuración regional
            Dim s As String = dg.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString
            ' Under a culture whose decimal separator is a comma, "2.5" becomes "2,5", so
            ' Decimal.Parse in Grabar reads 2.5 instead of treating the dot as a group separator
            ' and giving 25. Setting Value raises this event once more, but by then no dot is left
            ' to replace.
            dg.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Replace(s, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
        End If

    End Sub

End Class
