' Prints pallet labels: article data typed on the form becomes a barcode string and its
' human-readable text, and each new label gets an 18-digit SSCC built from a prefix, the company
' code and a pallet sequence counter. Labels are sent through a Reportman report file straight to
' a named printer. Settings live in the Impostazioni table of an Access database; Pulisci loads
' them, and each print rewrites them and inserts one row per label into Etichette. After a search,
' blnModifica puts the form in edit mode, where printing reuses the stored SSCC and updates that
' row instead. The form opens only after the AttivaPGM licence check in Inizio succeeds, and
' handlers share state through form fields such as aLista, strSeqPall and strSSCC.
Imports System.Runtime.InteropServices.Marshal
Imports pg = System.Drawing.Printing
Imports System.Drawing.Printing

Public Class frmPrincipale
    ''' <summary>
    ''' Bracketed human-readable form of the barcode, printed as BARDESCR1; set wherever
    ''' GeneraCodifica runs.
    ''' </summary>
    Dim strDescrizioneCodifica As String = String.Empty
    ''' <summary>
    ''' A new instance is created for each database operation and released right after it.
    ''' </summary>
    Dim db As cOdbcDB
    ''' <summary>
    ''' Built once from Modulo.strPath when the form is created, and also handed to the search form.
    ''' </summary>
    Dim strConnDb As String = "Provider=Microsoft.Jet.OLEDB.4.0;" + "Data Source=" & Modulo.strPath & "\Logistica.mdb;"
    ''' <summary>
    ''' Rows of the last Impostazioni query, shared between RicavaGenerali or SalvaDatiGenerali,
    ''' which fill it, and Pulisci, which reads and empties it.
    ''' </summary>
    Dim aLista As ArrayList
    ''' <summary>
    ''' True after a record is loaded from the search dialog; print and save then update the record
    ''' instead of creating a new label.
    ''' </summary>
    Dim blnModifica As Boolean = False
    Dim strId As String = String.Empty 'Id definito nei processi di ricerca per la gestione dei dati.
    ''' <summary>
    ''' Holds "00" plus 17 digits plus the check digit when generated here, but only the 18 digits
    ''' without "00" when loaded from Etichette, since the insert stores Substring(2).
    ''' </summary>
    Dim strSSCC As String = String.Empty
    ''' <summary>
    ''' In-memory pallet counter; its width is the one set in the Validating handler and is kept
    ''' when incremented.
    ''' </summary>
    Dim strSeqPall As String = String.Empty
    Dim Abilitare As New AttivaPGM.cAbilita()
    ''' <summary>
    ''' Late-bound result of VerificaPeriodoProva, set in Inizio and shown again by ControlloAccesso
    ''' in its trial case.
    ''' </summary>
    Dim Risultato
    ''' <summary>
    ''' The handler is late-bound, so sender must expose Mask and Text.
    ''' </summary>
    Private Sub txtDataScad_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDataScad.GotFocus
        sender.Mask = "##/##/####"
    End Sub

    Private Sub txtDataScad_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDataScad.LostFocus
        'Controllo sulla validità della data, include il controllo sul mese 
        'e giorno (30 o 31) e le bisestili.
        Dim estemp() As String
        ' An invalid or partial date is wiped, and the mask is dropped, so the field reads as
        ' empty instead of keeping a half-typed value.
        If IsDate(sender.text) = False Then
            sender.Mask = ""
            sender.Text = ""
        End If
        'Controllo che vengano inseriti tutti i dati. se ok genera valore EAN-MASK
        If ControlloDati() = True Then
            ' ControlloDati shows its message box for the first missing field, so leaving the date
            ' box while other fields are empty pops an error; the barcode is only regenerated when
            ' every field passes.
            estemp = GeneraCodifica()
            txtCodifica.Text = estemp(0)
            strDescrizioneCodifica = estemp(1)
        End If
    End Sub
    ''' <summary>
    ''' Advances the counter and builds the SSCC. Example: prefix "0", company "8012345" and counter
    ''' "000000001" give body "08012345000000002"; its weighted sum is 41, so the check digit is 9
    ''' and strSSCC is "00080123450000000029".
    ''' </summary>
    Private Sub GeneraSSCC()
        Dim intPrefix As Integer = txtCodAz.TextLength
        Dim intPartNumerale As Integer = strSeqPall.Length
        ' Must run before the concatenation so that the new SSCC uses the incremented sequence,
        ' not the last printed one.
        AggiornaSSCC()
        strSSCC = txtPrefisso.Text & _
        txtCodAz.Text.PadLeft(intPrefix, "0"c) & _
        strSeqPall.PadLeft(intPartNumerale, "0"c)
        ' The check digit is computed on the 17-digit body only, before "00" is prepended.
        strSSCC = "00" & strSSCC & CalcolaChkDigit(strSSCC)
    End Sub
    ''' <summary>
    ''' Weights digits from the left: 3 at even indexes, 1 at odd ones. Example: "123" gives 1*3 +
    ''' 2*1 + 3*3 = 14; 14 Mod 10 = 4, so the result is "6". A sum ending in 0 returns "0" rather
    ''' than "10".
    ''' </summary>
    Private Function CalcolaChkDigit(ByVal strVal As String) As String
        CalcolaChkDigit = String.Empty
        Dim estemp() As String
        Dim intSomma As Integer
        estemp = Splitta(strVal)
        intSomma = 0
        'Moltiplica la prima cifra per 3 e la sommatoria per uno
        For intCont As Integer = 0 To estemp.Count - 1
            If intCont Mod 2 = 0 Then
                ' CInt on a single character throws if the string contains anything other than
                ' digits.
                intSomma = intSomma + (CInt(estemp(intCont)) * 3)
            Else
                intSomma = intSomma + (CInt(estemp(intCont)) * 1)
            End If
        Next
        If intSomma Mod 10 = 0 Then
            CalcolaChkDigit = "0"
        Else
            CalcolaChkDigit = (10 - (intSomma Mod 10)).ToString
        End If
    End Function
    ''' <summary>
    ''' Returns one single-character string per character, in order; an empty input gives an empty
    ''' array.
    ''' </summary>
    Private Function Splitta(ByVal stringa As String) As String()
        Dim aRisultato() As String = New String(0 To stringa.Length - 1) {}
        For intcont As Integer = 0 To stringa.Length - 1
            aRisultato(intcont) = stringa.Substring(intcont, 1)
        Next
        Splitta = aRisultato
    End Function
    ''' <summary>
    ''' Element 0 is the raw barcode data and element 1 the same text with each two-digit prefix in
    ''' brackets, for the label. The kept order is 02, prefix+EAN, 37, quantity, 15, expiry date as
    ''' yyMMdd, 10, lot. CDate throws unless txtDataScad holds a valid date, so callers check it
    ''' first.
    ''' </summary>
    Private Function GeneraCodifica() As String()
        Dim aRisultato() As String = New String(0 To 1) {}
        aRisultato(0) = "02" & txtPrefisso.Text & txtEAN.Text & "15" & _
        CDate(txtDataScad.Text).ToString("yyMMdd") & _
        "10" & txtLotto.Text & "37" & txtQuantità.Text
        aRisultato(1) = "(02)" & txtPrefisso.Text & txtEAN.Text & "(15)" & _
        CDate(txtDataScad.Text).ToString("yyMMdd") & _
        "(10)" & txtLotto.Text & "(37)" & txtQuantità.Text
        aRisultato(0) = "02" & txtPrefisso.Text & txtEAN.Text & _
        "37" & txtQuantità.Text & "15" & _
        CDate(txtDataScad.Text).ToString("yyMMdd") & _
        "10" & txtLotto.Text
        aRisultato(1) = "(02)" & txtPrefisso.Text & txtEAN.Text & _
        "(37)" & txtQuantità.Text & "(15)" & _
        CDate(txtDataScad.Text).ToString("yyMMdd") & _
        "(10)" & txtLotto.Text
        GeneraCodifica = aRisultato
    End Function
    ''' <summary>
    ''' Resets the form for a new label: it empties every text box in the two frames, reloads the
    ''' settings from Impostazioni into their fields and leaves edit mode.
    ''' </summary>
    Private Sub Pulisci()
        For Each J As Control In Me.fraEanUpc.Controls
            If TypeOf J Is TextBox Then
                J.Text = ""
            End If
        Next
        For Each SSCC As Control In Me.fraSSCC.Controls
            If TypeOf SSCC Is TextBox Then
                SSCC.Text = ""
            End If
        Next
        ' The mask is cleared before the text, as in txtDataScad_LostFocus, so that no literals stay.
        txtDataScad.Mask = ""
        txtDataScad.Text = ""
        ' Fills aLista; the columns are read by position, so the order of Impostazioni columns
        ' from Select * must match the indexes below.
        RicavaGenerali()
        ' With an empty table the settings fields stay blank; only the first row is ever used.
        If aLista.Count > 0 Then
            'Legge la tabella dati di default se esiste un record li rilegge
            txtIntestazione.Text = aLista(0)(0)
            txtSeqPall.Text = aLista(0)(1)
            strSeqPall = txtSeqPall.Text
            txtCodAz.Text = aLista(0)(2)
            txtExcel.Text = aLista(0)(3)
            txtStampante.Text = aLista(0)(4)
            txtPrefisso.Text = aLista(0)(5)
            aLista.Clear()
        End If
        ' The search path disables this control and sets it to 1, so it is re-enabled here.
        upNumEtichette.Enabled = True
        upNumEtichette.Value = 1
        txtCliente.Text = ""
        txtCliente1.Text = ""
        blnModifica = False
    End Sub

    Private Sub cmdUscita_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUscita.Click
        Application.Exit()
    End Sub

    Private Sub cmdPulisci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPulisci.Click
        Pulisci()
    End Sub
    ''' <summary>
    ''' Prints upNumEtichette.Value copies. Each copy builds a new report and sends it directly to
    ''' the printer named in txtStampante, with no preview or dialog. Each copy is then saved, so in
    ''' new mode every copy gets its own SSCC, sequence and Etichette row.
    ''' </summary>
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        Dim report As Reportman.Reporting.Report
        Dim printout As Reportman.Drawing.Forms.PrintOutWinForms
        'Controllo dati
        If ControlloDati(True) = False Then
            Exit Sub
        End If
        ' Value is a Decimal, so one is subtracted before converting to get an inclusive upper
        ' bound.
        For intCont As Integer = 0 To Convert.ToInt32(upNumEtichette.Value - 1)
            report = New Reportman.Reporting.Report()
            ' The report layout is reloaded for each copy; the parameter names below must exist in
            ' that file.
            report.LoadFromFile(Modulo.strPath & "\logistica.rep")
            report.PreviewWindow = Reportman.Drawing.PreviewWindowStyleType.Maximized
            printout = New Reportman.Drawing.Forms.PrintOutWinForms()
            If txtIntestazione.Text.Length > 0 Then
                report.Params("TITOLO").Value = txtIntestazione.Text
            End If
            report.Params("EAN").Value = txtEAN.Text
            report.Params("DESCRART1").Value = txtDescrArt.Text
            ' Only new labels advance the counter; edit mode keeps the SSCC loaded from the
            ' record.
            If Not blnModifica Then
                'Aggiorno il contatore interno dei seriali progressivi.
                GeneraSSCC()
            End If
            ' A stored SSCC has 18 digits, so padding to 20 restores the leading "00".
            If blnModifica Then
                report.Params("SSCC").Value = strSSCC.PadLeft(20, "0")
            Else
                report.Params("SSCC").Value = strSSCC
            End If
            report.Params("QUANTITA").Value = txtQuantità.Text
            ' A reprinted label shows its stored sequence, not the current counter.
            If blnModifica Then
                report.Params("SEQPALL").Value = txtPallet.Text
            Else
                report.Params("SEQPALL").Value = strSeqPall
            End If
            report.Params("DATASCAD").Value = txtDataScad.Text
            report.Params("LOTTO").Value = txtLotto.Text
            If txtCliente.Text.Length > 0 Then
                report.Params("CLIENTE").Value = txtCliente.Text & Chr(13) & Chr(10) & _
                txtCliente1.Text
            End If
            report.Params("CODICEART").Value = txtLotto.Text
            report.Params("BARDESCR1").Value = strDescrizioneCodifica
            ' The human-readable SSCC never shows the leading "00" twice: stored values lack it,
            ' and generated ones have it removed.
            If blnModifica Then
                report.Params("BARDESCR2").Value = "(00)" & strSSCC
            Else
                report.Params("BARDESCR2").Value = "(00)" & strSSCC.Substring(2)
            End If
            report.Params("EANUCC").Value = txtCodifica.Text

            printout.ForcePrinterName = txtStampante.Text
            printout.Preview = False
            printout.SystemPreview = False
            printout.ShowPrintDialog = False
            printout.Print(report.MetaFile)

            report.Dispose()
            printout.Dispose()
            report = Nothing
            printout = Nothing
            ' Runs per copy, after printing, so the database reflects each label that was actually
            ' sent.
            SalvaDati()
        Next
        ' The form is reset even after an edit print, which also leaves edit mode.
        Pulisci()
    End Sub
    Private Sub cmdGenCodifica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGenCodifica.Click
    End Sub
    Private Sub cmdSalvaGenerali_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalvaGenerali.Click
        SalvaDatiGenerali()
        ' Makes the next label continue from the sequence the operator just saved.
        strSeqPall = txtSeqPall.Text
    End Sub
    ''' <summary>
    ''' Writes the form's settings fields into Impostazioni. The table is read first to decide
    ''' between inserting the first row and updating. The update has no WHERE clause, so it rewrites
    ''' every row.
    ''' </summary>
    Private Sub SalvaDatiGenerali()
        Dim strScript() As String
        'Controllo se vi è almeno un dato di stampante sulla tabella generali
        'altrimenti inserisce un valore di default.
        strScript = New String(0 To 0) {"Select * from Impostazioni"}
        db = New cOdbcDB
        With db
            .Connessione_DB = strConnDb
            .stringaSQL = strScript(0)
            aLista = .ElencoDati
        End With
        ' Text values are quote-escaped, and Prefisso goes through SistemaNumero because it is
        ' written as an unquoted number.
        If aLista.Count = 0 Then
            'Inserimento dei valori di default.
            strScript = New String(0 To 0) {"Insert into Impostazioni(IntestazioneEt,UltimaSeqPall,CodSoc,PercorsoCSV,Stampante,Prefisso) Values('" & _
            SistemaApici(txtIntestazione.Text) & "','" & _
            SistemaApici(txtSeqPall.Text) & "','" & _
            SistemaApici(txtCodAz.Text) & "','" & _
            SistemaApici(txtExcel.Text) & "','" & _
            SistemaApici(txtStampante.Text) & "'," & _
            SistemaNumero(txtPrefisso.Text) & ");"}
        Else
            strScript = New String(0 To 0) {"Update Impostazioni set IntestazioneEt='" & _
                    SistemaApici(txtIntestazione.Text) & "',UltimaSeqPall='" & _
                    SistemaApici(txtSeqPall.Text) & "',CodSoc='" & _
                    SistemaApici(txtCodAz.Text) & "', PercorsoCSV='" & _
                    SistemaApici(txtExcel.Text) & "', Stampante='" & _
                    SistemaApici(txtStampante.Text) & "', Prefisso=" & _
                    SistemaNumero(txtPrefisso.Text) & ";"}
        End If
        ' SistemaNumero throws on an empty or non-digit prefix before this runs, so nothing is
        ' written in that case.
        db.ExecuteSQLNonQuery(strScript)
        db = Nothing
    End Sub
    ''' <summary>
    ''' Reads all settings rows into aLista for Pulisci; it changes nothing.
    ''' </summary>
    Private Sub RicavaGenerali()
        Dim strScript() As String
        'Controllo se vi è almeno un dato di stampante sulla tabella generali
        'altrimenti inserisce un valore di default.
        strScript = New String(0 To 0) {"Select * from Impostazioni"}
        db = New cOdbcDB
        With db
            .Connessione_DB = strConnDb
            .stringaSQL = strScript(0)
            aLista = .ElencoDati
        End With
        db = Nothing
    End Sub

    Private Sub frmPrincipale_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
        Application.Exit()
    End Sub

    Private Sub frmPrincipale_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The form stays hidden while the access check runs. On failure the application exits;
        ' Close would first validate the empty company code, which cancels it.
        Me.Hide()
        ' AggiornamentoDatabase runs before Pulisci, which is the first to read Impostazioni.
        If Inizio() Then
            AggiornamentoDatabase()
            Pulisci()
        Else
            Application.Exit()
        End If
    End Sub
    ''' <summary>
    ''' Increments the counter and keeps its width. Example: "000000041" becomes "000000042".
    ''' PadLeft never truncates, so "999999999" becomes "1000000000", one digit longer.
    ''' </summary>
    Private Sub AggiornaSSCC()
        Dim intValore As Integer = 0
        Dim intPartNumerale As Integer = strSeqPall.Length
        ' Implicit string-to-Integer conversion; an empty or non-numeric counter throws here.
        intValore = strSeqPall
        intValore += 1
        strSeqPall = CStr(intValore).PadLeft(intPartNumerale, "0")
    End Sub
    ''' <summary>
    ''' Writes the printed label to the database. In edit mode it updates the Etichette row matching
    ''' strId; otherwise it saves the settings and inserts a new row. In both cases it then stores
    ''' strSeqPall as the last sequence.
    ''' </summary>
    Private Sub SalvaDati()
        Dim strScript(0 To 1) As String
        ' Dates are written as a Jet #…# literal in month/day/year order, whatever the display
        ' culture.
        If blnModifica Then
            strScript(0) = _
            "Update Etichette set DescrArt1='" & SistemaApici(txtDescrArt.Text) & "',SSCC='" & SistemaApici(strSSCC) & "',SeqPall= '" & _
                SistemaApici(txtPallet.Text) & "',EAN='" & SistemaApici(txtEAN.Text) & "',Quantita='" & SistemaApici(txtQuantità.Text) & "',Lotto='" & _
                SistemaApici(txtLotto.Text) & "',DataScad=" & CDate(txtDataScad.Text).ToString("#MM/dd/yyyy#") & ",UpcEan='" & SistemaApici(txtCodifica.Text) & _
                "',Cliente='" & SistemaApici(txtCliente.Text) & "',Cliente1='" & SistemaApici(txtCliente1.Text) & "' where id=" & SistemaNumero(strId) & ";"
            strScript(1) = "Update Impostazioni set UltimaSeqPall='" & SistemaApici(strSeqPall) & "';"
            Debug.Print(strScript(0), strScript(1))
        Else
            ' This also writes txtSeqPall, which is not advanced by GeneraSSCC; the second script
            ' below then overwrites UltimaSeqPall with the real counter, so the order matters.
            SalvaDatiGenerali()
            strScript(0) = "Insert into Etichette(DescrArt1,SSCC,SeqPall,EAN,Quantita,Lotto,DataScad,UpcEan,Cliente,Cliente1) Values('" & _
            SistemaApici(txtDescrArt.Text) & "','" & SistemaApici(strSSCC.Substring(2)) & "','" & _
            SistemaApici(strSeqPall) & "','" & SistemaApici(txtEAN.Text) & "','" & SistemaApici(txtQuantità.Text) & "','" & SistemaApici(txtLotto.Text) & "'," & _
            CDate(txtDataScad.Text).ToString("#MM/dd/yyyy#") & ",'" & _
            SistemaApici(txtCodifica.Text) & "','" & SistemaApici(txtCliente.Text) & "','" & SistemaApici(txtCliente1.Text) & "');"
            strScript(1) = "Update Impostazioni set UltimaSeqPall='" & SistemaApici(strSeqPall) & "';"
            Debug.Print(strScript(0), strScript(1))
        End If
        ' Both scripts go to ExecuteSQLNonQuery as one array.
        db = New cOdbcDB
        With db
            .Connessione_DB = strConnDb
            .ExecuteSQLNonQuery(strScript)
        End With
        db = Nothing
    End Sub
    ''' <summary>
    ''' Pulisci runs first so that fields from a previous label cannot mix with the loaded record.
    ''' Cancelling the dialog leaves the form cleared and in new mode.
    ''' </summary>
    Private Sub cmdCerca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCerca.Click
        Pulisci()
        frmRicerche.Connessione = strConnDb
        frmRicerche.ShowDialog()
        If frmRicerche.DialogResult = DialogResult.OK Then
            Dim valori As Hashtable
            blnModifica = True
            ' Edit mode reprints exactly one label.
            upNumEtichette.Enabled = False
            upNumEtichette.Value = 1
            valori = frmRicerche.Risultati
            frmRicerche.Close()
            frmRicerche.Dispose()
            If valori.Count = 0 Then
                Exit Sub
            End If
            ' Clone passes a shallow copy because AssegnaValoriSchermo clears the table it
            ' receives.
            AssegnaValoriSchermo(valori.Clone)
            valori.Clear()
        Else
            blnModifica = False
        End If
    End Sub
    ''' <summary>
    ''' Copies a searched Etichette record into the fields, keeping its id in strId for the update.
    ''' It then rebuilds the barcode from the loaded fields, replacing the stored UPCEAN value.
    ''' </summary>
    Private Sub AssegnaValoriSchermo(ByVal valori As Hashtable)
        Dim estemp(0 To 1) As String
        strId = valori("id")
        txtDescrArt.Text = valori("DescrArt1")
        txtSSCC.Text = valori("SSCC")
        strSSCC = valori("SSCC")
        txtPallet.Text = valori("SeqPall")
        txtEAN.Text = valori("EAN")
        txtQuantità.Text = valori("Quantita")
        txtLotto.Text = valori("Lotto")
        ' A stored date that does not parse is skipped, leaving the cleared field empty.
        If IsDate(valori("DataScad")) Then
            txtDataScad.Text = valori("DataScad")
        End If
        txtCodifica.Text = valori("UPCEAN")
        If IsDBNull(valori("Cliente")) Then
            txtCliente.Text = ""
        Else
            txtCliente.Text = valori("Cliente")
        End If
        If IsDBNull(valori("Cliente1")) Then
            txtCliente1.Text = ""
        Else
            txtCliente1.Text = valori("Cliente1")
        End If
        valori.Clear()
        estemp = GeneraCodifica()
        txtCodifica.Text = estemp(0)
        strDescrizioneCodifica = estemp(1)
    End Sub
    ''' <summary>
    ''' Checks the fields in order and returns False at the first failure after showing its message.
    ''' The barcode check is made only when blnControlloEANUPC is True, as before printing.
    ''' </summary>
    Private Function ControlloDati(Optional ByVal blnControlloEANUPC As Boolean = False) As Boolean
        ControlloDati = True
        ' GTIN must be 13 or 14 characters long; only the length is checked, not the digits.
        If txtEAN.Text.Length < 13 Or txtEAN.Text.Length > 14 Then

            MessageBox.Show("Controllare l'inserimento del codice articolo(GTIN).", "Etichetta Logistica", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        If txtDescrArt.Text.Length = 0 Then
            MessageBox.Show("Controllare l'inserimento della descrizione articolo.", "Etichetta Logistica", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        If Not IsNumeric(txtQuantità.Text) Then
            MessageBox.Show("Controllare la quantità dei pallet.", "Etichetta Logistica", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        If txtLotto.Text.Length = 0 Then
            MessageBox.Show("Controllare l'inserimento del lotto.", "Etichetta Logistica", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        If Not IsDate(txtDataScad.Text) Then
            MessageBox.Show("Controllare l'inserimento della data scadenza.", "Etichetta Logistica", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        If blnControlloEANUPC Then
            If txtCodifica.Text.Length = 0 Then
                MessageBox.Show("Codifica EAN/UPC assente.", "Etichetta Logistica", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
        End If
    End Function

    Private Sub cmdStampante_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStampante.Click
        frmStampanti.ShowDialog()
        If frmStampanti.DialogResult = DialogResult.OK Then
            txtStampante.Text = frmStampanti.NomeStampante
        End If
    End Sub
    ''' <summary>
    ''' Returns True only when the licence check allows use. If the licence file is absent from the
    ''' system folder, it is created with a 30-day trial and the trial dialog offers immediate use
    ''' (1) or entering an activation key (2). If the file exists, ControlloAccesso decides.
    ''' </summary>
    Private Function Inizio() As Boolean
        Inizio = False
        Dim I As Integer
        Dim WinDir As String
        WinDir = Environment.GetFolderPath(Environment.SpecialFolder.System)
        With Abilitare
            .NomeApplicazione = Application.ProductName
            ' Risultato is set here so that ControlloAccesso can show the trial period when
            ' Controlla returns 0.
            If System.IO.File.Exists(WinDir + "\" + .NomeFile) Then
                'confronto data intero sistema dati Abilitazione
                Risultato = .VerificaPeriodoProva()
            End If
            ' CreaFile in the else branch is what makes this check true on the next start.
            If System.IO.File.Exists(WinDir + "\" + .NomeFile) Then
                Inizio = ControlloAccesso()
            Else
                With Abilitare
                    .DurataGiorni = "30"
                    .CreaFile()
                    Risultato = .VerificaPeriodoProva()
                    frmPeriodoProva.PeriodoProva = Risultato
                    frmPeriodoProva.ShowDialog()
                    If frmPeriodoProva.DialogResult = Windows.Forms.DialogResult.OK Then
                        Select Case frmPeriodoProva.Continuaprova
                            Case 1
                                'Accesso Immediato
                                frmSplash.ShowDialog()
                                frmSplash.Dispose()
                                Inizio = True
                            Case 2
                                'richiede Chiave di accesso
                                .NomeApplicazione = Application.ProductName
                                .Controlla()
                                Abilitazione.Codice = .CodiceAbilitazione
                                Abilitazione.ShowDialog()
                                If Abilitazione.DialogResult = Windows.Forms.DialogResult.OK Then
                                    Inizio = True
                                    frmSplash.ShowDialog()
                                    frmSplash.Dispose()
                                End If
                                Abilitazione.Dispose()
                        End Select


                        frmPeriodoProva.Dispose()
                    End If

                End With
            End If
        End With
        ' Abilitare is released, so Inizio and ControlloAccesso can run only once per form
        ' instance.
        Abilitare = Nothing
    End Function

    ''' <summary>
    ''' Maps the result of Controlla: 0 goes through the same trial and key dialogs as a first
    ''' start, 1 and 2 are accepted after the splash, and any other value shows an error and returns
    ''' False.
    ''' </summary>
    Private Function ControlloAccesso() As Boolean
        ControlloAccesso = False
        Dim I As Int16
        With Abilitare
            Select Case .Controlla()
                Case 0 'errore scrittura file configurazione
                    'Accesso in prova DEMO
                    frmPeriodoProva.PeriodoProva = Risultato
                    frmPeriodoProva.ShowDialog()
                    If frmPeriodoProva.DialogResult = Windows.Forms.DialogResult.OK Then
                        Select Case frmPeriodoProva.Continuaprova
                            Case 1
                                'Accesso Immediato
                                ControlloAccesso = True
                                frmSplash.ShowDialog()
                                frmSplash.Dispose()
                            Case 2
                                'richiede Chiave di accesso
                                With Abilitare
                                    .NomeApplicazione = Application.ProductName
                                    .Controlla()
                                    Abilitazione.Codice = .CodiceAbilitazione
                                    Abilitazione.ShowDialog()
                                    If Abilitazione.DialogResult = Windows.Forms.DialogResult.OK Then
                                        ControlloAccesso = True
                                        frmSplash.ShowDialog()
                                        frmSplash.Dispose()
                                    End If
                                    Abilitazione.Dispose()
                                End With
                        End Select
                    End If
                Case 1 ' infinito
                    ControlloAccesso = True
                    frmSplash.ShowDialog()
                    frmSplash.Dispose()
                Case 2 'Aggiornato
                    ControlloAccesso = True
                    frmSplash.ShowDialog()
                    frmSplash.Dispose()

                    'Rileva Errore
                Case Else
                    ' Exit Function returns False here, and Load then ends the application.
                    MessageBox.Show("Errore imprevisto (Abilitazione istruzione Case)", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Function
            End Select
        End With
    End Function
    Private Sub txtCodAz_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSeqPall.LostFocus, txtCodAz.LostFocus, TextBox1.LostFocus

    End Sub
    ''' <summary>
    ''' Doubles each single quote so that the text stays inside a SQL string literal.
    ''' </summary>
    Private Function SistemaApici(ByVal strVal As String) As String
        SistemaApici = strVal.Replace("'", "''")
    End Function
    ''' <summary>
    ''' Accepts only plain digits, with no sign, spaces or separators, and returns them without
    ''' leading zeros. "0012" gives "12"; "" or "12a" throws FormatException, and values beyond Long
    ''' throw OverflowException.
    ''' </summary>
    Private Function SistemaNumero(ByVal strVal As String) As String
        SistemaNumero = Long.Parse(strVal, Globalization.NumberStyles.None, Globalization.CultureInfo.InvariantCulture).ToString(Globalization.CultureInfo.InvariantCulture)
    End Function
    Private Sub Indirizzo_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Indirizzo.LinkClicked
        Indirizzo.LinkVisited = True
        ' Process.Start with a web address hands it to the system's default browser.
        System.Diagnostics.Process.Start("http://www.belviliasrl.it/software.php")
    End Sub

    ''' <summary>
    ''' Setting e.Cancel keeps focus in the field until the value is valid. TextBox1 shares the
    ''' handler but matches neither branch, so it is never checked.
    ''' </summary>
    Private Sub txtCodAz_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSeqPall.Validating, txtCodAz.Validating, TextBox1.Validating
        'controllo del prefisso aziendale e della sequenza pallet, che deve essere di
        'massimo 16 cifre.
        Dim intLen As Integer
        If sender.Equals(txtCodAz) Then
            ' The company code must be 7 to 10 characters long.
            If Not (txtCodAz.Text.Length > 6 And txtCodAz.Text.Length < 11) Then
                MessageBox.Show("Controllare la lunghezza del prefisso aziendale.(lunghezza da 7 a 10 digit).", "Etichetta Logistica", MessageBoxButtons.OK, MessageBoxIcon.Error)
                e.Cancel = True
            End If
        ElseIf sender.Equals(txtSeqPall) Then
            ' The sequence length depends on the company code, so that code is checked first.
            If Not (txtCodAz.Text.Length > 6 And txtCodAz.Text.Length < 11) Then
                MessageBox.Show("Controllare la lunghezza del prefisso aziendale.(lunghezza da 7 a 10 digit).", "Etichetta Logistica", MessageBoxButtons.OK, MessageBoxIcon.Error)
                e.Cancel = True
                Exit Sub
            End If
            ' Company code and sequence together take 16 characters, which with the one-character
            ' prefix and the check digit gives the 18-digit SSCC. Example: a 7-character code
            ' allows 9 sequence digits.
            intLen = 16 - txtCodAz.Text.Length
            If Not (sender.Text.Length > 0 And sender.Text.Length <= intLen) Then
                MessageBox.Show("Controllare la lunghezza della sequenza pallet.(max " & intLen & " digit).", "Etichetta Logistica", MessageBoxButtons.OK, MessageBoxIcon.Error)
                e.Cancel = True
                Exit Sub
            End If
            ' Padding fixes the counter width that AggiornaSSCC keeps. Example: "42" with a
            ' 7-character code becomes "000000042".
            txtSeqPall.Text = txtSeqPall.Text.PadLeft(intLen, "0"c)
            strSeqPall = txtSeqPall.Text
        End If
    End Sub
End Class
