<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormActualizaciones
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
        Me.ListBoxArchivos = New System.Windows.Forms.ListBox()
        Me.ButtonCerrar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ListBoxArchivos
        '
        Me.ListBoxArchivos.FormattingEnabled = True
        Me.ListBoxArchivos.Location = New System.Drawing.Point(12, 12)
        Me.ListBoxArchivos.Name = "ListBoxArchivos"
        Me.ListBoxArchivos.Size = New System.Drawing.Size(360, 134)
        Me.ListBoxArchivos.TabIndex = 0
        '
        'ButtonCerrar
        '
        Me.ButtonCerrar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonCerrar.Location = New System.Drawing.Point(270, 156)
        Me.ButtonCerrar.Name = "ButtonCerrar"
        Me.ButtonCerrar.Size = New System.Drawing.Size(102, 30)
        Me.ButtonCerrar.TabIndex = 1
        Me.ButtonCerrar.Text = "Cerrar"
        Me.ButtonCerrar.UseVisualStyleBackColor = True
        '
        'FormActualizaciones
        '
        Me.AcceptButton = Me.ButtonCerrar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 198)
        Me.Controls.Add(Me.ListBoxArchivos)
        Me.Controls.Add(Me.ButtonCerrar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormActualizaciones"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Actualizaciones"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ListBoxArchivos As System.Windows.Forms.ListBox
    Friend WithEvents ButtonCerrar As System.Windows.Forms.Button
End Class
