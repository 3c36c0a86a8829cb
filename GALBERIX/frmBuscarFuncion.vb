' Loads the functions recorded for one module in MANUAL_FUNCIONES into a grid and lets the user
' pick one. The caller sets parametro_modulo before the form loads and reads funcion once the form
' hides. Cancel clears funcion, while Select copies the chosen row's first cell. Both buttons only
' hide the form, so the caller can still read its fields.
Imports Fenix_Datos_GT.mDB
Imports System.Data.SqlClient

Public Class frmBuscarFuncion

    Public parametro_modulo As String
    Public funcion As String = ""
    Private Sub frmBuscarFuncion_Load(sender As Object, e As EventArgs) Handles Me.Load

        Using cn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()

            Using da As New SqlClient.SqlDataAdapter("SELECT FUNCION, DESCRIPCION FROM MANUAL_FUNCIONES WHERE MODULO = @MODULO ORDER BY FUNCION", cn)
                ' A Nothing module is sent as an empty string, so the parameter always has a
                ' value.
                da.SelectCommand.Parameters.AddWithValue("@MODULO", If(parametro_modulo, ""))

                Dim dt As New DataTable
                da.Fill(dt)
                ' With autogeneration off, the grid shows only the columns already defined on it,
                ' bound to the table's fields.
                dg.AutoGenerateColumns = False
                dg.DataSource = dt

            End Using

        End Using

    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        funcion = ""
        Me.Hide()
    End Sub
    Private Sub cmdSeleccionar_Click(sender As Object, e As EventArgs) Handles cmdSeleccionar.Click

        If dg.CurrentRow IsNot Nothing Then
            ' Cells(0) is expected to hold the FUNCION value; with no current row, nothing happens
            ' and the form stays open.
            funcion = dg.CurrentRow.Cells(0).Value.ToString
            Me.Hide()
        End If

    End Sub

End Class
