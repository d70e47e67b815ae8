Partial Class FormPrincipal
    Inherits System.Windows.Forms.Form

    Friend WithEvents TimerWebService As System.Windows.Forms.Timer
    Friend WithEvents TimerBar As System.Windows.Forms.Timer
    Friend WithEvents GroupBoxEmpresa As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ComboBoxEmpresasEmpresas As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ButtonNuevaEmpresa As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxLocalidad As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxDomicilio As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents ButtonGrabarEmpresa As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxActivaEmpresa As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonModificarEmpresa As System.Windows.Forms.Button
    Friend WithEvents ButtonCancelarEmpresa As System.Windows.Forms.Button
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents ButtonSalir As System.Windows.Forms.Button
    Friend WithEvents ComboBoxEmpresasEmpleados As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonCancelarEmpleados As System.Windows.Forms.Button
    Friend WithEvents GroupBoxEmpleados As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridViewEmpleadosEmpresa As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonEmpresaCierra As System.Windows.Forms.Button
    Friend WithEvents ButtonEmpleadosCierra As System.Windows.Forms.Button
    Friend WithEvents CheckBoxActivo As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxAfiliado As System.Windows.Forms.CheckBox
    Friend WithEvents TextBoxNombreApellido As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ButtonNuevoEmpleado As System.Windows.Forms.Button
    Friend WithEvents ButtonModificarEmpleado As System.Windows.Forms.Button
    Friend WithEvents ButtonGrabarEmpleado As System.Windows.Forms.Button
    Friend WithEvents LabelCUITEmpleados As System.Windows.Forms.Label
    Friend WithEvents LabelDescripcionEmpleados As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxGeneracion As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents LabelDescripcionGenera As System.Windows.Forms.Label
    Friend WithEvents LabelCUITGenera As System.Windows.Forms.Label
    Friend WithEvents ComboBoxEmpresasGenera As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonGeneraCierra As System.Windows.Forms.Button
    Friend WithEvents ButtonCancelarGenera As System.Windows.Forms.Button
    Friend WithEvents MaskedTextBoxPeriodo As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents RadioButtonRectificativa As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonOriginal As System.Windows.Forms.RadioButton
    Friend WithEvents TabControlGenerar As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage

End Class
