<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRicerche
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRicerche))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.BarraMenu = New System.Windows.Forms.ToolStrip()
        Me.cmdFiltra = New System.Windows.Forms.ToolStripSplitButton()
        Me.mnuRicercaSSCC = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtRicSSCC = New System.Windows.Forms.ToolStripTextBox()
        Me.mnuRicercaLotto = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtRicLotto = New System.Windows.Forms.ToolStripTextBox()
        Me.EtichetteDataGridView = New System.Windows.Forms.DataGridView()
        Me.id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SSCC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EAN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescrArt1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cliente1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SeqPall = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Quantita = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Lotto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataScad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UPCEAN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.BarraMenu.SuspendLayout()
        CType(Me.EtichetteDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(509, 286)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Annulla"
        '
        'BarraMenu
        '
        Me.BarraMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdFiltra})
        Me.BarraMenu.Location = New System.Drawing.Point(0, 0)
        Me.BarraMenu.Name = "BarraMenu"
        Me.BarraMenu.Size = New System.Drawing.Size(667, 25)
        Me.BarraMenu.TabIndex = 2
        Me.BarraMenu.Text = "BarraMenu"
        '
        'cmdFiltra
        '
        Me.cmdFiltra.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdFiltra.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRicercaSSCC, Me.mnuRicercaLotto})
        Me.cmdFiltra.Image = CType(resources.GetObject("cmdFiltra.Image"), System.Drawing.Image)
        Me.cmdFiltra.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdFiltra.Name = "cmdFiltra"
        Me.cmdFiltra.Size = New System.Drawing.Size(69, 22)
        Me.cmdFiltra.Text = "Filtra Dati"
        '
        'mnuRicercaSSCC
        '
        Me.mnuRicercaSSCC.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtRicSSCC})
        Me.mnuRicercaSSCC.Name = "mnuRicercaSSCC"
        Me.mnuRicercaSSCC.Size = New System.Drawing.Size(138, 22)
        Me.mnuRicercaSSCC.Text = "Filtra SSCC"
        '
        'txtRicSSCC
        '
        Me.txtRicSSCC.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtRicSSCC.Name = "txtRicSSCC"
        Me.txtRicSSCC.Size = New System.Drawing.Size(100, 21)
        '
        'mnuRicercaLotto
        '
        Me.mnuRicercaLotto.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtRicLotto})
        Me.mnuRicercaLotto.Name = "mnuRicercaLotto"
        Me.mnuRicercaLotto.Size = New System.Drawing.Size(138, 22)
        Me.mnuRicercaLotto.Text = "Filtra Lotto"
        '
        'txtRicLotto
        '
        Me.txtRicLotto.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtRicLotto.Name = "txtRicLotto"
        Me.txtRicLotto.Size = New System.Drawing.Size(100, 21)
        '
        'EtichetteDataGridView
        '
        Me.EtichetteDataGridView.AllowUserToAddRows = False
        Me.EtichetteDataGridView.AllowUserToDeleteRows = False
        Me.EtichetteDataGridView.AllowUserToOrderColumns = True
        Me.EtichetteDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.EtichetteDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.id, Me.SSCC, Me.EAN, Me.DescrArt1, Me.Cliente, Me.Cliente1, Me.SeqPall, Me.Quantita, Me.Lotto, Me.DataScad, Me.UPCEAN})
        Me.EtichetteDataGridView.Location = New System.Drawing.Point(12, 28)
        Me.EtichetteDataGridView.Name = "EtichetteDataGridView"
        Me.EtichetteDataGridView.ReadOnly = True
        Me.EtichetteDataGridView.Size = New System.Drawing.Size(640, 220)
        Me.EtichetteDataGridView.TabIndex = 3
        '
        'id
        '
        Me.id.HeaderText = "id"
        Me.id.Name = "id"
        Me.id.ReadOnly = True
        Me.id.Visible = False
        '
        'SSCC
        '
        Me.SSCC.HeaderText = "SSCC"
        Me.SSCC.Name = "SSCC"
        Me.SSCC.ReadOnly = True
        '
        'EAN
        '
        Me.EAN.HeaderText = "GTIN"
        Me.EAN.Name = "EAN"
        Me.EAN.ReadOnly = True
        '
        'DescrArt1
        '
        Me.DescrArt1.HeaderText = "Articolo"
        Me.DescrArt1.Name = "DescrArt1"
        Me.DescrArt1.ReadOnly = True
        '
        'Cliente
        '
        Me.Cliente.HeaderText = "Cliente"
        Me.Cliente.Name = "Cliente"
        Me.Cliente.ReadOnly = True
        '
        'Cliente1
        '
        Me.Cliente1.HeaderText = "Destinazione"
        Me.Cliente1.Name = "Cliente1"
        Me.Cliente1.ReadOnly = True
        '
        'SeqPall
        '
        Me.SeqPall.HeaderText = "Sequenza Pallet"
        Me.SeqPall.Name = "SeqPall"
        Me.SeqPall.ReadOnly = True
        '
        'Quantita
        '
        Me.Quantita.HeaderText = "Quantità"
        Me.Quantita.Name = "Quantita"
        Me.Quantita.ReadOnly = True
        '
        'Lotto
        '
        Me.Lotto.HeaderText = "Lotto"
        Me.Lotto.Name = "Lotto"
        Me.Lotto.ReadOnly = True
        '
        'DataScad
        '
        Me.DataScad.HeaderText = "Scadenza"
        Me.DataScad.Name = "DataScad"
        Me.DataScad.ReadOnly = True
        '
        'UPCEAN
        '
        Me.UPCEAN.HeaderText = "Cod. EanUpc"
        Me.UPCEAN.Name = "UPCEAN"
        Me.UPCEAN.ReadOnly = True
        '
        'frmRicerche
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(667, 327)
        Me.Controls.Add(Me.EtichetteDataGridView)
        Me.Controls.Add(Me.BarraMenu)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRicerche"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Ricerca etichetta"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.BarraMenu.ResumeLayout(False)
        Me.BarraMenu.PerformLayout()
        CType(Me.EtichetteDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents BarraMenu As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdFiltra As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents mnuRicercaSSCC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRicercaLotto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtRicSSCC As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents txtRicLotto As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents EtichetteDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SSCC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EAN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescrArt1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cliente1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SeqPall As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Quantita As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Lotto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataScad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UPCEAN As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
