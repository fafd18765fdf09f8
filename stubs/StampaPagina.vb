' Prints a text on one page, for the stand-ins that print: System.Drawing.Printing hands the page
' on to the system's printers (CUPS under Mono).
Imports System.Drawing
Imports System.Drawing.Printing

Friend Module StampaPagina
    ' An empty printer name prints on the default printer.
    Friend Sub Stampa(ByVal testo As String, ByVal stampante As String)
        Using documento As New PrintDocument(), carattere As New Font(FontFamily.GenericMonospace, 10)
            If Not String.IsNullOrEmpty(stampante) Then documento.PrinterSettings.PrinterName = stampante
            AddHandler documento.PrintPage, Sub(sender, e) e.Graphics.DrawString(testo, carattere, Brushes.Black, e.MarginBounds)
            documento.Print()
        End Using
    End Sub
End Module
