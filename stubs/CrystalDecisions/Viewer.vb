' Stand-in for the Crystal Reports runtime, namespace CrystalDecisions.Windows.Forms: the report viewer control. It
' shows the report's lines (title, parameter values, rows of each table) as plain text.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.Windows.Forms

    Public Enum ToolPanelViewType
        None = 0
    End Enum

    Public Class CrystalReportViewer
        Inherits System.Windows.Forms.UserControl

        Private ReadOnly _text As New System.Windows.Forms.TextBox()
        Private _reportSource As Object

        Public Sub New()
            _text.Multiline = True
            _text.ReadOnly = True
            _text.WordWrap = False
            _text.ScrollBars = System.Windows.Forms.ScrollBars.Both
            _text.Font = New Font(FontFamily.GenericMonospace, 9)
            _text.Dock = System.Windows.Forms.DockStyle.Fill
            Controls.Add(_text)
        End Sub

        ''' <summary>The report shown: a ReportDocument, or a cached report component that creates one.</summary>
        Public Property ReportSource As Object
            Get
                Return _reportSource
            End Get
            Set(value As Object)
                _reportSource = value
                Dim doc As ReportDocument = TryCast(value, ReportDocument)
                If doc Is Nothing AndAlso TypeOf value Is ICachedReport Then doc = DirectCast(value, ICachedReport).CreateReport()
                _text.Lines = If(doc Is Nothing, New String() {}, Render.Lines(doc).ToArray())
            End Set
        End Property

        Public Property ActiveViewIndex As Integer
        Public Property EnableDrillDown As Boolean = True
        Public Property ShowGroupTreeButton As Boolean = True
        Public Property ShowParameterPanelButton As Boolean = True
        Public Property ShowRefreshButton As Boolean = True
        Public Property ToolPanelView As ToolPanelViewType
    End Class

End Namespace
