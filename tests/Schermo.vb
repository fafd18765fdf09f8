Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Answers the windows that the program opens while a test acts, as a user would: a timer on the
''' test's thread gives each dialog the reply queued for its type, and closes each message box
''' with OK after noting its text.
''' </summary>
Friend Class Risposte
    Implements IDisposable
    Private ReadOnly tmr As New Timer() With {.Interval = 100}
    Private ReadOnly attese As New List(Of KeyValuePair(Of String, Action(Of Form)))
    Private ReadOnly viste As New HashSet(Of Form)
    Public ReadOnly Messaggi As New List(Of String)

    Sub New()
        AddHandler tmr.Tick, AddressOf Rispondi
        tmr.Start()
    End Sub

    Public Function Quando(Of T As Form)(ByVal azione As Action(Of T)) As Risposte
        Return Quando(GetType(T).Name, Sub(f) azione(CType(f, T)))
    End Function

    ''' <summary>By type name, also for the library's own dialogs, whose types are not public.</summary>
    Public Function Quando(ByVal tipo As String, ByVal azione As Action(Of Form)) As Risposte
        attese.Add(New KeyValuePair(Of String, Action(Of Form))(tipo, azione))
        Return Me
    End Function

    Private Sub Rispondi(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Visible OrElse viste.Contains(f) Then Continue For
            If f.GetType().Name = "MessageBoxForm" Then
                viste.Add(f)
                Messaggi.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                f.Close()
                Return
            End If
            Dim i As Integer = attese.FindIndex(Function(a) a.Key = f.GetType().Name)
            If i >= 0 Then
                viste.Add(f)
                Dim azione As Action(Of Form) = attese(i).Value
                attese.RemoveAt(i)
                ' Posted, so that the timer goes on answering while the reply opens a dialog.
                f.BeginInvoke(azione, f)
                Return
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        tmr.Dispose()
    End Sub
End Class

Friend Module Schermo
    Friend ReadOnly Database As String = Path.Combine(Path.GetDirectoryName(GetType(frmPrincipale).Assembly.Location), "Logistica.mdb")

    ''' <summary>
    ''' Runs a test on a thread of its own: the program ends with Application.Exit, whose quit
    ''' message would end the next dialog opened on the same thread.
    ''' </summary>
    Friend Sub Esegui(ByVal test As Action)
        Dim errore As Exception = Nothing
        Dim t As New Threading.Thread(Sub()
                                          Try
                                              test()
                                          Catch ex As Exception
                                              errore = ex
                                          End Try
                                      End Sub)
        t.SetApartmentState(Threading.ApartmentState.STA)
        t.Start()
        t.Join()
        If errore IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(errore).Throw()
    End Sub

    ''' <summary>Starts the main window through the trial window's "Continua prova".</summary>
    Friend Function Avvia() As frmPrincipale
        Dim frm As New frmPrincipale()
        Using r As New Risposte()
            r.Quando(Of frmPeriodoProva)(Sub(f) f.cmdProva.PerformClick())
            frm.Show()
        End Using
        Return frm
    End Function

    ''' <summary>Starts on an empty database and saves the general data of the example company 8012345.</summary>
    Friend Function AvviaConDati() As frmPrincipale
        File.Delete(Database)
        Dim frm As frmPrincipale = Avvia()
        frm.txtCodAz.Text = "8012345"
        frm.txtSeqPall.Text = "000000041"
        frm.txtStampante.Text = "PDF"
        frm.cmdSalvaGenerali.PerformClick()
        Return frm
    End Function

    ''' <summary>The example article; leaving the expiry field builds "Codifica".</summary>
    Friend Sub Articolo(ByVal frm As frmPrincipale, ByVal scadenza As String)
        frm.txtEAN.Text = "8012345678901"
        frm.txtDescrArt.Text = "Biscotti"
        frm.txtQuantità.Text = "24"
        frm.txtLotto.Text = "L001"
        Evento(frm.txtDataScad, "OnGotFocus", EventArgs.Empty)
        frm.txtDataScad.Text = scadenza
        Evento(frm.txtDataScad, "OnLostFocus", EventArgs.Empty)
    End Sub

    ''' <summary>The program's own database class, on the database beside the program.</summary>
    Friend Function Db() As cOdbcDB
        Return New cOdbcDB() With {.Connessione_DB = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Database & ";"}
    End Function

    Friend Function Righe(ByVal sql As String) As List(Of String())
        Dim lettore As cOdbcDB = Db()
        lettore.stringaSQL = sql
        Return lettore.ElencoDati().Cast(Of String())().ToList()
    End Function

    ''' <summary>Raises a control's event as Windows Forms does, e.g. "OnLostFocus".</summary>
    Friend Sub Evento(ByVal oggetto As Object, ByVal metodo As String, ByVal e As EventArgs)
        oggetto.GetType().GetMethod(metodo, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(oggetto, {e})
    End Sub

    ''' <summary>
    ''' The trial file is the program's own: a test that sets it puts back the one it found.
    ''' </summary>
    Friend Sub ConFileProva(ByVal contenuto() As String, ByVal azione As Action)
        Dim percorso As String = Environment.GetFolderPath(Environment.SpecialFolder.System) & "\EtLogistica.prova"
        Dim salvato() As Byte = If(File.Exists(percorso), File.ReadAllBytes(percorso), Nothing)
        Try
            If contenuto Is Nothing Then File.Delete(percorso) Else File.WriteAllLines(percorso, contenuto)
            azione()
        Finally
            If salvato Is Nothing Then File.Delete(percorso) Else File.WriteAllBytes(percorso, salvato)
        End Try
    End Sub

    ''' <summary>Waits for the given number of new PDFs from the cups-pdf printer; returns their text.</summary>
    Friend Function Stampe(ByVal prima As String(), ByVal quante As Integer) As List(Of String)
        Dim nuove As New List(Of String)
        For i As Integer = 1 To 300
            nuove = Directory.GetFiles(CartellaPdf()).Except(prima).ToList()
            If nuove.Count >= quante Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Threading.Thread.Sleep(500)
        Return nuove.OrderBy(Function(f) File.GetLastWriteTime(f)).Select(Function(f) TestoPdf(f)).ToList()
    End Function

    Friend Function CartellaPdf() As String
        Return Directory.CreateDirectory(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")).FullName
    End Function

    Private Function TestoPdf(ByVal pdf As String) As String
        Dim avvio As New ProcessStartInfo("pdftotext", "-layout """ & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using p As Process = Process.Start(avvio)
            Return p.StandardOutput.ReadToEnd()
        End Using
    End Function
End Module
