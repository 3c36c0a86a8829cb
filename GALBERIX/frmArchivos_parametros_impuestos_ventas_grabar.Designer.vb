Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArchivos_parametros_impuestos_ventas_grabar
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmArchivos_parametros_impuestos_ventas_grabar))
        Me.txtDescripcion = New System.Windows.Forms.TextBox()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCodigo_jurisdiccion_iibb = New System.Windows.Forms.ComboBox()
        Me.txtTipo_impuesto = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtJurisdiccion_municipal = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPageGeneral = New System.Windows.Forms.TabPage()
        Me.txtCodigo_regimen = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabPageFormulas = New System.Windows.Forms.TabPage()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.cmdFuncionesPorciva = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.cmdValida_porciva = New System.Windows.Forms.Button()
        Me.txtFormula_porciva = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtFormula_incluir = New System.Windows.Forms.ComboBox()
        Me.cmdFuncionesIncluir = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.cmdValidar_incluir = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmdFuncionesImporte = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.cmdValidar_importe = New System.Windows.Forms.Button()
        Me.txtFormula_importe = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdFuncionesAlic = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.cmdValidar_alicuota = New System.Windows.Forms.Button()
        Me.txtFormula_alicuota = New System.Windows.Forms.TextBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.cmdFuncionesBase = New System.Windows.Forms.Button()
        Me.cmdBuscarFuncionImporte = New System.Windows.Forms.Button()
        Me.cmdValida_base = New System.Windows.Forms.Button()
        Me.txtFormula_base = New System.Windows.Forms.TextBox()
        Me.TabPageSujetosPasibles = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.chkIIBB_Exento = New System.Windows.Forms.CheckBox()
        Me.chkIIBB_Inscripto = New System.Windows.Forms.CheckBox()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.chkIVA_SujetoNoCategorizado = New System.Windows.Forms.CheckBox()
        Me.chkIVA_MonotributoSocial = New System.Windows.Forms.CheckBox()
        Me.chkIVA_PequenioContribuyenteEventualSocial = New System.Windows.Forms.CheckBox()
        Me.chkIVA_PequenioContribuyenteEventual = New System.Windows.Forms.CheckBox()
        Me.chkIVA_ClienteExterior = New System.Windows.Forms.CheckBox()
        Me.chkIVA_ExentoExportacion = New System.Windows.Forms.CheckBox()
        Me.chkIVA_NoResposable = New System.Windows.Forms.CheckBox()
        Me.chkIVA_Exento = New System.Windows.Forms.CheckBox()
        Me.chkIVA_ResponsableMonotributo = New System.Windows.Forms.CheckBox()
        Me.chkIVA_ResponsableInscripto = New System.Windows.Forms.CheckBox()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdGrabar = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPageGeneral.SuspendLayout()
        Me.TabPageFormulas.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TabPageSujetosPasibles.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtDescripcion
        '
        Me.txtDescripcion.Location = New System.Drawing.Point(143, 39)
        Me.txtDescripcion.MaxLength = 30
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(428, 20)
        Me.txtDescripcion.TabIndex = 1
        '
        'txtCodigo
        '
        Me.txtCodigo.Location = New System.Drawing.Point(143, 12)
        Me.txtCodigo.MaxLength = 4
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(94, 20)
        Me.txtCodigo.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(13, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "CODIGO"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(13, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "DESCRIPCION"
        '
        'txtCodigo_jurisdiccion_iibb
        '
        Me.txtCodigo_jurisdiccion_iibb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtCodigo_jurisdiccion_iibb.FormattingEnabled = True
        Me.txtCodigo_jurisdiccion_iibb.Location = New System.Drawing.Point(195, 130)
        Me.txtCodigo_jurisdiccion_iibb.Name = "txtCodigo_jurisdiccion_iibb"
        Me.txtCodigo_jurisdiccion_iibb.Size = New System.Drawing.Size(346, 21)
        Me.txtCodigo_jurisdiccion_iibb.TabIndex = 1
        '
        'txtTipo_impuesto
        '
        Me.txtTipo_impuesto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_impuesto.FormattingEnabled = True
        Me.txtTipo_impuesto.Location = New System.Drawing.Point(195, 53)
        Me.txtTipo_impuesto.Name = "txtTipo_impuesto"
        Me.txtTipo_impuesto.Size = New System.Drawing.Size(346, 21)
        Me.txtTipo_impuesto.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(15, 133)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(105, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "JURISDICCION IIBB"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(15, 58)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(106, 13)
        Me.Label6.TabIndex = 10118
        Me.Label6.Text = "TIPO DE TRUBUTO"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(15, 206)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(143, 13)
        Me.Label10.TabIndex = 10122
        Me.Label10.Text = "JURISDICCION MUNICIPAL"
        '
        'txtJurisdiccion_municipal
        '
        Me.txtJurisdiccion_municipal.Location = New System.Drawing.Point(195, 204)
        Me.txtJurisdiccion_municipal.MaxLength = 40
        Me.txtJurisdiccion_municipal.Name = "txtJurisdiccion_municipal"
        Me.txtJurisdiccion_municipal.Size = New System.Drawing.Size(346, 20)
        Me.txtJurisdiccion_municipal.TabIndex = 2
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPageGeneral)
        Me.TabControl1.Controls.Add(Me.TabPageFormulas)
        Me.TabControl1.Controls.Add(Me.TabPageSujetosPasibles)
        Me.TabControl1.Location = New System.Drawing.Point(16, 65)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(559, 337)
        Me.TabControl1.TabIndex = 1030
        Me.TabControl1.TabStop = False
        '
        'TabPageGeneral
        '
        Me.TabPageGeneral.Controls.Add(Me.txtCodigo_regimen)
        Me.TabPageGeneral.Controls.Add(Me.Label12)
        Me.TabPageGeneral.Controls.Add(Me.Label8)
        Me.TabPageGeneral.Controls.Add(Me.Label9)
        Me.TabPageGeneral.Controls.Add(Me.txtJurisdiccion_municipal)
        Me.TabPageGeneral.Controls.Add(Me.Label10)
        Me.TabPageGeneral.Controls.Add(Me.txtCodigo_jurisdiccion_iibb)
        Me.TabPageGeneral.Controls.Add(Me.Label6)
        Me.TabPageGeneral.Controls.Add(Me.txtTipo_impuesto)
        Me.TabPageGeneral.Controls.Add(Me.Label5)
        Me.TabPageGeneral.Controls.Add(Me.Label2)
        Me.TabPageGeneral.Controls.Add(Me.Label4)
        Me.TabPageGeneral.Location = New System.Drawing.Point(4, 22)
        Me.TabPageGeneral.Name = "TabPageGeneral"
        Me.TabPageGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageGeneral.Size = New System.Drawing.Size(551, 311)
        Me.TabPageGeneral.TabIndex = 0
        Me.TabPageGeneral.Text = "General"
        Me.TabPageGeneral.UseVisualStyleBackColor = True
        '
        'txtCodigo_regimen
        '
        Me.txtCodigo_regimen.Location = New System.Drawing.Point(195, 280)
        Me.txtCodigo_regimen.MaxLength = 10
        Me.txtCodigo_regimen.Name = "txtCodigo_regimen"
        Me.txtCodigo_regimen.Size = New System.Drawing.Size(135, 20)
        Me.txtCodigo_regimen.TabIndex = 1010
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(15, 283)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(102, 13)
        Me.Label12.TabIndex = 10129
        Me.Label12.Text = "CODIGO REGIMEN"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(11, 245)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(523, 24)
        Me.Label8.TabIndex = 10125
        Me.Label8.Text = "Para regímenes codificados puede indicar el código. Ej código de régimen de perc" & _
    "epción de IVA."
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(14, 163)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(518, 36)
        Me.Label9.TabIndex = 10124
        Me.Label9.Text = resources.GetString("Label9.Text")
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(14, 11)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(523, 39)
        Me.Label5.TabIndex = 10117
        Me.Label5.Text = "Es necesario para encuadrar la percepción o impuesto en el univierso de trubutos " & _
    "instituidos en el país. Se utiliza para las declaraciones juradas y regímenes de" & _
    " información"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(17, 87)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(518, 40)
        Me.Label4.TabIndex = 10116
        Me.Label4.Text = "Indique la jurisdicción para Ingresos Brutos. En caso de tratarse de un impuesto " & _
    "distinto a IIBB debe dejarlo en blanco. Se exige en los regímenes de informació" & _
    "n y decalraciones juradas."
        '
        'TabPageFormulas
        '
        Me.TabPageFormulas.Controls.Add(Me.GroupBox6)
        Me.TabPageFormulas.Controls.Add(Me.GroupBox3)
        Me.TabPageFormulas.Controls.Add(Me.Label11)
        Me.TabPageFormulas.Controls.Add(Me.GroupBox2)
        Me.TabPageFormulas.Controls.Add(Me.GroupBox1)
        Me.TabPageFormulas.Controls.Add(Me.GroupBox7)
        Me.TabPageFormulas.Location = New System.Drawing.Point(4, 22)
        Me.TabPageFormulas.Name = "TabPageFormulas"
        Me.TabPageFormulas.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageFormulas.Size = New System.Drawing.Size(551, 311)
        Me.TabPageFormulas.TabIndex = 1
        Me.TabPageFormulas.Text = "Fórmulas"
        Me.TabPageFormulas.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.cmdFuncionesPorciva)
        Me.GroupBox6.Controls.Add(Me.Button5)
        Me.GroupBox6.Controls.Add(Me.cmdValida_porciva)
        Me.GroupBox6.Controls.Add(Me.txtFormula_porciva)
        Me.GroupBox6.Location = New System.Drawing.Point(12, 6)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(521, 42)
        Me.GroupBox6.TabIndex = 1
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "PORCIVA"
        '
        'cmdFuncionesPorciva
        '
        Me.cmdFuncionesPorciva.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFuncionesPorciva.Location = New System.Drawing.Point(483, 12)
        Me.cmdFuncionesPorciva.Name = "cmdFuncionesPorciva"
        Me.cmdFuncionesPorciva.Size = New System.Drawing.Size(27, 23)
        Me.cmdFuncionesPorciva.TabIndex = 17
        Me.cmdFuncionesPorciva.TabStop = False
        Me.cmdFuncionesPorciva.Text = "f(x)"
        Me.cmdFuncionesPorciva.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(894, 15)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(27, 23)
        Me.Button5.TabIndex = 16
        Me.Button5.TabStop = False
        Me.Button5.Text = "f(x)"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'cmdValida_porciva
        '
        Me.cmdValida_porciva.AutoSize = True
        Me.cmdValida_porciva.Image = CType(resources.GetObject("cmdValida_porciva.Image"), System.Drawing.Image)
        Me.cmdValida_porciva.Location = New System.Drawing.Point(454, 13)
        Me.cmdValida_porciva.Name = "cmdValida_porciva"
        Me.cmdValida_porciva.Size = New System.Drawing.Size(23, 22)
        Me.cmdValida_porciva.TabIndex = 1
        Me.cmdValida_porciva.TabStop = False
        Me.cmdValida_porciva.UseVisualStyleBackColor = True
        '
        'txtFormula_porciva
        '
        Me.txtFormula_porciva.Location = New System.Drawing.Point(7, 15)
        Me.txtFormula_porciva.Name = "txtFormula_porciva"
        Me.txtFormula_porciva.Size = New System.Drawing.Size(432, 20)
        Me.txtFormula_porciva.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtFormula_porciva, "Si trabaja con controlador fiscal HASAR y envía percepciones indicando el tipo de " & _
        "impuesto PERCEPCION IVA, deberá definir el porcentaje de IVA cuyos items son Bas" & _
        "e.")
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtFormula_incluir)
        Me.GroupBox3.Controls.Add(Me.cmdFuncionesIncluir)
        Me.GroupBox3.Controls.Add(Me.Button4)
        Me.GroupBox3.Controls.Add(Me.cmdValidar_incluir)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 202)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(521, 45)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "INCLUIR"
        '
        'txtFormula_incluir
        '
        Me.txtFormula_incluir.FormattingEnabled = True
        Me.txtFormula_incluir.Items.AddRange(New Object() {"SI", "NO"})
        Me.txtFormula_incluir.Location = New System.Drawing.Point(7, 14)
        Me.txtFormula_incluir.Name = "txtFormula_incluir"
        Me.txtFormula_incluir.Size = New System.Drawing.Size(432, 21)
        Me.txtFormula_incluir.TabIndex = 18
        Me.ToolTip1.SetToolTip(Me.txtFormula_incluir, "Fórmula lógica que define de forma dinámica si el impuesto se incluye.")
        '
        'cmdFuncionesIncluir
        '
        Me.cmdFuncionesIncluir.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFuncionesIncluir.Location = New System.Drawing.Point(483, 12)
        Me.cmdFuncionesIncluir.Name = "cmdFuncionesIncluir"
        Me.cmdFuncionesIncluir.Size = New System.Drawing.Size(27, 23)
        Me.cmdFuncionesIncluir.TabIndex = 17
        Me.cmdFuncionesIncluir.TabStop = False
        Me.cmdFuncionesIncluir.Text = "f(x)"
        Me.cmdFuncionesIncluir.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(894, 15)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(27, 23)
        Me.Button4.TabIndex = 16
        Me.Button4.TabStop = False
        Me.Button4.Text = "f(x)"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'cmdValidar_incluir
        '
        Me.cmdValidar_incluir.AutoSize = True
        Me.cmdValidar_incluir.Image = CType(resources.GetObject("cmdValidar_incluir.Image"), System.Drawing.Image)
        Me.cmdValidar_incluir.Location = New System.Drawing.Point(454, 13)
        Me.cmdValidar_incluir.Name = "cmdValidar_incluir"
        Me.cmdValidar_incluir.Size = New System.Drawing.Size(23, 22)
        Me.cmdValidar_incluir.TabIndex = 1
        Me.cmdValidar_incluir.TabStop = False
        Me.cmdValidar_incluir.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(16, 255)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(510, 19)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "Recuerde ingresar valores decimales con separación por ""."". Consulte el manual."
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmdFuncionesImporte)
        Me.GroupBox2.Controls.Add(Me.Button3)
        Me.GroupBox2.Controls.Add(Me.cmdValidar_importe)
        Me.GroupBox2.Controls.Add(Me.txtFormula_importe)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 147)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(521, 42)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "IMPORTE"
        '
        'cmdFuncionesImporte
        '
        Me.cmdFuncionesImporte.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFuncionesImporte.Location = New System.Drawing.Point(483, 12)
        Me.cmdFuncionesImporte.Name = "cmdFuncionesImporte"
        Me.cmdFuncionesImporte.Size = New System.Drawing.Size(27, 23)
        Me.cmdFuncionesImporte.TabIndex = 17
        Me.cmdFuncionesImporte.TabStop = False
        Me.cmdFuncionesImporte.Text = "f(x)"
        Me.cmdFuncionesImporte.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(894, 15)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(27, 23)
        Me.Button3.TabIndex = 16
        Me.Button3.TabStop = False
        Me.Button3.Text = "f(x)"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'cmdValidar_importe
        '
        Me.cmdValidar_importe.AutoSize = True
        Me.cmdValidar_importe.Image = CType(resources.GetObject("cmdValidar_importe.Image"), System.Drawing.Image)
        Me.cmdValidar_importe.Location = New System.Drawing.Point(454, 13)
        Me.cmdValidar_importe.Name = "cmdValidar_importe"
        Me.cmdValidar_importe.Size = New System.Drawing.Size(23, 22)
        Me.cmdValidar_importe.TabIndex = 1
        Me.cmdValidar_importe.TabStop = False
        Me.cmdValidar_importe.UseVisualStyleBackColor = True
        '
        'txtFormula_importe
        '
        Me.txtFormula_importe.Location = New System.Drawing.Point(7, 15)
        Me.txtFormula_importe.Name = "txtFormula_importe"
        Me.txtFormula_importe.Size = New System.Drawing.Size(432, 20)
        Me.txtFormula_importe.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtFormula_importe, "Calcula el importe final que debe cobrarse como impuesto o percepción.")
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmdFuncionesAlic)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.cmdValidar_alicuota)
        Me.GroupBox1.Controls.Add(Me.txtFormula_alicuota)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 98)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(521, 42)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "ALIC"
        '
        'cmdFuncionesAlic
        '
        Me.cmdFuncionesAlic.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFuncionesAlic.Location = New System.Drawing.Point(483, 13)
        Me.cmdFuncionesAlic.Name = "cmdFuncionesAlic"
        Me.cmdFuncionesAlic.Size = New System.Drawing.Size(27, 23)
        Me.cmdFuncionesAlic.TabIndex = 17
        Me.cmdFuncionesAlic.TabStop = False
        Me.cmdFuncionesAlic.Text = "f(x)"
        Me.cmdFuncionesAlic.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(894, 15)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(27, 23)
        Me.Button1.TabIndex = 16
        Me.Button1.TabStop = False
        Me.Button1.Text = "f(x)"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'cmdValidar_alicuota
        '
        Me.cmdValidar_alicuota.AutoSize = True
        Me.cmdValidar_alicuota.Image = CType(resources.GetObject("cmdValidar_alicuota.Image"), System.Drawing.Image)
        Me.cmdValidar_alicuota.Location = New System.Drawing.Point(454, 13)
        Me.cmdValidar_alicuota.Name = "cmdValidar_alicuota"
        Me.cmdValidar_alicuota.Size = New System.Drawing.Size(23, 22)
        Me.cmdValidar_alicuota.TabIndex = 1
        Me.cmdValidar_alicuota.TabStop = False
        Me.cmdValidar_alicuota.UseVisualStyleBackColor = True
        '
        'txtFormula_alicuota
        '
        Me.txtFormula_alicuota.Location = New System.Drawing.Point(7, 15)
        Me.txtFormula_alicuota.Name = "txtFormula_alicuota"
        Me.txtFormula_alicuota.Size = New System.Drawing.Size(432, 20)
        Me.txtFormula_alicuota.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtFormula_alicuota, "Alícuota que se aplica para obtener el IMPORTE")
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.cmdFuncionesBase)
        Me.GroupBox7.Controls.Add(Me.cmdBuscarFuncionImporte)
        Me.GroupBox7.Controls.Add(Me.cmdValida_base)
        Me.GroupBox7.Controls.Add(Me.txtFormula_base)
        Me.GroupBox7.Location = New System.Drawing.Point(12, 54)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(521, 42)
        Me.GroupBox7.TabIndex = 2
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "BASE"
        '
        'cmdFuncionesBase
        '
        Me.cmdFuncionesBase.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFuncionesBase.Location = New System.Drawing.Point(483, 12)
        Me.cmdFuncionesBase.Name = "cmdFuncionesBase"
        Me.cmdFuncionesBase.Size = New System.Drawing.Size(27, 23)
        Me.cmdFuncionesBase.TabIndex = 17
        Me.cmdFuncionesBase.TabStop = False
        Me.cmdFuncionesBase.Text = "f(x)"
        Me.cmdFuncionesBase.UseVisualStyleBackColor = True
        '
        'cmdBuscarFuncionImporte
        '
        Me.cmdBuscarFuncionImporte.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBuscarFuncionImporte.Location = New System.Drawing.Point(894, 15)
        Me.cmdBuscarFuncionImporte.Name = "cmdBuscarFuncionImporte"
        Me.cmdBuscarFuncionImporte.Size = New System.Drawing.Size(27, 23)
        Me.cmdBuscarFuncionImporte.TabIndex = 16
        Me.cmdBuscarFuncionImporte.TabStop = False
        Me.cmdBuscarFuncionImporte.Text = "f(x)"
        Me.cmdBuscarFuncionImporte.UseVisualStyleBackColor = True
        '
        'cmdValida_base
        '
        Me.cmdValida_base.AutoSize = True
        Me.cmdValida_base.Image = CType(resources.GetObject("cmdValida_base.Image"), System.Drawing.Image)
        Me.cmdValida_base.Location = New System.Drawing.Point(454, 13)
        Me.cmdValida_base.Name = "cmdValida_base"
        Me.cmdValida_base.Size = New System.Drawing.Size(23, 22)
        Me.cmdValida_base.TabIndex = 1
        Me.cmdValida_base.TabStop = False
        Me.cmdValida_base.UseVisualStyleBackColor = True
        '
        'txtFormula_base
        '
        Me.txtFormula_base.Location = New System.Drawing.Point(7, 15)
        Me.txtFormula_base.Name = "txtFormula_base"
        Me.txtFormula_base.Size = New System.Drawing.Size(432, 20)
        Me.txtFormula_base.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtFormula_base, "Indique aquí la base de cálculo del impuesto o percepción.")
        '
        'TabPageSujetosPasibles
        '
        Me.TabPageSujetosPasibles.Controls.Add(Me.GroupBox5)
        Me.TabPageSujetosPasibles.Controls.Add(Me.GroupBox4)
        Me.TabPageSujetosPasibles.Controls.Add(Me.Label7)
        Me.TabPageSujetosPasibles.Location = New System.Drawing.Point(4, 22)
        Me.TabPageSujetosPasibles.Name = "TabPageSujetosPasibles"
        Me.TabPageSujetosPasibles.Size = New System.Drawing.Size(551, 311)
        Me.TabPageSujetosPasibles.TabIndex = 2
        Me.TabPageSujetosPasibles.Text = "Sujetos pasibles"
        Me.TabPageSujetosPasibles.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.chkIIBB_Exento)
        Me.GroupBox5.Controls.Add(Me.chkIIBB_Inscripto)
        Me.GroupBox5.Controls.Add(Me.Button8)
        Me.GroupBox5.Location = New System.Drawing.Point(3, 158)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(521, 183)
        Me.GroupBox5.TabIndex = 10129
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Sujetos en IIBB"
        '
        'chkIIBB_Exento
        '
        Me.chkIIBB_Exento.AutoSize = True
        Me.chkIIBB_Exento.ForeColor = System.Drawing.Color.Navy
        Me.chkIIBB_Exento.Location = New System.Drawing.Point(14, 49)
        Me.chkIIBB_Exento.Name = "chkIIBB_Exento"
        Me.chkIIBB_Exento.Size = New System.Drawing.Size(64, 17)
        Me.chkIIBB_Exento.TabIndex = 1
        Me.chkIIBB_Exento.Text = "Exentos"
        Me.chkIIBB_Exento.UseVisualStyleBackColor = True
        '
        'chkIIBB_Inscripto
        '
        Me.chkIIBB_Inscripto.AutoSize = True
        Me.chkIIBB_Inscripto.ForeColor = System.Drawing.Color.Navy
        Me.chkIIBB_Inscripto.Location = New System.Drawing.Point(14, 26)
        Me.chkIIBB_Inscripto.Name = "chkIIBB_Inscripto"
        Me.chkIIBB_Inscripto.Size = New System.Drawing.Size(71, 17)
        Me.chkIIBB_Inscripto.TabIndex = 0
        Me.chkIIBB_Inscripto.Text = "Inscriptos"
        Me.chkIIBB_Inscripto.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Location = New System.Drawing.Point(894, 15)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(27, 23)
        Me.Button8.TabIndex = 16
        Me.Button8.TabStop = False
        Me.Button8.Text = "f(x)"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.chkIVA_SujetoNoCategorizado)
        Me.GroupBox4.Controls.Add(Me.chkIVA_MonotributoSocial)
        Me.GroupBox4.Controls.Add(Me.chkIVA_PequenioContribuyenteEventualSocial)
        Me.GroupBox4.Controls.Add(Me.chkIVA_PequenioContribuyenteEventual)
        Me.GroupBox4.Controls.Add(Me.chkIVA_ClienteExterior)
        Me.GroupBox4.Controls.Add(Me.chkIVA_ExentoExportacion)
        Me.GroupBox4.Controls.Add(Me.chkIVA_NoResposable)
        Me.GroupBox4.Controls.Add(Me.chkIVA_Exento)
        Me.GroupBox4.Controls.Add(Me.chkIVA_ResponsableMonotributo)
        Me.GroupBox4.Controls.Add(Me.chkIVA_ResponsableInscripto)
        Me.GroupBox4.Controls.Add(Me.Button9)
        Me.GroupBox4.Location = New System.Drawing.Point(3, 13)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(521, 139)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Sujetos en IVA"
        '
        'chkIVA_SujetoNoCategorizado
        '
        Me.chkIVA_SujetoNoCategorizado.AutoSize = True
        Me.chkIVA_SujetoNoCategorizado.ForeColor = System.Drawing.Color.Navy
        Me.chkIVA_SujetoNoCategorizado.Location = New System.Drawing.Point(203, 111)
        Me.chkIVA_SujetoNoCategorizado.Name = "chkIVA_SujetoNoCategorizado"
        Me.chkIVA_SujetoNoCategorizado.Size = New System.Drawing.Size(135, 17)
        Me.chkIVA_SujetoNoCategorizado.TabIndex = 9
        Me.chkIVA_SujetoNoCategorizado.Text = "Sujeto no categorizado"
        Me.chkIVA_SujetoNoCategorizado.UseVisualStyleBackColor = True
        '
        'chkIVA_MonotributoSocial
        '
        Me.chkIVA_MonotributoSocial.AutoSize = True
        Me.chkIVA_MonotributoSocial.ForeColor = System.Drawing.Color.Navy
        Me.chkIVA_MonotributoSocial.Location = New System.Drawing.Point(203, 88)
        Me.chkIVA_MonotributoSocial.Name = "chkIVA_MonotributoSocial"
        Me.chkIVA_MonotributoSocial.Size = New System.Drawing.Size(112, 17)
        Me.chkIVA_MonotributoSocial.TabIndex = 8
        Me.chkIVA_MonotributoSocial.Text = "Monotributo social"
        Me.chkIVA_MonotributoSocial.UseVisualStyleBackColor = True
        '
        'chkIVA_PequenioContribuyenteEventualSocial
        '
        Me.chkIVA_PequenioContribuyenteEventualSocial.AutoSize = True
        Me.chkIVA_PequenioContribuyenteEventualSocial.ForeColor = System.Drawing.Color.Navy
        Me.chkIVA_PequenioContribuyenteEventualSocial.Location = New System.Drawing.Point(203, 65)
        Me.chkIVA_PequenioContribuyenteEventualSocial.Name = "chkIVA_PequenioContribuyenteEventualSocial"
        Me.chkIVA_PequenioContribuyenteEventualSocial.Size = New System.Drawing.Size(210, 17)
        Me.chkIVA_PequenioContribuyenteEventualSocial.TabIndex = 7
        Me.chkIVA_PequenioContribuyenteEventualSocial.Text = "Pequeño contribuyente eventual social"
        Me.chkIVA_PequenioContribuyenteEventualSocial.UseVisualStyleBackColor = True
        '
        'chkIVA_PequenioContribuyenteEventual
        '
        Me.chkIVA_PequenioContribuyenteEventual.AutoSize = True
        Me.chkIVA_PequenioContribuyenteEventual.ForeColor = System.Drawing.Color.Navy
        Me.chkIVA_PequenioContribuyenteEventual.Location = New System.Drawing.Point(203, 42)
        Me.chkIVA_PequenioContribuyenteEventual.Name = "chkIVA_PequenioContribuyenteEventual"
        Me.chkIVA_PequenioContribuyenteEventual.Size = New System.Drawing.Size(180, 17)
        Me.chkIVA_PequenioContribuyenteEventual.TabIndex = 6
        Me.chkIVA_PequenioContribuyenteEventual.Text = "Pequeño contribuyente eventual"
        Me.chkIVA_PequenioContribuyenteEventual.UseVisualStyleBackColor = True
        '
        'chkIVA_ClienteExterior
        '
        Me.chkIVA_ClienteExterior.AutoSize = True
        Me.chkIVA_ClienteExterior.ForeColor = System.Drawing.Color.Navy
        Me.chkIVA_ClienteExterior.Location = New System.Drawing.Point(203, 19)
        Me.chkIVA_ClienteExterior.Name = "chkIVA_ClienteExterior"
        Me.chkIVA_ClienteExterior.Size = New System.Drawing.Size(112, 17)
        Me.chkIVA_ClienteExterior.TabIndex = 5
        Me.chkIVA_ClienteExterior.Text = "Cliente del exterior"
        Me.chkIVA_ClienteExterior.UseVisualStyleBackColor = True
        '
        'chkIVA_ExentoExportacion
        '
        Me.chkIVA_ExentoExportacion.AutoSize = True
        Me.chkIVA_ExentoExportacion.ForeColor = System.Drawing.Color.Navy
        Me.chkIVA_ExentoExportacion.Location = New System.Drawing.Point(14, 110)
        Me.chkIVA_ExentoExportacion.Name = "chkIVA_ExentoExportacion"
        Me.chkIVA_ExentoExportacion.Size = New System.Drawing.Size(137, 17)
        Me.chkIVA_ExentoExportacion.TabIndex = 4
        Me.chkIVA_ExentoExportacion.Text = "IVA Exento exportación"
        Me.chkIVA_ExentoExportacion.UseVisualStyleBackColor = True
        '
        'chkIVA_NoResposable
        '
        Me.chkIVA_NoResposable.AutoSize = True
        Me.chkIVA_NoResposable.ForeColor = System.Drawing.Color.Navy
        Me.chkIVA_NoResposable.Location = New System.Drawing.Point(14, 87)
        Me.chkIVA_NoResposable.Name = "chkIVA_NoResposable"
        Me.chkIVA_NoResposable.Size = New System.Drawing.Size(125, 17)
        Me.chkIVA_NoResposable.TabIndex = 3
        Me.chkIVA_NoResposable.Text = "IVA No Responsable"
        Me.chkIVA_NoResposable.UseVisualStyleBackColor = True
        '
        'chkIVA_Exento
        '
        Me.chkIVA_Exento.AutoSize = True
        Me.chkIVA_Exento.ForeColor = System.Drawing.Color.Navy
        Me.chkIVA_Exento.Location = New System.Drawing.Point(14, 64)
        Me.chkIVA_Exento.Name = "chkIVA_Exento"
        Me.chkIVA_Exento.Size = New System.Drawing.Size(84, 17)
        Me.chkIVA_Exento.TabIndex = 2
        Me.chkIVA_Exento.Text = "IVA Exentos"
        Me.chkIVA_Exento.UseVisualStyleBackColor = True
        '
        'chkIVA_ResponsableMonotributo
        '
        Me.chkIVA_ResponsableMonotributo.AutoSize = True
        Me.chkIVA_ResponsableMonotributo.ForeColor = System.Drawing.Color.Navy
        Me.chkIVA_ResponsableMonotributo.Location = New System.Drawing.Point(14, 41)
        Me.chkIVA_ResponsableMonotributo.Name = "chkIVA_ResponsableMonotributo"
        Me.chkIVA_ResponsableMonotributo.Size = New System.Drawing.Size(147, 17)
        Me.chkIVA_ResponsableMonotributo.TabIndex = 1
        Me.chkIVA_ResponsableMonotributo.Text = "Responsable Monotributo"
        Me.chkIVA_ResponsableMonotributo.UseVisualStyleBackColor = True
        '
        'chkIVA_ResponsableInscripto
        '
        Me.chkIVA_ResponsableInscripto.AutoSize = True
        Me.chkIVA_ResponsableInscripto.ForeColor = System.Drawing.Color.Navy
        Me.chkIVA_ResponsableInscripto.Location = New System.Drawing.Point(14, 18)
        Me.chkIVA_ResponsableInscripto.Name = "chkIVA_ResponsableInscripto"
        Me.chkIVA_ResponsableInscripto.Size = New System.Drawing.Size(141, 17)
        Me.chkIVA_ResponsableInscripto.TabIndex = 0
        Me.chkIVA_ResponsableInscripto.Text = "Responsables Inscriptos"
        Me.chkIVA_ResponsableInscripto.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(894, 15)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(27, 23)
        Me.Button9.TabIndex = 16
        Me.Button9.TabStop = False
        Me.Button9.Text = "f(x)"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(6, 349)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(515, 22)
        Me.Label7.TabIndex = 10120
        Me.Label7.Text = "Marque las casillas si el sujeto es pasible del impuesto/percepción."
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.Control
        Me.Panel4.Controls.Add(Me.cmdCancelar)
        Me.Panel4.Controls.Add(Me.cmdGrabar)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(0, 411)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(583, 48)
        Me.Panel4.TabIndex = 10127
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(471, 11)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(100, 28)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'cmdGrabar
        '
        Me.cmdGrabar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGrabar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGrabar.Location = New System.Drawing.Point(365, 11)
        Me.cmdGrabar.Name = "cmdGrabar"
        Me.cmdGrabar.Size = New System.Drawing.Size(100, 28)
        Me.cmdGrabar.TabIndex = 0
        Me.cmdGrabar.Text = "&Grabar"
        Me.cmdGrabar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdGrabar.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "ATENCION"
        '
        'frmArchivos_parametros_impuestos_ventas_grabar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(583, 459)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.txtCodigo)
        Me.Controls.Add(Me.Label1)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmArchivos_parametros_impuestos_ventas_grabar"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Impuestos"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPageGeneral.ResumeLayout(False)
        Me.TabPageGeneral.PerformLayout()
        Me.TabPageFormulas.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.TabPageSujetosPasibles.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCodigo_jurisdiccion_iibb As System.Windows.Forms.ComboBox
    Friend WithEvents txtTipo_impuesto As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtJurisdiccion_municipal As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPageGeneral As System.Windows.Forms.TabPage
    Friend WithEvents TabPageFormulas As System.Windows.Forms.TabPage
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdGrabar As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents cmdValidar_importe As System.Windows.Forms.Button
    Friend WithEvents txtFormula_importe As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cmdValidar_alicuota As System.Windows.Forms.Button
    Friend WithEvents txtFormula_alicuota As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdBuscarFuncionImporte As System.Windows.Forms.Button
    Friend WithEvents cmdValida_base As System.Windows.Forms.Button
    Friend WithEvents txtFormula_base As System.Windows.Forms.TextBox
    Friend WithEvents cmdFuncionesImporte As System.Windows.Forms.Button
    Friend WithEvents cmdFuncionesAlic As System.Windows.Forms.Button
    Friend WithEvents cmdFuncionesBase As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdFuncionesIncluir As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents cmdValidar_incluir As System.Windows.Forms.Button
    Friend WithEvents txtFormula_incluir As System.Windows.Forms.ComboBox
    Friend WithEvents TabPageSujetosPasibles As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents chkIVA_SujetoNoCategorizado As System.Windows.Forms.CheckBox
    Friend WithEvents chkIVA_MonotributoSocial As System.Windows.Forms.CheckBox
    Friend WithEvents chkIVA_PequenioContribuyenteEventualSocial As System.Windows.Forms.CheckBox
    Friend WithEvents chkIVA_PequenioContribuyenteEventual As System.Windows.Forms.CheckBox
    Friend WithEvents chkIVA_ClienteExterior As System.Windows.Forms.CheckBox
    Friend WithEvents chkIVA_ExentoExportacion As System.Windows.Forms.CheckBox
    Friend WithEvents chkIVA_NoResposable As System.Windows.Forms.CheckBox
    Friend WithEvents chkIVA_Exento As System.Windows.Forms.CheckBox
    Friend WithEvents chkIVA_ResponsableMonotributo As System.Windows.Forms.CheckBox
    Friend WithEvents chkIVA_ResponsableInscripto As System.Windows.Forms.CheckBox
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents chkIIBB_Exento As System.Windows.Forms.CheckBox
    Friend WithEvents chkIIBB_Inscripto As System.Windows.Forms.CheckBox
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdFuncionesPorciva As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents cmdValida_porciva As System.Windows.Forms.Button
    Friend WithEvents txtFormula_porciva As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label8 As Label
    Friend WithEvents txtCodigo_regimen As TextBox
    Friend WithEvents Label12 As Label
End Class
