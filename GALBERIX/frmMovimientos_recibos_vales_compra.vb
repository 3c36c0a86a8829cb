''' <summary>
''' Lets the user tick rows of a purchase-voucher table supplied by the caller and shows the running
''' total of the ticked amounts. The caller fills PARAMETRO_dtVALES_COMPRA before showing the form.
''' It reads CANCELADO and the CHECKED column afterwards, which works because the buttons hide the
''' form instead of closing it. A checkbox click is committed at once, which raises
''' CellValueChanged, and that calls TOTALIZA so the status-bar total tracks every tick.
''' </summary>
Public Class frmMovimientos_recibos_vales_compra

    '*** Parámetros preestablecidos para confirmar si cancel el formulario

    Public CANCELADO As Boolean = True

    '** Parámetros generales del formulario
    Public PARAMETRO_REGISTRO_RECIBO As Integer
    Public PARAMETRO_NUMERO_CLIENTE As Integer
    Public PARAMETRO_DATATABLE_REMOVES As DataTable

    ''' <summary>
    ''' Each row needs CHECKED and IMPORTE columns; the form edits CHECKED in place on the caller's
    ''' own table.
    ''' </summary>
    Public PARAMETRO_dtVALES_COMPRA As New DataSetMovimientos_ventas_recibos.RECIBOS_VALES_COMPRADataTable
    Private bs As New BindingSource

    Private Sub frmMovimientos_recibos_vales_compra_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        bs.DataSource = PARAMETRO_dtVALES_COMPRA
        bs.Sort = "SERIE, NUMERO" 'sort Field name and Order like
        ' Only the grid's predefined columns are shown, so no extra columns appear for the table's
        ' other fields.
        dg.AutoGenerateColumns = False
        dg.DataSource = PARAMETRO_dtVALES_COMPRA

    End Sub
    Private Sub MarcarTodosToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles MarcarTodosToolStripButton.Click

        Dim oRow As DataRow
        '*** Marcamos 

        For Each oRow In PARAMETRO_dtVALES_COMPRA

            oRow("CHECKED") = True

        Next oRow

        ' The total is recomputed once, after the loop, rather than for each row.
        TOTALIZA()

    End Sub

    Private Sub SeleccionarNingunoToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles SeleccionarNingunoToolStripButton.Click

        Dim oRow As DataRow
        '*** Desmarcamos 

        For Each oRow In PARAMETRO_dtVALES_COMPRA

            oRow("CHECKED") = False

        Next oRow

        TOTALIZA()

    End Sub

    ''' <summary>
    ''' Adds IMPORTE over the rows whose CHECKED is true; for example, ticked rows of 1000.00 and
    ''' 234.50 show as 1,234.50 where the culture groups thousands with commas, and no ticked rows
    ''' show 0.00.
    ''' </summary>
    Private Sub TOTALIZA()


        Dim TOTAL_IMPORTE As Decimal = 0.0
        Dim oRow As DataSetMovimientos_ventas_recibos.RECIBOS_VALES_COMPRARow


        For Each oRow In PARAMETRO_dtVALES_COMPRA


            If oRow.CHECKED Then

                TOTAL_IMPORTE += oRow.IMPORTE

            End If

        Next oRow

        TotalImporteToolStripStatusLabel.Text = Format(TOTAL_IMPORTE, "###,###,##0.00")

    End Sub

    Private Sub cmdAceptar_Click(sender As System.Object, e As System.EventArgs) Handles cmdAceptar.Click

        ' Commits a pending checkbox edit so the CHECKED values read below match what the grid
        ' shows.
        If (dg.IsCurrentRowDirty) Then
            dg.EndEdit()
        End If

        Dim seleccionado As Boolean = False

        For Each oRow As DataSetMovimientos_ventas_recibos.RECIBOS_VALES_COMPRARow In PARAMETRO_dtVALES_COMPRA

            If oRow.CHECKED Then
                seleccionado = True
                Me.Hide()
            End If

        Next

        ' With nothing ticked the form stays open and CANCELADO keeps its value.
        If Not seleccionado Then

            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Debe marcar los registros que desea imputar.", "MOVIMIENTOS > RECIBOS > VALES DE COMPRA", "", Nothing)

            Exit Sub

        End If

        CANCELADO = False

        Me.Hide()

    End Sub

    Private Sub cmdCancelar_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelar.Click

        CANCELADO = True
        Me.Hide()

    End Sub

    Private Sub dg_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg.CellClick

        ' AcceptChanges sets every row's state back to Unchanged before the total is recomputed.
        If (dg.IsCurrentCellDirty) Then '**** Para que se actualice bien
            PARAMETRO_dtVALES_COMPRA.AcceptChanges()

            TOTALIZA()
        End If

    End Sub

    Private Sub dg_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg.CellContentClick

        ' Pushes the checkbox value into the row straight away rather than when the cell loses
        ' focus, so CellValueChanged fires and the total updates.
        dg.CommitEdit(DataGridViewDataErrorContexts.Commit)

    End Sub

    Private Sub dg_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg.CellValueChanged
        TOTALIZA()
    End Sub
End Class
