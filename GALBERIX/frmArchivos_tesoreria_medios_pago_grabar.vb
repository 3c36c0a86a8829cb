' Creates or edits one payment-method record of TABLA_MEDIOS_PAGO for the current REGISTRO_CUIT,
' along with the single detail row its type calls for: IIBB, income-tax or IVA withholding data,
' or own-cheque bank data. The constructor fills the five lookup combos. Load then reads the
' record and its detail into the controls, but only when the caller has set PARAMETRO_CODIGO to a
' non-zero code before showing the form. txtTipo_medio_pago_SelectedIndexChanged keeps the visible
' tabs in step with the chosen type. cmdGrabar_Click validates the fields in a fixed order, stops
' at the first failure, and writes everything in one transaction. After the form hides itself, the
' caller reads CANCELADO and PARAMETRO_CODIGO.
Imports System.Windows.Forms
Imports Fenix_Datos_GT
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla
Imports System.Data.SqlClient

Public Class frmArchivos_tesoreria_medios_pago_grabar

  ''' <summary>
  ''' Starts as True, so closing the form any way other than a successful save reads as cancelled.
  ''' Only cmdGrabar_Click sets it to False, after the commit.
  ''' </summary>
  Public CANCELADO As Boolean = True
  ''' <summary>
  ''' Set by the caller before the form is shown. Zero means a new record, and any other value is
  ''' the code of the record to edit. After a save it holds the saved code, so the caller can read
  ''' it back.
  ''' </summary>
  Public PARAMETRO_CODIGO As Short = 0
  Dim dsArchivos_tesoreria_medios_pago As New DataSetArchivos_tesoreria_medios_pago
  Private bsTABLA_MEDIOS_PAGO_RETENCION_IIBB_MISIONES As New BindingSource

  Public Sub New()

    InitializeComponent()

    ' When SELECT_NUMERO_LOCAL returns anything but zero, the form can only display data. Saving
    ' is blocked here, and the F12 shortcut also checks cmdGrabar.Enabled.
    If oGT_META_DATOS.SELECT_NUMERO_LOCAL() <> 0 Then
      cmdGrabar.Enabled = False
    End If

    If Not oGT_MODULOS_HABILITADOS.TESORERIA Then
      ' Setting a TabPage's Parent to Nothing removes it from its TabControl, which hides the
      ' treasury tab when that module is not enabled.
      TabPageTesoreria.Parent = Nothing
    End If

    ' Cargamos el combo de bancos
    Using SQLDataAdapter1 As New SqlDataAdapter("SELECT * FROM TABLA_BANCOS ORDER BY NOMBRE", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

      Dim dt1 As New DataTable
      SQLDataAdapter1.Fill(dt1)

      Dim bs1 As New BindingSource
      bs1.DataSource = dt1
      ' The BindingSource sorts again by NOMBRE, so the combo order does not depend on the SQL
      ' ORDER BY.
      bs1.Sort = "NOMBRE"

      txtCheques_propios_codigo_banco.DataSource = bs1
      txtCheques_propios_codigo_banco.ValueMember = "CODIGO"
      txtCheques_propios_codigo_banco.DisplayMember = "NOMBRE"
      ' Clearing Text leaves the bank combo showing nothing until a bank is chosen or loaded.
      txtCheques_propios_codigo_banco.Text = ""

    End Using

    ' Cargamos el combo de jurisdicciones
    Using SQLDataAdapter2 As New SqlDataAdapter("SELECT CODIGO, LTRIM(STR(CODIGO)) + ' - ' + NOMBRE AS NOMBRE FROM TIPOS_PROVINCIA", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

      Dim dt2 As New DataTable
      SQLDataAdapter2.Fill(dt2)

      Dim bs2 As New BindingSource
      bs2.DataSource = dt2
      bs2.Sort = "CODIGO"

      txtCodigo_jurisdiccion.DisplayMember = "NOMBRE"
      txtCodigo_jurisdiccion.ValueMember = "CODIGO"
      txtCodigo_jurisdiccion.DataSource = bs2
      ' No jurisdiction is selected by default, so the IIBB validation in cmdGrabar_Click catches
      ' a missing choice through SelectedValue Is Nothing.
      txtCodigo_jurisdiccion.SelectedIndex = -1

    End Using

    ' Cargamos el combo de cuentas de tesorería
    Using SQLDataAdapter3 As New SqlDataAdapter("SELECT CODIGO, LTRIM(STR(CODIGO)) + ' - ' + DESCRIPCION AS DESCRIPCION FROM TABLA_CUENTAS_TESORERIA WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY CODIGO", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

      SQLDataAdapter3.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)

      Dim dt3 As New DataTable
      SQLDataAdapter3.Fill(dt3)
      ' Appends one empty row whose CODIGO is DBNull. The SQL rows come first in CODIGO order, so
      ' index 0 is the first real account, and the blank row is only at index 0 when the company
      ' has no accounts. Choosing the blank row is what the DBNull check in cmdGrabar_Click
      ' rejects.
      dt3.Rows.Add(dt3.NewRow())

      txtCodigo_cuenta_tesoreria.DataSource = dt3
      txtCodigo_cuenta_tesoreria.DisplayMember = "DESCRIPCION"
      txtCodigo_cuenta_tesoreria.ValueMember = "CODIGO"
      txtCodigo_cuenta_tesoreria.SelectedIndex = 0

    End Using

    ' Cargamos el combo de tipos de medio de pago
    Using SQLDataAdapter4 As New SqlDataAdapter("SELECT TIPO, LTRIM(STR(TIPO)) + ' - ' + DESCRIPCION AS DESCRIPCION FROM TIPOS_MEDIO_PAGO", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

      Dim dt4 As New DataTable
      SQLDataAdapter4.Fill(dt4)

      Dim bs4 As New BindingSource
      bs4.DataSource = dt4
      bs4.Sort = "TIPO"

      txtTipo_medio_pago.DisplayMember = "DESCRIPCION"
      txtTipo_medio_pago.ValueMember = "TIPO"
      txtTipo_medio_pago.DataSource = bs4
      ' A new record starts with no type selected. Save then stops at the "Tipo de valor
      ' incorrecto" check until a type is picked.
      txtTipo_medio_pago.SelectedIndex = -1

    End Using

    ' Cargamos el combo de tipos de moneda
    Using SQLDataAdapter5 As New SqlDataAdapter("SELECT * FROM TIPOS_MONEDA ORDER BY TIPO", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

      Dim dt5 As New DataTable
      SQLDataAdapter5.Fill(dt5)

      Dim bs5 As New BindingSource
      bs5.DataSource = dt5
      bs5.Sort = "DESCRIPCION"

      txtTipo_moneda.DisplayMember = "DESCRIPCION"
      txtTipo_moneda.ValueMember = "TIPO"
      txtTipo_moneda.DataSource = bs5
      ' New records default to the Pesos currency. Load overwrites this when editing.
      txtTipo_moneda.SelectedValue = mTiposGeneral.TiposMonedaENUM.Pesos

    End Using

    ' New records admit change by default. Load replaces this with the stored ADMITE_VUELTO when
    ' editing.
    chkAdmiteVuelto.Checked = True

  End Sub

    ''' <summary>
    ''' Runs once on the first show, after the constructor has filled the combos. The combos must be
    ''' populated first, because the stored codes are applied through SelectedValue and need
    ''' matching ValueMember entries.
    ''' </summary>
    Private Sub frmArchivos_tesoreria_medios_pago_grabar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    ' Tooltips are shown only when the local configuration value is exactly 1.
    ToolTip1.Active = (oConfiguracionLocal.TOOLTIP = 1)

    If PARAMETRO_CODIGO <> 0 Then

      ' The code is the record key, so it is locked while editing. This also keeps txtCodigo.Text
      ' equal to PARAMETRO_CODIGO when cmdGrabar_Click later uses it to rebuild the detail rows.
      txtCodigo.Enabled = False

      Using SQLConnectionLocal As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
        SQLConnectionLocal.Open()

        Using cmdSQL As New SqlCommand("SELECT * FROM TABLA_MEDIOS_PAGO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", SQLConnectionLocal)

          cmdSQL.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
          cmdSQL.Parameters.AddWithValue("@CODIGO", PARAMETRO_CODIGO)

          Dim drMedio_pago As SqlDataReader = cmdSQL.ExecuteReader
          drMedio_pago.Read()

          ' Cargamos el código
          txtCodigo.Text = drMedio_pago("codigo").ToString
          txtDescripcion.Text = drMedio_pago("descripcion").ToString
          ' Setting SelectedValue raises SelectedIndexChanged, which rearranges the tabs for the
          ' stored type before the detail fields below are filled.
          txtTipo_medio_pago.SelectedValue = drMedio_pago("tipo_medio_pago")
          chkCobros.Checked = drMedio_pago("cobros")
          chkPagos.Checked = drMedio_pago("pagos")
          txtCodigo_cuenta_tesoreria.SelectedValue = drMedio_pago("codigo_cuenta_tesoreria")
          txtTipo_moneda.SelectedValue = drMedio_pago("TIPO_MONEDA")
          txtNombre.Text = drMedio_pago("NOMBRE").ToString
          chkAdmiteVuelto.Checked = drMedio_pago("ADMITE_VUELTO")

          ' Once imputations refer to this code, the type combo is disabled so the type of a
          ' method already in use cannot be changed.
          If oASIENTOS_TESORERIA_IMPUTACIONES.SELECT_IMPUTACIONES_COUNT_CODIGO_CUENTA(PARAMETRO_CODIGO) > 0 Then
            txtTipo_medio_pago.Enabled = False
          End If

          ' The branch follows the type now selected in the combo, which the line above set from
          ' the stored tipo_medio_pago.
          Select Case CType(txtTipo_medio_pago.SelectedValue, mTiposGeneral.TiposMedioPagoENUM)

            Case mTiposGeneral.TiposMedioPagoENUM.VINCULACION_ARCHIVOS_IIBB_PRACTICADAS
              ' A SqlConnection allows only one open data reader unless MARS is enabled. The main
              ' reader is closed here so cmdSQL2 can run on the same connection. This branch
              ' therefore reads no more columns from drMedio_pago.
              drMedio_pago.Close()
              Using cmdSQL2 As New SqlCommand("SELECT * FROM TABLA_MEDIOS_PAGO_RETENCION_IIBB WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", SQLConnectionLocal)

                cmdSQL2.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmdSQL2.Parameters.AddWithValue("@CODIGO", PARAMETRO_CODIGO)

                Dim SQLDataReader2 As SqlDataReader = cmdSQL2.ExecuteReader
                If SQLDataReader2.Read = True Then

                  txtCodigo_jurisdiccion.SelectedValue = SQLDataReader2("CODIGO_JURISDICCION")
                  ' "0.00##" keeps at least two and at most four decimals: 1.5 shows as 1.50, and
                  ' 1.23456 as 1.2346.
                  txtRetencion_ingresos_brutos_porcentaje.Text = Format(SQLDataReader2("PORCENTAJE"), "0.00##")
                  txtRetencion_ingresos_brutos_retencion_minima.Text = Format(SQLDataReader2("RETENCION_MINIMA"), "0.00")
                  txtRetencion_iibb_Codigo_regimen.Text = SQLDataReader2("CODIGO_REGIMEN").ToString
                  chkRetencion_ingresos_brutos_retener_siempre.Checked = SQLDataReader2("RETENER_SIEMPRE")

                End If
                SQLDataReader2.Close()

              End Using

              If Not txtRetencion_iibb_Codigo_regimen.Text = "" Then
                If oASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.SELECT_COUNT(txtRetencion_iibb_Codigo_regimen.Text) > 0 Then

                End If
              End If

            Case mTiposGeneral.TiposMedioPagoENUM.VINCULACION_ARCHIVOS_IVA_VENTAS
              ' In the IVA, income-tax and own-cheque branches, drMedio_pago is still open, and
              ' its CODIGO column is passed to the helper lookups.
              txtRetencion_iva_codigo_regimen.Text = oTABLA_MEDIOS_PAGO_RETENCION_IVA.SELECT_CODIGO_REGIMEN(drMedio_pago("CODIGO")).ToString
              txtRetencion_iva_descripcion_regimen.Text = oTABLA_MEDIOS_PAGO_RETENCION_IVA.SELECT_DESCRIPCION_REGIMEN(drMedio_pago("CODIGO"))

            Case mTiposGeneral.TiposMedioPagoENUM.VINCULACION_ARCHIVOS_GANANCIAS_PRACTICADAS
              txtRetencion_ganancias_codigo_regimen.Text = oTABLA_MEDIOS_PAGO_RETENCION_GANANCIAS.SELECT_CODIGO_REGIMEN(drMedio_pago("CODIGO")).ToString
              txtRetencion_ganancias_concepto_retencion.Text = oTABLA_MEDIOS_PAGO_RETENCION_GANANCIAS.SELECT_CONCEPTO_RETENCION(drMedio_pago("CODIGO"))
              ' The stored percentage is shown with two to four decimals here. The LostFocus
              ' handler later reformats it to exactly two.
              txtRetencion_ganancias_porcentaje.Text = Format(oTABLA_MEDIOS_PAGO_RETENCION_GANANCIAS.SELECT_PORCENTAJE(drMedio_pago("CODIGO")), "0.00##")
              txtRetencion_ganancias_importe_no_imponible.Text = Format(oTABLA_MEDIOS_PAGO_RETENCION_GANANCIAS.SELECT_IMPORTE_NO_IMPONIBLE(drMedio_pago("CODIGO")), "0.00")
              chkRetencion_ganancias_retener_siempre.Checked = oTABLA_MEDIOS_PAGO_RETENCION_GANANCIAS.SELECT_RETENER_SIEMPRE(drMedio_pago("CODIGO"))

            Case mTiposGeneral.TiposMedioPagoENUM.CHEQUES_PROPIOS_PAGOS
              ' The own-cheque fields are filled only when a detail row exists. Otherwise they
              ' keep their empty defaults.
              If oTABLA_MEDIOS_PAGO_CHEQUES_PROPIOS.EXISTE(drMedio_pago("CODIGO")) Then

                If Not oTABLA_MEDIOS_PAGO_CHEQUES_PROPIOS.SELECT_CODIGO_BANCO(drMedio_pago("CODIGO")) = "" Then
                  ' The stored bank code is text and is parsed to Integer before being used as
                  ' SelectedValue. An empty stored code leaves no bank selected.
                  txtCheques_propios_codigo_banco.SelectedValue = Integer.Parse(oTABLA_MEDIOS_PAGO_CHEQUES_PROPIOS.SELECT_CODIGO_BANCO(drMedio_pago("CODIGO")))
                Else
                  txtCheques_propios_codigo_banco.SelectedIndex = -1
                End If


                txtCheques_propios_codigo_sucursal.Text = oTABLA_MEDIOS_PAGO_CHEQUES_PROPIOS.SELECT_CODIGO_SUCURSAL(drMedio_pago("CODIGO")).ToString
                txtCheques_propios_numero_cuenta.Text = oTABLA_MEDIOS_PAGO_CHEQUES_PROPIOS.SELECT_NUMERO_CUENTA(drMedio_pago("CODIGO")).ToString

              End If


          End Select

          ' In the IIBB branch the reader was already closed above, and calling Close again has no
          ' effect.
          drMedio_pago.Close()

        End Using

      End Using

    End If

  End Sub

  ''' <summary>
  ''' Selecting all text on focus lets typed input replace the old value. The same pattern repeats
  ''' in the other GotFocus handlers below.
  ''' </summary>
  Private Sub txtCodigo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.GotFocus
    txtCodigo.SelectAll()
  End Sub

  Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
    KeyPressed(e, mTiposGeneral.KeyPressedENUM.NUMEROS)
  End Sub

  Private Sub txtDescripcion_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescripcion.GotFocus
    txtDescripcion.SelectAll()
  End Sub

  Private Sub txtDescripcion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescripcion.KeyPress
    KeyPressed(e, mTiposGeneral.KeyPressedENUM.TODO)
  End Sub

  ''' <summary>
  ''' F12 acts as a save shortcut. It is honoured only while the save button is enabled, so it obeys
  ''' the same lock applied in the constructor.
  ''' </summary>
  Private Sub frmArchivosCuentas_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    If e.KeyCode = Keys.F12 AndAlso cmdGrabar.Enabled Then
      cmdGrabar_Click(sender, e)
    End If
  End Sub

  ''' <summary>
  ''' Runs every validation first, in order. Each failure shows a message, moves the focus (and the
  ''' tab if needed) to the offending control, and exits before anything is written. Only when all
  ''' checks pass does it open the transaction.
  ''' </summary>
  Private Sub cmdGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGrabar.Click

    ' Holds the parsed code. It is used for the duplicate check and the INSERT, and it is copied
    ' into PARAMETRO_CODIGO after the commit.
    Dim CODIGO As Short

    '---------------------------------------------------------------------------
    ' Validamos los campos
    '---------------------------------------------------------------------------

    ' Validamos el código
    If Short.TryParse(txtCodigo.Text, CODIGO) = False Then
      MessageBox.Show("Código incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
      txtCodigo.Focus()
      Exit Sub
    End If

    ' Validamos la descripción
    If txtDescripcion.Text = "" Then
      MessageBox.Show("Falta la descripción.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
      txtDescripcion.Focus()
      Exit Sub
    End If

    ' Validamos el tipo de valor
    If txtTipo_medio_pago.SelectedValue Is Nothing Then
      MessageBox.Show("Tipo de valor incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
      txtTipo_medio_pago.Focus()
      Exit Sub
    End If

    ' Validamos el código de cuenta tesorería
    If txtCodigo_cuenta_tesoreria.SelectedValue Is DBNull.Value Then
      ' Switches to the second page of TabControl1 so the treasury-account combo is visible when
      ' it receives focus.
      TabControl1.SelectedIndex = 1
      MessageBox.Show("Cuenta de tesorería incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
      txtCodigo_cuenta_tesoreria.Focus()
      Exit Sub
    End If

    ' The currency of the chosen treasury account must equal the currency selected for this
    ' payment method. Both are compared as byte values.
    If oTABLA_CUENTAS_TESORERIA.SELECT_TIPO_MONEDA(txtCodigo_cuenta_tesoreria.SelectedValue) <> CByte(txtTipo_moneda.SelectedValue) Then
      oMessageBox.MostrarError("La moneda del medio de pago no coincide con el de la cuenta de tesorería.", "ARCHIVOS > MEDIOS DE PAGO > Grabar", "Indique el nombre del banco únicamente para el tipo cheuqe propio.", Nothing)
      txtCodigo_cuenta_tesoreria.Focus()
      Exit Sub
    End If

    ' The duplicate-code check applies only to new records. An edit keeps its own code, which
    ' would otherwise always match.
    If PARAMETRO_CODIGO = 0 And oTABLA_MEDIOS_PAGO.EXISTE(CODIGO) Then
      MessageBox.Show("Código existente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
      txtCodigo.Focus()
      Exit Sub
    End If

    '####################################

    If chkPagos.Checked = True AndAlso (CType(txtTipo_medio_pago.SelectedValue, mTiposGeneral.TiposMedioPagoENUM) = mTiposGeneral.TiposMedioPagoENUM.DEBITO_BANCARIO Or CType(txtTipo_medio_pago.SelectedValue, mTiposGeneral.TiposMedioPagoENUM) = mTiposGeneral.TiposMedioPagoENUM.CREDITO_BANCARIO) Then
      oMessageBox.MostrarError("Medio de pago no admitido para pagos.", "Grabar medio de pago.", "Si desea utilizar un medio de pago como tarjeta de débito o crédito utilice un tipo DEBITO Y CREDITO BANCARIO.", Nothing)
      Exit Sub
    End If

    ' A name may be filled in only when the type is CHEQUES_PROPIOS_PAGOS.
    If txtNombre.Text <> "" And Not (CType(txtTipo_medio_pago.SelectedValue, mTiposGeneral.TiposMedioPagoENUM) = mTiposGeneral.TiposMedioPagoENUM.CHEQUES_PROPIOS_PAGOS) Then
      oMessageBox.MostrarError("No corresponde indicar el nombre.", "ARCHIVOS > MEDIOS DE PAGO > Grabar", "Indique el nombre del banco únicamente para el tipo cheuqe propio.", Nothing)
      txtNombre.Focus()
      Exit Sub
    End If


    '############################
    If Short.Parse(txtCodigo.Text) = 1 Then
      If Not CType(txtTipo_medio_pago.SelectedValue, mTiposGeneral.TiposMedioPagoENUM) = mTiposGeneral.TiposMedioPagoENUM.EFECTIVO Then
        oMessageBox.MostrarError("No puede cambiar el tipo en este medio de pago agregado por el sistema.", "ARCHIVOS > MEDIOS DE PAGO > Grabar", "", Nothing)
        ' The combo is reset to EFECTIVO before exiting, so the next save attempt passes this
        ' check.
        txtTipo_medio_pago.SelectedValue = mTiposGeneral.TiposMedioPagoENUM.EFECTIVO
        txtTipo_medio_pago.Focus()
        Exit Sub
      End If

      If Not CShort(txtTipo_moneda.SelectedValue) = mTiposGeneral.TiposMonedaENUM.Pesos Then
        oMessageBox.MostrarError("No puede cambiar el tipo de cambio en este medio de pago agregado por el sistema.", "ARCHIVOS > MEDIOS DE PAGO > Grabar", "", Nothing)
        ' Resets the currency to the first entry of the list, which is sorted by DESCRIPCION, and
        ' the user must save again.
        txtTipo_moneda.SelectedIndex = 0
        txtTipo_moneda.Focus()
        Exit Sub
      End If

    End If

    '############################

    If CType(Me.txtTipo_medio_pago.SelectedValue, mTiposGeneral.TiposMedioPagoENUM) = mTiposGeneral.TiposMedioPagoENUM.INGRESO_CHEQUES_EN_CARTERA And Me.chkPagos.Checked = True Then
      oMessageBox.MostrarError("El tipo de medio de pago Ingreso de cheques en cartera no es compatible con Pagos.", "ARCHIVOS > MEDIOS DE PAGO > Grabar", "", Nothing)
      chkPagos.Focus()
      Exit Sub
    End If
    If CType(Me.txtTipo_medio_pago.SelectedValue, mTiposGeneral.TiposMedioPagoENUM) = mTiposGeneral.TiposMedioPagoENUM.DESCUENTO_DE_CHEQUES_EN_CARTERA And Me.chkCobros.Checked = True Then
      oMessageBox.MostrarError("El tipo de medio de pago Ingreso de cheques en cartera no es compatible con Cobros.", "ARCHIVOS > MEDIOS DE PAGO > Grabar", "", Nothing)
      chkCobros.Focus()
      Exit Sub
    End If

    ' Validamos tipo de medio de pago
    Select Case CType(txtTipo_medio_pago.SelectedValue, mTiposGeneral.TiposMedioPagoENUM)

      Case mTiposGeneral.TiposMedioPagoENUM.VINCULACION_ARCHIVOS_IIBB_PRACTICADAS
        If txtCodigo_jurisdiccion.SelectedValue Is Nothing Then
          ' Each failure brings forward the Retenciones tab and the IIBB sub-tab so the focused
          ' field is visible. The other branches do the same with their own sub-tab.
          TabControl1.SelectedIndex = TabControl1.TabPages.IndexOf(TabPageRetenciones)
          TabControlRetenciones.SelectedIndex = TabControlRetenciones.TabPages.IndexOf(TabPageRetencionIIBB)
          oMessageBox.MostrarError("Jurisdicción provincial inválida.", "ARCHIVOS > TESORERIA > MEDIOS DE PAGO > Grabar", "", Nothing)
          txtCodigo_jurisdiccion.Focus()
          Exit Sub
        End If

        Dim PORCENTAJE As Decimal
        If Decimal.TryParse(txtRetencion_ingresos_brutos_porcentaje.Text, PORCENTAJE) = False Then
          TabControl1.SelectedIndex = TabControl1.TabPages.IndexOf(TabPageRetenciones)
          TabControlRetenciones.SelectedIndex = TabControlRetenciones.TabPages.IndexOf(TabPageRetencionIIBB)
          oMessageBox.MostrarError("Porcentaje inválido.", "ARCHIVOS > MEDIOS DE PAGO > Grabar", "", Nothing)
          txtRetencion_ingresos_brutos_porcentaje.Focus()
          Exit Sub
        End If

        Dim RETENCION_MINIMA As Decimal
        If Decimal.TryParse(txtRetencion_ingresos_brutos_retencion_minima.Text, RETENCION_MINIMA) = False Then
          TabControl1.SelectedIndex = TabControl1.TabPages.IndexOf(TabPageRetenciones)
          TabControlRetenciones.SelectedIndex = TabControlRetenciones.TabPages.IndexOf(TabPageRetencionIIBB)
          oMessageBox.MostrarError("Importe inválido.", "ARCHIVOS > MEDIOS DE PAGO > Grabar", "", Nothing)
          txtRetencion_ingresos_brutos_retencion_minima.Focus()
          Exit Sub
        End If

        Dim CODIGO_REGIMEN As Integer
        ' The IIBB regime code must parse as an Integer even though it is later stored from the
        ' raw text. A value such as "12a" is rejected here.
        If Integer.TryParse(txtRetencion_iibb_Codigo_regimen.Text, CODIGO_REGIMEN) = False Then
          TabControl1.SelectedIndex = TabControl1.TabPages.IndexOf(TabPageRetenciones)
          TabControlRetenciones.SelectedIndex = TabControlRetenciones.TabPages.IndexOf(TabPageRetencionIIBB)
          oMessageBox.MostrarError("Código inválido.", "ARCHIVOS > MEDIOS DE PAGO > Grabar", "", Nothing)
          txtRetencion_iibb_Codigo_regimen.Focus()
          Exit Sub
        End If

      Case mTiposGeneral.TiposMedioPagoENUM.VINCULACION_ARCHIVOS_GANANCIAS_PRACTICADAS
        Dim CODIGO_REGIMEN As Integer
        If Integer.TryParse(txtRetencion_ganancias_codigo_regimen.Text, CODIGO_REGIMEN) = False Then
          TabControl1.SelectedIndex = TabControl1.TabPages.IndexOf(TabPageRetenciones)
          TabControlRetenciones.SelectedIndex = TabControlRetenciones.TabPages.IndexOf(TabPageRetencionGanancias)
          MessageBox.Show("Código incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
          txtRetencion_ganancias_codigo_regimen.Focus()
          Exit Sub
        End If

        Dim PORCENTAJE As Decimal
        If Decimal.TryParse(txtRetencion_ganancias_porcentaje.Text, PORCENTAJE) = False Then
          TabControl1.SelectedIndex = TabControl1.TabPages.IndexOf(TabPageRetenciones)
          TabControlRetenciones.SelectedIndex = TabControlRetenciones.TabPages.IndexOf(TabPageRetencionGanancias)
          oMessageBox.MostrarError("Porcentaje inválido.", "ARCHIVOS > MEDIOS DE PAGO > Grabar", "", Nothing)
          txtRetencion_ganancias_porcentaje.Focus()
          Exit Sub
        End If

        Dim IMPORTE_NO_IMPONIBLE As Decimal
        If Decimal.TryParse(txtRetencion_ganancias_importe_no_imponible.Text, IMPORTE_NO_IMPONIBLE) = False Then
          TabControl1.SelectedIndex = TabControl1.TabPages.IndexOf(TabPageRetenciones)
          TabControlRetenciones.SelectedIndex = TabControlRetenciones.TabPages.IndexOf(TabPageRetencionGanancias)
          oMessageBox.MostrarError("Importe inválido.", "ARCHIVOS > MEDIOS DE PAGO > Grabar", "", Nothing)
          txtRetencion_ganancias_importe_no_imponible.Focus()
          Exit Sub
        End If

        ' The income-tax concept cannot be empty, and the IVA branch applies the same rule to its
        ' regime description.
        If txtRetencion_ganancias_concepto_retencion.Text = "" Then
          TabControl1.SelectedIndex = TabControl1.TabPages.IndexOf(TabPageRetenciones)
          TabControlRetenciones.SelectedIndex = TabControlRetenciones.TabPages.IndexOf(TabPageRetencionGanancias)
          oMessageBox.MostrarError("Indique el concepto que se retiene.", "ARCHIVOS > MEDIOS DE PAGO > Grabar", "", Nothing)
          txtRetencion_ganancias_concepto_retencion.Focus()
          Exit Sub
        End If

      Case mTiposGeneral.TiposMedioPagoENUM.VINCULACION_ARCHIVOS_IVA_VENTAS
        Dim CODIGO_REGIMEN As Integer
        If Integer.TryParse(txtRetencion_iva_codigo_regimen.Text, CODIGO_REGIMEN) = False Then
          TabControl1.SelectedIndex = TabControl1.TabPages.IndexOf(TabPageRetenciones)
          TabControlRetenciones.SelectedIndex = TabControlRetenciones.TabPages.IndexOf(TabPageRetencionIVA)
          oMessageBox.MostrarError("Código incorrecto.", "ARCHIVOS > TESORERIA > MEDIOS DE PAGO", "", Nothing)
          txtRetencion_iva_codigo_regimen.Focus()
          Exit Sub
        End If

        If txtRetencion_iva_descripcion_regimen.Text = "" Then
          TabControl1.SelectedIndex = TabControl1.TabPages.IndexOf(TabPageRetenciones)
          TabControlRetenciones.SelectedIndex = TabControlRetenciones.TabPages.IndexOf(TabPageRetencionIVA)
          oMessageBox.MostrarError("Indique la descripción de régimen.", "ARCHIVOS > MEDIOS DE PAGO > Grabar", "", Nothing)
          txtRetencion_iva_descripcion_regimen.Focus()
          Exit Sub
        End If

    End Select

    ' Validamos entre el tipo de medio de pago y el tipo de cuenta de tesorería
    Select Case CType(txtTipo_medio_pago.SelectedValue, mTiposGeneral.TiposMedioPagoENUM)

      Case mTiposGeneral.TiposMedioPagoENUM.CHEQUES_PROPIOS_PAGOS
        If oTABLA_CUENTAS_TESORERIA.SELECT_TIPO(txtCodigo_cuenta_tesoreria.SelectedValue) <> mTiposGeneral.TiposCuentaTesoreriaENUM.CHEQUE_PROPIO Then
          oMessageBox.MostrarError("Tipo de cuenta de tesorería incompatible con el tipo de medio de pago.", "ARCHIVOS > MEDIOS DE PAGO > Grabar", "", Nothing)
          TabControl1.SelectedTab = TabPageTesoreria
          Exit Sub
        End If

        ' An own-cheque payment method must have a bank selected. A bank row whose value is DBNull
        ' counts as none.
        If txtCheques_propios_codigo_banco.SelectedValue Is DBNull.Value Then
          oMessageBox.MostrarError("No seleccionó un banco.", "ARCHIVOS > MEDIOS DE PAGO > Grabar", "", Nothing)
          TabControl1.SelectedTab = TabPageChequesPropios
          Exit Sub
        End If

      Case mTiposGeneral.TiposMedioPagoENUM.INGRESO_CHEQUES_EN_CARTERA
        If oTABLA_CUENTAS_TESORERIA.SELECT_TIPO(txtCodigo_cuenta_tesoreria.SelectedValue) <> mTiposGeneral.TiposCuentaTesoreriaENUM.CHEQUES_DE_TERCEROS Then
          oMessageBox.MostrarError("Tipo de cuenta de tesorería incompatible con el tipo de medio de pago.", "ARCHIVOS > MEDIOS DE PAGO > Grabar", "", Nothing)
          TabControl1.SelectedTab = TabPageTesoreria
          Exit Sub
        End If

      Case mTiposGeneral.TiposMedioPagoENUM.CHEQUES_PROPIOS
        If oTABLA_CUENTAS_TESORERIA.SELECT_TIPO(txtCodigo_cuenta_tesoreria.SelectedValue) <> mTiposGeneral.TiposCuentaTesoreriaENUM.CHEQUE_PROPIO Then
          oMessageBox.MostrarError("Tipo de cuenta de tesorería incompatible con el tipo de medio de pago.", "ARCHIVOS > MEDIOS DE PAGO > Grabar", "", Nothing)
          TabControl1.SelectedTab = TabPageTesoreria
          Exit Sub
        End If

      ' All withholding-linked types, plus vouchers, mutual and deferred-cheque/ticket/card types,
      ' require an A_DECANTAR account.
      Case mTiposGeneral.TiposMedioPagoENUM.VINCULACION_ARCHIVOS_IIBB_PRACTICADAS, _
         mTiposGeneral.TiposMedioPagoENUM.VINCULACION_ARCHIVOS_GANANCIAS_PRACTICADAS, _
         mTiposGeneral.TiposMedioPagoENUM.VINCULACION_ARCHIVOS_IVA_VENTAS, _
         mTiposGeneral.TiposMedioPagoENUM.VALES_Y_BONOS, _
         mTiposGeneral.TiposMedioPagoENUM.MUTUAL, _
         mTiposGeneral.TiposMedioPagoENUM.CHEQUES_DIFERIDOS_TICKETS_O_TARJETAS
        If oTABLA_CUENTAS_TESORERIA.SELECT_TIPO(txtCodigo_cuenta_tesoreria.SelectedValue) <> mTiposGeneral.TiposCuentaTesoreriaENUM.A_DECANTAR Then
          oMessageBox.MostrarError("Tipo de cuenta de tesorería incompatible con el tipo de medio de pago.", "ARCHIVOS > MEDIOS DE PAGO > Grabar", "", Nothing)
          TabControl1.SelectedTab = TabPageTesoreria
          Exit Sub
        End If

      ' Bank credit, petty cash and bank debit types require a CAJA_DE_AHORRO account.
      Case mTiposGeneral.TiposMedioPagoENUM.CREDITO_BANCARIO, _
        mTiposGeneral.TiposMedioPagoENUM.FONDO_FIJO_CAJA_CHICA, _
        mTiposGeneral.TiposMedioPagoENUM.DEBITO_BANCARIO
        If oTABLA_CUENTAS_TESORERIA.SELECT_TIPO(txtCodigo_cuenta_tesoreria.SelectedValue) <> mTiposGeneral.TiposCuentaTesoreriaENUM.CAJA_DE_AHORRO Then
          oMessageBox.MostrarError("Tipo de cuenta de tesorería incompatible con el tipo de medio de pago.", "ARCHIVOS > MEDIOS DE PAGO > Grabar", "", Nothing)
          TabControl1.SelectedTab = TabPageTesoreria
          Exit Sub
        End If

      ' The current-account types, in any currency, and bank transfers require a CUENTA_CORRIENTE
      ' account.
      Case mTiposGeneral.TiposMedioPagoENUM.CUENTA_CORRIENTE_EN_DOLARES, _
        mTiposGeneral.TiposMedioPagoENUM.TRANSFERENCIAS_BANCARIAS, _
        mTiposGeneral.TiposMedioPagoENUM.CUENTA_CORRIENTE_EN_PESOS, _
        mTiposGeneral.TiposMedioPagoENUM.CUENTA_CORRIENTE_EN_EUROS, _
        mTiposGeneral.TiposMedioPagoENUM.CUENTA_CORRIENTE_EN_REALES
        If oTABLA_CUENTAS_TESORERIA.SELECT_TIPO(txtCodigo_cuenta_tesoreria.SelectedValue) <> mTiposGeneral.TiposCuentaTesoreriaENUM.CUENTA_CORRIENTE Then
          oMessageBox.MostrarError("Tipo de cuenta de tesorería incompatible con el tipo de medio de pago.", "ARCHIVOS > MEDIOS DE PAGO > Grabar", "", Nothing)
          TabControl1.SelectedTab = TabPageTesoreria
          Exit Sub
        End If

      Case mTiposGeneral.TiposMedioPagoENUM.OPCIONES, _
        mTiposGeneral.TiposMedioPagoENUM.OTROS
        If oTABLA_CUENTAS_TESORERIA.SELECT_TIPO(txtCodigo_cuenta_tesoreria.SelectedValue) <> mTiposGeneral.TiposCuentaTesoreriaENUM.OPCIONES Then
          oMessageBox.MostrarError("Tipo de cuenta de tesorería incompatible con el tipo de medio de pago.", "ARCHIVOS > MEDIOS DE PAGO > Grabar", "", Nothing)
          TabControl1.SelectedTab = TabPageTesoreria
          Exit Sub
        End If

    End Select

    '---------------------------------------------------------------------------

    Dim CODIGO_CUENTA_TESORERIA As Short
    ' Short.MinValue marks "no account" for the write calls. A real selection is converted from
    ' the combo's CODIGO value.
    If txtCodigo_cuenta_tesoreria.SelectedValue IsNot DBNull.Value Then
      CODIGO_CUENTA_TESORERIA = txtCodigo_cuenta_tesoreria.SelectedValue
    Else
      CODIGO_CUENTA_TESORERIA = Short.MinValue
    End If

    Using SQLConnectionLocal As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
      SQLConnectionLocal.Open()

      ' The main row and the detail rows are written in one transaction, so a failure before
      ' Commit leaves none of them saved.
      Dim Transaccion As SqlTransaction = SQLConnectionLocal.BeginTransaction

      ' PARAMETRO_CODIGO tells insert from update. An update keys on PARAMETRO_CODIGO, because the
      ' code box is locked while editing.
      If PARAMETRO_CODIGO = 0 Then


        oTABLA_MEDIOS_PAGO.INSERT(Transaccion, CODIGO, txtDescripcion.Text, txtTipo_medio_pago.SelectedValue, chkCobros.Checked, chkPagos.Checked, CODIGO_CUENTA_TESORERIA, txtTipo_moneda.SelectedValue, txtNombre.Text, chkAdmiteVuelto.Checked)

      Else

        oTABLA_MEDIOS_PAGO.UPDATE(Transaccion, PARAMETRO_CODIGO, txtDescripcion.Text, txtTipo_medio_pago.SelectedValue, chkCobros.Checked, chkPagos.Checked, CODIGO_CUENTA_TESORERIA, txtTipo_moneda.SelectedValue, txtNombre.Text, chkAdmiteVuelto.Checked)

      End If

      ' All four detail tables are cleared for this code before the single matching detail is
      ' inserted. Changing a record from an IIBB type to an IVA type therefore leaves no stale
      ' IIBB row behind. For a new code, these deletes have no rows to remove.
      oTABLA_MEDIOS_PAGO_RETENCION_IIBB.DELETE(Transaccion, Short.Parse(txtCodigo.Text))
      oTABLA_MEDIOS_PAGO_RETENCION_GANANCIAS.DELETE(Transaccion, Short.Parse(txtCodigo.Text))
      oTABLA_MEDIOS_PAGO_RETENCION_IVA.DELETE(Transaccion, Short.Parse(txtCodigo.Text))
      oTABLA_MEDIOS_PAGO_CHEQUES_PROPIOS.DELETE(Transaccion, Short.Parse(txtCodigo.Text))

      Select Case CType(txtTipo_medio_pago.SelectedValue, mTiposGeneral.TiposMedioPagoENUM)

        Case mTiposGeneral.TiposMedioPagoENUM.VINCULACION_ARCHIVOS_IIBB_PRACTICADAS

          ' The IIBB regime code is stored as the raw text, while the percentage and the minimum
          ' are parsed to Decimal, as the earlier validation guaranteed possible.
          oTABLA_MEDIOS_PAGO_RETENCION_IIBB.INSERT(Transaccion, Short.Parse(txtCodigo.Text), txtCodigo_jurisdiccion.SelectedValue, Decimal.Parse(txtRetencion_ingresos_brutos_porcentaje.Text), Decimal.Parse(txtRetencion_ingresos_brutos_retencion_minima.Text), txtRetencion_iibb_Codigo_regimen.Text, chkRetencion_ingresos_brutos_retener_siempre.Checked)

        Case mTiposGeneral.TiposMedioPagoENUM.VINCULACION_ARCHIVOS_IVA_VENTAS

          ' Fixed values 0 and False are passed for the two IVA columns that the form does not
          ' edit.
          oTABLA_MEDIOS_PAGO_RETENCION_IVA.INSERT(Transaccion, Short.Parse(txtCodigo.Text), 0, Integer.Parse(txtRetencion_iva_codigo_regimen.Text), txtRetencion_iva_descripcion_regimen.Text, False)

        Case mTiposGeneral.TiposMedioPagoENUM.VINCULACION_ARCHIVOS_GANANCIAS_PRACTICADAS

          oTABLA_MEDIOS_PAGO_RETENCION_GANANCIAS.INSERT(Transaccion, Short.Parse(txtCodigo.Text), Decimal.Parse(txtRetencion_ganancias_porcentaje.Text), Decimal.Parse(txtRetencion_ganancias_importe_no_imponible.Text), Integer.Parse(txtRetencion_ganancias_codigo_regimen.Text), txtRetencion_ganancias_concepto_retencion.Text, chkRetencion_ganancias_retener_siempre.Checked)

        Case mTiposGeneral.TiposMedioPagoENUM.CHEQUES_PROPIOS_PAGOS

          ' When no bank is selected, an own-cheque detail row is still written, with an empty
          ' bank code. Load reads that back as "no bank".
          If Not txtCheques_propios_codigo_banco.SelectedValue Is Nothing Then
            oTABLA_MEDIOS_PAGO_CHEQUES_PROPIOS.INSERT(Transaccion, Short.Parse(txtCodigo.Text), txtCheques_propios_codigo_banco.SelectedValue.ToString, txtCheques_propios_codigo_sucursal.Text, txtCheques_propios_numero_cuenta.Text)
          Else
            oTABLA_MEDIOS_PAGO_CHEQUES_PROPIOS.INSERT(Transaccion, Short.Parse(txtCodigo.Text), "", txtCheques_propios_codigo_sucursal.Text, txtCheques_propios_numero_cuenta.Text)
          End If


      End Select

      Transaccion.Commit()

      ' Lets the caller read the code that was saved, which matters mainly for new records.
      PARAMETRO_CODIGO = CODIGO

    End Using

    ' Set only after a successful commit. Hide rather than Close keeps the form and its fields
    ' available to the caller.
    CANCELADO = False

    '-------------------------------------------------------------------------------------------------------------------

    Me.Hide()

  End Sub

  Private Sub txtTipo_valor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_medio_pago.KeyPress
    KeyPressed(e, mTiposGeneral.KeyPressedENUM.LETRAS)
  End Sub

  Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
    ' Leaves nothing written and reports cancellation to the caller.
    CANCELADO = True
    Me.Hide()
  End Sub

  Private Sub txtCodigo_cuenta_tesoreria_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_cuenta_tesoreria.KeyPress
    KeyPressed(e, mTiposGeneral.KeyPressedENUM.LETRAS)
  End Sub

  ''' <summary>
  ''' Opens the treasury-account form so a new account can be created, then rebinds the account
  ''' combo and selects the new account.
  ''' </summary>
  Private Sub cmdNuevo_cuenta_tesoreria_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNuevo_cuenta_tesoreria.Click

    ' My.Forms returns the default instance. After the Dispose below, the next access to My.Forms
    ' creates a fresh form.
    Dim frm As frmArchivos_cuentas_tesoreria_grabar = My.Forms.frmArchivos_cuentas_tesoreria_grabar
    frm.ShowDialog()

    If frm.CANCELADO = False Then

      Using SQLConnectionLocal As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
        SQLConnectionLocal.Open()

        ' Cargamos el combo de cuentas de tesorería
        Using SQLDataAdapter3 As New SqlDataAdapter("SELECT * FROM TABLA_CUENTAS_TESORERIA WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY CODIGO", SQLConnectionLocal)

          SQLDataAdapter3.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)

          ' This reload reads the rows of TABLA_CUENTAS_TESORERIA for this company with their plain DESCRIPCION.
          ' Unlike the list built in New, it adds no empty row.
          Dim dt3 As New DataTable
          SQLDataAdapter3.Fill(dt3)

          txtCodigo_cuenta_tesoreria.DataSource = dt3

          txtCodigo_cuenta_tesoreria.DisplayMember = "DESCRIPCION"
          txtCodigo_cuenta_tesoreria.ValueMember = "CODIGO"
          txtCodigo_cuenta_tesoreria.SelectedIndex = -1

        End Using

      End Using

      ' Selects the newly created account by the code typed in the other form. If nothing matches,
      ' the combo keeps no selection from the reload above.
      txtCodigo_cuenta_tesoreria.SelectedValue = frm.txtCodigo.Text

    End If

    ' The dialog was shown modally and only hidden, so it is disposed here once its code has been
    ' read.
    frm.Dispose()
    frm = Nothing

  End Sub

  Private Sub txtDescripcion_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescripcion.LostFocus
    ' Trims leading and trailing spaces when focus leaves the box, so a description of only spaces
    ' becomes empty and fails validation.
    txtDescripcion.Text = txtDescripcion.Text.Trim
  End Sub

  Private Sub txtTipo_cambio_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    KeyPressed(e, mTiposGeneral.KeyPressedENUM.DECIMALES)
  End Sub

  Private Sub txtNombre_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNombre.GotFocus
    txtNombre.SelectAll()
  End Sub

  Private Sub txtNombre_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombre.KeyPress
    KeyPressed(e, mTiposGeneral.KeyPressedENUM.TODO)
  End Sub

  Private Sub chkCobros_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles chkCobros.KeyPress
    KeyPressed(e, mTiposGeneral.KeyPressedENUM.LETRAS)
  End Sub

  Private Sub chkPagos_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles chkPagos.KeyPress
    KeyPressed(e, mTiposGeneral.KeyPressedENUM.LETRAS)
  End Sub

  Private Sub txtImporte_minimo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRetencion_ingresos_brutos_retencion_minima.GotFocus
    txtRetencion_ingresos_brutos_retencion_minima.SelectAll()
  End Sub

  Private Sub txtImporte_minimo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRetencion_ingresos_brutos_retencion_minima.KeyPress
    KeyPressed(e, mTiposGeneral.KeyPressedENUM.DECIMALES)
  End Sub

  Private Sub txtPorcentaje_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRetencion_ingresos_brutos_porcentaje.GotFocus
    txtRetencion_ingresos_brutos_porcentaje.SelectAll()
  End Sub

  Private Sub txtPorcentaje_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRetencion_ingresos_brutos_porcentaje.KeyPress
    KeyPressed(e, mTiposGeneral.KeyPressedENUM.DECIMALES)
  End Sub

  ''' <summary>
  ''' Re-enables the controls that may have been disabled, then shows only the tabs that match the
  ''' new type. A page becomes visible by setting its Parent to its TabControl and is hidden by
  ''' setting it to Nothing.
  ''' </summary>
  Private Sub txtTipo_medio_pago_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTipo_medio_pago.SelectedIndexChanged

    txtCodigo_jurisdiccion.Enabled = True
    txtRetencion_ingresos_brutos_porcentaje.Enabled = True
    txtRetencion_ingresos_brutos_retencion_minima.Enabled = True
    txtCodigo_cuenta_tesoreria.Enabled = True
    cmdNuevo_cuenta_tesoreria.Enabled = True

    Select Case CType(txtTipo_medio_pago.SelectedValue, mTiposGeneral.TiposMedioPagoENUM)

      Case mTiposGeneral.TiposMedioPagoENUM.VINCULACION_ARCHIVOS_IIBB_PRACTICADAS
        ' For each withholding type, the outer Retenciones tab is shown with only its matching
        ' sub-tab, and the own-cheque tab is hidden.
        TabPageRetenciones.Parent = TabControl1
        TabPageRetencionIIBB.Parent = TabControlRetenciones
        TabPageRetencionGanancias.Parent = Nothing
        TabPageRetencionIVA.Parent = Nothing
        TabPageChequesPropios.Parent = Nothing

      Case mTiposGeneral.TiposMedioPagoENUM.VINCULACION_ARCHIVOS_GANANCIAS_PRACTICADAS
        TabPageRetenciones.Parent = TabControl1
        TabPageRetencionIIBB.Parent = Nothing
        TabPageRetencionGanancias.Parent = TabControlRetenciones
        TabPageRetencionIVA.Parent = Nothing
        TabPageChequesPropios.Parent = Nothing

      Case mTiposGeneral.TiposMedioPagoENUM.VINCULACION_ARCHIVOS_IVA_VENTAS
        TabPageRetenciones.Parent = TabControl1
        TabPageRetencionIIBB.Parent = Nothing
        TabPageRetencionGanancias.Parent = Nothing
        TabPageChequesPropios.Parent = Nothing
        TabPageRetencionIVA.Parent = TabControlRetenciones

      ' Own-cheque payments show only their bank tab and remove every withholding tab.
      Case mTiposGeneral.TiposMedioPagoENUM.CHEQUES_PROPIOS_PAGOS
        TabPageChequesPropios.Parent = TabControl1
        TabPageRetenciones.Parent = Nothing
        TabPageRetencionIIBB.Parent = Nothing
        TabPageRetencionGanancias.Parent = Nothing
        TabPageRetencionIVA.Parent = Nothing

      ' Any other type hides both outer tabs. The sub-tabs keep whatever Parent the previous type
      ' gave them, but they stay hidden because their container tab is removed.
      Case Else
        TabPageRetenciones.Parent = Nothing
        TabPageChequesPropios.Parent = Nothing

    End Select

  End Sub

  Private Sub txtRetencion_ganancias_importe_no_imponible_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRetencion_ganancias_importe_no_imponible.GotFocus
    txtRetencion_ganancias_importe_no_imponible.SelectAll()
  End Sub

  Private Sub txtRetencion_ganancias_importe_no_imponible_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRetencion_ganancias_importe_no_imponible.KeyPress
    KeyPressed(e, mTiposGeneral.KeyPressedENUM.DECIMALES)
  End Sub

  ''' <summary>
  ''' Normalises a valid amount to two decimals when leaving the box, for example 1234.5 becomes
  ''' 1234.50. Invalid text is left unchanged for the save validation to reject.
  ''' </summary>
  Private Sub txtRetencion_ganancias_importe_no_imponible_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRetencion_ganancias_importe_no_imponible.LostFocus

    Dim IMPORTE As Decimal
    If Decimal.TryParse(txtRetencion_ganancias_importe_no_imponible.Text, IMPORTE) = True Then
      txtRetencion_ganancias_importe_no_imponible.Text = Format(IMPORTE, "0.00")
    End If

  End Sub

  Private Sub txtRetencion_ganancias_porcentaje_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRetencion_ganancias_porcentaje.GotFocus
    txtRetencion_ganancias_porcentaje.SelectAll()
  End Sub

  Private Sub txtRetencion_ganancias_porcentaje_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRetencion_ganancias_porcentaje.KeyPress
    KeyPressed(e, mTiposGeneral.KeyPressedENUM.DECIMALES)
  End Sub

  ''' <summary>
  ''' Rounds a valid percentage to two decimals when leaving the box, so 1.2345 becomes 1.23, and
  ''' that rounded text is what gets saved.
  ''' </summary>
  Private Sub txtRetencion_ganancias_porcentaje_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRetencion_ganancias_porcentaje.LostFocus
    Dim PORCENTAJE As Decimal
    If Decimal.TryParse(txtRetencion_ganancias_porcentaje.Text, PORCENTAJE) = True Then
      txtRetencion_ganancias_porcentaje.Text = Format(PORCENTAJE, "0.00")
    End If
  End Sub

  Private Sub txtRetencion_ingresos_brutos_porcentaje_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRetencion_ingresos_brutos_porcentaje.LostFocus
    Dim PORCENTAJE As Decimal
    If Decimal.TryParse(txtRetencion_ingresos_brutos_porcentaje.Text, PORCENTAJE) = True Then
      txtRetencion_ingresos_brutos_porcentaje.Text = Format(PORCENTAJE, "0.00")
    End If
  End Sub

  ''' <summary>
  ''' Shows the IIBB minimum withholding with exactly two decimals, for example 50 becomes 50.00.
  ''' </summary>
  Private Sub txtRetencion_ingresos_brutos_retencion_minima_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRetencion_ingresos_brutos_retencion_minima.LostFocus
    Dim IMPORTE As Decimal
    If Decimal.TryParse(txtRetencion_ingresos_brutos_retencion_minima.Text, IMPORTE) = True Then
      txtRetencion_ingresos_brutos_retencion_minima.Text = Format(IMPORTE, "0.00")
    End If
  End Sub

  Private Sub txtRetencion_ganancias_codigo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRetencion_ganancias_codigo_regimen.GotFocus
    txtRetencion_ganancias_codigo_regimen.SelectAll()
  End Sub

  Private Sub txtRetencion_ganancias_codigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRetencion_ganancias_codigo_regimen.KeyPress
    KeyPressed(e, mTiposGeneral.KeyPressedENUM.NUMEROS)
  End Sub

  Private Sub txtRetencion_ganancias_concepto_retencion_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRetencion_ganancias_concepto_retencion.GotFocus
    txtRetencion_ganancias_concepto_retencion.SelectAll()
  End Sub

  Private Sub txtRetencion_ganancias_concepto_retencion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRetencion_ganancias_concepto_retencion.KeyPress
    KeyPressed(e, mTiposGeneral.KeyPressedENUM.TODO)
  End Sub

  Private Sub txtTipo_moneda_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_moneda.KeyPress
     KeyPressed(e, mTiposGeneral.KeyPressedENUM.LETRAS)
  End Sub

  Private Sub txtRetencion_iibb_codigo_regimen_GotFocus(sender As Object, e As System.EventArgs) Handles txtRetencion_iibb_Codigo_regimen.GotFocus
    txtRetencion_iibb_Codigo_regimen.SelectAll()
  End Sub

  Private Sub txtRetencion_iibb_Codigo_regimen_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtRetencion_iibb_Codigo_regimen.KeyPress
    KeyPressed(e, mTiposGeneral.KeyPressedENUM.NUMEROS)
  End Sub

  ''' <summary>
  ''' The bank search reports a chosen bank through CODIGO, and zero means nothing was chosen. After
  ''' selecting the bank, the TAB keystroke moves focus on to the next control.
  ''' </summary>
  Private Sub cmdBuscar_codigo_banco_Click(sender As System.Object, e As System.EventArgs) Handles cmdBuscar_codigo_banco.Click

    oBuscar_tabla_bancos.Buscar()

    ' A non-zero CODIGO is applied as the combo's SelectedValue. If it matches no loaded bank, the
    ' combo keeps no selection.
    If Not oBuscar_tabla_bancos.CODIGO = 0 Then
      txtCheques_propios_codigo_banco.SelectedValue = oBuscar_tabla_bancos.CODIGO
      txtCheques_propios_codigo_banco.Focus()
      SendKeys.Send("{TAB}")
    End If

  End Sub

  Private Sub txtCheques_propios_codigo_banco_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCheques_propios_codigo_banco.KeyPress
    KeyPressed(e, mTiposGeneral.KeyPressedENUM.TODO)
  End Sub

  Private Sub txtCheques_propios_numero_cuenta_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCheques_propios_numero_cuenta.KeyPress
    KeyPressed(e, mTiposGeneral.KeyPressedENUM.TODO)
  End Sub

  ''' <summary>
  ''' Branch and account number accept any character. They are stored as typed when an own-cheque
  ''' detail row is inserted.
  ''' </summary>
  Private Sub txtCheques_propios_numero_sucursal_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCheques_propios_codigo_sucursal.KeyPress
    KeyPressed(e, mTiposGeneral.KeyPressedENUM.TODO)
  End Sub
End Class
