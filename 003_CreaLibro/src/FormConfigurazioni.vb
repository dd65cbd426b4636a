''' <summary>
''' Lets the user change the settings that the screens read. Salva keeps them, Annulla restores the
''' saved ones; both go back to the start screen.
''' </summary>
Public Class FormConfigurazioni

    Private Sub FormConfigurazioni_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PropertyGridImpostazioni.SelectedObject = My.Settings
    End Sub

    Private Sub ButtonSalva_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSalva.Click
        My.Settings.Save()
        Close()
    End Sub

    Private Sub ButtonAnnulla_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAnnulla.Click
        My.Settings.Reload()
        Close()
    End Sub

    Private Sub FormConfigurazioni_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        FormAvvio.Show()
    End Sub

End Class
