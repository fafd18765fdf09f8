''' <summary>The trial gate, the activation request and the exit.</summary>
Public Class AvvioTests
    <Fact>
    Public Sub PrimoAvvio_MostraTrentaGiorniDiProva_PoiSplashEFinestraPrincipale()
        ' Nothing makes ConFileProva delete the trial file, so the program meets a first start.
        Esegui(Sub() ConFileProva(Nothing,
            Sub()
                Dim testo As String = Nothing, splash As Boolean = False
                Dim frm As New frmPrincipale()
                ' Replies are queued before Show because the trial window and the splash open
                ' while Show runs, and only the Risposte timer can answer them.
                Using r As New Risposte()
                    r.Quando(Of frmPeriodoProva)(Sub(f)
                                                     testo = f.lblGiorniRimanenti.Text
                                                     f.cmdProva.PerformClick()
                                                 End Sub)
                    r.Quando(Of frmSplash)(Sub(f) splash = True)
                    frm.Show()
                End Using
                ' A first start gives 30 days: with today as the start, the label shows today plus
                ' 30 in the current culture's date format.
                Assert.Equal("Giorni rimanenti 30 - Data Scadenza " & CStr(Date.Today.AddDays(30)), testo)
                Assert.True(splash)
                Assert.True(frm.Visible)
                frm.cmdUscita.PerformClick()
            End Sub))
    End Sub

    <Fact>
    Public Sub ProvaScaduta_LasciaSoloAttivazioneEAnnulla_AnnullaChiude()
        ' A trial that started 31 days ago and lasts 30 expires yesterday, so VerificaPeriodoProva
        ' returns -1 days left.
        Esegui(Sub() ConFileProva({Date.Today.AddDays(-31).ToString("yyyy-MM-dd"), "30"},
            Sub()
                ' prova starts True, so the False check proves that the reply ran and found
                ' cmdProva disabled.
                Dim prova As Boolean = True, testo As String = Nothing
                Dim frm As New frmPrincipale()
                Using r As New Risposte()
                    r.Quando(Of frmPeriodoProva)(Sub(f)
                                                     prova = f.cmdProva.Enabled
                                                     testo = f.lblScritta.Text
                                                     f.Cancel_Button.PerformClick()
                                                 End Sub)
                    frm.Show()
                    ' This is checked inside the Using, while the timer still notes message boxes:
                    ' the expired trial opens no message box.
                    Assert.Empty(r.Messaggi)
                End Using
                Assert.False(prova)
                Assert.StartsWith("Periodo di prova scaduto", testo)
                Assert.True(frm.IsDisposed)
            End Sub))
    End Sub

    <Fact>
    Public Sub Attivazione_CodiceVuotoAvvisa_OgniCodiceRifiutatoChiude()
        Esegui(Sub()
                   Dim richiesta As String = Nothing, restaAperta As Boolean = False
                   Dim frm As New frmPrincipale()
                   Using r As New Risposte()
                       r.Quando(Of frmPeriodoProva)(Sub(f) f.cmdAttiva.PerformClick())
                       r.Quando(Of Abilitazione)(Sub(f)
                                                     ' lblCodice holds the request code that the trial
                                                     ' library builds for this machine and program.
                                                     richiesta = f.lblCodice.Text
                                                     ' The first click, with txtCodice empty, gives the
                                                     ' one warning and leaves the window open; the
                                                     ' second, with any code, is refused and the program
                                                     ' closes.
                                                     f.cmdAbilita.PerformClick()
                                                     restaAperta = f.Visible
                                                     f.txtCodice.Text = "1234-5678"
                                                     f.cmdAbilita.PerformClick()
                                                 End Sub)
                       frm.Show()
                       Assert.Equal({"Codice di abilitazione assente. Inserire il codice di abilitazione"}, r.Messaggi)
                   End Using
                   ' Eight hex pairs joined by hyphens, as BitConverter.ToString gives them for
                   ' the 8 hash bytes that Controlla uses.
                   Assert.Matches("^[0-9A-F]{2}(-[0-9A-F]{2}){7}$", richiesta)
                   Assert.True(restaAperta)
                   Assert.True(frm.IsDisposed)
               End Sub)
    End Sub

    <Fact>
    Public Sub Attivazione_StampaIlCodiceDiRichiesta_PoiChiude()
        Esegui(Sub()
                   ' PDFs already in the folder are noted so that Stampe counts only the new one.
                   Dim richiesta As String = Nothing, prima() As String = Directory.GetFiles(CartellaPdf())
                   Dim frm As New frmPrincipale()
                   Using r As New Risposte()
                       r.Quando(Of frmPeriodoProva)(Sub(f) f.cmdAttiva.PerformClick())
                       r.Quando(Of Abilitazione)(Sub(f)
                                                     richiesta = f.lblCodice.Text
                                                     ' The request prints on the default printer because
                                                     ' no printer name is passed, so this test needs
                                                     ' cups-pdf as the default.
                                                     f.cmdStampa.PerformClick()
                                                 End Sub)
                       ' A library dialog whose type is not public is matched by name and closed
                       ' as soon as it shows.
                       r.Quando("DialogForm", Sub(f) f.Close())
                       frm.Show()
                   End Using
                   Assert.Contains("Codice di richiesta: " & richiesta, Stampe(prima, 1).Single())
                   Assert.True(frm.IsDisposed)
               End Sub)
    End Sub

    <Fact>
    Public Sub UscitaEChiusuraDellaFinestra_ChiudonoIlProgramma()
        Esegui(Sub()
                   Dim frm As frmPrincipale = Avvia()
                   frm.cmdUscita.PerformClick()
                   Assert.True(frm.IsDisposed)
               End Sub)
        Esegui(Sub()
                   Dim frm As frmPrincipale = AvviaConDati()
                   frm.Close()
                   ' DoEvents lets any messages posted by the close run before IsDisposed is read.
                   Application.DoEvents()
                   Assert.True(frm.IsDisposed)
               End Sub)
    End Sub
End Class
