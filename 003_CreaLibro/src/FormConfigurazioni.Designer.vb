<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormConfigurazioni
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
        Me.PropertyGridImpostazioni = New System.Windows.Forms.PropertyGrid
        Me.ButtonSalva = New System.Windows.Forms.Button
        Me.ButtonAnnulla = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'PropertyGridImpostazioni
        '
        Me.PropertyGridImpostazioni.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PropertyGridImpostazioni.Location = New System.Drawing.Point(12, 12)
        Me.PropertyGridImpostazioni.Name = "PropertyGridImpostazioni"
        Me.PropertyGridImpostazioni.Size = New System.Drawing.Size(560, 480)
        Me.PropertyGridImpostazioni.TabIndex = 0
        '
        'ButtonSalva
        '
        Me.ButtonSalva.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonSalva.Location = New System.Drawing.Point(372, 502)
        Me.ButtonSalva.Name = "ButtonSalva"
        Me.ButtonSalva.Size = New System.Drawing.Size(95, 30)
        Me.ButtonSalva.TabIndex = 1
        Me.ButtonSalva.Text = "Salva"
        '
        'ButtonAnnulla
        '
        Me.ButtonAnnulla.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonAnnulla.Location = New System.Drawing.Point(477, 502)
        Me.ButtonAnnulla.Name = "ButtonAnnulla"
        Me.ButtonAnnulla.Size = New System.Drawing.Size(95, 30)
        Me.ButtonAnnulla.TabIndex = 2
        Me.ButtonAnnulla.Text = "Annulla"
        '
        'FormConfigurazioni
        '
        Me.ClientSize = New System.Drawing.Size(584, 544)
        Me.Controls.Add(Me.PropertyGridImpostazioni)
        Me.Controls.Add(Me.ButtonSalva)
        Me.Controls.Add(Me.ButtonAnnulla)
        Me.Name = "FormConfigurazioni"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configurazioni"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PropertyGridImpostazioni As System.Windows.Forms.PropertyGrid
    Friend WithEvents ButtonSalva As System.Windows.Forms.Button
    Friend WithEvents ButtonAnnulla As System.Windows.Forms.Button
End Class
