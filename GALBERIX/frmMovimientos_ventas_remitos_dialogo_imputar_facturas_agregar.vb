' Shows a client's pending invoice lines and returns the ones the user checks. Load queries the
' invoice lines that still have a quantity left to deliver by remito, drops those already listed
' in PARAMETRO_IMPUTACIONES_FACTURAS, and fills the list view. Checking items updates a count in
' the status bar. Accept copies each checked item's keys and pending quantity into
' IMPUTACIONES_FACTURAS, clears CANCELADO and hides the form. Cancel hides it with CANCELADO still
' True.
Imports System.Data.SqlClient

Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB

Public Class frmMovimientos_ventas_remitos_dialogo_imputar_facturas_agregar

    ''' <summary>
    ''' Starts True, so the dialog counts as cancelled unless accept runs.
    ''' </summary>
    Public CANCELADO As Boolean = True

    ''' <summary>
    ''' The caller must set this and PARAMETRO_IMPUTACIONES_FACTURAS before the form loads, because
    ''' Load reads both. A Nothing table would make the For Each in Load throw.
    ''' </summary>
    Public PARAMETRO_NUMERO_CLIENTE As Int64
    Public PARAMETRO_IMPUTACIONES_FACTURAS As DataSetMovimientos_ventas_remitos_imputar_facturas.IMPUTACIONES_FACTURASDataTable

    ''' <summary>
    ''' Filled only by cmdAceptar_Click, with one row per checked item.
    ''' </summary>
    Public IMPUTACIONES_FACTURAS As DataSetMovimientos_ventas_remitos_dialogo_imputar_facturas_agregar.IMPUTACIONES_FACTURASDataTable

    Private Sub frmMovimientos_ventas_remitos_dialogo_imputar_facturas_agregar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F12 runs the same path as the accept button.
        If e.KeyCode = Keys.F12 Then
            cmdAceptar_Click(sender, e)
        End If
    End Sub

    Private Sub frmMovimientos_ventas_remitos_dialogo_imputar_facturas_agregar_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim tFACTURAS As New DataTable

        Using cnSQL_FENIX As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cnSQL_FENIX.Open()

            Dim sSQL As String

            ' The pending quantity is CANTIDAD minus CANTIDAD_ANULADO minus CANTIDAD_REMITIDO. For
            ' example 10 - 2 - 5 gives 3. Lines where the result is 0 are left out. Only
            ' non-annulled invoices of this client with remito delivery control, and only items of
            ' goods type, are returned, oldest first.
            sSQL = "SELECT " & _
                        "VENTAS_FACTURAS.NUMERO_LOCAL, " & _
                        "VENTAS_FACTURAS.REGISTRO, " & _
                        "VENTAS_FACTURAS.FECHA, " & _
                        "VENTAS_FACTURAS.NUMERO1, " & _
                        "VENTAS_FACTURAS.NUMERO2, " & _
                        "VENTAS_FACTURAS_ITEMS.RENGLON, " & _
                        "VENTAS_FACTURAS_ITEMS.CODIGO, " & _
                        "VENTAS_FACTURAS_ITEMS.DESCRIPCION, " & _
                        "VENTAS_FACTURAS_ITEMS.TIPO_UNIDAD_MEDIDA, " & _
                        "VENTAS_FACTURAS_ITEMS.UNIDAD_MEDIDA, " & _
                        "VENTAS_FACTURAS_ITEMS.CANTIDAD - VENTAS_FACTURAS_ITEMS.CANTIDAD_ANULADO - VENTAS_FACTURAS_ITEMS.CANTIDAD_REMITIDO AS CANTIDAD_FALTA_REMITIR " & _
                        "FROM VENTAS_FACTURAS_ITEMS " & _
                        "INNER JOIN VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO AND NOT VENTAS_FACTURAS_ITEMS.CODIGO IS NULL " & _
                        "INNER JOIN TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = VENTAS_FACTURAS_ITEMS.CODIGO " & _
                        "WHERE VENTAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_CLIENTE = @NUMERO_CLIENTE AND VENTAS_FACTURAS.ANULADO = 0 AND VENTAS_FACTURAS.TIPO_CONTROL_ENTREGA = " & Fenix_Datos_GT.TIPO_CONTROL_ENTREGA.REMITO & " AND TABLA_ITEMS_VENTA.TIPO_ITEM = " & TIPO_ITEM.BIEN & " AND VENTAS_FACTURAS_ITEMS.CANTIDAD - VENTAS_FACTURAS_ITEMS.CANTIDAD_ANULADO - VENTAS_FACTURAS_ITEMS.CANTIDAD_REMITIDO <> 0 " & _
                        "ORDER BY VENTAS_FACTURAS.FECHA, VENTAS_FACTURAS.NUMERO1, VENTAS_FACTURAS.NUMERO2"
            Using cmdSQL_FENIX As New SqlDataAdapter(sSQL, cnSQL_FENIX)
                cmdSQL_FENIX.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                cmdSQL_FENIX.SelectCommand.Parameters.AddWithValue("@NUMERO_CLIENTE", PARAMETRO_NUMERO_CLIENTE)
                cmdSQL_FENIX.Fill(tFACTURAS)
            End Using
        End Using

        ' Hides lines the caller already imputed, matched on local number, record and line. Only
        ' the first match is removed for each entry.
        For Each IF_ In PARAMETRO_IMPUTACIONES_FACTURAS
            Dim rows() As DataRow = tFACTURAS.Select("NUMERO_LOCAL = " & IF_.NUMERO_LOCAL_FACTURA & " AND REGISTRO = " & IF_.REGISTRO_FACTURA & " AND RENGLON = " & IF_.RENGLON_FACTURA)
            If rows.Length > 0 Then
                tFACTURAS.Rows.Remove(rows(0))
            End If
        Next

        For i = 0 To tFACTURAS.Rows.Count - 1
            Dim rFACTURA As DataRow = tFACTURAS.Rows(i)

            ' The first column is left empty and carries the checkbox. SubItems then run from 1
            ' (local number) through 6 (line) to 10 (quantity), and cmdAceptar_Click reads them
            ' back by these indexes.
            Dim litem As ListViewItem = lv.Items.Add("")
            litem.SubItems.Add(rFACTURA("NUMERO_LOCAL").ToString)
            litem.SubItems.Add(rFACTURA("registro").ToString)
            litem.SubItems.Add(Format(rFACTURA("fecha"), "dd/MM/yyyy"))
            ' Zero-pads the invoice number parts. For example 12 becomes 00012, and 345 becomes
            ' 00000345 in the second part.
            litem.SubItems.Add(Format(rFACTURA("numero1"), "00000"))
            litem.SubItems.Add(Format(rFACTURA("numero2"), "00000000"))
            litem.SubItems.Add(rFACTURA("renglon").ToString)
            litem.SubItems.Add(rFACTURA("codigo").ToString)
            litem.SubItems.Add(rFACTURA("descripcion").ToString)
            litem.SubItems.Add(rFACTURA("unidad_medida").ToString)
            ' The quantity is shown in the FORMATO_CANTIDAD format and later read back from this
            ' text with Decimal.Parse, so the format must produce text that Decimal.Parse accepts.
            litem.SubItems.Add(Format(rFACTURA("cantidad_falta_remitir"), FORMATO_CANTIDAD()))
        Next

        Totaliza()
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        ' Hides the form so the caller can still read CANCELADO from the same instance.
        Me.Hide()
    End Sub

    Private Sub MarcarTodosToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarcarTodosToolStripButton.Click
        For Each lvitem As ListViewItem In lv.Items
            lvitem.Checked = True
        Next
        Totaliza()
    End Sub

    Private Sub SeleccionarNingunoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeleccionarNingunoToolStripButton.Click
        For Each lvitem As ListViewItem In lv.Items
            lvitem.Checked = False
        Next
        Totaliza()
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        ' A new table is built on every accept, so results from an earlier accept are replaced
        ' rather than added to.
        IMPUTACIONES_FACTURAS = New DataSetMovimientos_ventas_remitos_dialogo_imputar_facturas_agregar.IMPUTACIONES_FACTURASDataTable
        For Each litem As ListViewItem In lv.CheckedItems
            Dim nIMPUTACION_FACTURA As DataSetMovimientos_ventas_remitos_dialogo_imputar_facturas_agregar.IMPUTACIONES_FACTURASRow

            nIMPUTACION_FACTURA = IMPUTACIONES_FACTURAS.NewIMPUTACIONES_FACTURASRow
            ' These parses rely on the column layout set up in Load: index 1 is the local number,
            ' 2 the record, 6 the line and 10 the pending quantity.
            nIMPUTACION_FACTURA.NUMERO_LOCAL_FACTURA = Byte.Parse(litem.SubItems(1).Text)
            nIMPUTACION_FACTURA.REGISTRO_FACTURA = Integer.Parse(litem.SubItems(2).Text)
            nIMPUTACION_FACTURA.RENGLON_FACTURA = Int16.Parse(litem.SubItems(6).Text)
            nIMPUTACION_FACTURA.CANTIDAD = Decimal.Parse(litem.SubItems(10).Text)

            IMPUTACIONES_FACTURAS.Rows.Add(nIMPUTACION_FACTURA)
        Next

        ' Set only after every checked item has been copied. If a parse fails, CANCELADO stays
        ' True and the form stays open.
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub Totaliza()
        ' Shows how many items are checked. The check-all, check-none and item-checked handlers
        ' all call this.
        TotalMarcadosToolStripStatusLabel.Text = lv.CheckedItems.Count.ToString
    End Sub

    Private Sub lv_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lv.ItemChecked
        Totaliza()
    End Sub
End Class
