<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormPaginaLayoutAX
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormPaginaLayoutAX))
        Me.AxImageKitPaginaLibro = New AxIMAGEKIT7Lib.AxImageKit()
        CType(Me.AxImageKitPaginaLibro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AxImageKitPaginaLibro
        '
        Me.AxImageKitPaginaLibro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AxImageKitPaginaLibro.Location = New System.Drawing.Point(0, 0)
        Me.AxImageKitPaginaLibro.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.AxImageKitPaginaLibro.Name = "AxImageKitPaginaLibro"
        Me.AxImageKitPaginaLibro.OcxState = CType(resources.GetObject("AxImageKitPaginaLibro.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxImageKitPaginaLibro.Size = New System.Drawing.Size(483, 657)
        Me.AxImageKitPaginaLibro.TabIndex = 3
        '
        'FormPaginaLayoutAX
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(483, 657)
        Me.Controls.Add(Me.AxImageKitPaginaLibro)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Name = "FormPaginaLayoutAX"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.TopMost = True
        CType(Me.AxImageKitPaginaLibro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents AxImageKitPaginaLibro As AxIMAGEKIT7Lib.AxImageKit
End Class
