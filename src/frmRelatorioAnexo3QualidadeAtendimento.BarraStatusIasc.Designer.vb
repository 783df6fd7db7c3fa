Partial Class frmRelatorioAnexo3QualidadeAtendimento
    Inherits System.Windows.Forms.Form

    Friend WithEvents pgb As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents tsslblPerc As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslblInfo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsbPesquisar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbExportarXml As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSequencia As System.Windows.Forms.TextBox
    Friend WithEvents chkXmlAlteracao As System.Windows.Forms.CheckBox
    Friend WithEvents cmbCidade As System.Windows.Forms.ComboBox
    Friend WithEvents btIasc As System.Windows.Forms.ToolStripButton
    Friend WithEvents chk_IASC As System.Windows.Forms.CheckBox
    Friend WithEvents dtp_IASC_MesAno_Fim As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtp_IASC_MesAno_Ini As System.Windows.Forms.DateTimePicker
    Friend WithEvents Lbl_IASC_Ate As System.Windows.Forms.Label
End Class
