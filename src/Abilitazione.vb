' Shows a code, takes an activation code typed against it, and reports through DialogResult
' whether activation succeeded. The caller sets Codice before the form loads. Load copies it into
' lblCodice, which both the activation path and the print path pass to the AttivaPGM.cAbilita
' instance. Activating sends the typed and shown codes to Abilita, then asks ControlloAbilitazione
' for the result, OK or Cancel. Closing drops the cAbilita reference, so every use of it comes
' before Close.
Option Strict On
Public Class Abilitazione

    'Variabili Private
    Private Abilitare As New AttivaPGM.cAbilita
    Private abilitato As Boolean = False
    ''' <summary>
    ''' Holds the code given through Codice; it reaches the screen only when Load runs, so it must
    ''' be set before the form is shown.
    ''' </summary>
    Private strCod As String

    Private Sub Stampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStampa.Click
        Me.prtDialogo.ShowDialog()
        Me.Abilitare.NomeApplicazione = Application.ProductName
        Me.Abilitare.Stampa(Me.lblCodice.Text)
        ' The result stays Cancel on the print path; only a successful activation returns OK. It is
        ' set after printing, since it closes the form, and closing releases Abilitare.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdAbilita_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAbilita.Click
        Try
            With Abilitare
                .NomeApplicazione = Application.ProductName
                ' An empty entry keeps the form open with a warning and leaves DialogResult unset.
                If Me.txtCodice.Text.Length = 0 Then
                    MessageBox.Show("Codice di abilitazione assente. Inserire il codice di abilitazione", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                Else
                    .Abilita(Me.txtCodice.Text, Me.lblCodice.Text, True)
                End If
                Me.abilitato = .ControlloAbilitazione()
            End With
            If Me.abilitato Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
            Me.Close()
        Catch ex As Exception
            ' An error from either activation call is shown and the form stays open, so the user
            ' can try again.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub Abilitazione_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Abilitare = Nothing
    End Sub

    Public Property Codice As String
        Get
            Return Me.strCod
        End Get
        Set(value As String)
            Me.strCod = value
        End Set
    End Property

    Private Sub Abilitazione_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Me.lblCodice.Text = Me.Codice
    End Sub
End Class
