''' <summary>
''' Shows label records from the Etichette table in a grid so the user can pick one, and returns the
''' picked row to the caller. The caller must set Connessione before the form loads. On load every
''' label is listed. Pressing Enter in the lot or SSCC box reloads the grid with a LIKE match on
''' that field. Clicking a cell copies the current row into Risultati, keyed by column name. OK
''' keeps that copy and Cancel empties it, so the caller reads Risultati after the dialog closes.
''' </summary>
Public Class frmRicerche
    Dim db As cOdbcDB
    Dim aLista As ArrayList
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        ' Emptying the table here means a cancelled dialog leaves the caller with no row, even if
        ' one was clicked before.
        Risultati.Clear()
        Me.Close()
    End Sub
    Private _Risultati As New Hashtable()
    ''' <summary>
    ''' Restituisce la collection impostata
    ''' </summary>
    Public Property Risultati() As Hashtable
        Get
            Return _Risultati
        End Get
        Set(ByVal value As Hashtable)
            _Risultati = value
        End Set
    End Property
    Private _Connessione As String
    Public Property Connessione() As String
        Get
            Return _Connessione
        End Get
        Set(ByVal value As String)
            _Connessione = value
        End Set
    End Property

    Private Sub frmRicerche_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Ricavadati("Select Id,SSCC,EAN,DescrArt1,Cliente,Cliente1,SeqPall,Quantita,Lotto,DataScad,UpcEan from Etichette")
    End Sub

    Private Sub BarraMenu_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BarraMenu.MouseDown
        ' Pressing the mouse on the menu bar clears both search boxes, so a search started from
        ' the menu begins empty.
        txtRicLotto.Text = ""
        txtRicSSCC.Text = ""
    End Sub

    Private Sub mnuRicercaLotto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRicercaLotto.Click, mnuRicercaSSCC.Click
        ' Both menu items share this handler, and the sender decides which box gets the focus.
        If sender.Equals(Me.mnuRicercaLotto) Then
            txtRicLotto.Focus()
        Else
            txtRicSSCC.Focus()
        End If
    End Sub

    Private Sub txtRicLotto_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRicLotto.KeyDown, txtRicSSCC.KeyDown, txtRicLotto.KeyUp, txtRicSSCC.KeyUp
        ' Under Mono, Enter raises KeyDown when the menu item gave the box its focus and KeyUp alone
        ' when a click did; the box is emptied after filtering, so a second call stops below.
        If e.KeyCode = Keys.Enter Then
            If sender.text = "" Then Exit Sub
            ' Single quotes are doubled so the typed text stays inside the SQL string literal; for
            ' example, O'K becomes O''K.
            Dim strFiltro = Replace(sender.text, "'", "''")
            If sender.Equals(Me.txtRicLotto) Then
                Ricavadati("Select Id,SSCC,EAN,DescrArt1,Cliente,Cliente1,SeqPall,Quantita,Lotto,DataScad,UpcEan from Etichette where Lotto Like('%" & strFiltro & "%');")
            Else
                Ricavadati("Select Id,SSCC,EAN,DescrArt1,Cliente,Cliente1,SeqPall,Quantita,Lotto,DataScad,UpcEan from Etichette where SSCC Like('%" & strFiltro & "%');")
            End If
            If Me.EtichetteDataGridView.RowCount = 0 Then
                ' The box is cleared before the message box opens, so a call that arrives while
                ' the message is shown finds it empty.
                sender.text = ""

                MessageBox.Show("Nessuna occorrenza trovata.", "Ricerca etichetta.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            sender.text = ""
        End If
    End Sub
    Private Sub etichettaDataGridView_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles EtichetteDataGridView.CellClick
        ' The table is emptied first, so it only ever holds the row clicked last.
        Risultati.Clear()
        For Each item As DataGridViewCell In Me.EtichetteDataGridView.CurrentRow.Cells
            Risultati.Add(Me.EtichetteDataGridView.Columns(item.ColumnIndex).Name, item.Value)
        Next
    End Sub
    ''' <summary>
    ''' Ricava dalla tabella del magazzino, l'elenco dati richiesto, che carica in column
    ''' </summary>
    ''' <param name="strSql">Stringa SQL per interrogazione al DB</param>
    Private Sub Ricavadati(ByVal strSql As String)
        ' This one-element array first carries the SQL, then is reused for the values of each row.
        Dim stringa As String() = New String(0) {strSql}
        Dim i As Integer
        ' Old rows are removed so each query replaces the grid's contents rather than adding to
        ' them.
        EtichetteDataGridView.Rows.Clear()
        db = New cOdbcDB
        With db
            .Connessione_DB = Connessione
            .stringaSQL = stringa(0)
            'carica interrogazione eseguita nella collection aLista
            aLista = .ElencoDati
        End With
        db = Nothing
        ' Each item in aLista is cast to a string array and added as one grid row. The values fill
        ' the columns in the order of the SELECT list.
        For i = 0 To aLista.Count - 1
            stringa = aLista(i)
            EtichetteDataGridView.Rows.Add(stringa)
        Next
    End Sub
End Class
