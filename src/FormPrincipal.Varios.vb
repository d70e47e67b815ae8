' Handlers on the main form for tab switching, the account-statement dialog, the inactive-employee
' checkbox, exporting active employees to a text file, and startup checks on first activation,
' plus disposal of the form's components. The export reads straight from the employee grid and
' writes one semicolon-separated line per active row. FormActivado is form-level state that makes
' the startup block in Activated run only once.
Imports System.Data.SqlServerCe
Imports PdfSharp
Imports System.Math
Imports BytescoutBarcodeEmbedded_f4efe8215b724064af160803ec1b1ed3
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Pkcs
Imports System.ComponentModel


Partial Public Class FormPrincipal
    Inherits System.Windows.Forms.Form

    Private Sub TabControlGenerar_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles TabControlGenerar.Selecting
        If TabControlGenerar.SelectedIndex = 1 Then
            DataGridViewDeclaras.ClearSelection()
        End If
    End Sub


    Private Sub ButtonEstadoCuenta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEstadoCuenta.Click
        FormEstadoCuenta.ShowDialog()
    End Sub

    Private Sub CheckBoxActivo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxActivo.CheckedChanged
        ' The leave-date controls are only shown here; checking the box again does not hide them.
        If CheckBoxActivo.CheckState = CheckState.Unchecked Then
            LabelFechaBaja.Visible = True
            DateTimePickerFechaBaja.Visible = True
        End If

    End Sub

    Private Sub ButtonEstadoCuentaE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEstadoCuentaE.Click
        FormEstadoCuenta.ShowDialog()
    End Sub

    Private Sub ButtonExportaEmpleados_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExportaEmpleados.Click
        Dim NumeroArchivo As Integer
        SaveFileDialogEmpleados.Filter = "Archivo Txt|*.txt"
        SaveFileDialogEmpleados.Title = "Guardar archivo empleados de empresa " & ComboBoxEmpresasEmpleados.Text
        SaveFileDialogEmpleados.FileName = "Empleados " & ComboBoxEmpresasEmpleados.Text

        If SaveFileDialogEmpleados.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The button stays disabled while the file is written and is re-enabled after either
            ' success or an error, so a second export can't start mid-write.
            ButtonExportaEmpleados.Enabled = False

            ' With an empty grid no file is written, but the finish message still appears. A row
            ' that can't be written stops the export with its message, and the file is closed.
            Try
                If DataGridViewEmpleadosEmpresa.RowCount > 0 Then
                    NumeroArchivo = FreeFile()
                    FileOpen(NumeroArchivo, SaveFileDialogEmpleados.FileName, OpenMode.Output)

                    For Each row As DataGridViewRow In DataGridViewEmpleadosEmpresa.Rows
                        ' Only rows whose Activo cell is exactly "S" are exported.
                        If row.Cells("Activo").Value = "S" Then
                            ' Each line is the CUIL with its dashes removed, the name, the ingreso
                            ' date reformatted as dd-MM-yyyy, and Afiliado, separated by
                            ' semicolons.
                            PrintLine(NumeroArchivo, Replace(row.Cells("CUIL").Value, "-", "") & ";" & row.Cells("Nombre").Value & ";" & DateValue(row.Cells("ingreso").Value).ToString("dd-MM-yyyy") & ";" & row.Cells("Afiliado").Value)
                        End If
                    Next
                    FileClose(NumeroArchivo)
                End If
                MessageBox.Show("Proceso finalizo", "Estadistica")
            Catch ex As Exception
                FileClose(NumeroArchivo)
                MsgBox(ex.Message)
            End Try
            ButtonExportaEmpleados.Enabled = True
        End If


    End Sub

    Private Sub FormPrincipal_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' The first activation runs the structure, DLL and image checks and starts both timers;
        ' later activations skip all of it because the flag is set below.
        If FormActivado = False Then
            VerificarEstructuraBase()

            TimerBar.Enabled = True
            ToolStripProgressBar.Value += 1
            ' DoEvents lets the progress bar repaint before the slower DLL and image checks run.
            System.Windows.Forms.Application.DoEvents()

            TimerWebService.Enabled = True

            VerificarDLL()
            VerificarImg()
        End If
        FormActivado = True
    End Sub

    Private Sub MaskedTextBoxPeriodo_MaskInputRejected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles MaskedTextBoxPeriodo.MaskInputRejected
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False, the form's components are left alone and only the base form
            ' disposes.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is disposed even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
