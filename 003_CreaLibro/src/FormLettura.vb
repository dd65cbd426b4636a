''' <summary>
''' Shows a reading window styled from saved user settings when it loads, and sends focus straight
''' to the Flash control on FormLibro whenever the text box or its panel gets it.
''' </summary>
Public Class FormLettura
    Private Sub FormLettura_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        RichTextBoxLettura.BackColor = My.Settings.ColoreSfondoTesto
        ' The panel takes the same colour as the text box, so the margins around the text blend
        ' in.
        TableLayoutPanel1.BackColor = My.Settings.ColoreSfondoTesto
        RichTextBoxLettura.ForeColor = My.Settings.ColoreCaratteri
        RichTextBoxLettura.Font = My.Settings.QualeFont
    End Sub

    Private Sub RichTextBoxLettura_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles RichTextBoxLettura.GotFocus
        FormLibro.AxShockwaveFlash1.Focus()
    End Sub

    Private Sub TableLayoutPanel1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TableLayoutPanel1.GotFocus
        FormLibro.AxShockwaveFlash1.Focus()
    End Sub
End Class
