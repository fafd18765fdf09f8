Imports System.ComponentModel

''' <summary>The database and general data at start, saving them, Pulisci and the search.</summary>
Public Class DatiTests
    <Fact>
    Public Sub PrimoAvvio_CreaIlDatabase_IDatiGeneraliSalvatiTornanoAlRiavvio()
        Esegui(Sub()
                   ' With the database file gone, starting must create it and its tables; Righe
                   ' then finds Etichette empty.
                   File.Delete(Database)
                   Dim frm As frmPrincipale = Avvia()
                   Assert.True(File.Exists(Database))
                   ' An empty company prefix shows that no general data was found.
                   Assert.Equal("", frm.txtCodAz.Text)
                   Assert.Empty(Righe("Select * from Etichette"))
                   frm.txtCodAz.Text = "8012345"
                   frm.txtSeqPall.Text = "000000041"
                   frm.txtStampante.Text = "PDF"
                   frm.cmdSalvaGenerali.PerformClick()
                   frm.cmdUscita.PerformClick()
               End Sub)
        ' A new window on a new thread must read the saved values back from the database.
        Esegui(Sub()
                   Dim frm As frmPrincipale = Avvia()
                   ' txtPrefisso was never typed in, yet it comes back as 0.
                   Assert.Equal({"8012345", "000000041", "PDF", "0"}, {frm.txtCodAz.Text, frm.txtSeqPall.Text, frm.txtStampante.Text, frm.txtPrefisso.Text})
                   frm.cmdUscita.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub SalvaDatiGenerali_IlPrimoInserisce_IlSecondoAggiornaLaStessaRiga()
        Esegui(Sub()
                   Dim frm As frmPrincipale = AvviaConDati()
                   ' The columns follow the Create Table of Impostazioni: IntestazioneEt,
                   ' UltimaSeqPall, CodSoc, PercorsoCSV, Stampante, Prefisso.
                   Assert.Equal({"", "000000041", "8012345", "", "PDF", "0"}, Righe("Select * from Impostazioni").Single())
                   frm.txtSeqPall.Text = "000000100"
                   frm.txtPrefisso.Text = "3"
                   frm.cmdSalvaGenerali.PerformClick()
                   ' Single proves that the second save updated the row that the first save
                   ' inserted.
                   Assert.Equal({"", "000000100", "8012345", "", "PDF", "3"}, Righe("Select * from Impostazioni").Single())
                   frm.cmdUscita.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub LasciareICampi_ControllaIlPrefissoAziendale_EAllungaLaSequenza()
        Esegui(Sub()
                   Dim frm As frmPrincipale = Avvia()
                   Using r As New Risposte()
                       Dim prefisso As New CancelEventArgs()
                       ' Five digits are fewer than the 7 to 10 allowed, so the prefix is refused
                       ' with a message.
                       frm.txtCodAz.Text = "80123"
                       ' Raising OnValidating directly lets the test read Cancel without moving
                       ' focus.
                       Evento(frm.txtCodAz, "OnValidating", prefisso)
                       Dim lunga As New CancelEventArgs()
                       ' A valid 8-digit prefix is set before the sequence is checked; the 9-digit
                       ' sequence is then refused.
                       frm.txtCodAz.Text = "80123456"
                       frm.txtSeqPall.Text = "123456789"
                       Evento(frm.txtSeqPall, "OnValidating", lunga)
                       Dim breve As New CancelEventArgs()
                       ' A short sequence is accepted and padded with zeros to 8 digits, the limit
                       ' given in the message, and it shows no message of its own.
                       frm.txtSeqPall.Text = "41"
                       Evento(frm.txtSeqPall, "OnValidating", breve)
                       Assert.True(prefisso.Cancel)
                       Assert.True(lunga.Cancel)
                       Assert.False(breve.Cancel)
                       Assert.Equal("00000041", frm.txtSeqPall.Text)
                       Assert.Equal({"Controllare la lunghezza del prefisso aziendale.(lunghezza da 7 a 10 digit).",
                                     "Controllare la lunghezza della sequenza pallet.(max 8 digit)."}, r.Messaggi)
                   End Using
                   frm.cmdUscita.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub Pulisci_SvuotaLArticolo_ERileggeIDatiGenerali()
        Esegui(Sub()
                   Dim frm As frmPrincipale = AvviaConDati()
                   Articolo(frm, "12/31/2027")
                   ' Changed but not saved, so Pulisci must reload 8012345 from the database.
                   frm.txtCodAz.Text = "9999999"
                   frm.cmdPulisci.PerformClick()
                   Assert.All({frm.txtEAN, frm.txtDescrArt, frm.txtQuantità, frm.txtLotto, frm.txtCodifica}, Sub(t) Assert.Equal("", t.Text))
                   Assert.Equal("", frm.txtDataScad.Text)
                   Assert.Equal("8012345", frm.txtCodAz.Text)
                   frm.cmdUscita.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub Cerca_FiltraPerLottoESSCC_ERiportaLEtichettaScelta()
        Esegui(Sub()
                   Dim frm As frmPrincipale = AvviaConDati()
                   ' Both SSCCs split as extension digit 0, prefix 8012345, sequence and check
                   ' digit; the #MM/dd/yyyy# dates go through the stub's rewrite.
                   Db().ExecuteSQLNonQuery({
                       "Insert into Etichette(DescrArt1,SSCC,SeqPall,EAN,Quantita,Lotto,DataScad,UpcEan,Cliente,Cliente1) Values('BISCOTTI','080123450000000425','000000042','8012345678901','24','L001',#12/31/2027#,'x','','');",
                       "Insert into Etichette(DescrArt1,SSCC,SeqPall,EAN,Quantita,Lotto,DataScad,UpcEan,Cliente,Cliente1) Values('CRACKERS','080123450000000432','000000043','8012345678918','10','L002',#06/30/2028#,'x','','');"})
                   Dim righe As New List(Of Integer)
                   Using r As New Risposte()
                       r.Quando(Of frmRicerche)(
                           Sub(f)
                               ' Enter's KeyUp after a click in the box; its KeyDown after the menu item's Focus.
                               Dim invio = Sub(t As ToolStripTextBox, testo As String, fase As String)
                                               t.Text = testo
                                               Evento(t.TextBox, fase, New KeyEventArgs(Keys.Enter))
                                               righe.Add(f.EtichetteDataGridView.RowCount)
                                           End Sub
                               ' Before any search the grid holds both labels: the first 2 in {2,
                               ' 0, 1, 1}.
                               righe.Add(f.EtichetteDataGridView.RowCount)
                               ' 999 matches no SSCC, which gives 0 rows and the one message.
                               invio(f.txtRicSSCC, "999", "OnKeyUp")
                               ' 0432 matches only the CRACKERS SSCC, which ends in 0432.
                               invio(f.txtRicSSCC, "0432", "OnKeyDown")
                               ' The lower-case l002 still finds lot L002.
                               invio(f.txtRicLotto, "l002", "OnKeyUp")
                               ' After the filter, row 0 is the CRACKERS label; the cell click
                               ' comes before OK.
                               f.EtichetteDataGridView.CurrentCell = f.EtichetteDataGridView.Rows(0).Cells(1)
                               Evento(f.EtichetteDataGridView, "OnCellClick", New DataGridViewCellEventArgs(1, 0))
                               f.OK_Button.PerformClick()
                           End Sub)
                       frm.cmdCerca.PerformClick()
                       Assert.Equal({"Nessuna occorrenza trovata."}, r.Messaggi)
                   End Using
                   Assert.Equal({2, 0, 1, 1}, righe)
                   Assert.Equal({"8012345678918", "CRACKERS", "10", "L002", "06/30/2028"}, {frm.txtEAN.Text, frm.txtDescrArt.Text, frm.txtQuantità.Text, frm.txtLotto.Text, frm.txtDataScad.Text})
                   ' These are GS1 element strings: 02 with the EAN padded to 14 digits
                   ' 08012345678918, 37 with count 10, 15 with 280630 from 06/30/2028, and 10 with
                   ' lot L002.
                   Assert.Equal("02080123456789183710152806301" & "0L002", frm.txtCodifica.Text)
                   ' A label picked from the search leaves the count at 1 and locked.
                   Assert.False(frm.upNumEtichette.Enabled)
                   Assert.Equal(1D, frm.upNumEtichette.Value)
                   frm.cmdUscita.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub ScritturaFallita_AnnullaTuttoIlGruppoDiIstruzioni()
        Esegui(Sub()
                   ' A first run saves the general data, with UltimaSeqPall 000000041.
                   AvviaConDati().cmdUscita.PerformClick()
               End Sub)
        Esegui(Sub()
                   Using r As New Risposte()
                       ' The second statement names a missing table, so the call must return 0 and
                       ' show one message.
                       Assert.Equal(0, Db().ExecuteSQLNonQuery({"Update Impostazioni set UltimaSeqPall='000000099';", "Update Nessuna set x=1;"}))
                       Assert.Single(r.Messaggi)
                   End Using
                   ' The first update is undone along with the failed one, so the sequence stays
                   ' 000000041.
                   Assert.Equal("000000041", Righe("Select UltimaSeqPall from Impostazioni").Single()(0))
               End Sub)
    End Sub
End Class
