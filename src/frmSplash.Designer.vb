<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSplash
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblApplicazione = New System.Windows.Forms.Label()
        Me.tmrChiusura = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'lblApplicazione
        '
        Me.lblApplicazione.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblApplicazione.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApplicazione.Name = "lblApplicazione"
        Me.lblApplicazione.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tmrChiusura
        '
        Me.tmrChiusura.Enabled = True
        Me.tmrChiusura.Interval = 2000
        '
        'frmSplash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(360, 120)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblApplicazione)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmSplash"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblApplicazione As System.Windows.Forms.Label
    Friend WithEvents tmrChiusura As System.Windows.Forms.Timer

End Class
