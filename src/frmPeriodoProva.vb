''' <summary>
''' Shows a trial-period dialog that reports the remaining days and lets the user continue the
''' trial, activate, or quit. The caller must set PeriodoProva before the form loads, because Load
''' reads elements 1 and 2 of it. After the form closes, the caller reads Continuaprova to learn
''' which of the three buttons was chosen.
''' </summary>
Public Class frmPeriodoProva

    Private Valori 'VAriabile che conterrà i valori contenuti in memoria utili e necessari alla gestione del periodo prova
    Private intContinuaProva As Integer 'Variabile che dirà al menu se proseguire o chiudere il programma
    ''' <summary>
    ''' Codes handed back to the caller through Continuaprova: continue the trial, activate the
    ''' program, or exit.
    ''' </summary>
    Const CONTINUA As Integer = 1
    Const ABILITAPGM As Integer = 2
    Const ESCIDAPGM As Integer = 3

    Private Sub Attiva_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAttiva.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Continuaprova = ABILITAPGM
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Continuaprova = ESCIDAPGM
        Me.Close()

    End Sub

    Private Sub cmdProva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProva.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Continuaprova = CONTINUA
        Me.Close()

    End Sub

    Private Sub frmPeriodoProva_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' A negative day count means the trial has expired, so only activation or exit stay
        ' available.
        If CInt(Me.Valori(2)) < 0 Then
            Me.cmdProva.Enabled = False
            Me.lblScritta.Text = "Periodo di prova scaduto. Attivare il programma per continuare ad utilizzarlo."
        Else
            Me.lblGiorniRimanenti.Text = "Giorni rimanenti " & Me.Valori(2) & " - Data Scadenza " & Me.Valori(1)
            ' The bar spans a 30-day trial, so 12 remaining days fills it 12/30.
            Me.pBarScad.Maximum = 30
            Me.pBarScad.Value = Me.Valori(2)
            Me.lblScritta.Text = "Per richiedere il codice di attivazione del programma cliccare sul tasto 'Attivazione'." & vbCrLf & _
                                 "Per continuare con il periodo di valutazione del programma cliccare sul pulsante 'Continua prova'."
        End If

    End Sub

    ''' <summary>
    ''' Element 1 holds the expiry date shown to the user, and element 2 holds the remaining days.
    ''' </summary>
    Public WriteOnly Property PeriodoProva()
        Set(ByVal value)
            Me.Valori = value
        End Set
    End Property

    Public Property Continuaprova() As Integer
        Get
            Return intContinuaProva
        End Get
        Set(ByVal value As Integer)
            intContinuaProva = value
        End Set
    End Property


End Class
