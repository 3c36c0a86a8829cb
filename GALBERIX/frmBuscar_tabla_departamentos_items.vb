' Lists the department items of the current REGISTRO_CUIT in a grid and lets the user pick one by
' button or Enter. Accepting or cancelling only hides the form, so the caller can still read
' CANCELADO and CODIGO afterwards.
Imports System.Data.SqlClient
Imports System.Data
Imports Fenix_Datos_GT.mDB


Public Class frmBuscar_tabla_departamentos_items

    ''' <summary>
    ''' Starts True, so a form closed without Aceptar counts as cancelled.
    ''' </summary>
    Public CANCELADO As Boolean = True
    Public CODIGO As Short

    Private Sub frmBuscarFamiliasItems_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Using conn As New SqlConnection(CADENA_CONEXION_SQLSERVER)
            conn.Open()
            Using da As New SqlDataAdapter("SELECT * FROM TABLA_DEPARTAMENTOS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY CODIGO", conn)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                Dim dt As New DataTable
                da.Fill(dt)
                ' Only the columns defined in the designer are shown, such as dgcCodigo.
                dg.AutoGenerateColumns = False
                dg.DataSource = dt
            End Using
        End Using
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg.Rows.Count.ToString
    End Sub

    Private Sub cmdAceptar_Click(sender As System.Object, e As System.EventArgs) Handles cmdAceptar.Click

        ' With no selected row, Aceptar does nothing and the form stays open.
        If dg.SelectedRows.Count = 0 Then
            Exit Sub
        End If

        CANCELADO = False
        ' Reads from the current row, and the cell value is converted implicitly to Short.
        CODIGO = dg.CurrentRow.Cells(dgcCodigo.Name).Value
        Me.Hide()
    End Sub


    Private Sub cmdCancelar_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub dg_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles dg.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Stops the grid moving down a row, so Aceptar reads the row where Enter was pressed.
            e.SuppressKeyPress = True
            cmdAceptar_Click(sender, e)
        End If
    End Sub


End Class
