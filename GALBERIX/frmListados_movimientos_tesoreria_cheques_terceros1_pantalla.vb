' Shows a caller-supplied dataset of third-party cheque treasury entries in a grid, places the
' window from local configuration, and puts the row count and summed amount in the status bar;
' PARAMETRO_DATASET must be set before the form loads.
Imports ZenlaNix
Imports Fenix_Datos_GT
Public Class frmListados_movimientos_tesoreria_cheques_terceros1_pantalla

    Public PARAMETRO_DATASET As DataSetListados_movimientos_tesoreria_cheques_terceros


    Private Sub frmListadosMovimientosTesoreriaChequesTerceros_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        If oConfiguracionLocal.INTERFAZ_MDI Then
            Top = 0
            Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED Then
                WindowState = FormWindowState.Maximized
            End If
        Else

            Height = mCONSTANTES._HEIGHT_VENTANA
            Width = mCONSTANTES._WIDTH_VENTANA

            ' Outside MDI the window opens 110 pixels below the menu form's top, aligned with its
            ' left edge.
            Top = My.Forms.frmMenu.Top + 110
            Left = My.Forms.frmMenu.Left
        End If

        ' The grid shows only its designer-defined columns instead of one per table column.
        dg.AutoGenerateColumns = False
        dg.DataSource = PARAMETRO_DATASET.ASIENTOS_TESORERIA_CHEQUES_TERCEROS

        ' Decimal keeps the sum exact; amounts 1234.5 and 10 show as "1,244.50", and an empty
        ' table shows "0.00".
        Dim TOTAL As Decimal = 0
        For Each fila As DataSetListados_movimientos_tesoreria_cheques_terceros.ASIENTOS_TESORERIA_CHEQUES_TERCEROSRow In PARAMETRO_DATASET.ASIENTOS_TESORERIA_CHEQUES_TERCEROS
            TOTAL = TOTAL + fila.IMPORTE
        Next
        TotalToolStripStatusLabel1.Text = Format(TOTAL, "#,###,##0.00")

        RegistrosTotalToolStripStatusLabel1.Text = PARAMETRO_DATASET.ASIENTOS_TESORERIA_CHEQUES_TERCEROS.Count.ToString

    End Sub

    Private Sub PantallaToolStripButton_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub SalirToolStripButton_Click(sender As System.Object, e As System.EventArgs)
        Me.Close()
    End Sub
End Class
