' Startup form where the user picks a registered CUIT and then launches either the management
' module or the point-of-sale module. The chosen record lives in mDB.REGISTRO_CUIT, and
' Integer.MinValue there means nothing is selected. Load seeds that value from local
' configuration, and the admin and change-CUIT buttons update it. Each launch button checks the
' value against oTABLA_CUITS, sets OPCION and CANCELADO, and hides the form so whoever showed it
' can still read both fields. Which launch button appears depends on whether SELECT_NUMERO_LOCAL
' is zero.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports ZenlaNix

Public Class frmInicio

    ''' <summary>
    ''' Holds "GESTION" or "PUNTO DE VENTA" after a successful launch and stays empty otherwise.
    ''' </summary>
    Public OPCION As String = ""
    ''' <summary>
    ''' Starts True, and only the two launch handlers set it False, so leaving through Salir or the
    ''' window close box keeps it True.
    ''' </summary>
    Public CANCELADO As Boolean = True

    Private Sub frmIniciar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = Application.ProductName & " - " & Application.ProductVersion

        ' A local number of zero shows only the management button; any other value shows only the
        ' point-of-sale button and its separator. This also decides whether F11 works.
        If oGT_META_DATOS.SELECT_NUMERO_LOCAL = 0 Then

            IniciarGestionTotalToolStripButton1.Visible = True
            IniciarPuntoVentaToolStripButton1.Visible = False
            IniciarPuntoVentaToolStripSeparator6.Visible = False

        Else

            IniciarGestionTotalToolStripButton1.Visible = False
            IniciarPuntoVentaToolStripButton1.Visible = True
            IniciarPuntoVentaToolStripSeparator6.Visible = True

        End If

        mDB.REGISTRO_CUIT = oConfiguracionLocal.REGISTRO_CUIT

        ' A saved record that no longer exists is reset to the MinValue sentinel, so both launch
        ' handlers refuse to start until a CUIT is picked.
        If oTABLA_CUITS.EXISTE(mDB.REGISTRO_CUIT) = False Then
            mDB.REGISTRO_CUIT = Integer.MinValue
        Else
            'LEEMOS EL ULTIMO REGISTRO SELECCIONADO
            txtNombre.Text = oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT)
            ' The status bar shows server\instance (database) only when the saved record was
            ' found.
            NombreBaseDatosToolStripStatusLabel2.Text = oConfiguracionLocal.SERVIDOR_SQLSERVER & "\" & _
                                                        oConfiguracionLocal.INSTANCIA_SQLSERVER & " (" & _
                                                        oConfiguracionLocal.NOMBRE_BASE_DATOS & ")"
        End If

    End Sub

    Private Sub frmInicio_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode

            Case Keys.F11
                ' Available is False while the button is hidden, so F11 does nothing on a station
                ' whose local number is zero.
                If IniciarPuntoVentaToolStripButton1.Available Then
                    IniciarPuntoVentaToolStripButton1_Click(sender, e)
                End If
        End Select

    End Sub

    Private Sub AdministracionCuitsToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdministrarCuitsToolStripButton1.Click

        With frmArchivos_admin_cuits
            .ShowDialog()
            .Dispose()
        End With

        ' After administration, a non-empty configured CUIT that still exists is reloaded. With no
        ' configured CUIT and exactly one row in the table, that single row becomes the selection.
        If oConfiguracionLocal.CUIT <> "" Then
            If oTABLA_CUITS.EXISTE(oConfiguracionLocal.CUIT) = True Then
                mDB.REGISTRO_CUIT = oTABLA_CUITS.SELECT_REGISTRO_CUIT(oConfiguracionLocal.CUIT)
                txtNombre.Text = oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT)
            End If
        Else
            If oTABLA_CUITS.SELECT_COUNT = 1 Then
                Using CNX As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                    'abrimos conexión
                    CNX.Open()
                    Using CMD As New SqlCommand("SELECT * FROM TABLA_CUITS", CNX)
                        Dim RDR As SqlDataReader
                        'leemos los datos
                        RDR = CMD.ExecuteReader
                        ' The return value of Read is ignored. The code relies on the count of one
                        ' checked above, so that Read lands on a row before REGISTRO is read.
                        RDR.Read()
                        'cargamos los datos

                        mDB.REGISTRO_CUIT = CInt(RDR("REGISTRO"))
                        txtNombre.Text = oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT)

                        'cerramos conexion a la base de datos
                        RDR.Close()
                    End Using

                End Using
            End If
        End If
    End Sub

    Private Sub SalirToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub SalirToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton1.Click
        Me.Close()
    End Sub

    Private Sub IniciarToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IniciarGestionTotalToolStripButton1.Click


        'SI NO HA SELECCIONADO CUIT

        If mDB.REGISTRO_CUIT = Integer.MinValue Then
            MessageBox.Show("Seleccione una CUIT.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        'SI LA CUIT NO EXISTE
        If oTABLA_CUITS.EXISTE(mDB.REGISTRO_CUIT) = False Then
            MessageBox.Show("La CUIT no existe, seleccione una cuit válida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If


        'ACTUALIZAMOS REGISTRO DE CUIT
        If oConfiguracionLocal.CUIT <> oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT) Then
            oConfiguracionLocal.CUIT = oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT)
            oConfiguracionLocal.REGISTRO_CUIT = mDB.REGISTRO_CUIT
            oConfiguracionLocal.Grabar()
        End If


        OPCION = "GESTION"
        CANCELADO = False
        ' The form is hidden rather than closed, so its instance and the OPCION and CANCELADO
        ' fields stay available to the caller.
        Me.Hide()
    End Sub

    Private Sub CambiarCuitToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CambiarCuitToolStripButton1.Click

        Dim frmA As frmBuscar_cuit = frmBuscar_cuit

        frmA.ShowDialog()

        ' On cancel nothing changes. On accept, the selection, the shown name and the saved
        ' configuration are all updated at once.
        If frmA.CANCELADO = False Then

            mDB.REGISTRO_CUIT = frmA.PARAMETRO_REGISTRO

            txtNombre.Text = oTABLA_CUITS.SELECT_NOMBRE(frmA.PARAMETRO_REGISTRO)

            oConfiguracionLocal.CUIT = oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT)
            oConfiguracionLocal.REGISTRO_CUIT = frmA.PARAMETRO_REGISTRO
            oConfiguracionLocal.Grabar()

        End If

        frmA.Dispose()
        frmA = Nothing

    End Sub

    Private Sub BackupDeLaBaseDeDatosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackupDeLaBaseDeDatosToolStripMenuItem.Click

        With frmBase_backup
            .ShowDialog()
            .Dispose()
        End With

    End Sub

    Private Sub HerramientasCambiarServidorSQLServerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HerramientasCambiarServidorSQLServerToolStripMenuItem.Click


        Dim SALIR As Boolean
        With frmBase_datos
            .ShowDialog()
            ' The cancelado flag is read into SALIR before Dispose, because the dialog is not used
            ' after disposal.
            If .cancelado = True Then
                SALIR = True
            Else
                SALIR = False
            End If
            .Dispose()
        End With

        ' Once the server is changed, End stops the whole application immediately after the
        ' restart notice, without the usual form closing.
        If SALIR = False Then
            MessageBox.Show("Ahora deberá reiniciar el GT.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End
        End If

    End Sub

    Private Sub IniciarPuntoVentaToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IniciarPuntoVentaToolStripButton1.Click

        'SI NO HA SELECCIONADO CUIT

        If mDB.REGISTRO_CUIT = Integer.MinValue Then
            MessageBox.Show("Seleccione una CUIT.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        'SI LA CUIT NO EXISTE
        If oTABLA_CUITS.EXISTE(mDB.REGISTRO_CUIT) = False Then
            MessageBox.Show("La CUIT es inválida. Seleccione otra.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Unlike the management launch, this path does not write the selected CUIT back to local
        ' configuration.
        OPCION = "PUNTO DE VENTA"
        CANCELADO = False
        Me.Hide()
    End Sub
End Class
