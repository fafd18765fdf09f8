Imports System.Reflection

''' <summary>The printer, the GS1-128 string, printing and reprinting.</summary>
Public Class StampaTests
    ''' <summary>
    ''' Picking a printer goes through the frmStampanti dialog, and the chosen name must be copied
    ''' back into the main form's printer box.
    ''' </summary>
    <Fact>
    Public Sub SceltaStampante_ElencaLeStampantiInstallate_ERiportaLaScelta()
        Esegui(Sub()
                   Dim frm As frmPrincipale = Avvia()
                   Dim elenco As New List(Of String)
                   Using r As New Risposte()
                       ' The handler is registered before the click that opens the dialog. It
                       ' records the list as shown, then picks "PDF" and confirms, so the
                       ' assertions run after the dialog has closed.
                       r.Quando(Of frmStampanti)(Sub(f)
                                                     elenco.AddRange(f.lstStampanti.Items.Cast(Of String)())
                                                     f.lstStampanti.SelectedItem = "PDF"
                                                     f.OK_Button.PerformClick()
                                                 End Sub)
                       frm.cmdStampante.PerformClick()
                   End Using
                   Assert.Contains("PDF", elenco)
                   Assert.Equal("PDF", frm.txtStampante.Text)
                   frm.cmdUscita.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub DataScadenza_DataValidaCompletaLaCodifica_DataImpossibileSvuota()
        Esegui(Sub()
                   Dim frm As frmPrincipale = Avvia()
                   ' With a date of 12/31/2027, the expected code reads by GS1 application
                   ' identifiers: 02 08012345678901, 37 24, 15 271231 (the date as YYMMDD) and 10
                   ' L001.
                   Articolo(frm, "12/31/2027")
                   Assert.Equal("##/##/####", frm.txtDataScad.Mask)
                   Assert.Equal("020801234567890137241527123110L001", frm.txtCodifica.Text)
                   Using r As New Risposte()
                       ' A month of 13 cannot be parsed against the month-first mask. The field
                       ' must be emptied and exactly one message shown.
                       Articolo(frm, "13/45/2027")
                       Assert.Equal("", frm.txtDataScad.Text)
                       Assert.Equal({"Controllare l'inserimento della data scadenza."}, r.Messaggi)
                   End Using
                   frm.cmdUscita.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub Stampa_DueEtichette_SSCCConCifraDiControllo_SalvateEContatoreAvanzato()
        Esegui(Sub()
                   Dim frm As frmPrincipale = AvviaConDati()
                   ' The PDF folder is listed before printing, and that list goes to Stampe with
                   ' the number of pages expected.
                   Dim prima() As String = Directory.GetFiles(CartellaPdf())
                   Articolo(frm, "12/31/2027")
                   frm.txtDescrArt.Text = "L'ALBERO"
                   frm.upNumEtichette.Value = 2
                   frm.cmdPrint.PerformClick()
                   Dim pagine As List(Of String) = Stampe(prima, 2)
                   Assert.Equal(2, pagine.Count)
                   ' The SSCC check digit weighs 3,1,3… from the left over 08012345000000042. The
                   ' sum is 45, so the check digit is 5. For serial 43 the sum is 48, so the check
                   ' digit is 2, which gives …432.
                   Assert.Contains("00080123450000000425", pagine(0))
                   Assert.Contains("(00)080123450000000425", pagine(0))
                   Assert.Contains("00080123450000000432", pagine(1))
                   Assert.Contains("020801234567890137241527123110L001", pagine(1))
                   ' Each label becomes its own row, in print order, holding the full 18-digit
                   ' SSCC, the sequence and the expiry date.
                   Assert.Equal({"080123450000000425|000000042|L'ALBERO|2027-12-31", "080123450000000432|000000043|L'ALBERO|2027-12-31"},
                                Righe("Select SSCC,SeqPall,DescrArt1,DataScad from Etichette order by Id").Select(Function(c) String.Join("|", c(0), c(1), c(2), CDate(c(3)).ToString("yyyy-MM-dd"))))
                   Assert.Equal("000000043", Righe("Select UltimaSeqPall from Impostazioni").Single()(0))
                   ' After printing, the form shows the last sequence used and clears the GTIN and
                   ' the code, so the next article starts empty.
                   Assert.Equal({"000000043", "", ""}, {frm.txtSeqPall.Text, frm.txtEAN.Text, frm.txtCodifica.Text})
                   frm.cmdUscita.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub Stampa_OgniDatoMancanteHaIlSuoMessaggio_ENonStampaNulla()
        Esegui(Sub()
                   Dim frm As frmPrincipale = AvviaConDati()
                   ' Each entry breaks one field of an otherwise valid article. Examples are a
                   ' 12-digit GTIN, a quantity with a letter and a day-first date that fails the
                   ' month-first mask.
                   Dim guasti As New Dictionary(Of String, Action) From {
                       {"Controllare l'inserimento del codice articolo(GTIN).", Sub() frm.txtEAN.Text = "801234567890"},
                       {"Controllare l'inserimento della descrizione articolo.", Sub() frm.txtDescrArt.Text = ""},
                       {"Controllare la quantità dei pallet.", Sub() frm.txtQuantità.Text = "24a"},
                       {"Controllare l'inserimento del lotto.", Sub() frm.txtLotto.Text = ""},
                       {"Controllare l'inserimento della data scadenza.", Sub() frm.txtDataScad.Text = "31/12/2027"},
                       {"Codifica EAN/UPC assente.", Sub() frm.txtCodifica.Text = ""}}
                   For Each guasto In guasti
                       ' The article is rebuilt on every pass, so only the single broken field can
                       ' cause the message.
                       Articolo(frm, "12/31/2027")
                       guasto.Value.Invoke()
                       Using r As New Risposte()
                           frm.cmdPrint.PerformClick()
                           ' Exactly one message is allowed, and its text must match the broken
                           ' field.
                           Assert.Equal({guasto.Key}, r.Messaggi)
                       End Using
                   Next
                   Assert.Empty(Righe("Select * from Etichette"))
                   ' Starting from 41, the counter must not move when validation fails, and no row
                   ' may be written.
                   Assert.Equal("000000041", Righe("Select UltimaSeqPall from Impostazioni").Single()(0))
                   frm.cmdUscita.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub Ristampa_DaCerca_StampaUnaEtichettaConLoStessoSSCC_SenzaAvanzareIlContatore()
        Esegui(Sub()
                   Dim frm As frmPrincipale = AvviaConDati()
                   Dim inizio() As String = Directory.GetFiles(CartellaPdf())
                   Articolo(frm, "12/31/2027")
                   frm.upNumEtichette.Value = 2
                   frm.cmdPrint.PerformClick()
                   Stampe(inizio, 2)
                   Dim prima() As String = Directory.GetFiles(CartellaPdf())
                   Using r As New Risposte()
                       r.Quando(Of frmRicerche)(Sub(f)
                                                    ' The current cell is set and OnCellClick is raised
                                                    ' with the same row and column, because a set
                                                    ' CurrentCell by itself is not a click.
                                                    f.EtichetteDataGridView.CurrentCell = f.EtichetteDataGridView.Rows(0).Cells(1)
                                                    Evento(f.EtichetteDataGridView, "OnCellClick", New DataGridViewCellEventArgs(1, 0))
                                                    f.OK_Button.PerformClick()
                                                End Sub)
                       frm.cmdCerca.PerformClick()
                   End Using
                   ' The quantity changes only after the record is loaded, so the reprint must
                   ' carry the new value.
                   frm.txtQuantità.Text = "30"
                   frm.cmdPrint.PerformClick()
                   Dim pagina As String = Stampe(prima, 1).Single()
                   Assert.Contains("00080123450000000425", pagina)
                   Assert.Contains("(00)080123450000000425", pagina)
                   Assert.Matches("Seq\. pallet +000000042", pagina)
                   ' The first saved row, serial 42, now holds quantity 30, which shows that the
                   ' reprint is stored against the existing SSCC.
                   Assert.Equal({"080123450000000425", "000000042", "30"}, Righe("Select SSCC,SeqPall,Quantita from Etichette order by Id").First())
                   ' The counter stays at 43 from the earlier two labels, because a reprint uses
                   ' no new serial.
                   Assert.Equal("000000043", Righe("Select UltimaSeqPall from Impostazioni").Single()(0))
                   frm.cmdUscita.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub CifraDiControllo_PesaTreEUnoDaSinistra_ESommaMultiplaDiDieciDaZero()
        Esegui(Sub()
                   Dim frm As frmPrincipale = Avvia()
                   ' CalcolaChkDigit is a private instance method, so reflection on the live form
                   ' is the only way to reach it.
                   Dim calcola As MethodInfo = GetType(frmPrincipale).GetMethod("CalcolaChkDigit", BindingFlags.NonPublic Or BindingFlags.Instance)
                   ' The weights run 3,1,3 from the left. For "123" that gives 3+2+9=14, and 20−14
                   ' is 6.
                   Assert.Equal("6", calcola.Invoke(frm, {"123"}))
                   ' For "55", 15+5 makes 20, a multiple of ten, so the check digit is 0 and not
                   ' 10.
                   Assert.Equal("0", calcola.Invoke(frm, {"55"}))
                   frm.cmdUscita.PerformClick()
               End Sub)
    End Sub
End Class
