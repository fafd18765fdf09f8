<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrincipale
    Inherits System.Windows.Forms.Form

    'Form sovrascrive il metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla utilizzando l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrincipale))
        Me.txtEAN = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtDescrArt = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtCodDitta = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtPallet = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtSSCC = New System.Windows.Forms.TextBox
        Me.fraSSCC = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtQuantità = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtLotto = New System.Windows.Forms.TextBox
        Me.txtDataScad = New System.Windows.Forms.MaskedTextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtCodifica = New System.Windows.Forms.TextBox
        Me.fraEanUpc = New System.Windows.Forms.GroupBox
        Me.upNumEtichette = New System.Windows.Forms.NumericUpDown
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Pulsantiera = New System.Windows.Forms.ToolStrip
        Me.cmdSalvaGenerali = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.cmdCerca = New System.Windows.Forms.ToolStripButton
        Me.cmdPulisci = New System.Windows.Forms.ToolStripButton
        Me.cmdPrint = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.cmdUscita = New System.Windows.Forms.ToolStripButton
        Me.fraGenerali = New System.Windows.Forms.GroupBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtPrefisso = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtSeqPall = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.cmdStampante = New System.Windows.Forms.Button
        Me.txtStampante = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.cmdFile = New System.Windows.Forms.Button
        Me.txtCodAz = New System.Windows.Forms.TextBox
        Me.txtExcel = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtIntestazione = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.SaveDialogF = New System.Windows.Forms.SaveFileDialog
        Me.dlgStampante = New System.Windows.Forms.PrintDialog
        Me.cmdGenCodifica = New System.Windows.Forms.Button
        Me.txtCliente = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.fraCliente = New System.Windows.Forms.GroupBox
        Me.txtCliente1 = New System.Windows.Forms.TextBox
        Me.Indirizzo = New System.Windows.Forms.LinkLabel
        Me.toolMess = New System.Windows.Forms.ToolTip(Me.components)
        Me.fraSSCC.SuspendLayout()
        Me.fraEanUpc.SuspendLayout()
        CType(Me.upNumEtichette, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pulsantiera.SuspendLayout()
        Me.fraGenerali.SuspendLayout()
        Me.fraCliente.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtEAN
        '
        Me.txtEAN.Location = New System.Drawing.Point(92, 19)
        Me.txtEAN.MaxLength = 14
        Me.txtEAN.Name = "txtEAN"
        Me.txtEAN.Size = New System.Drawing.Size(91, 20)
        Me.txtEAN.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Cod. Art.(GTIN) :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(201, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Descrizione Art. :"
        '
        'txtDescrArt
        '
        Me.txtDescrArt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDescrArt.Location = New System.Drawing.Point(289, 19)
        Me.txtDescrArt.Name = "txtDescrArt"
        Me.txtDescrArt.Size = New System.Drawing.Size(276, 20)
        Me.txtDescrArt.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(21, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Cod. Azienda :"
        '
        'txtCodDitta
        '
        Me.txtCodDitta.Location = New System.Drawing.Point(103, 19)
        Me.txtCodDitta.MaxLength = 7
        Me.txtCodDitta.Name = "txtCodDitta"
        Me.txtCodDitta.Size = New System.Drawing.Size(54, 20)
        Me.txtCodDitta.TabIndex = 14
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(163, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Sequenza Pallet :"
        '
        'txtPallet
        '
        Me.txtPallet.Location = New System.Drawing.Point(259, 19)
        Me.txtPallet.MaxLength = 7
        Me.txtPallet.Name = "txtPallet"
        Me.txtPallet.Size = New System.Drawing.Size(54, 20)
        Me.txtPallet.TabIndex = 15
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(56, 54)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "SSCC :"
        '
        'txtSSCC
        '
        Me.txtSSCC.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSSCC.Location = New System.Drawing.Point(103, 54)
        Me.txtSSCC.Name = "txtSSCC"
        Me.txtSSCC.ReadOnly = True
        Me.txtSSCC.Size = New System.Drawing.Size(130, 20)
        Me.txtSSCC.TabIndex = 16
        '
        'fraSSCC
        '
        Me.fraSSCC.Controls.Add(Me.txtPallet)
        Me.fraSSCC.Controls.Add(Me.Label5)
        Me.fraSSCC.Controls.Add(Me.txtCodDitta)
        Me.fraSSCC.Controls.Add(Me.txtSSCC)
        Me.fraSSCC.Controls.Add(Me.Label3)
        Me.fraSSCC.Controls.Add(Me.Label4)
        Me.fraSSCC.Location = New System.Drawing.Point(12, 344)
        Me.fraSSCC.Name = "fraSSCC"
        Me.fraSSCC.Size = New System.Drawing.Size(333, 86)
        Me.fraSSCC.TabIndex = 13
        Me.fraSSCC.TabStop = False
        Me.fraSSCC.Text = "Codice SSCC"
        Me.fraSSCC.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(33, 45)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Quantità :"
        '
        'txtQuantità
        '
        Me.txtQuantità.Location = New System.Drawing.Point(92, 45)
        Me.txtQuantità.Name = "txtQuantità"
        Me.txtQuantità.Size = New System.Drawing.Size(91, 20)
        Me.txtQuantità.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(201, 45)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(37, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Lotto :"
        '
        'txtLotto
        '
        Me.txtLotto.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLotto.Location = New System.Drawing.Point(244, 45)
        Me.txtLotto.Name = "txtLotto"
        Me.txtLotto.Size = New System.Drawing.Size(91, 20)
        Me.txtLotto.TabIndex = 10
        '
        'txtDataScad
        '
        Me.txtDataScad.Location = New System.Drawing.Point(422, 45)
        Me.txtDataScad.Name = "txtDataScad"
        Me.txtDataScad.Size = New System.Drawing.Size(70, 20)
        Me.txtDataScad.TabIndex = 11
        Me.txtDataScad.ValidatingType = GetType(Date)
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(349, 45)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(67, 13)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Data Scad. :"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(33, 71)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(51, 13)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Codifica :"
        '
        'txtCodifica
        '
        Me.txtCodifica.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCodifica.Location = New System.Drawing.Point(92, 71)
        Me.txtCodifica.Name = "txtCodifica"
        Me.txtCodifica.Size = New System.Drawing.Size(289, 20)
        Me.txtCodifica.TabIndex = 12
        '
        'fraEanUpc
        '
        Me.fraEanUpc.Controls.Add(Me.upNumEtichette)
        Me.fraEanUpc.Controls.Add(Me.Label14)
        Me.fraEanUpc.Controls.Add(Me.txtEAN)
        Me.fraEanUpc.Controls.Add(Me.Label9)
        Me.fraEanUpc.Controls.Add(Me.Label1)
        Me.fraEanUpc.Controls.Add(Me.txtCodifica)
        Me.fraEanUpc.Controls.Add(Me.txtDescrArt)
        Me.fraEanUpc.Controls.Add(Me.Label12)
        Me.fraEanUpc.Controls.Add(Me.Label8)
        Me.fraEanUpc.Controls.Add(Me.Label2)
        Me.fraEanUpc.Controls.Add(Me.txtDataScad)
        Me.fraEanUpc.Controls.Add(Me.txtQuantità)
        Me.fraEanUpc.Controls.Add(Me.Label7)
        Me.fraEanUpc.Controls.Add(Me.Label6)
        Me.fraEanUpc.Controls.Add(Me.txtLotto)
        Me.fraEanUpc.Location = New System.Drawing.Point(12, 132)
        Me.fraEanUpc.Name = "fraEanUpc"
        Me.fraEanUpc.Size = New System.Drawing.Size(632, 110)
        Me.fraEanUpc.TabIndex = 6
        Me.fraEanUpc.TabStop = False
        Me.fraEanUpc.Text = "Codifica EAN/UPC"
        '
        'upNumEtichette
        '
        Me.upNumEtichette.Location = New System.Drawing.Point(512, 72)
        Me.upNumEtichette.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.upNumEtichette.Name = "upNumEtichette"
        Me.upNumEtichette.Size = New System.Drawing.Size(53, 20)
        Me.upNumEtichette.TabIndex = 13
        Me.upNumEtichette.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(393, 71)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(116, 13)
        Me.Label14.TabIndex = 21
        Me.Label14.Text = "Etichette da stampare :"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(15, 18)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(120, 13)
        Me.Label12.TabIndex = 15
        Me.Label12.Text = "Ultima sequenza Pallet :"
        Me.Label12.Visible = False
        '
        'Pulsantiera
        '
        Me.Pulsantiera.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdSalvaGenerali, Me.ToolStripSeparator2, Me.cmdCerca, Me.cmdPulisci, Me.cmdPrint, Me.ToolStripSeparator1, Me.cmdUscita})
        Me.Pulsantiera.Location = New System.Drawing.Point(0, 0)
        Me.Pulsantiera.Name = "Pulsantiera"
        Me.Pulsantiera.Size = New System.Drawing.Size(656, 25)
        Me.Pulsantiera.TabIndex = 22
        Me.Pulsantiera.Text = "ToolStrip1"
        '
        'cmdSalvaGenerali
        '
        Me.cmdSalvaGenerali.Image = My.Resources.Resources.save
        Me.cmdSalvaGenerali.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdSalvaGenerali.Name = "cmdSalvaGenerali"
        Me.cmdSalvaGenerali.Size = New System.Drawing.Size(115, 22)
        Me.cmdSalvaGenerali.Text = "Salva dati generali"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'cmdCerca
        '
        Me.cmdCerca.Image = My.Resources.Resources.magnifierSH
        Me.cmdCerca.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdCerca.Name = "cmdCerca"
        Me.cmdCerca.Size = New System.Drawing.Size(55, 22)
        Me.cmdCerca.Text = "&Cerca"
        Me.cmdCerca.ToolTipText = "Cerca etichetta"
        '
        'cmdPulisci
        '
        Me.cmdPulisci.Image = My.Resources.Resources.clear
        Me.cmdPulisci.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdPulisci.Name = "cmdPulisci"
        Me.cmdPulisci.Size = New System.Drawing.Size(55, 22)
        Me.cmdPulisci.Text = "&Pulisci"
        Me.cmdPulisci.ToolTipText = "Pulisci "
        '
        'cmdPrint
        '
        Me.cmdPrint.Image = My.Resources.Resources.print
        Me.cmdPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(63, 22)
        Me.cmdPrint.Text = "&Stampa"
        Me.cmdPrint.ToolTipText = "Stampa etichetta"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'cmdUscita
        '
        Me.cmdUscita.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdUscita.Image = CType(resources.GetObject("cmdUscita.Image"), System.Drawing.Image)
        Me.cmdUscita.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdUscita.Name = "cmdUscita"
        Me.cmdUscita.Size = New System.Drawing.Size(23, 22)
        Me.cmdUscita.Text = "Uscita"
        Me.cmdUscita.ToolTipText = "Uscita dal programma"
        '
        'fraGenerali
        '
        Me.fraGenerali.Controls.Add(Me.Label18)
        Me.fraGenerali.Controls.Add(Me.txtPrefisso)
        Me.fraGenerali.Controls.Add(Me.Label17)
        Me.fraGenerali.Controls.Add(Me.txtSeqPall)
        Me.fraGenerali.Controls.Add(Me.TextBox1)
        Me.fraGenerali.Controls.Add(Me.cmdStampante)
        Me.fraGenerali.Controls.Add(Me.txtStampante)
        Me.fraGenerali.Controls.Add(Me.Label15)
        Me.fraGenerali.Controls.Add(Me.cmdFile)
        Me.fraGenerali.Controls.Add(Me.txtCodAz)
        Me.fraGenerali.Controls.Add(Me.txtExcel)
        Me.fraGenerali.Controls.Add(Me.Label10)
        Me.fraGenerali.Controls.Add(Me.Label13)
        Me.fraGenerali.Controls.Add(Me.txtIntestazione)
        Me.fraGenerali.Controls.Add(Me.Label11)
        Me.fraGenerali.Location = New System.Drawing.Point(11, 28)
        Me.fraGenerali.Name = "fraGenerali"
        Me.fraGenerali.Size = New System.Drawing.Size(632, 98)
        Me.fraGenerali.TabIndex = 0
        Me.fraGenerali.TabStop = False
        Me.fraGenerali.Text = "Dati Generali"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(216, 19)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(92, 13)
        Me.Label18.TabIndex = 22
        Me.Label18.Text = "Sequenza pallett :"
        '
        'txtPrefisso
        '
        Me.txtPrefisso.Location = New System.Drawing.Point(142, 43)
        Me.txtPrefisso.MaxLength = 1
        Me.txtPrefisso.Name = "txtPrefisso"
        Me.txtPrefisso.Size = New System.Drawing.Size(21, 20)
        Me.txtPrefisso.TabIndex = 20
        Me.txtPrefisso.Text = "0"
        Me.txtPrefisso.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.toolMess.SetToolTip(Me.txtPrefisso, "Da utilizzare per estendere il seriale, di default impostato a 0")
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(14, 45)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(122, 13)
        Me.Label17.TabIndex = 21
        Me.Label17.Text = "Prefisso codice articolo :"
        '
        'txtSeqPall
        '
        Me.txtSeqPall.Location = New System.Drawing.Point(314, 19)
        Me.txtSeqPall.MaxLength = 9
        Me.txtSeqPall.Name = "txtSeqPall"
        Me.txtSeqPall.Size = New System.Drawing.Size(54, 20)
        Me.txtSeqPall.TabIndex = 3
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(513, 19)
        Me.TextBox1.MaxLength = 9
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(54, 20)
        Me.TextBox1.TabIndex = 3
        Me.TextBox1.Visible = False
        '
        'cmdStampante
        '
        Me.cmdStampante.Image = My.Resources.Resources.print
        Me.cmdStampante.Location = New System.Drawing.Point(429, 43)
        Me.cmdStampante.Name = "cmdStampante"
        Me.cmdStampante.Size = New System.Drawing.Size(37, 23)
        Me.cmdStampante.TabIndex = 5
        Me.cmdStampante.UseVisualStyleBackColor = True
        '
        'txtStampante
        '
        Me.txtStampante.Location = New System.Drawing.Point(245, 45)
        Me.txtStampante.MaxLength = 7
        Me.txtStampante.Name = "txtStampante"
        Me.txtStampante.Size = New System.Drawing.Size(178, 20)
        Me.txtStampante.TabIndex = 4
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(175, 45)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(64, 13)
        Me.Label15.TabIndex = 19
        Me.Label15.Text = "Stampante :"
        '
        'cmdFile
        '
        Me.cmdFile.Image = My.Resources.Resources.search
        Me.cmdFile.Location = New System.Drawing.Point(599, -7)
        Me.cmdFile.Name = "cmdFile"
        Me.cmdFile.Size = New System.Drawing.Size(37, 23)
        Me.cmdFile.TabIndex = 5
        Me.cmdFile.UseVisualStyleBackColor = True
        Me.cmdFile.Visible = False
        '
        'txtCodAz
        '
        Me.txtCodAz.CausesValidation = False
        Me.txtCodAz.Location = New System.Drawing.Point(142, 19)
        Me.txtCodAz.MaxLength = 10
        Me.txtCodAz.Name = "txtCodAz"
        Me.txtCodAz.Size = New System.Drawing.Size(54, 20)
        Me.txtCodAz.TabIndex = 2
        '
        'txtExcel
        '
        Me.txtExcel.Location = New System.Drawing.Point(317, -7)
        Me.txtExcel.Name = "txtExcel"
        Me.txtExcel.Size = New System.Drawing.Size(276, 20)
        Me.txtExcel.TabIndex = 4
        Me.txtExcel.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(216, -7)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(102, 13)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "Percorso file excel : "
        Me.Label10.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(11, 19)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(127, 13)
        Me.Label13.TabIndex = 17
        Me.Label13.Text = "Cod. Azienda prod. GS1 :"
        '
        'txtIntestazione
        '
        Me.txtIntestazione.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtIntestazione.Location = New System.Drawing.Point(82, 72)
        Me.txtIntestazione.Name = "txtIntestazione"
        Me.txtIntestazione.Size = New System.Drawing.Size(219, 20)
        Me.txtIntestazione.TabIndex = 1
        Me.txtIntestazione.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 74)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(70, 13)
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "Intestazione :"
        Me.Label11.Visible = False
        '
        'dlgStampante
        '
        Me.dlgStampante.UseEXDialog = True
        '
        'cmdGenCodifica
        '
        Me.cmdGenCodifica.Image = My.Resources.Resources.autoformatdocument
        Me.cmdGenCodifica.Location = New System.Drawing.Point(408, 264)
        Me.cmdGenCodifica.Name = "cmdGenCodifica"
        Me.cmdGenCodifica.Size = New System.Drawing.Size(37, 23)
        Me.cmdGenCodifica.TabIndex = 19
        Me.cmdGenCodifica.UseVisualStyleBackColor = True
        Me.cmdGenCodifica.Visible = False
        '
        'txtCliente
        '
        Me.txtCliente.Location = New System.Drawing.Point(97, 24)
        Me.txtCliente.MaxLength = 32756
        Me.txtCliente.Name = "txtCliente"
        Me.txtCliente.Size = New System.Drawing.Size(494, 20)
        Me.txtCliente.TabIndex = 23
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(46, 24)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(45, 13)
        Me.Label16.TabIndex = 25
        Me.Label16.Text = "Cliente :"
        '
        'fraCliente
        '
        Me.fraCliente.Controls.Add(Me.txtCliente1)
        Me.fraCliente.Controls.Add(Me.txtCliente)
        Me.fraCliente.Controls.Add(Me.Label16)
        Me.fraCliente.Location = New System.Drawing.Point(14, 248)
        Me.fraCliente.Name = "fraCliente"
        Me.fraCliente.Size = New System.Drawing.Size(630, 90)
        Me.fraCliente.TabIndex = 26
        Me.fraCliente.TabStop = False
        Me.fraCliente.Visible = False
        '
        'txtCliente1
        '
        Me.txtCliente1.Location = New System.Drawing.Point(97, 50)
        Me.txtCliente1.MaxLength = 32756
        Me.txtCliente1.Name = "txtCliente1"
        Me.txtCliente1.Size = New System.Drawing.Size(494, 20)
        Me.txtCliente1.TabIndex = 26
        '
        'Indirizzo
        '
        Me.Indirizzo.AutoSize = True
        Me.Indirizzo.Location = New System.Drawing.Point(521, 344)
        Me.Indirizzo.Name = "Indirizzo"
        Me.Indirizzo.Size = New System.Drawing.Size(122, 13)
        Me.Indirizzo.TabIndex = 27
        Me.Indirizzo.TabStop = True
        Me.Indirizzo.Text = "www.belviliasrl.it"
        '
        'toolMess
        '
        Me.toolMess.AutoPopDelay = 5000
        Me.toolMess.InitialDelay = 200
        Me.toolMess.ReshowDelay = 100
        '
        'frmPrincipale
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(656, 280)
        Me.Controls.Add(Me.fraGenerali)
        Me.Controls.Add(Me.Indirizzo)
        Me.Controls.Add(Me.fraCliente)
        Me.Controls.Add(Me.Pulsantiera)
        Me.Controls.Add(Me.cmdGenCodifica)
        Me.Controls.Add(Me.fraEanUpc)
        Me.Controls.Add(Me.fraSSCC)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmPrincipale"
        Me.Text = "Etichetta Logistica"
        Me.fraSSCC.ResumeLayout(False)
        Me.fraSSCC.PerformLayout()
        Me.fraEanUpc.ResumeLayout(False)
        Me.fraEanUpc.PerformLayout()
        CType(Me.upNumEtichette, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pulsantiera.ResumeLayout(False)
        Me.Pulsantiera.PerformLayout()
        Me.fraGenerali.ResumeLayout(False)
        Me.fraGenerali.PerformLayout()
        Me.fraCliente.ResumeLayout(False)
        Me.fraCliente.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtEAN As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDescrArt As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCodDitta As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtPallet As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtSSCC As System.Windows.Forms.TextBox
    Friend WithEvents fraSSCC As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtQuantità As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtLotto As System.Windows.Forms.TextBox
    Friend WithEvents txtDataScad As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtCodifica As System.Windows.Forms.TextBox
    Friend WithEvents fraEanUpc As System.Windows.Forms.GroupBox
    Friend WithEvents Pulsantiera As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdCerca As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdPulisci As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdUscita As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdSalvaGenerali As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents fraGenerali As System.Windows.Forms.GroupBox
    Friend WithEvents cmdFile As System.Windows.Forms.Button
    Friend WithEvents txtExcel As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents SaveDialogF As System.Windows.Forms.SaveFileDialog
    Friend WithEvents txtCodAz As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtIntestazione As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmdGenCodifica As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents upNumEtichette As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtStampante As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmdStampante As System.Windows.Forms.Button
    Friend WithEvents dlgStampante As System.Windows.Forms.PrintDialog
    Friend WithEvents txtSeqPall As System.Windows.Forms.TextBox
    Friend WithEvents txtCliente As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents fraCliente As System.Windows.Forms.GroupBox
    Friend WithEvents txtCliente1 As System.Windows.Forms.TextBox
    Friend WithEvents Indirizzo As System.Windows.Forms.LinkLabel
    Friend WithEvents txtPrefisso As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents toolMess As System.Windows.Forms.ToolTip
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label

End Class
