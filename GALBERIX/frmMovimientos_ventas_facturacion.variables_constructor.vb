' Builds the form, then shows the audit columns (creation and modification dates, user, terminal)
' only to members of the SUPERVISORES group. It also shows the internal-type column only when the
' global flag PUBLIC_FLAG_TIPO_INTERNO_2 is set.
#Region "Termino"

Imports Fenix_Datos_GT

Partial Class frmMovimientos_ventas_facturacion

#Region "Variables globales"

#Region "Variables de Fechas - Periodos"

    Dim dtREGISTROS As New DataTable
    Dim bsREGISTROS As New BindingSource

#End Region

#Region "Varaibles de la Clase"

    Dim NOMBRE_VISTA As String = "Movimientos_ventas_facturacion"

#End Region

#End Region

#Region "Constructores"

    ''' <summary>
    ''' InitializeComponent must run first, because it creates the grid columns whose visibility is
    ''' set below.
    ''' </summary>
    Public Sub New()

        InitializeComponent()

        'Permisos 
        If oSEGURIDAD_USUARIOS_GRUPOS.EXISTE(mDB.USUARIO, "SUPERVISORES") = True Then
            dgcF_alta.Visible = True
            dgcF_modi.Visible = True
            dgcUsuario.Visible = True
            dgcTerminal.Visible = True
        Else
            dgcF_alta.Visible = False
            dgcF_modi.Visible = False
            dgcUsuario.Visible = False
            dgcTerminal.Visible = False
        End If


        If (mVariablesGlobales.PUBLIC_FLAG_TIPO_INTERNO_2 = False) Then
            dgcTipo_interno.Visible = False
        Else
            dgcTipo_interno.Visible = True
        End If

    End Sub

#End Region

End Class
#End Region
