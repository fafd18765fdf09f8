' Stand-in for the Reportman report engine (a renderer), which no registry serves. A report file
' is plain text: each [NAME] in it declares the parameter NAME and stands where its value goes.
' MetaFile is that text with the values in place; Print puts it on a page and prints it.
Imports System.Collections.Generic
Imports System.IO
Imports System.Text.RegularExpressions

Namespace Reportman.Drawing
    Public Enum PreviewWindowStyleType
        Normal = 0
        Maximized = 1
    End Enum
End Namespace

Namespace Reportman.Reporting
    Public Class Param
        Public Property Value As Object
    End Class

    Public Class Report
        Implements IDisposable
        Private Shared ReadOnly Segnaposto As New Regex("\[(\w+)\]")
        Private testo As String = ""
        Private ReadOnly parametri As New Dictionary(Of String, Param)()

        Public Property PreviewWindow As Reportman.Drawing.PreviewWindowStyleType

        Public Sub LoadFromFile(ByVal percorso As String)
            testo = File.ReadAllText(percorso)
            parametri.Clear()
            For Each m As Match In Segnaposto.Matches(testo)
                parametri(m.Groups(1).Value) = New Param()
            Next
        End Sub

        ' A name the report doesn't declare throws KeyNotFoundException.
        Public ReadOnly Property Params(ByVal nome As String) As Param
            Get
                Return parametri(nome)
            End Get
        End Property

        Public ReadOnly Property MetaFile As String
            Get
                Return Segnaposto.Replace(testo, Function(m) Convert.ToString(parametri(m.Groups(1).Value).Value))
            End Get
        End Property

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class
End Namespace

Namespace Reportman.Drawing.Forms
    ' Prints straight on ForcePrinterName; it has no preview or print dialog to show.
    Public Class PrintOutWinForms
        Implements IDisposable
        Public Property ForcePrinterName As String
        Public Property Preview As Boolean
        Public Property SystemPreview As Boolean
        Public Property ShowPrintDialog As Boolean

        Public Sub Print(ByVal metafile As String)
            StampaPagina.Stampa(metafile, ForcePrinterName)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class
End Namespace
