' Lists, adds, edits and deletes quantity-tier prices (minimum and maximum quantity, price, date)
' for one item within one price list, scoped to mDB.REGISTRO_CUIT. The caller must set CODIGO and
' CODIGO_LISTA_PRECIOS before the form loads, because Load uses them to fill dtPrecios, which
' bsPrecios sorts and binds to the grid. Each insert or edit is written to the database first; the
' row is then reread by its key and imported into dtPrecios, so the grid shows the stored values.
' After load, insert and edit, RecalculaPreciosFinales refills the computed PRECIO_FINAL column
' from the item's tax settings.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_items_venta_precios_escalas

    ''' <summary>
    ''' Together with mDB.REGISTRO_CUIT, these select which tiers are shown and are passed as keys
    ''' to every insert, update and delete.
    ''' </summary>
    Public CODIGO As String
    Public CODIGO_LISTA_PRECIOS As Integer

    Dim dtPrecios As New DataTable
    Dim bsPrecios As New BindingSource

    Private Sub frmArchivos_items_venta_precios_escalas_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim SELECT_COMMAND As String

        ' The constant 0.01 adds a decimal PRECIO_FINAL column that the table does not store;
        ' RecalculaPreciosFinales overwrites it for each row with a non-null PRECIO, and rows
        ' whose PRECIO is null keep 0.01.
        SELECT_COMMAND = "SELECT *, 0.01 AS PRECIO_FINAL FROM TABLA_ITEMS_VENTA_PRECIOS_ESCALAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO AND CODIGO_LISTA_PRECIOS = @CODIGO_LISTA_PRECIOS ORDER BY CANTIDAD_MIN"

        Using DATOS_DA As New SqlClient.SqlDataAdapter(SELECT_COMMAND, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            DATOS_DA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            DATOS_DA.SelectCommand.Parameters.AddWithValue("@CODIGO", CODIGO)
            DATOS_DA.SelectCommand.Parameters.AddWithValue("@CODIGO_LISTA_PRECIOS", CODIGO_LISTA_PRECIOS)
            DATOS_DA.Fill(dtPrecios)
            bsPrecios.DataSource = dtPrecios
            ' Rows imported later are appended at the end of dtPrecios, but this sort keeps the
            ' grid ordered by ascending minimum quantity.
            bsPrecios.Sort = "CANTIDAD_MIN"
            ' Only the designer's columns are shown, mapped by their DataPropertyName.
            Me.dg.AutoGenerateColumns = False
            Me.dg.DataSource = bsPrecios
        End Using

        RecalculaPreciosFinales()

    End Sub

    Private Sub NuevoToolStripButton_Click(sender As Object, e As EventArgs) Handles NuevoToolStripButton.Click
        With frmArchivos_items_venta_precios_escalas_datos
            .ShowDialog()

            If .CANCELADO = False Then
                ' Parse follows the current culture and throws FormatException if a field is not
                ' numeric or not a date.
                Dim CANTIDAD_MIN As Decimal = Decimal.Parse(.txtCantidad_min.Text)
                Dim CANTIDAD_MAX As Decimal = Decimal.Parse(.txtCantidad_max.Text)
                Dim PRECIO As Decimal = Decimal.Parse(.txtPrecio.Text)
                Dim FECHA As Date = Date.Parse(.txtFecha.Text)

                ' A tier is identified by its minimum quantity within the item and list, so a
                ' second tier with the same minimum is rejected with a message.
                If oTABLA_ITEMS_VENTA_PRECIOS_ESCALAS.EXISTE(CODIGO, CODIGO_LISTA_PRECIOS, CANTIDAD_MIN) = False Then
                    Using cmbSQL As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        cmbSQL.Open()
                        Dim cmbTRANS As SqlClient.SqlTransaction

                        ' The insert runs in its own transaction; if INSERT throws, Commit is
                        ' skipped and the connection is disposed with the transaction uncommitted.
                        cmbTRANS = cmbSQL.BeginTransaction
                        oTABLA_ITEMS_VENTA_PRECIOS_ESCALAS.INSERT(cmbTRANS, CODIGO, CODIGO_LISTA_PRECIOS, CANTIDAD_MIN, CANTIDAD_MAX, PRECIO, FECHA)

                        cmbTRANS.Commit()
                    End Using

                    Dim SELECT_COMMAND As String

                    ' This reread has no PRECIO_FINAL column; ImportRow copies columns by name and
                    ' leaves PRECIO_FINAL empty until RecalculaPreciosFinales fills it below.
                    SELECT_COMMAND = "SELECT * FROM TABLA_ITEMS_VENTA_PRECIOS_ESCALAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO AND CODIGO_LISTA_PRECIOS = @CODIGO_LISTA_PRECIOS AND CANTIDAD_MIN = @CANTIDAD_MIN"

                    Using DATOS_DA As New SqlClient.SqlDataAdapter(SELECT_COMMAND, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        DATOS_DA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        DATOS_DA.SelectCommand.Parameters.AddWithValue("@CODIGO", CODIGO)
                        DATOS_DA.SelectCommand.Parameters.AddWithValue("@CODIGO_LISTA_PRECIOS", CODIGO_LISTA_PRECIOS)
                        DATOS_DA.SelectCommand.Parameters.AddWithValue("@CANTIDAD_MIN", CANTIDAD_MIN)
                        Dim dtt As New DataTable

                        DATOS_DA.Fill(dtt)
                        ' The key columns match at most one row, so Rows(0) is the tier just
                        ' written.
                        dtPrecios.ImportRow(dtt.Rows(0))
                        ' Find searches the sorted view; with minimums 1, 10 and 50 loaded, a new
                        ' tier with minimum 20 is appended last in dtPrecios, yet Find returns 2,
                        ' selecting the third grid row.
                        bsPrecios.Position = bsPrecios.Find("CANTIDAD_MIN", CANTIDAD_MIN)
                    End Using

                    RecalculaPreciosFinales()

                    oMessageBox.MostrarInformacion("El registro ha sido grabado.", "ATENCION")
                Else
                    oMessageBox.MostrarError("El tramo ya está cargado.", "ATENCION", "", Nothing)
                End If
            End If

            .Dispose()

        End With
    End Sub

    Private Sub ModificarToolStripButton_Click(sender As Object, e As EventArgs) Handles ModificarToolStripButton.Click
        If Me.dg.CurrentRow Is Nothing Then
            oMessageBox.MostrarError("Seleccione un registro.", "ATENCION", "", Nothing)
            Exit Sub
        End If

        With frmArchivos_items_venta_precios_escalas_datos
            ' The cell values are converted implicitly; the minimum read here is also the key that
            ' UPDATE uses.
            Dim CANTIDAD_MIN As Decimal = Me.dg.CurrentRow.Cells(Me.dgcCantidad_min.Name).Value
            Dim CANTIDAD_MAX As Decimal = Me.dg.CurrentRow.Cells(Me.dgcCantidad_max.Name).Value
            Dim PRECIO As Decimal = Me.dg.CurrentRow.Cells(Me.dgcPrecio_neto.Name).Value
            Dim FECHA As Date = Me.dg.CurrentRow.Cells(Me.dgcFecha.Name).Value

            .txtCantidad_min.Text = CANTIDAD_MIN.ToString
            .txtCantidad_max.Text = CANTIDAD_MAX.ToString
            .txtPrecio.Text = PRECIO.ToString
            .txtFecha.Text = Format(FECHA, "dd/MM/yyyy")
            ' The minimum is the key and the maximum is carried over unchanged, so only price and
            ' date can be edited.
            .txtCantidad_min.Enabled = False
            .txtCantidad_max.Enabled = False

            .ShowDialog()

            If .CANCELADO = False Then
                PRECIO = Decimal.Parse(.txtPrecio.Text)
                FECHA = Date.Parse(.txtFecha.Text)

                Using cmbSQL As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    cmbSQL.Open()
                    Dim cmbTRANS As SqlClient.SqlTransaction

                    cmbTRANS = cmbSQL.BeginTransaction
                    oTABLA_ITEMS_VENTA_PRECIOS_ESCALAS.UPDATE(cmbTRANS, CODIGO, CODIGO_LISTA_PRECIOS, CANTIDAD_MIN, CANTIDAD_MAX, PRECIO, FECHA)

                    cmbTRANS.Commit()
                End Using

                ' Removing the grid row marks its DataRow Deleted; AcceptChanges then drops it
                ' from dtPrecios, so the reread row imported below replaces it instead of
                ' appearing next to a deleted copy.
                Me.dg.Rows.Remove(Me.dg.CurrentRow)
                dtPrecios.AcceptChanges()

                Dim SELECT_COMMAND As String

                SELECT_COMMAND = "SELECT * FROM TABLA_ITEMS_VENTA_PRECIOS_ESCALAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO AND CODIGO_LISTA_PRECIOS = @CODIGO_LISTA_PRECIOS AND CANTIDAD_MIN = @CANTIDAD_MIN"

                Using DATOS_DA As New SqlClient.SqlDataAdapter(SELECT_COMMAND, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    DATOS_DA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    DATOS_DA.SelectCommand.Parameters.AddWithValue("@CODIGO", CODIGO)
                    DATOS_DA.SelectCommand.Parameters.AddWithValue("@CODIGO_LISTA_PRECIOS", CODIGO_LISTA_PRECIOS)
                    DATOS_DA.SelectCommand.Parameters.AddWithValue("@CANTIDAD_MIN", CANTIDAD_MIN)
                    Dim dtt As New DataTable

                    DATOS_DA.Fill(dtt)
                    dtPrecios.ImportRow(dtt.Rows(0))
                    bsPrecios.Position = bsPrecios.Find("CANTIDAD_MIN", CANTIDAD_MIN)
                End Using

                RecalculaPreciosFinales()

                oMessageBox.MostrarInformacion("El registro ha sido modificado.", "ATENCION")
            End If

            .Dispose()

        End With
    End Sub

    Private Sub BorrarToolStripButton_Click(sender As Object, e As EventArgs) Handles BorrarToolStripButton.Click
        If Me.dg.CurrentRow Is Nothing Then
            oMessageBox.MostrarError("Seleccione un registro.", "ATENCION", "", Nothing)
            Exit Sub
        End If

        If oMessageBox.MostrarPregunta("Está seguro que desea borrar el tramo?", "ATENCION", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If

        Dim CANTIDAD_MIN, CANTIDAD_MAX, PRECIO As Decimal
        Dim FECHA As Date

        CANTIDAD_MIN = Me.dg.CurrentRow.Cells(Me.dgcCantidad_min.Name).Value
        CANTIDAD_MAX = Me.dg.CurrentRow.Cells(Me.dgcCantidad_max.Name).Value
        PRECIO = Me.dg.CurrentRow.Cells(Me.dgcPrecio_final.Name).Value
        FECHA = Me.dg.CurrentRow.Cells(Me.dgcFecha.Name).Value

        ' The row is removed locally before the database delete, and the delete uses only the
        ' minimum quantity as the tier key.
        Me.dg.Rows.Remove(Me.dg.CurrentRow)
        dtPrecios.AcceptChanges()

        oTABLA_ITEMS_VENTA_PRECIOS_ESCALAS.DELETE(CODIGO, CODIGO_LISTA_PRECIOS, CANTIDAD_MIN)

        oMessageBox.MostrarInformacion("El registro ha sido borrado.", "ATENCION")

    End Sub

    ''' <summary>
    ''' Tax rates start at zero; if no TABLA_ITEMS_VENTA row matches CODIGO, every final price is
    ''' computed with zero taxes.
    ''' </summary>
    Private Sub RecalculaPreciosFinales()
        Dim ALICUOTA_IVA, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH As Decimal

        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            cn.Open()
            Using cmb As New SqlClient.SqlCommand("SELECT * FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", cn)
                cmb.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmb.Parameters.AddWithValue("@CODIGO", CODIGO)

                Dim dr As SqlClient.SqlDataReader
                dr = cmb.ExecuteReader

                If dr.Read Then
                    Dim TIPO_IVA As Byte

                    ' The item stores a VAT type code, and oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE
                    ' turns it into the rate passed to CALCULA_PRECIO_FINAL.
                    TIPO_IVA = dr("TIPO_PORCENTAJE_IVA")
                    ALICUOTA_IVA = oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(TIPO_IVA)
                    PORCENTAJE_IMPUESTO_INTERNO = dr("PORCENTAJE_IMPUESTO_INTERNO")
                    IMPUESTO_INTERNO_FIJO = dr("IMPUESTO_INTERNO_FIJO")
                    IMPUESTO_ICLYGN = dr("IMPUESTO_ICLYGN")
                    IMPUESTO_TH = dr("IMPUESTO_TH")
                End If

                dr.Close()
            End Using
        End Using

        ' Edit and delete call AcceptChanges after removing rows, so no Deleted rows are left
        ' here; reading a field of a Deleted row would throw.
        For Each dr As DataRow In dtPrecios.Rows
            If dr("PRECIO") IsNot DBNull.Value Then
                ' The price is rounded to DECIMALES_PRECIO and formatted as a string with
                ' FORMATO_PRECIO; the string is converted back when stored in the decimal
                ' PRECIO_FINAL column, so the displayed value depends on that format and the
                ' current culture.
                dr("PRECIO_FINAL") = Format(Redondeo(mDB.CALCULA_PRECIO_FINAL(dr("PRECIO"), ALICUOTA_IVA, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH), mVariablesGlobales.DECIMALES_PRECIO), mVariablesGlobales.FORMATO_PRECIO)
            End If
        Next

    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub

    Private Sub frmArchivos_items_venta_precios_escalas_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Escape closes the form through the same path as the exit button.
            Call SalirToolStripButton_Click(sender, e)
        End If
    End Sub
End Class
