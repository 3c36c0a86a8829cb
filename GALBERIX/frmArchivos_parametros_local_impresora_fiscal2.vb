' Lets the user pick a fiscal printer type from a list loaded from the database when the form is
' built, then hides itself so the caller can read cancelado and tipo.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mDB

Public Class frmArchivos_parametros_local_impresora_fiscal2

    Public Sub New()

        Me.InitializeComponent()

        Using oConn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oConn.Open()

            Using oDA As New SqlDataAdapter("SELECT * FROM TIPOS_IMPRESORA_FISCAL ORDER BY MARCA, MODELO", oConn)
                Dim dt As New DataTable
                oDA.Fill(dt)

                For Each row As DataRow In dt.Rows

                    ' The first column stays blank and marca, modelo and tipo fill subitems 1 to
                    ' 3, which is why accepting reads tipo from SubItems(3).
                    Dim lvi As ListViewItem = Me.lv.Items.Add("")
                    lvi.SubItems.Add(row("marca").ToString)
                    lvi.SubItems.Add(row("modelo").ToString)
                    lvi.SubItems.Add(row("tipo").ToString)

                Next

            End Using

        End Using

    End Sub


    ''' <summary>
    ''' cancelado starts True, so hiding the form any way other than accepting reads as a cancel.
    ''' </summary>
    Public cancelado As Boolean = True, tipo As Short = 0

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click

        If lv.SelectedItems.Count > 0 Then
            ' Short.Parse throws if the tipo text is not a whole number within Short range.
            Me.tipo = Short.Parse(Me.lv.SelectedItems(0).SubItems(3).Text)
            Me.cancelado = False
            Me.Hide()
        End If

    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Hide()
    End Sub


    Private Sub lv_KeyDown(sender As Object, e As KeyEventArgs) Handles lv.KeyDown

        If e.KeyCode = Keys.Enter OrElse e.KeyCode = Keys.Return Then
            ' Enter follows the accept path, so with nothing selected it does nothing.
            Call cmdAceptar_Click(sender, e)
        End If

    End Sub
End Class
