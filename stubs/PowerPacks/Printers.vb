' Stand-in for the Printers collection and ScaleModeConstants of Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6, over the printers System.Drawing.Printing knows.
Imports System.Drawing.Printing

Public Enum ScaleModeConstants As Short
    vbTwips = 1
    vbCentimeters = 7
End Enum

Public Class PrinterCollection
    Inherits Collections.ObjectModel.ReadOnlyCollection(Of Printer)

    Friend Sub New(ByVal lista As IList(Of Printer))
        MyBase.New(lista)
    End Sub
End Class

Public Module ImpresorasVB6

    ''' <summary>One Printer for each printer installed on this machine, by its system name.</summary>
    Public ReadOnly Property Printers As PrinterCollection
        Get
            Dim lista As New List(Of Printer)
            For Each nombre As String In PrinterSettings.InstalledPrinters
                lista.Add(New Printer(nombre))
            Next
            Return New PrinterCollection(lista)
        End Get
    End Property

End Module
