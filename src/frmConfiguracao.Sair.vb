' Closes this form whenever the btnSair button raises its Click event.
Partial Public Class frmConfiguracao
    Inherits System.Windows.Forms.Form

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub
End Class
