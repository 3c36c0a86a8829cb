''' <summary>
''' Shows what the start-up check of the parameters (CHECK_ERRORES_PARAMETROSDataTable) finds missing
''' in the set-up, one line per item with its kind. Actualizar checks again after the user mends
''' something.
''' </summary>
Public Class frmHerramientas_diagnostico_parametros

    Private Sub frmHerramientas_diagnostico_parametros_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Diagnosticar()
    End Sub

    Friend Sub Diagnosticar()
        Dim errores = CHECK_ERRORES_PARAMETROSDataTable()
        dg.AutoGenerateColumns = False
        dg.DataSource = errores
        RegistrosToolStripStatusLabel.Text = "ERRORES: " & errores.Rows.Count.ToString
    End Sub

    Private Sub ActualizarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActualizarToolStripButton.Click
        Diagnosticar()
    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub
End Class
