<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEstadoCuenta
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LabelEmpresa = New System.Windows.Forms.Label()
        Me.DataGridViewEnvios = New System.Windows.Forms.DataGridView()
        Me.ButtonCerrar = New System.Windows.Forms.Button()
        CType(Me.DataGridViewEnvios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelEmpresa
        '
        Me.LabelEmpresa.BackColor = System.Drawing.SystemColors.Window
        Me.LabelEmpresa.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelEmpresa.Location = New System.Drawing.Point(12, 12)
        Me.LabelEmpresa.Name = "LabelEmpresa"
        Me.LabelEmpresa.Size = New System.Drawing.Size(560, 20)
        Me.LabelEmpresa.TabIndex = 0
        Me.LabelEmpresa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DataGridViewEnvios
        '
        Me.DataGridViewEnvios.AllowUserToAddRows = False
        Me.DataGridViewEnvios.AllowUserToDeleteRows = False
        Me.DataGridViewEnvios.BackgroundColor = System.Drawing.Color.Azure
        Me.DataGridViewEnvios.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewEnvios.Location = New System.Drawing.Point(12, 44)
        Me.DataGridViewEnvios.Name = "DataGridViewEnvios"
        Me.DataGridViewEnvios.ReadOnly = True
        Me.DataGridViewEnvios.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridViewEnvios.Size = New System.Drawing.Size(760, 300)
        Me.DataGridViewEnvios.TabIndex = 1
        '
        'ButtonCerrar
        '
        Me.ButtonCerrar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonCerrar.Location = New System.Drawing.Point(670, 356)
        Me.ButtonCerrar.Name = "ButtonCerrar"
        Me.ButtonCerrar.Size = New System.Drawing.Size(102, 30)
        Me.ButtonCerrar.TabIndex = 2
        Me.ButtonCerrar.Text = "Cerrar"
        Me.ButtonCerrar.UseVisualStyleBackColor = True
        '
        'FormEstadoCuenta
        '
        Me.AcceptButton = Me.ButtonCerrar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 398)
        Me.Controls.Add(Me.LabelEmpresa)
        Me.Controls.Add(Me.DataGridViewEnvios)
        Me.Controls.Add(Me.ButtonCerrar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormEstadoCuenta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Estado de cuenta"
        CType(Me.DataGridViewEnvios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LabelEmpresa As System.Windows.Forms.Label
    Friend WithEvents DataGridViewEnvios As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonCerrar As System.Windows.Forms.Button
End Class
