' Lets the user pick which outstanding sales invoices a receipt pays, from a debt summary the
' caller places in PARAMETRO_DATASET_RESUMEN_DEUDA before showing the form. On load the
' business-unit combo is filled and set to its first entry, which raises the selection change that
' runs MOSTRAR. MOSTRAR lists the summary rows for the current currency and unit, reading each
' invoice's details from VENTAS_FACTURAS. Each check change reruns TOTALIZA for the selected
' totals. Confirming flags the checked rows in the dataset and hides the form with CANCELADO
' False, so the caller can read both afterwards.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Public Class frmMovimientos_recibos_grabar_imputar_facturas
    ''' <summary>
    ''' Starts True, so the form reads as cancelled unless the confirm button runs.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Shared with the caller: its RESUMEN_DEUDA table supplies the rows listed and receives the
    ''' CHECKED flags on confirm.
    ''' </summary>
    Public PARAMETRO_DATASET_RESUMEN_DEUDA As New DataSetMovimientos_recibos_grabar_imputar_facturas
    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

        txtTipo_moneda.Text = "1"
        ' Currency defaults to type 1 at rate 1.0000. MOSTRAR filters on this type, and both
        ' converted amounts multiply by this rate, so they equal the balances, e.g. 1,500.00 ×
        ' 1.0000 = 1,500.00.
        txtDescripcion_signo.Text = oTIPOS_MONEDA.SELECT_SIGNO(1)
        txtCotizacion_moneda.Text = Format(1, "0.0000")


    End Sub
    Private Sub frmMovimientos_recibos_grabar_imputar_facturas_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Using da As New SqlDataAdapter("SELECT * FROM TABLA_UNIDADES_NEGOCIO WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY NUMERO", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            Dim DT As New DataTable
            da.Fill(DT)
            ' Index 0 means no unit filter; MOSTRAR tests for it.
            txtUnidadNegocioToolStripComboBox1.Items.Add("(todas las unidades de negocio)")

            For a As Integer = 0 To DT.Rows.Count - 1
                txtUnidadNegocioToolStripComboBox1.Items.Add(DT.Rows(a).Item("NUMERO").ToString & " - " & DT.Rows(a).Item("DESCRIPCION").ToString)
            Next
            ' Moving from no selection to index 0 raises SelectedIndexChanged, which runs MOSTRAR
            ' and fills the list.
            txtUnidadNegocioToolStripComboBox1.SelectedIndex = 0

        End Using

    End Sub
    Private Sub frmMovimientos_recibos_grabar_imputar_facturas_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F12 behaves exactly like the Cancel button.
        If e.KeyCode = Keys.F12 Then
            cmdCancelar_Click(sender, e)
        End If
    End Sub
    Private Sub cmdGrabar_Click(sender As System.Object, e As System.EventArgs) Handles cmdGrabar.Click
        If lv.CheckedItems.Count = 0 Then
            MessageBox.Show("Debe marcar las facturas que se pagan.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        For a As Integer = 0 To lv.CheckedItems.Count - 1
            ' Subitems 1 and 2 hold NUMERO_LOCAL and REGISTRO as written by MOSTRAR; together they
            ' are the key used to find the summary row and flag it.
            PARAMETRO_DATASET_RESUMEN_DEUDA.RESUMEN_DEUDA.FindByNUMERO_LOCALREGISTRO(Byte.Parse(lv.CheckedItems.Item(a).SubItems(1).Text), Integer.Parse(lv.CheckedItems.Item(a).SubItems(2).Text)).CHECKED = True
        Next

        CANCELADO = False
        ' Hide rather than Close keeps the form and its dataset available for the caller to read.
        Me.Hide()
    End Sub
    Private Sub cmdCancelar_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub
    Private Sub MarcarTodosToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles MarcarTodosToolStripButton.Click
        ' Each Checked change raises lv_ItemChecked, so totals are recomputed per row. TOTALIZA
        ' rebuilds both totals from the whole list, so the call after the loop gives the same
        ' result.
        For Each l As ListViewItem In lv.Items
            l.Checked = True
        Next
        TOTALIZA()
    End Sub
    Private Sub SeleccionarNingunoToolStripButton_Click(sender As Object, e As System.EventArgs) Handles SeleccionarNingunoToolStripButton.Click
        For Each l As ListViewItem In lv.Items
            l.Checked = False
        Next
        TOTALIZA()
    End Sub

    Private Sub ToolStripButton1_Click(sender As System.Object, e As System.EventArgs)
        ' Acts only on highlighted rows, not on every row.
        For Each l As ListViewItem In lv.SelectedItems
            l.Checked = True
        Next
        TOTALIZA()
    End Sub

    Private Sub InvertirSeleccionToolStripButton_Click(sender As System.Object, e As System.EventArgs)
        For Each l As ListViewItem In lv.SelectedItems
            ' Flips the check state of each highlighted row independently.
            l.Checked = Not l.Checked
        Next
        TOTALIZA()
    End Sub

    Private Sub lv_ItemChecked(sender As System.Object, e As System.Windows.Forms.ItemCheckedEventArgs) Handles lv.ItemChecked
        If Not e.Item Is Nothing Then
            TOTALIZA()
        End If

    End Sub

    Private Sub txtUnidadNegocioToolStripComboBox1_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles txtUnidadNegocioToolStripComboBox1.SelectedIndexChanged
        MOSTRAR()
    End Sub

    Private Sub MOSTRAR()
        lv.Items.Clear()

        Dim Total_saldo As Decimal = 0
        Dim FILTRO As DataSetMovimientos_recibos_grabar_imputar_facturas.RESUMEN_DEUDARow()

        If txtUnidadNegocioToolStripComboBox1.SelectedIndex <> 0 Then
            ' Combo text has the form "NUMERO - DESCRIPCION". Taking up to one character before
            ' the hyphen drops the space: "12 - Central" has the hyphen at index 3, giving "12".
            ' The values build a DataTable filter expression, not SQL.
            FILTRO = PARAMETRO_DATASET_RESUMEN_DEUDA.RESUMEN_DEUDA.Select("TIPO_MONEDA = " & txtTipo_moneda.Text & " AND NUMERO_UNIDAD_NEGOCIO = " & txtUnidadNegocioToolStripComboBox1.Text.Substring(0, txtUnidadNegocioToolStripComboBox1.Text.IndexOf("-") - 1))
        Else
            FILTRO = PARAMETRO_DATASET_RESUMEN_DEUDA.RESUMEN_DEUDA.Select("TIPO_MONEDA = " & txtTipo_moneda.Text)
        End If

        ' One connection serves every invoice query in the loop.
        Using cnxx As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cnxx.Open()
            For a As Integer = 0 To FILTRO.Length - 1

                With FILTRO(a)


                    Using cmdx As New SqlCommand("SELECT NUMERO_LOCAL, REGISTRO, TIPO_COMPROBANTE, NUMERO1, NUMERO2, FECHA, TIPO_MONEDA, COTIZACION_MONEDA, IMPORTE_TOTAL - IMPORTE_PAGADO - IMPORTE_OTROS_CREDITOS AS IMPORTE_SALDO, DESCRIPCION FROM VENTAS_FACTURAS WHERE VENTAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_LOCAL = @NUMERO_LOCAL AND VENTAS_FACTURAS.REGISTRO = @REGISTRO", cnxx)
                        cmdx.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                        cmdx.Parameters.AddWithValue("@NUMERO_LOCAL", .NUMERO_LOCAL)
                        cmdx.Parameters.AddWithValue("@REGISTRO", .REGISTRO)

                        Dim Rx As SqlDataReader = cmdx.ExecuteReader
                        ' Only the first matching invoice row is read.
                        Rx.Read()

                        With lv.Items.Add("")

                            .SubItems.Add(Rx.Item("NUMERO_LOCAL").ToString)
                            .SubItems.Add(Rx.Item("REGISTRO").ToString)
                            .SubItems.Add(oTIPOS_COMPROBANTE.SELECT_DESCRIPCION_CORTA(CType(Rx.Item("TIPO_COMPROBANTE"), Integer)))
                            .SubItems.Add(Format(CType(Rx.Item("NUMERO1"), Integer), "00000"))
                            .SubItems.Add(Format(CType(Rx.Item("NUMERO2"), Integer), "00000000"))
                            .SubItems.Add(Format(CType(Rx.Item("FECHA"), Date), "dd/MM/yyyy"))
                            .SubItems.Add(oTIPOS_MONEDA.SELECT_SIGNO(CType(Rx.Item("TIPO_MONEDA"), Byte)))
                            ' The balance shown comes from the summary row, not from the
                            ' IMPORTE_SALDO the query computes. Column 8 is what TOTALIZA sums,
                            ' and column 9 is that balance times the rate.
                            .SubItems.Add(Format(CType(FILTRO(a).Item("IMPORTE_SALDO"), Decimal), "###,###,##0.00"))
                            .SubItems.Add(Format(CType(FILTRO(a).Item("IMPORTE_SALDO"), Decimal) * Decimal.Parse(txtCotizacion_moneda.Text), "###,###,##0.00"))

                            .SubItems.Add(Rx.Item("DESCRIPCION").ToString)
                            .Checked = False
                            ' Sums every listed balance, checked or not, for txtTotal_unidades.
                            Total_saldo += CType(FILTRO(a).Item("IMPORTE_SALDO"), Decimal)



                            ' The reader must be closed before the next row's command runs on the
                            ' same connection.
                            Rx.Close()
                        End With
                    End Using
                End With
            Next
        End Using

        txtTotal_unidades.Text = Format(Total_saldo, "###,###,##0.00")

    End Sub
    Private Sub TOTALIZA()
        Dim Total_saldo As Decimal = 0
        Dim Total_saldo_pesos As Decimal = 0

        ' Reparses the formatted column 8 text of each checked row. Two checked rows showing
        ' 1,000.00 and 250.50 at rate 1.0000 give 1,250.50 in both totals.
        For Each l As ListViewItem In lv.Items
            If l.Checked Then
                Dim NUMERO_LOCAL As Byte = Byte.Parse(l.SubItems(1).Text)
                Dim REGISTRO As Integer = Integer.Parse(l.SubItems(2).Text)

                Total_saldo += Decimal.Parse(l.SubItems(8).Text)
                Total_saldo_pesos += Decimal.Parse(l.SubItems(8).Text) * Decimal.Parse(txtCotizacion_moneda.Text)


            End If

        Next
        txtTotal_seleccionados_unidades.Text = Format(Total_saldo, "###,###,##0.00")
        txtTotal_seleccionados_pesos.Text = Format(Total_saldo_pesos, "###,###,##0.00")

    End Sub

End Class
