' Shows every line item of one sales invoice, across all the sheets that share a first-sheet
' record, in a grid ordered by line number, and lets the user change a line's activity code. The
' caller sets PARAMETRO_NUMERO_LOCAL and PARAMETRO_REGISTRO before the form loads, because Load
' uses them to query the rows into dtRegistros, which bsRegistros sorts and feeds to the grid. The
' menu handler checks permission, selection and archive state, then updates the database.
' Afterwards it swaps the grid row for a freshly read copy, so the local table matches the stored
' data.
Option Explicit On
Option Strict On
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Seguridad_SQLServer_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmMovimientos_ventas_facturacion_ver_detalle_factura

    ''' <summary>
    ''' Store number and first-sheet record of the invoice to show; both also key the archive check
    ''' and the update.
    ''' </summary>
    Public PARAMETRO_NUMERO_LOCAL As Byte
    Public PARAMETRO_REGISTRO As Integer

    ''' <summary>
    ''' Holds the loaded lines; rows are later removed and re-imported here, and bsRegistros keeps
    ''' the view sorted by RENGLON.
    ''' </summary>
    Dim dtRegistros As New DataTable
    Dim bsRegistros As New BindingSource

    Private Sub frmMovimientos_ventas_facturacion_ver_detalle_factura_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Filtering on REGISTRO_PRIMER_EJEMPLAR rather than a single REGISTRO brings in the lines
        ' of every sheet of a multi-sheet invoice.
        Dim SQL As String = oVENTAS_FACTURAS_ITEMS.SQL_MULTIHOJAS & " 
      WHERE 
      VENTAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND
      VENTAS_FACTURAS.NUMERO_LOCAL = @NUMERO_LOCAL AND 
      VENTAS_FACTURAS.REGISTRO_PRIMER_EJEMPLAR = @REGISTRO_PRIMER_EJEMPLAR"


        Using daRegistro As New SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            daRegistro.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            daRegistro.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL)
            daRegistro.SelectCommand.Parameters.AddWithValue("@REGISTRO_PRIMER_EJEMPLAR", PARAMETRO_REGISTRO)
            daRegistro.Fill(dtRegistros)

            bsRegistros.DataSource = dtRegistros
            bsRegistros.Sort = "RENGLON"


            ''  FORMATEO EL DATAGRID

            dg.AutoGenerateColumns = False
            dg.DataSource = bsRegistros
        End Using

    End Sub

    Private Sub frmMovimientos_ventas_facturacion_ver_detalle_factura_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        ' Escape closes the form the same way as the toolbar exit button.
        If e.KeyCode = Keys.Escape Then

            SalirToolStripButton_Click(sender, e)
        End If
    End Sub


    Private Sub SalirToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub

    Private Sub CódigoDeActividadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CódigoDeActividadToolStripMenuItem.Click

        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "FACTURAS DE VENTA") = False Then Exit Sub

        If dg.CurrentRow Is Nothing Then
            oMessageBox.MostrarError("Seleccione el PARAMETRO_REGISTRO.", "MOVIMIENTOS > FACTURAS > VER DETALLE DE FACTURA", "", Nothing)
            Exit Sub
        End If

        Dim RENGLON_ACTUALIZAR As Short = CType(dg.CurrentRow.Cells(dgcRenglon.Name).Value, Short)
        ' On a multi-sheet invoice each sheet has its own REGISTRO, so the line's sheet is taken
        ' from the bound row.
        Dim REGISTRO_ACTUALIZAR As Integer = CType(CType(dg.CurrentRow.DataBoundItem, DataRowView)("REGISTRO"), Integer)

        ' The archive check applies only when the metadata store number is nonzero; a zero value
        ' skips it. The flag is read for the first-sheet record, not the line's own sheet.
        If oGT_META_DATOS.SELECT_NUMERO_LOCAL() <> 0 Then

            If oVENTAS_FACTURAS.SELECT_FLAG_ARCHIVAR(PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO) = False Then

                oMessageBox.MostrarError("El PARAMETRO_REGISTRO ya fue transmitido al Servidor Central.", "MOVIMIENTOS > REMITOS > Modificar", "", Nothing)
                Exit Sub
            End If

        End If


        Dim oAntes, oDespues As String

        ' The line's current code is handed to the picker, and its CODIGO becomes the new value.
        Call oBuscar_tabla_actividades.Buscar(oVENTAS_FACTURAS_ITEMS.SELECT_CODIGO_ACTIVIDAD(PARAMETRO_NUMERO_LOCAL, REGISTRO_ACTUALIZAR, RENGLON_ACTUALIZAR))
        oDespues = oBuscar_tabla_actividades.CODIGO

        ' An empty code leaves the database and the grid untouched.
        If oDespues <> "" Then

            oAntes = oDespues

            Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()
                ' The update runs in its own transaction; if it throws before Commit, disposing
                ' the connection rolls it back.
                Dim tr As SqlTransaction = cn.BeginTransaction
                oVENTAS_FACTURAS_ITEMS.UPDATE_CODIGO_ACTIVIDAD(tr, PARAMETRO_NUMERO_LOCAL, REGISTRO_ACTUALIZAR, RENGLON_ACTUALIZAR, oDespues)
                tr.Commit()
            End Using

            ' Removing the grid row marks its bound DataRow deleted, and AcceptChanges then drops
            ' it from dtRegistros without touching the database.
            dg.Rows.Remove(dg.CurrentRow)
            dtRegistros.AcceptChanges()

            ' Re-reads only the updated line, identified by its own sheet REGISTRO and RENGLON, so
            ' the grid shows the stored values.
            Using da As New SqlDataAdapter(oVENTAS_FACTURAS_ITEMS.get_SQL(mTiposGeneral.TiposConversionMonetariaENUM.SinConversionDeFecha, True, True) & " 
                                     WHERE 
                                     VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = @REGISTRO_CUIT AND
                                     VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL = @NUMERO_LOCAL AND 
                                     VENTAS_FACTURAS_ITEMS.REGISTRO = @REGISTRO AND 
                                     VENTAS_FACTURAS_ITEMS.RENGLON = @RENGLON", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO", REGISTRO_ACTUALIZAR)
                da.SelectCommand.Parameters.AddWithValue("@RENGLON", RENGLON_ACTUALIZAR)
                Dim dtRegistroRecuperado As New DataTable
                da.Fill(dtRegistroRecuperado)
                ' The imported row lands back in line order because the binding source sorts on
                ' RENGLON; Find then selects it again.
                dtRegistros.ImportRow(dtRegistroRecuperado.Rows(0))
                bsRegistros.Position = bsRegistros.Find("RENGLON", RENGLON_ACTUALIZAR)
            End Using

            oMessageBox.MostrarInformacion("El registro ha sido actualizado.", "MOVIMIENTOS > VENTAS > FACTURACION > DETALLE DE FACTURAS")

        End If

    End Sub

End Class
