' Stand-in for AttivaPGM, the maker's licence and trial library, which can't be had here.
' The trial is real: CreaFile records today's date and the trial's length in the system folder,
' VerificaPeriodoProva counts the days left from today. The program is never activated: Abilita
' refuses every code and ControlloAbilitazione stays False.
Imports System.Globalization
Imports System.IO

Namespace AttivaPGM
    Public Class cAbilita
        Public Property NomeApplicazione As String
        Public Property DurataGiorni As Integer
        Public Property CodiceAbilitazione As String

        Public ReadOnly Property NomeFile As String
            Get
                Return NomeApplicazione & ".prova"
            End Get
        End Property

        ' Where Inizio looks for the trial file.
        Private ReadOnly Property Percorso As String
            Get
                Return Environment.GetFolderPath(Environment.SpecialFolder.System) & "\" & NomeFile
            End Get
        End Property

        Public Sub CreaFile()
            File.WriteAllLines(Percorso, {Date.Today.ToString("yyyy-MM-dd"), DurataGiorni.ToString()})
        End Sub

        ' Item 1: the expiry date; item 2: the days left, negative once the trial is over.
        Public Function VerificaPeriodoProva() As Collection
            Dim righe() As String = File.ReadAllLines(Percorso)
            DurataGiorni = Integer.Parse(righe(1))
            Dim scadenza As Date = Date.ParseExact(righe(0), "yyyy-MM-dd", CultureInfo.InvariantCulture).AddDays(DurataGiorni)
            Dim valori As New Collection()
            valori.Add(scadenza)
            valori.Add((scadenza - Date.Today).Days)
            Return valori
        End Function

        ' 0: not activated, the trial applies. Makes the request code of this machine and program.
        Public Function Controlla() As Integer
            Using sha As Security.Cryptography.SHA1 = Security.Cryptography.SHA1.Create()
                Dim hash() As Byte = sha.ComputeHash(Text.Encoding.UTF8.GetBytes(Environment.MachineName & "|" & NomeApplicazione))
                CodiceAbilitazione = BitConverter.ToString(hash, 0, 8)
            End Using
            Return 0
        End Function

        Public Sub Stampa(ByVal codice As String)
            StampaPagina.Stampa(NomeApplicazione & vbCrLf & "Codice di richiesta: " & codice, "")
        End Sub

        Public Function Abilita(ByVal codice As String, ByVal richiesta As String, ByVal salva As Boolean) As Boolean
            Return False
        End Function

        Public Function ControlloAbilitazione() As Boolean
            Return False
        End Function
    End Class
End Namespace
