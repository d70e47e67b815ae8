''' <summary>
''' Drives FormPrincipal's employees panel through its buttons, as a user would, and checks the
''' grid, the counters, the database and the exported text file. AbrirEmpleados prepares each test:
''' a new database, the accounting firm's data, two companies inserted straight into Empresas, and
''' the panel opened on the first of them. Cargar then adds one employee per call through the new
''' and save buttons. Grilla flattens each grid row into six formatted cells joined by '|', so a
''' whole row is compared as one string. File dialogs are answered from Archivos, which must be
''' filled before each click that opens one.
''' </summary>
Public Class Empleados

    Private Shared Function AbrirEmpleados() As FormPrincipal
        Dim f = Abrir()
        CompletarEstudio(f)
        ' Both rows are inserted already marked active and verified, so no CUIT check is involved;
        ' index 0 of the combo then shows the first CUIT, as the first test asserts.
        Consultar("INSERT INTO Empresas ( CUIT, Descripcion, Activa, Verificada ) VALUES ('30-71234567-1', 'METALURGICA DEL LITORAL SA', 'S', 'S'), " &
                  "('30-70001112-3', 'TRANSPORTES DEL RIO SA', 'S', 'S')")
        f.ButtonEmpleados.PerformClick()
        ' Selecting a company loads its employees into the grid, which starts empty here.
        f.ComboBoxEmpresasEmpleados.SelectedIndex = 0
        Return f
    End Function

    Private Shared Sub Cargar(ByVal f As FormPrincipal, ByVal cuil As String, ByVal nombre As String, ByVal afiliado As Boolean)
        f.ButtonNuevoEmpleado.PerformClick()
        f.MaskedTextBoxCUILAlta.Text = cuil
        f.TextBoxNombreApellido.Text = nombre
        ' Every employee gets the same fixed entry date, so grid rows and exported lines can be
        ' compared as fixed strings.
        f.DateTimePickerIngresoEmpleado.Value = #3/1/2020#
        f.CheckBoxAfiliado.Checked = afiliado
        f.ButtonGrabarEmpleado.PerformClick()
    End Sub

    Private Shared Function Grilla(ByVal f As FormPrincipal) As String()
        ' Cells are read by column name; FormattedValue gives the text as displayed, so the CUIL
        ' shows with its dashes and an empty FechaBaja leaves nothing after the last '|'.
        Return f.DataGridViewEmpleadosEmpresa.Rows.Cast(Of DataGridViewRow).Select(
            Function(r) String.Join("|", {"CUIL", "Nombre", "ingreso", "Afiliado", "Activo", "FechaBaja"}.Select(Function(c) r.Cells(c).FormattedValue))).ToArray()
    End Function

    <Fact>
    Public Sub EmpleadosSeCarganSeModificanYSeCuentan()
        Dim f = AbrirEmpleados()
        Try
            Assert.Equal("30-71234567-1", f.LabelCUITEmpleados.Text)
            Cargar(f, "20123456786", "GOMEZ ANA", True)
            Cargar(f, "20285554447", "LOPEZ LUIS", False)
            ' The 11 typed digits are shown in 2-8-1 groups. The unaffiliated employee counts as
            ' an employee but not as an affiliate, giving 2 employees and 1 affiliate.
            Assert.Equal({"20-12345678-6|GOMEZ ANA|01/03/2020|S|S|", "20-28555444-7|LOPEZ LUIS|01/03/2020|N|S|"}, Grilla(f))
            Assert.Equal({"Empleados 2", "Afiliados 1"}, {f.LabelCantidadEmpleados.Text, f.LabelCantidadAfiliados.Text})
            f.DataGridViewEmpleadosEmpresa.CurrentCell = f.DataGridViewEmpleadosEmpresa.Rows(1).Cells("Nombre")
            f.ButtonModificarEmpleado.PerformClick()
            Assert.Equal("LOPEZ LUIS", f.TextBoxNombreApellido.Text)
            ' Unchecking Activo must make the leaving-date picker visible, and the next lines fill
            ' it in and save.
            f.CheckBoxActivo.Checked = False
            Assert.True(f.DateTimePickerFechaBaja.Visible)
            f.DateTimePickerFechaBaja.Value = #10/31/2026#
            f.ButtonGrabarEmpleado.PerformClick()
            Assert.Equal("20-28555444-7|LOPEZ LUIS|01/03/2020|N|N|31/10/2026", Grilla(f)(1))
            ' Once the employee has left, the count drops to 1. The affiliate count stays at 1
            ' because that employee was not affiliated.
            Assert.Equal({"Empleados 1", "Afiliados 1"}, {f.LabelCantidadEmpleados.Text, f.LabelCantidadAfiliados.Text})
        Finally
            Cerrar()
        End Try
        ' Reopening without deleting the database proves the leaving date was written to the file,
        ' not only kept in the grid.
        f = Abrir(BaseNueva:=False)
        Try
            Assert.Equal({"2026-10-31"}, Consultar("SELECT date(FechaBaja) AS Fila FROM Empleados WHERE Activo = 'N'"))
        Finally
            Cerrar()
        End Try
    End Sub

    <Fact>
    Public Sub ExportaLosActivosEImportaEnOtraEmpresa()
        Dim f = AbrirEmpleados()
        Dim Archivo = Path.Combine(Path.GetTempPath(), "Empleados METALURGICA.txt")
        Try
            Cargar(f, "20123456786", "GOMEZ ANA", True)
            Cargar(f, "20285554447", "LOPEZ LUIS", False)
            f.DataGridViewEmpleadosEmpresa.CurrentCell = f.DataGridViewEmpleadosEmpresa.Rows(1).Cells("Nombre")
            f.ButtonModificarEmpleado.PerformClick()
            f.CheckBoxActivo.Checked = False
            f.ButtonGrabarEmpleado.PerformClick()
            ' The save dialog opened by the export click takes this path from the queue.
            Archivos.Enqueue(Archivo)
            f.ButtonExportaEmpleados.PerformClick()
            ' Only the active employee is exported, as one ';' separated line: CUIL without
            ' dashes, name, entry date with dashes, and affiliation flag.
            Assert.Equal({"20123456786;GOMEZ ANA;01-03-2020;S"}, File.ReadAllLines(Archivo))
            f.ButtonCancelarEmpleados.PerformClick()
            ' The second company, which has no employees yet.
            f.ComboBoxEmpresasEmpleados.SelectedIndex = 1
            Archivos.Enqueue(Archivo)
            f.ButtonImportarEmpleados.PerformClick()
            ' Importing the exported file adds that employee to the second company as active.
            Assert.Equal({"20-12345678-6|GOMEZ ANA|01/03/2020|S|S|"}, Grilla(f))
            Assert.Equal({"Empleados 1", "Afiliados 1"}, {f.LabelCantidadEmpleados.Text, f.LabelCantidadAfiliados.Text})
            ' An active employee stored with no entry date stops the export with its message.
            Consultar("INSERT INTO Empleados ( Empresa, CUIL, Nombre, Afiliado, Activo ) VALUES (2, '27-33444555-2', 'RUIZ MARTA', 'N', 'S')")
            ' Switching to the other company and back reloads the grid, so the row inserted by SQL
            ' is picked up.
            f.ComboBoxEmpresasEmpleados.SelectedIndex = 0
            f.ComboBoxEmpresasEmpleados.SelectedIndex = 1
            Mensajes.Clear()
            Archivos.Enqueue(Archivo)
            f.ButtonExportaEmpleados.PerformClick()
            ' The export stops with exactly one message, its button stays enabled, and the file
            ' still holds only the earlier line.
            Assert.Single(Mensajes)
            Assert.True(f.ButtonExportaEmpleados.Enabled)
            Assert.Equal({"20123456786;GOMEZ ANA;01-03-2020;S"}, File.ReadAllLines(Archivo))
        Finally
            Cerrar()
            File.Delete(Archivo)
        End Try
    End Sub

    <Fact>
    Public Sub ImportarRechazaUnaLineaFueraDeFormato()
        Dim f = AbrirEmpleados()
        Dim Archivo = Path.GetTempFileName()
        Try
            File.WriteAllLines(Archivo, {"20123456786;GOMEZ ANA;01-03-2020;S", "20285554447;LOPEZ LUIS;2020-03-01;N"})
            Mensajes.Clear()
            Archivos.Enqueue(Archivo)
            f.ButtonImportarEmpleados.PerformClick()
            Assert.Single(Mensajes)
            Assert.StartsWith("En la linea 2 ", Mensajes(0))
            Assert.Empty(Grilla(f))
            Assert.Empty(Consultar("SELECT Nombre AS Fila FROM Empleados"))
        Finally
            Cerrar()
            File.Delete(Archivo)
        End Try
    End Sub

End Class
