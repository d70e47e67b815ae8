Partial Class FormPrincipal
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents ButtonProcesaBejerman As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents CheckBoxCalculaPorcentaje As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonHollistor As System.Windows.Forms.Button
    Friend WithEvents ButtonCopiar As System.Windows.Forms.Button
    Friend WithEvents PanelCopiaPeriodo As System.Windows.Forms.Panel
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents MaskedTextBoxPeriodoCopia As System.Windows.Forms.MaskedTextBox
    Friend WithEvents ButtonCierraCopia As System.Windows.Forms.Button
    Friend WithEvents ButtonConfirmaCopia As System.Windows.Forms.Button
    Friend WithEvents LabelTasa As System.Windows.Forms.Label
    Friend WithEvents GroupBoxEstudioContable As System.Windows.Forms.GroupBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TextBoxMailConta As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TextBoxTelefonoConta As System.Windows.Forms.TextBox
    Friend WithEvents ButtonContaCierra As System.Windows.Forms.Button
    Friend WithEvents ButtonModificaConta As System.Windows.Forms.Button
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents TextBoxLocalidadConta As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxDireccionConta As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxRazonSocialConta As System.Windows.Forms.TextBox
    Friend WithEvents UltraExplorerBar1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
    Friend WithEvents UltraExplorerBarContainerControl1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents UltraExplorerBarContainerControl2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents UltraExplorerBarContainerControl3 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents ButtonGenerar As System.Windows.Forms.Button
    Friend WithEvents ButtonEmpresas As System.Windows.Forms.Button
    Friend WithEvents ButtonEmpleados As System.Windows.Forms.Button
    Friend WithEvents ButtonDatosConta As System.Windows.Forms.Button
    Friend WithEvents ButtonDescargaActualizaciones As System.Windows.Forms.Button
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents LabelFechaPagoElectronico As System.Windows.Forms.Label
    Friend WithEvents ButtonEstadoCuenta As System.Windows.Forms.Button
    Friend WithEvents DateTimePickerFechaBaja As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelFechaBaja As System.Windows.Forms.Label
    Friend WithEvents ButtonEstadoCuentaE As System.Windows.Forms.Button
    Friend WithEvents ButtonExportaEmpleados As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialogEmpleados As System.Windows.Forms.SaveFileDialog
    Friend WithEvents CheckBoxExcepcion As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel

End Class
