''' <summary>
''' Shows the program's title and version, then closes itself on the timer's first tick.
''' </summary>
Public Class frmSplash

    Private Sub frmSplash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblApplicazione.Text = My.Application.Info.Title & " " & My.Application.Info.Version.ToString()
    End Sub

    Private Sub tmrChiusura_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrChiusura.Tick
        ' Stopping first keeps a later tick from closing the form again.
        tmrChiusura.Stop()
        Me.Close()
    End Sub
End Class
