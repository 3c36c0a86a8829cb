' Shows a picker of billing templates and hands the chosen template code back to the caller. The
' constructor loads the templates whose REGISTRO_CUIT equals mDB.REGISTRO_CUIT into the list view,
' sorted by description. The accept button, Enter in the list, a double-click and F12 all go
' through cmdAceptar_Click. That handler stores the code and clears cancelado before hiding the
' form, so the caller reads both fields after the dialog returns.
Option Strict On
Option Explicit On

Imports System.Data.SqlClient

Public Class frmBuscarPlantillaFacturacion
    ''' <summary>
    ''' Starts as True, so the result counts as cancelled unless the accept path finishes.
    ''' </summary>
    Public cancelado As Boolean = True
    Public codigo_plantilla As Integer


    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        If lv.SelectedItems.Count = 0 Then
            MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' SubItems(0) is the item's own empty text, so SubItems(1) holds CODIGO as added in the
        ' constructor.
        codigo_plantilla = Integer.Parse(lv.SelectedItems(0).SubItems(1).Text)

        cancelado = False
        ' Hiding instead of closing keeps the instance alive, so the caller can still read
        ' cancelado and codigo_plantilla.
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Hide()
    End Sub

    Private Sub lv_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lv.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdAceptar_Click(sender, e)
        End If
    End Sub

    Private Sub lv_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lv.MouseDoubleClick
        cmdAceptar_Click(sender, e)
    End Sub

    Public Sub New()

        ' Llamada necesaria para el Diseñador.
        InitializeComponent()

        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Using da As New SqlClient.SqlDataAdapter("SELECT CODIGO, DESCRIPCION FROM TABLA_PLANTILLAS_FACTURACION WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY DESCRIPCION", cn)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                Dim dt As New DataTable
                da.Fill(dt)
                For f As Integer = 0 To dt.Rows.Count - 1
                    ' The empty first column pushes CODIGO to SubItems(1) and DESCRIPCION to
                    ' SubItems(2), the indexes cmdAceptar_Click relies on.
                    With lv.Items.Add("")
                        .SubItems.Add(dt.Rows(f)("codigo").ToString)
                        .SubItems.Add(dt.Rows(f)("descripcion").ToString)
                    End With
                Next
            End Using
        End Using
    End Sub

    Private Sub frmBuscarPlantillaFacturacion_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            cmdAceptar_Click(sender, e)
        End If
    End Sub
End Class
