''' <summary>
''' Dialog that shows the weighbridge tickets assigned to a purchase invoice and lets the user add
''' or remove tickets before confirming. On load it looks up each ticket in
''' PARAMETRO_TIQUES_IMPUTADOS by CUIT and record number and copies its fields into dtREGISTROS. The
''' grid shows that table through bsREGISTROS, sorted by date, scale and ticket number. Adding opens
''' a second form with the current table passed as PARAMETRO_DTREMOVES, then imports the rows
''' checked there. Every change to the list recomputes the totals. Accept and Cancel only set
''' CANCELADO and hide the form, so the caller can still read dtREGISTROS afterwards.
''' </summary>
Public Class frmMovimientos_compras_liquidacion_imputar_tiques1

#Region "PRIVADOS"

    ''' <summary>
    ''' Public so the caller can read the final ticket list once the dialog is hidden.
    ''' </summary>
    Public dtREGISTROS As New DataSetMovimientos_compras_liquidacion_compra.DATAGRID_TIQUES_BASCULADataTable
    Private bsREGISTROS As New BindingSource

#End Region

#Region "PUBLICAS"

    ''' <summary>
    ''' Starts as True, so closing the window without pressing Accept still reads as cancelled.
    ''' </summary>
    Public CANCELADO As Boolean = True
    Public PARAMETRO_REGISTRO_COMPRAS_FACTURAS As Integer
    Public PARAMETRO_NUMERO_PROVEEDOR As Integer
    Public PARAMETRO_TIQUES_IMPUTADOS As DataSetMovimientos_compras_liquidacion_compra.TIQUES_IMPUTADOSDataTable

#End Region

    Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        bsREGISTROS.DataSource = dtREGISTROS
        ' The sort applies to the grid's view only, so the row order inside dtREGISTROS is
        ' unchanged.
        bsREGISTROS.Sort = "FECHA, NUMERO_BASCULA, NUMERO_TIQUE"

        ' Only the columns defined in the designer are shown, not one column for every table
        ' field.
        dg.AutoGenerateColumns = False
        dg.DataSource = bsREGISTROS

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

    Private Sub frmMovimientos_compras_liquidacion_imputar_tiques1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' One connection is opened here and reused for every ticket lookup in the loop.
        Using cnSQL As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            Call cnSQL.Open()

            For Each oTIQUE_IMPUTADO As DataSetMovimientos_compras_liquidacion_compra.TIQUES_IMPUTADOSRow In PARAMETRO_TIQUES_IMPUTADOS

                Dim dtROW As DataSetMovimientos_compras_liquidacion_compra.DATAGRID_TIQUES_BASCULARow = dtREGISTROS.NewDATAGRID_TIQUES_BASCULARow

                dtROW.REGISTRO = oTIQUE_IMPUTADO.REGISTRO_TIQUE_BASCULA

                ' The shared ticket query is narrowed to one record of the current CUIT.
                Using cmdSQL As New SqlClient.SqlCommand(oTIQUES_BASCULA.SQL & " WHERE TIQUES_BASCULA.REGISTRO_CUIT = @REGISTRO_CUIT AND TIQUES_BASCULA.REGISTRO = @REGISTRO", cnSQL)

                    cmdSQL.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    cmdSQL.Parameters.AddWithValue("@REGISTRO", oTIQUE_IMPUTADO.REGISTRO_TIQUE_BASCULA)

                    Dim drSQL As SqlClient.SqlDataReader = cmdSQL.ExecuteReader

                    Call drSQL.Read()

                    Dim dtNEW As DataSetMovimientos_compras_liquidacion_compra.DATAGRID_TIQUES_BASCULARow = dtREGISTROS.NewDATAGRID_TIQUES_BASCULARow

                    dtNEW.REGISTRO = CInt(drSQL("REGISTRO"))
                    dtNEW.FECHA = CDate(drSQL("FECHA"))
                    dtNEW.NUMERO_BASCULA = CShort(drSQL("NUMERO_BASCULA"))
                    dtNEW.NUMERO_TIQUE = CShort(drSQL("NUMERO_TIQUE"))

                    dtNEW.CODIGO_MATERIA_PRIMA = drSQL("CODIGO_MATERIA_PRIMA").ToString
                    dtNEW.DESCRIPCION_MATERIA_PRIMA = drSQL("DESCRIPCION_MATERIA_PRIMA").ToString
                    dtNEW.UNIDAD_MEDIDA = drSQL("UNIDAD_MEDIDA_MATERIA_PRIMA").ToString

                    dtNEW.PESO_NETO2 = CDec(drSQL("PESO_NETO2"))
                    dtNEW.PRECIO_MATERIA_PRIMA = CDec(drSQL("PRECIO_MATERIA_PRIMA"))
                    dtNEW.FECHA_PRECIO_MATERIA_PRIMA = CDate(drSQL("FECHA_PRECIO_MATERIA_PRIMA"))
                    ' The amount is net of the crew payment, e.g. a total of 1000.50 minus 200.25
                    ' paid gives 800.25.
                    dtNEW.IMPORTE = CDec(drSQL("IMPORTE_TOTAL")) - CDec(drSQL("IMPORTE_PAGADO_CUADRILLERO"))

                    dtNEW.OBSERVACIONES = drSQL("OBSERVACIONES").ToString

                    dtREGISTROS.Rows.Add(dtNEW)
                    ' The reader must be closed before the next command runs, because a connection
                    ' allows only one open reader by default.
                    drSQL.Close()

                End Using

            Next

        End Using

        Call TOTALIZA()

    End Sub

    Private Sub AgregarToolStripButton_Click(sender As Object, e As EventArgs) Handles AgregarToolStripButton.Click

        With frmMovimientos_compras_liquidacion_imputar_tiques2

            .PARAMETRO_REGISTRO_COMPRAS_FACTURAS = PARAMETRO_REGISTRO_COMPRAS_FACTURAS
            .PARAMETRO_NUMERO_PROVEEDOR = PARAMETRO_NUMERO_PROVEEDOR
            .PARAMETRO_DTREMOVES = dtREGISTROS

            Call .ShowDialog()

            If .CANCELADO = False Then

                ' Only the rows the user checked in the second form are copied in, with their
                ' values.
                For Each dtREMOVE As DataSetMovimientos_compras_liquidacion_compra.DATAGRID_TIQUES_BASCULARow In .dtREGISTROS.Rows
                    If dtREMOVE.CHECKED = True Then
                        Call dtREGISTROS.ImportRow(dtREMOVE)
                    End If
                Next

                Call TOTALIZA()

            End If

            ' Disposing the default instance means the next Add creates a fresh form.
            Call .Dispose()

        End With

    End Sub

    Private Sub QuitarToolStripButton_Click(sender As Object, e As EventArgs) Handles QuitarToolStripButton.Click

        ' If no whole row is selected, the focused row is selected so that Remove still acts on
        ' it.
        If dg.SelectedRows.Count = 0 AndAlso Not (dg.CurrentRow Is Nothing) Then dg.CurrentRow.Selected = True

        For Each fila As DataGridViewRow In dg.SelectedRows

            ' Removing a bound grid row deletes the matching DataRow in dtREGISTROS.
            Call dg.Rows.Remove(fila)

        Next

        ' Committing the deletions drops those rows from Rows, so TOTALIZA does not read fields of
        ' deleted rows, which would throw.
        dtREGISTROS.AcceptChanges()

        Call TOTALIZA()

    End Sub

    Private Sub TOTALIZA()

        Dim TOTAL_CANTIDAD As Decimal = 0
        Dim TOTAL_IMPORTE As Decimal = 0

        For Each oDATAGRID As DataSetMovimientos_compras_liquidacion_compra.DATAGRID_TIQUES_BASCULARow In dtREGISTROS.Rows
            TOTAL_CANTIDAD = TOTAL_CANTIDAD + oDATAGRID.PESO_NETO2
            ' Amount total is built from the per-row amounts, net of the cuadrillero payment, and
            ' is rounded to 2 decimals only once, on the final sum.
            TOTAL_IMPORTE = TOTAL_IMPORTE + oDATAGRID.IMPORTE
        Next

        ' In an English culture, 12345.6 is shown as "12,345.60".
        txtTotal_cantidad.Text = Format(TOTAL_CANTIDAD, "###,###,##0.00")
        txtTotal.Text = Format(Redondeo(TOTAL_IMPORTE, 2), "###,###,##0.00")

    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click

        CANCELADO = False

        ' Hiding rather than closing keeps the form and its table alive for the caller.
        Me.Hide()

    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click

        CANCELADO = True

        Me.Hide()

    End Sub


End Class
