' Shows a picker of unit-of-measure types and returns the chosen TIPO as an Int16. It uses the
' same accept and cancel flow as the other picker, with a DataGridView bound to the query result
' instead of filled by hand. Enter in the grid and F12 on the form both call cmdAceptar_Click.
Option Strict On
Option Explicit On

Imports System.Data.SqlClient

Public Class frmBuscar_tipo_unidad_medida
    Public cancelado As Boolean = True
    Public tipo As Int16

    Public Sub New()

        ' Llamada necesaria para el Diseñador.
        InitializeComponent()
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Using da As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_UNIDAD_MEDIDA ORDER BY TIPO", cn)
                Dim dt As New DataTable
                da.Fill(dt)
                ' With automatic columns off, only the designer's columns appear, so a column
                ' named dgcTipo must be bound to TIPO for cmdAceptar_Click to work.
                dg.AutoGenerateColumns = False
                dg.DataSource = dt
            End Using
        End Using
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As System.EventArgs) Handles cmdAceptar.Click
        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        ' Reads the current row, not a multi-selection, and CShort converts the cell value to
        ' Int16.
        tipo = CShort(dg.CurrentRow.Cells("dgcTipo").Value)

        cancelado = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As System.EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Hide()
    End Sub

    Private Sub dg_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles dg.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Marks Enter as handled, so it does not also raise KeyPress after the accept runs.
            e.SuppressKeyPress = True
            cmdAceptar_Click(sender, e)
        End If
    End Sub

    Private Sub frmBuscar_tipo_unidad_medida_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            cmdAceptar_Click(sender, e)
        End If
    End Sub

End Class
