' Loads one purchase order header and its lines, lets the lines be edited in a second dialog, and
' on Aceptar writes the header and lines in one SQL transaction. Load fills
' DATASET_REGISTROS.ITEMS_DESTINOS from a left join of items and destinations and binds it to dg.
' ItemsToolStripButton_Click hands that dataset to
' frmMovimientos_compras_ordenes_compra_grabar_destinos and takes back the dialog's dataset when
' it is not cancelled. cmdAceptar_Click validates the fields. For a new order it then reserves
' REGISTRO and NUMERO2 and inserts a bare row. For every order it updates the header, deletes all
' lines and inserts them again numbered from 1. PARAMETRO_REGISTRO ends holding the saved key.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

''' <summary>
''' Enters or edits one purchase order (COMPRAS_ORDENES_COMPRA with its ITEMS and ITEMS_DESTINOS).
''' The caller sets PARAMETRO_REGISTRO (0 for a new order), shows the form and, when CANCELADO is
''' False, reads PARAMETRO_REGISTRO to load the saved order.
''' </summary>
Public Class frmMovimientos_ordenes_compra_grabar
    ''' <summary>
    ''' On return after a successful save, this holds the key of the order written, including a
    ''' newly assigned one.
    ''' </summary>
    Public PARAMETRO_REGISTRO As Integer = 0
    ''' <summary>
    ''' Stays True unless the order is saved, so ESC or closing the window counts as cancel.
    ''' </summary>
    Public CANCELADO As Boolean = True

    ''' <summary>The order lines: one per expense code and cost centre.</summary>
    Private DATASET_REGISTROS As New DataSetMovimientos_compras_ordenes_compra

    Private Sub frmMovimientos_ordenes_compra_grabar_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Me.CANCELADO = True
        ' Today is set first, so an edited order whose FECHA is null still shows today's date.
        txtFecha.Text = Format(Today, "dd/MM/yyyy")

        If PARAMETRO_REGISTRO <> 0 Then
            Me.Text = "MOVIMIENTOS > ORDENES DE COMPRA > Modificar"

            ' The header is looked up by company and record only, with no local number.
            Using da As New SqlDataAdapter("SELECT * FROM COMPRAS_ORDENES_COMPRA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                Dim dt As New DataTable
                da.Fill(dt)

                ' A missing header leaves the boxes blank, but the lines below are still loaded.
                If dt.Rows.Count > 0 Then
                    Dim ROW As DataRow = dt.Rows(0)
                    If Not IsDBNull(ROW("FECHA")) Then txtFecha.Text = Format(CDate(ROW("FECHA")), "dd/MM/yyyy")
                    If Not IsDBNull(ROW("FECHA_VENCIMIENTO")) Then txtFecha_vencimiento.Text = Format(CDate(ROW("FECHA_VENCIMIENTO")), "dd/MM/yyyy")
                    txtNumero_proveedor.Text = ROW("NUMERO_PROVEEDOR").ToString
                    txtNombre.Text = ROW("NOMBRE").ToString
                    txtDescripcion.Text = ROW("DESCRIPCION").ToString
                End If
            End Using

            ' One line per item and cost centre; an item with no destination keeps centre 0.
            Using da As New SqlDataAdapter("SELECT I.CODIGO, I.DESCRIPCION, I.UNIDAD_MEDIDA, ISNULL(D.CANTIDAD, I.CANTIDAD) AS CANTIDAD, ISNULL(D.CODIGO_CENTRO_COSTO, 0) AS CODIGO_CENTRO_COSTO FROM COMPRAS_ORDENES_COMPRA_ITEMS I LEFT JOIN COMPRAS_ORDENES_COMPRA_ITEMS_DESTINOS D ON D.REGISTRO_CUIT = I.REGISTRO_CUIT AND D.REGISTRO = I.REGISTRO AND D.RENGLON = I.RENGLON WHERE I.REGISTRO_CUIT = @REGISTRO_CUIT AND I.REGISTRO = @REGISTRO ORDER BY I.RENGLON", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                Dim dt As New DataTable
                da.Fill(dt)

                Dim RENGLON As Int16 = 0
                For Each ROW As DataRow In dt.Rows
                    RENGLON += 1S
                    Dim oRow As DataSetMovimientos_compras_ordenes_compra.ITEMS_DESTINOSRow = DATASET_REGISTROS.ITEMS_DESTINOS.NewITEMS_DESTINOSRow
                    oRow.RENGLON = RENGLON
                    oRow.CODIGO = ROW("CODIGO").ToString
                    oRow.DESCRIPCION = ROW("DESCRIPCION").ToString
                    oRow.UNIDAD_MEDIDA = ROW("UNIDAD_MEDIDA").ToString
                    oRow.CANTIDAD = CDec(ROW("CANTIDAD"))
                    oRow.CODIGO_CENTRO_COSTO = CInt(ROW("CODIGO_CENTRO_COSTO"))
                    ' Centre 0, given by the query to items with no destination, is looked up like
                    ' any other code.
                    oRow.DESCRIPCION_CENTRO_COSTO = oTABLA_CENTROS_COSTO.SELECT_DESCRIPCION(oTABLA_CENTROS_COSTO.get_SELECT_REGISTRO(oRow.CODIGO_CENTRO_COSTO.ToString))
                    DATASET_REGISTROS.ITEMS_DESTINOS.AddITEMS_DESTINOSRow(oRow)
                Next
                ' AcceptChanges marks the loaded rows Unchanged. A row deleted later in the grid
                ' then stays in the table as Deleted, which is the case the save loop skips.
                DATASET_REGISTROS.ITEMS_DESTINOS.AcceptChanges()
            End Using
        Else
            Me.Text = "MOVIMIENTOS > ORDENES DE COMPRA > Nuevo"
        End If

        ' The grid is bound in both modes, so a new order starts with an empty, bound table.
        dg.AutoGenerateColumns = True
        dg.DataSource = DATASET_REGISTROS.ITEMS_DESTINOS
    End Sub

    Private Sub txtNumero_proveedor_Validated(sender As Object, e As System.EventArgs) Handles txtNumero_proveedor.Validated
        Dim NUMERO As Integer
        ' The name is cleared when the text is not a number or the provider does not exist.
        If Integer.TryParse(txtNumero_proveedor.Text, NUMERO) AndAlso oTABLA_PROVEEDORES.EXISTE(NUMERO) Then
            txtNombre.Text = oTABLA_PROVEEDORES.SELECT_NOMBRE(NUMERO)
        Else
            txtNombre.Text = ""
        End If
    End Sub

    Private Sub ItemsToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles ItemsToolStripButton.Click
        ' The default instance is disposed at the end, so the next click gets a fresh dialog.
        With frmMovimientos_compras_ordenes_compra_grabar_destinos
            .PARAMETRO_DATASET_REGISTROS = DATASET_REGISTROS
            .ShowDialog()
            If .CANCELADO = False Then
                ' dg is bound again because it still points to the table of the dataset being
                ' replaced.
                DATASET_REGISTROS = .DATASET_REGISTROS
                dg.DataSource = DATASET_REGISTROS.ITEMS_DESTINOS
            End If
            .Dispose()
        End With
    End Sub

    Private Sub cmdAceptar_Click(sender As System.Object, e As System.EventArgs) Handles cmdAceptar.Click
        Const FUENTE As String = "MOVIMIENTOS > ORDENES DE COMPRA > Aceptar"
        Dim FECHA As Date
        Dim FECHA_VENCIMIENTO As Date
        Dim NUMERO_PROVEEDOR As Integer

        ' Both dates are parsed with the current culture.
        If Date.TryParse(txtFecha.Text, FECHA) = False Then
            oMessageBox.MostrarError("Fecha inválida.", FUENTE, "", Nothing)
            txtFecha.Focus()
            Exit Sub
        End If

        ' A blank due date is allowed and is saved as NULL.
        If txtFecha_vencimiento.Text.Trim <> "" AndAlso Date.TryParse(txtFecha_vencimiento.Text, FECHA_VENCIMIENTO) = False Then
            oMessageBox.MostrarError("Fecha de vencimiento inválida.", FUENTE, "", Nothing)
            txtFecha_vencimiento.Focus()
            Exit Sub
        End If

        If Integer.TryParse(txtNumero_proveedor.Text, NUMERO_PROVEEDOR) = False OrElse oTABLA_PROVEEDORES.EXISTE(NUMERO_PROVEEDOR) = False Then
            oMessageBox.MostrarError("Proveedor inexistente.", FUENTE, "", Nothing)
            txtNumero_proveedor.Focus()
            Exit Sub
        End If

        If DATASET_REGISTROS.ITEMS_DESTINOS.Rows.Count = 0 Then
            oMessageBox.MostrarError("La orden de compra no tiene items.", FUENTE, "", Nothing)
            Exit Sub
        End If

        ' Every command runs on cn inside cx, and nothing commits until the end. If an exception
        ' leaves this Using first, disposing the connection rolls back the open transaction.
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Dim cx As SqlTransaction = cn.BeginTransaction
            Dim REGISTRO As Integer = PARAMETRO_REGISTRO

            ' One command is reused, so its parameters accumulate. Both branches add @REGISTRO and
            ' @USUARIO, and the UPDATE below depends on that.
            Dim cm As New SqlCommand("", cn, cx)
            cm.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)

            If REGISTRO = 0 Then
                ' UPDLOCK takes update locks that last until the transaction ends. The next number
                ' is the highest plus one, for example 42 after 41, or 1 when the company has no
                ' orders.
                cm.CommandText = "SELECT ISNULL(MAX(REGISTRO), 0) + 1 FROM COMPRAS_ORDENES_COMPRA WITH (UPDLOCK) WHERE REGISTRO_CUIT = @REGISTRO_CUIT"
                REGISTRO = CInt(cm.ExecuteScalar())

                cm.Parameters.AddWithValue("@NUMERO1", ZenlaNix.oConfiguracionLocalEmpresa.PUNTO_VENTA_ORDEN_COMPRA)
                ' NUMERO2 is counted separately for each NUMERO1, the configured purchase-order
                ' point of sale; if that point's highest number is 120, the new order gets 121.
                cm.CommandText = "SELECT ISNULL(MAX(NUMERO2), 0) + 1 FROM COMPRAS_ORDENES_COMPRA WITH (UPDLOCK) WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO1 = @NUMERO1"
                Dim NUMERO2 As Integer = CInt(cm.ExecuteScalar())
                cm.Parameters.AddWithValue("@NUMERO2", NUMERO2)
                cm.Parameters.AddWithValue("@REGISTRO", REGISTRO)
                ' Only a bare row with the keys, ANULADO 0, BORRADO 0 and FLAG_ARCHIVAR 1 is
                ' inserted. The UPDATE below then fills the header the same way for new and edited
                ' orders.
                cm.CommandText = "INSERT INTO COMPRAS_ORDENES_COMPRA (REGISTRO_CUIT, REGISTRO, NUMERO1, NUMERO2, ANULADO, BORRADO, FLAG_ARCHIVAR, F_ALTA, USUARIO) VALUES (@REGISTRO_CUIT, @REGISTRO, @NUMERO1, @NUMERO2, 0, 0, 1, GETDATE(), @USUARIO)"
                cm.Parameters.AddWithValue("@USUARIO", mDB.USUARIO)
                cm.ExecuteNonQuery()
            Else
                cm.Parameters.AddWithValue("@REGISTRO", REGISTRO)
                cm.Parameters.AddWithValue("@USUARIO", mDB.USUARIO)
            End If

            cm.Parameters.AddWithValue("@FECHA", FECHA)
            ' CObj gives both branches of If the type Object, so DBNull.Value and a Date can share
            ' one parameter.
            cm.Parameters.AddWithValue("@FECHA_VENCIMIENTO", If(txtFecha_vencimiento.Text.Trim = "", CObj(DBNull.Value), CObj(FECHA_VENCIMIENTO)))
            cm.Parameters.AddWithValue("@NUMERO_PROVEEDOR", NUMERO_PROVEEDOR)
            ' Name, VAT condition and document are read from the provider table at save time, so
            ' the order stores them as they are at that moment.
            cm.Parameters.AddWithValue("@NOMBRE", oTABLA_PROVEEDORES.SELECT_NOMBRE(NUMERO_PROVEEDOR))
            cm.Parameters.AddWithValue("@CONDICION_IVA", CByte(oTABLA_PROVEEDORES.SELECT_CONDICION_IVA(NUMERO_PROVEEDOR)))
            cm.Parameters.AddWithValue("@TIPO_DOCUMENTO", oTABLA_PROVEEDORES.SELECT_TIPO_DOCUMENTO(NUMERO_PROVEEDOR))
            cm.Parameters.AddWithValue("@NUMERO_DOCUMENTO", oTABLA_PROVEEDORES.SELECT_NUMERO_DOCUMENTO(NUMERO_PROVEEDOR))
            cm.Parameters.AddWithValue("@DESCRIPCION", txtDescripcion.Text)
            cm.CommandText = "UPDATE COMPRAS_ORDENES_COMPRA SET FECHA = @FECHA, FECHA_VENCIMIENTO = @FECHA_VENCIMIENTO, NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR, NOMBRE = @NOMBRE, CONDICION_IVA = @CONDICION_IVA, TIPO_DOCUMENTO = @TIPO_DOCUMENTO, NUMERO_DOCUMENTO = @NUMERO_DOCUMENTO, DESCRIPCION = @DESCRIPCION, F_MODI = GETDATE(), USUARIO = @USUARIO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO"
            cm.ExecuteNonQuery()

            ' The lines are written again from scratch.
            cm.CommandText = "DELETE FROM COMPRAS_ORDENES_COMPRA_ITEMS_DESTINOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO"
            ' Destinations are deleted before items, so no destination is left pointing at an item
            ' line that has been removed.
            cm.ExecuteNonQuery()
            cm.CommandText = "DELETE FROM COMPRAS_ORDENES_COMPRA_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO"
            cm.ExecuteNonQuery()

            ' One item line per dialog line, with its cost centre as the line's destination.
            Dim RENGLON As Int16 = 0
            For Each oRow As DataSetMovimientos_compras_ordenes_compra.ITEMS_DESTINOSRow In DATASET_REGISTROS.ITEMS_DESTINOS
                ' Rows deleted in the grid are skipped; reading the fields of a Deleted row would
                ' throw.
                If oRow.RowState = DataRowState.Deleted Then Continue For
                RENGLON += 1S

                ' Each dialog row inserts one item and one destination that share @RENGLON and
                ' @CANTIDAD, so the item quantity equals its destination quantity.
                ' CANTIDAD_REMITIDO, PRECIO and IMPORTE_TOTAL are written as 0 on edits too.
                Using ci As New SqlCommand("INSERT INTO COMPRAS_ORDENES_COMPRA_ITEMS (REGISTRO_CUIT, REGISTRO, RENGLON, TIPO_CONCEPTO, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, CANTIDAD, CANTIDAD_REMITIDO, PRECIO, IMPORTE_TOTAL) VALUES (@REGISTRO_CUIT, @REGISTRO, @RENGLON, @TIPO_CONCEPTO, @CODIGO, @DESCRIPCION, @UNIDAD_MEDIDA, @CANTIDAD, 0, 0, 0); " &
                                           "INSERT INTO COMPRAS_ORDENES_COMPRA_ITEMS_DESTINOS (REGISTRO_CUIT, REGISTRO, RENGLON, CODIGO_CENTRO_COSTO, CANTIDAD) VALUES (@REGISTRO_CUIT, @REGISTRO, @RENGLON, @CODIGO_CENTRO_COSTO, @CANTIDAD)", cn, cx)
                    ci.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    ci.Parameters.AddWithValue("@REGISTRO", REGISTRO)
                    ci.Parameters.AddWithValue("@RENGLON", RENGLON)
                    ' Every line is saved with the Gastos concept type.
                    ci.Parameters.AddWithValue("@TIPO_CONCEPTO", CByte(mTiposGeneral.TiposConceptoCompraENUM.Gastos))
                    ci.Parameters.AddWithValue("@CODIGO", oRow.CODIGO)
                    ci.Parameters.AddWithValue("@DESCRIPCION", oRow.DESCRIPCION)
                    ci.Parameters.AddWithValue("@UNIDAD_MEDIDA", oRow.UNIDAD_MEDIDA)
                    ci.Parameters.AddWithValue("@CANTIDAD", oRow.CANTIDAD)
                    ci.Parameters.AddWithValue("@CODIGO_CENTRO_COSTO", oRow.CODIGO_CENTRO_COSTO)
                    ci.ExecuteNonQuery()
                End Using
            Next

            cx.Commit()

            ' The key is copied only after a successful commit.
            PARAMETRO_REGISTRO = REGISTRO
        End Using

        Me.CANCELADO = False
        ' Hidden, not closed, so the caller can still read PARAMETRO_REGISTRO.
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelar.Click
        Me.CANCELADO = True
        ' The database is not touched here; everything is written only in Aceptar.
        Me.Hide()
    End Sub
End Class
