''' <summary>
''' Dialog that lists the installed printers by name; after an OK result the caller reads the chosen
''' one through NomeStampante.
''' </summary>
Public Class frmStampanti

    Private Sub frmStampanti_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lstStampanti.Items.Clear()
        ' InstalledPrinters yields the printer names as strings, so each list item is the name
        ' itself.
        For Each strStampante As String In Printing.PrinterSettings.InstalledPrinters
            lstStampanti.Items.Add(strStampante)
        Next
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' The printer chosen in the list, or Nothing when none is chosen.
    ''' </summary>
    Public ReadOnly Property NomeStampante() As String
        Get
            ' OK closes with an OK result even when nothing is selected, so a caller can get
            ' Nothing here.
            Return CStr(lstStampanti.SelectedItem)
        End Get
    End Property
End Class
