<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPeriodoProva
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pBarScad = New System.Windows.Forms.ProgressBar()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.cmdProva = New System.Windows.Forms.Button()
        Me.lblGiorniRimanenti = New System.Windows.Forms.Label()
        Me.cmdAttiva = New System.Windows.Forms.Button()
        Me.lblScritta = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pBarScad
        '
        Me.pBarScad.Location = New System.Drawing.Point(12, 117)
        Me.pBarScad.Name = "pBarScad"
        Me.pBarScad.Size = New System.Drawing.Size(411, 23)
        Me.pBarScad.Step = 1
        Me.pBarScad.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pBarScad.TabIndex = 14
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(86, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Annulla"
        '
        'cmdProva
        '
        Me.cmdProva.Location = New System.Drawing.Point(148, 146)
        Me.cmdProva.Name = "cmdProva"
        Me.cmdProva.Size = New System.Drawing.Size(114, 23)
        Me.cmdProva.TabIndex = 13
        Me.cmdProva.Text = "Continua prova"
        '
        'lblGiorniRimanenti
        '
        Me.lblGiorniRimanenti.Location = New System.Drawing.Point(12, 92)
        Me.lblGiorniRimanenti.Name = "lblGiorniRimanenti"
        Me.lblGiorniRimanenti.Size = New System.Drawing.Size(279, 22)
        Me.lblGiorniRimanenti.TabIndex = 12
        '
        'cmdAttiva
        '
        Me.cmdAttiva.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdAttiva.Location = New System.Drawing.Point(3, 3)
        Me.cmdAttiva.Name = "cmdAttiva"
        Me.cmdAttiva.Size = New System.Drawing.Size(74, 23)
        Me.cmdAttiva.TabIndex = 0
        Me.cmdAttiva.Text = "Attivazione"
        '
        'lblScritta
        '
        Me.lblScritta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblScritta.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScritta.Location = New System.Drawing.Point(12, 9)
        Me.lblScritta.Name = "lblScritta"
        Me.lblScritta.Size = New System.Drawing.Size(411, 71)
        Me.lblScritta.TabIndex = 11
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.cmdAttiva, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(263, 204)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(160, 29)
        Me.TableLayoutPanel1.TabIndex = 10
        '
        'frmPeriodoProva
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(435, 245)
        Me.Controls.Add(Me.pBarScad)
        Me.Controls.Add(Me.cmdProva)
        Me.Controls.Add(Me.lblGiorniRimanenti)
        Me.Controls.Add(Me.lblScritta)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPeriodoProva"
        Me.Text = "frmPeriodoProva"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pBarScad As System.Windows.Forms.ProgressBar
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents cmdProva As System.Windows.Forms.Button
    Friend WithEvents lblGiorniRimanenti As System.Windows.Forms.Label
    Friend WithEvents cmdAttiva As System.Windows.Forms.Button
    Friend WithEvents lblScritta As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel

End Class
