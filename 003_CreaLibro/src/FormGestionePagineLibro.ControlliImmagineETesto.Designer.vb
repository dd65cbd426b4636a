Partial Class FormGestionePagineLibro
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PanelColoreSfondo As System.Windows.Forms.Panel
    Friend WithEvents PanelColorePrimoPiano As System.Windows.Forms.Panel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ButtonInserisciImmagine As System.Windows.Forms.Button
    Friend WithEvents CheckBoxGriglia As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxTuttaPagina As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonSalvaPaginaChiudi As System.Windows.Forms.Button
    Friend WithEvents TabPageTemp As System.Windows.Forms.TabPage
    Friend WithEvents PictureBoxCopiaImmagine As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonNuovo As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents HScrollBarTrasparenzaImmagine As System.Windows.Forms.HScrollBar
    Friend WithEvents ButtonUndo As System.Windows.Forms.Button
    Friend WithEvents ButtonTesto As System.Windows.Forms.Button
    Friend WithEvents ButtonImmagineSfondo As System.Windows.Forms.Button
    Friend WithEvents TabPageTesto As System.Windows.Forms.TabPage
    Friend WithEvents PanelTesto As System.Windows.Forms.Panel
    Friend WithEvents RTF_Testo As System.Windows.Forms.RichTextBox
    Public WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButtonTaglia As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonCopia As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonIncollatesto As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StripButtonAnnulla As System.Windows.Forms.ToolStripButton
    Friend WithEvents StripButtonRipeti As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StripButtonGrassetto As System.Windows.Forms.ToolStripButton
    Friend WithEvents StripButtonCorsivo As System.Windows.Forms.ToolStripButton
    Friend WithEvents StripButtonSottolineato As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StripButtonImpostaFontCompleto As System.Windows.Forms.ToolStripButton
    Friend WithEvents StripButtonColoretesto As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StripButtonIndenta As System.Windows.Forms.ToolStripButton
    Friend WithEvents StripButtonAnnullaIndentazione As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolstripButtonAllineaSinistra As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonAllineaCentro As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonAllineaDestra As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StripButtonElenchiPuntati As System.Windows.Forms.ToolStripButton
    Friend WithEvents ButtonImportaTesto As System.Windows.Forms.Button
    Friend WithEvents ButtonChiudiTesto As System.Windows.Forms.Button
    Friend WithEvents ButtonConfermaTesto As System.Windows.Forms.Button
    Friend WithEvents CheckBoxTestoTrasparente As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxTestoATuttaPagina As System.Windows.Forms.CheckBox
    Friend WithEvents CatturaImmagini1 As ControlliBririvex.CatturaImmagini

End Class
