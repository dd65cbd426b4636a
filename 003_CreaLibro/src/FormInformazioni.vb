' Closes the information window when its close-configuration button is clicked.
Partial Public Class FormInformazioni

    Private Sub PulsanteChiudiConfigurazione_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PulsanteChiudiConfigurazione.Click
        Close()      ' chiude la finestra
    End Sub

End Class
