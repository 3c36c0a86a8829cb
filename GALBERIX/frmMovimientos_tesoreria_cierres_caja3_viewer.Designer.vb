<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMovimientos_tesoreria_cierres_caja3_viewer
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.crv1 = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.crv2 = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.crv3 = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.crv4 = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.crv5 = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1025, 656)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.crv1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1017, 630)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Resumen"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'crv1
        '
        Me.crv1.ActiveViewIndex = -1
        Me.crv1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.crv1.Cursor = System.Windows.Forms.Cursors.Default
        Me.crv1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.crv1.Location = New System.Drawing.Point(3, 3)
        Me.crv1.Name = "crv1"
        Me.crv1.Size = New System.Drawing.Size(1011, 624)
        Me.crv1.TabIndex = 0
        Me.crv1.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.crv2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1017, 630)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Contado"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'crv2
        '
        Me.crv2.ActiveViewIndex = -1
        Me.crv2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.crv2.Cursor = System.Windows.Forms.Cursors.Default
        Me.crv2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.crv2.Location = New System.Drawing.Point(3, 3)
        Me.crv2.Name = "crv2"
        Me.crv2.Size = New System.Drawing.Size(1011, 624)
        Me.crv2.TabIndex = 0
        Me.crv2.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.crv3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(1017, 630)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Facturas cuenta corriente"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'crv3
        '
        Me.crv3.ActiveViewIndex = -1
        Me.crv3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.crv3.Cursor = System.Windows.Forms.Cursors.Default
        Me.crv3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.crv3.Location = New System.Drawing.Point(3, 3)
        Me.crv3.Name = "crv3"
        Me.crv3.Size = New System.Drawing.Size(1011, 624)
        Me.crv3.TabIndex = 0
        Me.crv3.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.crv4)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(1017, 630)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Ventas canceladas"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'crv4
        '
        Me.crv4.ActiveViewIndex = -1
        Me.crv4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.crv4.Cursor = System.Windows.Forms.Cursors.Default
        Me.crv4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.crv4.Location = New System.Drawing.Point(3, 3)
        Me.crv4.Name = "crv4"
        Me.crv4.Size = New System.Drawing.Size(1011, 624)
        Me.crv4.TabIndex = 0
        Me.crv4.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.crv5)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(1017, 630)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Vales de compra"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'crv5
        '
        Me.crv5.ActiveViewIndex = -1
        Me.crv5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.crv5.Cursor = System.Windows.Forms.Cursors.Default
        Me.crv5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.crv5.Location = New System.Drawing.Point(3, 3)
        Me.crv5.Name = "crv5"
        Me.crv5.Size = New System.Drawing.Size(1011, 624)
        Me.crv5.TabIndex = 0
        Me.crv5.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
        '
        'frmMovimientos_tesoreria_cierres_caja3_viewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1025, 656)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "frmMovimientos_tesoreria_cierres_caja3_viewer"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CIERRE DE CAJA"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents crv1 As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents crv2 As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents crv3 As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents crv4 As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents crv5 As CrystalDecisions.Windows.Forms.CrystalReportViewer

End Class
