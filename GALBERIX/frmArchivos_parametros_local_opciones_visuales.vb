' Lets the user view and change three local display settings held in oConfiguracionLocal: MDI
' interface, maximized start and maximized forms. Load copies each flag into a list, Apply copies
' the lists back and saves with Grabar, and Cancel leaves the settings untouched.
Imports ZenlaNix

Public Class frmArchivos_parametros_local_opciones_visuales

    ''' <summary>
    ''' Starts True and becomes False only after Apply saves.
    ''' </summary>
    Public cancelado As Boolean = True


    Private Sub frmArchivos_parametros_local_tipo_precio_venta_manual_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Index 0 means True and 1 means False in all three lists, so reordering the list items
        ' would invert the settings.
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.txtInterfaz_mdi.SelectedIndex = 0
        Else
            Me.txtInterfaz_mdi.SelectedIndex = 1
        End If

        If oConfiguracionLocal.LOAD_MAXIMIZED Then
            Me.txtLoad_maximized.SelectedIndex = 0
        Else
            Me.txtLoad_maximized.SelectedIndex = 1
        End If

        If oConfiguracionLocal.FORMS_MAXIMIZED Then
            Me.txtForms_maximized.SelectedIndex = 0
        Else
            Me.txtForms_maximized.SelectedIndex = 1
        End If

    End Sub

    Private Sub cmdAplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAplicar.Click


        ' Any index other than 0, including -1 when nothing is selected, stores False.
        If Me.txtInterfaz_mdi.SelectedIndex = 0 Then
            oConfiguracionLocal.INTERFAZ_MDI = True
        Else
            oConfiguracionLocal.INTERFAZ_MDI = False
        End If


        If Me.txtLoad_maximized.SelectedIndex = 0 Then
            oConfiguracionLocal.LOAD_MAXIMIZED = True
        Else
            oConfiguracionLocal.LOAD_MAXIMIZED = False
        End If


        If Me.txtForms_maximized.SelectedIndex = 0 Then
            oConfiguracionLocal.FORMS_MAXIMIZED = True
        Else
            oConfiguracionLocal.FORMS_MAXIMIZED = False
        End If

        oConfiguracionLocal.Grabar()

        MessageBox.Show("Los datos han sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Me.cancelado = False

        ' Hide keeps the instance alive, so cancelado can still be read afterwards.
        Me.Hide()

    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        Me.cancelado = True
        Me.Hide()
    End Sub


End Class
