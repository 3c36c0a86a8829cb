' Lets the user pick how to obtain a database: open a create or search dialog, retry the SQL
' Server connection, or cancel. The outcome lands in the public cancelado flag, and the form hides
' rather than closing, so the flag stays readable on the instance afterwards.
Option Explicit On
Public Class frmBase_datos
    ''' <summary>
    ''' Starts True; only a successful create, search or connection test sets it False.
    ''' </summary>
    Public cancelado As Boolean = True
    Private Sub cmdCrearBaseDatos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCrearBaseDatos.Click
        With frmBase_datos_crear
            .ShowDialog()
            If .cancelado = False Then
                cancelado = False

            Else
                cancelado = True
            End If
            ' The child's flag is read before Dispose, because the default instance is rebuilt
            ' fresh on its next access.
            .Dispose()
            If cancelado = False Then
                cancelado = False
                Me.Hide()
            End If
        End With
    End Sub

    Private Sub cmdBuscarBaseDatos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarBaseDatos.Click
        With frmBase_datos_buscar
            .ShowDialog()
            If .cancelado = False Then
                cancelado = False

            Else
                cancelado = True
            End If
            .Dispose()
            If cancelado = False Then
                Me.Hide()
            End If
        End With
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Hide()
    End Sub

    Private Sub cmdReintentar_Click(sender As Object, e As EventArgs) Handles cmdReintentar.Click
        ' Using closes the connection whether or not Open succeeds, so this only tests
        ' reachability.
        Using oConex As New System.Data.SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Try
                oConex.Open()
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarInformacion("Conexión exitosa!", "Inicio")
                cancelado = False
                Me.Hide()
            Catch ex As Exception
                ' On failure the form stays visible, so the user can retry.
                If oConex.State = ConnectionState.Closed Then
                    Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("La conexión fallo.", "Inicio", ex, Nothing)

                End If
            End Try
        End Using
    End Sub
End Class
