' Shows an existing purchase voucher and generates a counter-voucher for its unused remainder. The
' voucher is the VALES_COMPRA row chosen by PARAMETRO_REGISTRO. Load reads that row from the
' central SQL Server and fills the fields, including the remainder IMPORTE minus IMPORTE_USADO.
' Accepting, by button or F12, re-checks the voucher, inserts the new voucher inside a
' transaction, prints it and hides the form. The caller sets PARAMETRO_REGISTRO before the form
' loads and reads CANCELADO and REGISTRO once it is hidden.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Mensajes_Pantalla
Imports ZenlaNix

Public Class frmMovimientos_tesoreria_vales_compra_contravale

    ''' <summary>
    ''' Only the Cancel button sets this True; a successful accept sets it back to False.
    ''' </summary>
    Public CANCELADO As Boolean = False
    ''' <summary>
    ''' Receives the key that oVALES_COMPRA.INSERT returns for the new counter-voucher, and stays 0
    ''' if none was generated.
    ''' </summary>
    Public REGISTRO As Integer = 0

    ''' <summary>
    ''' Key of the source voucher; when it is 0, Load leaves every field empty.
    ''' </summary>
    Public PARAMETRO_REGISTRO As Integer = 0

    Private Sub frmMovimientos_tesoreria_vales_compra_contravale_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        If Me.PARAMETRO_REGISTRO <> 0 Then

            Using oConn As New SqlConnection(Fenix_Datos_GT.oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL)

                oConn.Open()

                ' The REGISTRO_CUIT filter limits the lookup to rows of the current company.
                Using oCommand As New SqlCommand("SELECT * FROM VALES_COMPRA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", oConn)

                    oCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                    oCommand.Parameters.AddWithValue("@REGISTRO", Me.PARAMETRO_REGISTRO)

                    Dim oDataReader As SqlDataReader = oCommand.ExecuteReader()

                    oDataReader.Read()

                    txtFecha.Text = Format(oDataReader("FECHA"), "dd/MM/yyyy")
                    ' The number is padded to eight digits, so 42 shows as 00000042.
                    txtNumero.Text = Format(oDataReader("NUMERO"), "00000000")
                    txtSerie.Text = oDataReader("SERIE").ToString()

                    Me.txtNumero_cliente.Text = (oDataReader("NUMERO_CLIENTE")).ToString

                    Me.txtNombre.Text = oTABLA_CLIENTES.SELECT_NOMBRE(CInt(oDataReader("NUMERO_CLIENTE")))

                    Me.txtImporte.Text = Format(oDataReader("IMPORTE"), "0.00")
                    Me.txtImporte_usado.Text = Format(oDataReader("IMPORTE_USADO"), "0.00")

                    ' The remainder becomes the counter-voucher amount, e.g. IMPORTE 100.00 minus
                    ' IMPORTE_USADO 35.50 gives 64.50.
                    Me.txtImporte_contravale.Text = Format(CDec(oDataReader("IMPORTE")) - CDec(oDataReader("IMPORTE_USADO")), "0.00")

                    oDataReader.Close()

                End Using

            End Using

        End If

    End Sub

    Private Sub frmMovimientos_tesoreria_vales_compra_contravale_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' F12 runs the same accept logic as the Accept button.
        If e.KeyCode = Keys.F12 Then
            Me.cmdAceptar_Click(sender, e)
        End If

    End Sub

    Private Sub txtNumero_cliente_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs)

        ' F3 in the customer number field opens the customer search.
        If e.KeyCode = Keys.F3 Then
            cmdBuscar_Click(sender, e)
        End If

    End Sub

    Private Sub txtNumero_cliente_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, KeyPressedENUM.SOLO_ENTEROS)
    End Sub

    Private Sub txtNumero_cliente_LostFocus(sender As System.Object, e As System.EventArgs)

        Me.txtNumero_cliente.Text = Me.txtNumero_cliente.Text.Trim()

        ' The name is cleared first, so a non-numeric or unknown customer number leaves it blank.
        Me.txtNombre.Text = ""

        Dim Numero_cliente As Integer

        If Integer.TryParse(Me.txtNumero_cliente.Text, Numero_cliente) Then

            If oTABLA_CLIENTES.EXISTE(Numero_cliente) Then
                Me.txtNombre.Text = oTABLA_CLIENTES.SELECT_NOMBRE(Numero_cliente)
            End If

        End If

    End Sub

    Private Sub cmdBuscar_Click(sender As System.Object, e As System.EventArgs)

        Dim Numero_cliente As Integer = oBuscar_cliente.Buscar()

        ' A result of 0 from the search means nothing was chosen, and the fields are left
        ' unchanged.
        If Numero_cliente <> 0 Then
            Me.txtNumero_cliente.Text = Numero_cliente.ToString()
            Me.txtNombre.Text = oTABLA_CLIENTES.SELECT_NOMBRE(Numero_cliente)
            Me.txtNumero_cliente.Focus()
            ' Tabbing away fires LostFocus, which trims the number and reloads the name.
            SendKeys.Send("{TAB}")

        End If

    End Sub

    Private Sub cmdAceptar_Click(sender As System.Object, e As System.EventArgs) Handles cmdAceptar.Click

        Try

            ' The three guards run in order: some amount used, some amount left, and no
            ' counter-voucher yet. Each shows an error and exits before anything is written.
            If oVALES_COMPRA.SELECT_IMPORTE_USADO(Me.PARAMETRO_REGISTRO) = 0 Then

                oMessageBox.MostrarError("El vale no ha sido usado.", "MOVIMIENTOS > SUPERMERCADOS > GENERAR CONTRAVALE", "Únicamente los vales usados pueden generar contravale.", Nothing)

                Exit Sub

            End If

            If oVALES_COMPRA.SELECT_IMPORTE(Me.PARAMETRO_REGISTRO) - oVALES_COMPRA.SELECT_IMPORTE_USADO(Me.PARAMETRO_REGISTRO) <= 0 Then

                oMessageBox.MostrarError("El vale ha sido usado por el importe total.", "MOVIMIENTOS > SUPERMERCADOS > GENERAR CONTRAVALE", "Únicamente los vales parcialmente usados pueden generar contravale.", Nothing)

                Exit Sub

            End If

            If oVALES_COMPRA.EXISTE_REGISTRO_DERIVADO(Me.PARAMETRO_REGISTRO) Then

                oMessageBox.MostrarError("El vale ya tiene su contravale generado.", "MOVIMIENTOS > GENERAR CONTRAVALE", "", Nothing)

                Exit Sub

            End If

            ' This key is passed to INSERT together with the source voucher's own key.
            Dim Registro_original As Integer = oVALES_COMPRA.SELECT_REGISTRO_ORIGINAL(Me.PARAMETRO_REGISTRO)

            Using oConn As New SqlConnection(Fenix_Datos_GT.oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL)

                oConn.Open()

                Dim oTrans As SqlTransaction = oConn.BeginTransaction()

                ' The series number is read inside the transaction as the last number plus one, so
                ' a last number of 120 gives 121. The amount comes from the remainder field, and
                ' both trailing amounts start at 0.
                Me.REGISTRO = oVALES_COMPRA.INSERT(oTrans, Integer.Parse(Me.txtNumero_cliente.Text), Date.Parse(Me.txtFecha.Text), Me.txtSerie.Text, oVALES_COMPRA.SELECT_ULTIMO_NUMERO(oTrans, Me.txtSerie.Text) + 1, Decimal.Parse(Me.txtImporte_contravale.Text), 0D, 0D, Me.txtObservaciones.Text, Me.PARAMETRO_REGISTRO, Registro_original, oConfiguracionLocalEmpresa.NUMERO_UNIDAD_NEGOCIO)

                ' If INSERT throws, Commit is skipped and disposing the connection drops the
                ' uncommitted transaction.
                oTrans.Commit()

            End Using

        Catch ex As Exception

            ' Any failure in the guards, the parsing or the insert ends here, and the form stays
            ' open.
            oMessageBox.MostrarExepcion("No se puedo generar el contravale.", "MOVIMIENTOS > TESORERIA > Generar contravale", ex, "Verifique la conectividad con el Servidor central")

            Exit Sub

        End Try

        ' Printing runs only after a successful commit, outside the Try.
        oMovimientos_tesoreria_vales_compra.Imprimir(New Integer() {Me.REGISTRO})

        Me.CANCELADO = False
        ' Hide rather than Close keeps REGISTRO and CANCELADO readable by the caller.
        Me.Hide()

    End Sub

    Private Sub cmdCancelar_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelar.Click
        Me.CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub txtObservaciones_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtObservaciones.KeyPress
        ' Observations accept any character except Enter.
        KeyPressed(e, KeyPressedENUM.CUALQUIER_CARACTER_SALVO_INTRO)
    End Sub

    Private Sub txtImporte_pagado_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, KeyPressedENUM.SOLO_ENTEROS_Y_MAS_Y_MENOS)
    End Sub

End Class
