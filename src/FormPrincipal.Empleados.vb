Partial Public Class FormPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The employees panel at rest: the combo to choose a company, whose labels then cover it,
    ''' no employees and no save button.
    ''' </summary>
    Private Sub PreparaGroupBoxEmpleado()
        ' LlenarComboEmpresas ends with no company selected. The steps after it put the labels,
        ' grid and buttons back to rest, whatever the combo's change event did during the refill.
        LlenarComboEmpresas(ComboBoxEmpresasEmpleados)
        LabelCUITEmpleados.Visible = False
        LabelDescripcionEmpleados.Visible = False
        DataGridViewEmpleadosEmpresa.DataSource = Nothing
        ' The trailing space matches the prefix that CargarGrillaEmpleados puts before the count.
        LabelCantidadEmpleados.Text = "Empleados "
        LabelCantidadAfiliados.Text = "Afiliados"
        ButtonExportaEmpleados.Visible = False
        ButtonModificarEmpleado.Visible = False
        ' Besides emptying the boxes, this sets IdEmpleado to 0 and hides the save button.
        LimpiarEmpleado()
    End Sub

    ''' <summary>
    ''' Empties the employee's boxes, for a new employee: active, entering today.
    ''' </summary>
    Private Sub LimpiarEmpleado()
        ' 0 marks a new employee: ButtonGrabarEmpleado_Click inserts when IdEmpleado is 0 and
        ' updates that id otherwise.
        IdEmpleado = 0
        MaskedTextBoxCUILAlta.Text = ""
        TextBoxNombreApellido.Text = ""
        DateTimePickerIngresoEmpleado.Value = Today
        CheckBoxAfiliado.Checked = False
        CheckBoxActivo.Checked = True
        ' The leaving-date picker is reset and hidden. Grabar stores its date only when
        ' CheckBoxActivo is unchecked.
        DateTimePickerFechaBaja.Value = Today
        LabelFechaBaja.Visible = False
        DateTimePickerFechaBaja.Visible = False
        ButtonGrabarEmpleado.Visible = False
    End Sub

    Private Sub ComboBoxEmpresasEmpleados_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEmpresasEmpleados.SelectedIndexChanged
        ' Skips the events raised while PreparaGroupBoxEmpleado refills the combo under
        ' IniciaGroupEmpleado, and the event raised when the selection is set back to -1.
        If IniciaGroupEmpleado Or ComboBoxEmpresasEmpleados.SelectedIndex < 0 Then Exit Sub
        ' Each item is a DataRowView of the table filled by LlenarComboEmpresas, so the columns
        ' are read by name.
        Dim Empresa As DataRowView = ComboBoxEmpresasEmpleados.SelectedItem
        ' IdEmpresa is shared form state, and the companies panel writes it too. The grid query,
        ' the new-employee INSERT and the import all take the company from it, so it is set before
        ' they run.
        IdEmpresa = CStr(Empresa("IdEmpresa"))
        LabelCUITEmpleados.Text = Empresa("CUIT")
        LabelDescripcionEmpleados.Text = Empresa("Descripcion")
        LabelCUITEmpleados.Visible = True
        LabelDescripcionEmpleados.Visible = True
        ' Clearing hides Grabar and zeroes IdEmpleado, so an employee loaded from the previous
        ' company cannot be saved while this company is shown.
        LimpiarEmpleado()
        CargarGrillaEmpleados()
        ButtonExportaEmpleados.Visible = True
        ButtonModificarEmpleado.Visible = True
    End Sub

    ''' <summary>
    ''' The company's employees in the grid, and the counts of its active employees and affiliates.
    ''' </summary>
    Private Sub CargarGrillaEmpleados()
        Dim Empleados As New DataTable
        ' Ingreso is aliased to "ingreso" because the date format below and
        ' ButtonModificarEmpleado_Click address the column by that name.
        cmd = New SqlCeCommand("SELECT IdEmpleado, CUIL, Nombre, Ingreso AS ingreso, Afiliado, Activo, FechaBaja FROM Empleados " &
                               "WHERE Empresa = @Empresa ORDER BY Nombre", conn)
        cmd.Parameters.AddWithValue("@Empresa", IdEmpresa)
        Dim Adaptador As New SqlCeDataAdapter(cmd)
        Adaptador.Fill(Empleados)
        DataGridViewEmpleadosEmpresa.DataSource = Empleados
        ' IdEmpleado stays in the table but is hidden. Modificar reads it from the row's
        ' DataBoundItem.
        DataGridViewEmpleadosEmpresa.Columns("IdEmpleado").Visible = False
        DataGridViewEmpleadosEmpresa.Columns("ingreso").DefaultCellStyle.Format = "dd/MM/yyyy"
        DataGridViewEmpleadosEmpresa.Columns("FechaBaja").DefaultCellStyle.Format = "dd/MM/yyyy"
        DataGridViewEmpleadosEmpresa.Columns("FechaBaja").HeaderText = "Fecha Baja"
        ' The counts come from the DataTable and include only rows with Activo = 'S'. For example,
        ' 5 rows with 4 active, 2 of them affiliated, give "Empleados 4" and "Afiliados 2",
        ' although the grid lists all 5.
        LabelCantidadEmpleados.Text = "Empleados " & Empleados.Select("Activo = 'S'").Length
        LabelCantidadAfiliados.Text = "Afiliados " & Empleados.Select("Activo = 'S' AND Afiliado = 'S'").Length
    End Sub

    Private Sub ButtonNuevoEmpleado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevoEmpleado.Click
        ' Without a selection, IdEmpresa could still hold a company chosen elsewhere, and a new
        ' employee would be inserted under it.
        If ComboBoxEmpresasEmpleados.SelectedIndex < 0 Then
            msg = "Seleccione la empresa"
            style = MsgBoxStyle.OkOnly
            title = "Aviso de validación"
            MsgBox(msg, style, title)
            Exit Sub
        End If
        LimpiarEmpleado()
        ' LimpiarEmpleado hid the button. Showing it here opens the entry.
        ButtonGrabarEmpleado.Visible = True
        MaskedTextBoxCUILAlta.Focus()
    End Sub

    ''' <summary>
    ''' The employee of the selected row into the boxes, for Grabar to save.
    ''' </summary>
    Private Sub ButtonModificarEmpleado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonModificarEmpleado.Click
        ' There is no current row when the grid is empty or unbound.
        If DataGridViewEmpleadosEmpresa.CurrentRow Is Nothing Then Exit Sub
        Dim Empleado As DataRowView = DataGridViewEmpleadosEmpresa.CurrentRow.DataBoundItem
        ' Clearing first resets the leaving-date picker to today, so a row with a NULL FechaBaja
        ' shows today rather than the previous employee's date.
        LimpiarEmpleado()
        IdEmpleado = Empleado("IdEmpleado")
        MaskedTextBoxCUILAlta.Text = Empleado("CUIL")
        TextBoxNombreApellido.Text = Empleado("Nombre")
        DateTimePickerIngresoEmpleado.Value = Empleado("ingreso")
        ' Only "S" checks the box. Any other stored value leaves it unchecked.
        CheckBoxAfiliado.Checked = Empleado("Afiliado") = "S"
        CheckBoxActivo.Checked = Empleado("Activo") = "S"
        If Not IsDBNull(Empleado("FechaBaja")) Then DateTimePickerFechaBaja.Value = Empleado("FechaBaja")
        ButtonGrabarEmpleado.Visible = True
        TextBoxNombreApellido.Focus()
    End Sub

    ''' <summary>
    ''' Saves the employee in the boxes: a new one, or the one that Modificar brought. An inactive
    ''' employee keeps the leaving date of the picker.
    ''' </summary>
    Private Sub ButtonGrabarEmpleado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabarEmpleado.Click
        style = MsgBoxStyle.OkOnly
        title = "Aviso de validación"
        If Not MaskedTextBoxCUILAlta.MaskCompleted Or Trim(TextBoxNombreApellido.Text) = "" Then
            msg = "Complete el CUIL y el apellido y nombre del empleado"
            MsgBox(msg, style, title)
            Exit Sub
        End If
        ' The transaction starts only after validation, so the early exit leaves none open.
        myTrans = conn.BeginTransaction
        ' The UPDATE changes neither the Empresa column nor the id. The employee stays with the
        ' company it was inserted under, whichever company is shown.
        If IdEmpleado = 0 Then
            cmd = New SqlCeCommand("INSERT INTO Empleados ( Empresa, CUIL, Nombre, Ingreso, Afiliado, Activo, FechaBaja ) " &
                                   "VALUES ( @Empresa, @CUIL, @Nombre, @Ingreso, @Afiliado, @Activo, @FechaBaja )", conn)
            cmd.Parameters.AddWithValue("@Empresa", IdEmpresa)
        Else
            cmd = New SqlCeCommand("UPDATE Empleados SET CUIL = @CUIL, Nombre = @Nombre, Ingreso = @Ingreso, Afiliado = @Afiliado, " &
                                   "Activo = @Activo, FechaBaja = @FechaBaja WHERE IdEmpleado = @IdEmpleado", conn)
            cmd.Parameters.AddWithValue("@IdEmpleado", IdEmpleado)
        End If
        ' The import builds its CUIL in the dashed 2-8-1 form and matches it exactly. Duplicates
        ' are found only if this box's text has that same form.
        cmd.Parameters.AddWithValue("@CUIL", MaskedTextBoxCUILAlta.Text)
        cmd.Parameters.AddWithValue("@Nombre", Trim(TextBoxNombreApellido.Text))
        cmd.Parameters.AddWithValue("@Ingreso", DateTimePickerIngresoEmpleado.Value.Date)
        cmd.Parameters.AddWithValue("@Afiliado", IIf(CheckBoxAfiliado.Checked, "S", "N"))
        cmd.Parameters.AddWithValue("@Activo", IIf(CheckBoxActivo.Checked, "S", "N"))
        ' An active employee gets a NULL FechaBaja, and the picker is ignored. An inactive one
        ' gets the picker's date with its time dropped.
        cmd.Parameters.AddWithValue("@FechaBaja", IIf(CheckBoxActivo.Checked, DBNull.Value, DateTimePickerFechaBaja.Value.Date))
        cmd.Transaction = myTrans
        cmd.ExecuteNonQuery()
        myTrans.Commit(CommitMode.Immediate)
        ' Clearing then reloading the grid refreshes the counts after the save.
        LimpiarEmpleado()
        CargarGrillaEmpleados()
    End Sub

    Private Sub ButtonCancelarEmpleados_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancelarEmpleados.Click
        ' This redoes the whole panel setup and refills the combo, so the chosen company, grid and
        ' boxes are all dropped.
        PreparaGroupBoxEmpleado()
    End Sub

    Private Sub ButtonEmpleadosCierra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEmpleadosCierra.Click
        ActivaBarra()
    End Sub

    ''' <summary>
    ''' Adds to the company the employees of a file as Exporta writes it: CUIL without dashes;
    ''' Nombre;dd-MM-yyyy;Afiliado. Those whose CUIL the company has are left as they are. A line
    ''' out of that format stops the import and nothing is added.
    ''' </summary>
    Private Sub ButtonImportarEmpleados_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImportarEmpleados.Click
        Dim arr As String()
        Dim Ingreso As Date
        Dim NumeroLinea As Integer = 0

        style = MsgBoxStyle.OkOnly
        title = "Aviso de validación"
        If ComboBoxEmpresasEmpleados.SelectedIndex < 0 Then
            msg = "Seleccione la empresa"
            MsgBox(msg, style, title)
            Exit Sub
        End If
        OpenFileDialogEmpleados.Filter = "Archivo Txt|*.txt"
        ' The file name is emptied so the dialog does not offer the last file chosen.
        OpenFileDialogEmpleados.FileName = ""
        OpenFileDialogEmpleados.Title = "Selección de archivo de empleados"
        If OpenFileDialogEmpleados.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub

        ' One transaction covers the whole file, so a bad line can undo every insert made before
        ' it.
        myTrans = conn.BeginTransaction
        For Each unalinea As String In System.IO.File.ReadAllLines(OpenFileDialogEmpleados.FileName)
            NumeroLinea = NumeroLinea + 1
            ' A blank line splits into a single field, fails the check below and stops the import.
            arr = Split(unalinea, ";")
            ' A valid line, for example "20123456789;PEREZ JUAN;05-03-2015;S", has exactly four
            ' fields, an 11-character numeric CUIL, a non-blank name, a date in exactly dd-MM-yyyy
            ' and an upper-case S or N.
            If UBound(arr) <> 3 OrElse Len(arr(0)) <> 11 OrElse Not IsNumeric(arr(0)) OrElse Trim(arr(1)) = "" _
               OrElse Not Date.TryParseExact(arr(2), "dd-MM-yyyy", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, Ingreso) _
               OrElse (arr(3) <> "S" And arr(3) <> "N") Then
                ' The rollback removes the inserts of all earlier lines, and no line is kept.
                myTrans.Rollback()
                msg = "En la linea " & NumeroLinea & " verifique el formato: CUIL sin guiones;Apellido y nombre;dd-mm-aaaa;S o N"
                MsgBox(msg, style, title)
                Exit Sub
            End If
            ' Mid is 1-based, so "20123456789" becomes "20-12345678-9".
            Dim CUIL As String = Mid(arr(0), 1, 2) & "-" & Mid(arr(0), 3, 8) & "-" & Mid(arr(0), 11, 1)
            cmd = New SqlCeCommand("SELECT IdEmpleado FROM Empleados WHERE Empresa = @Empresa AND CUIL = @CUIL", conn)
            cmd.Parameters.AddWithValue("@Empresa", IdEmpresa)
            cmd.Parameters.AddWithValue("@CUIL", CUIL)
            cmd.Transaction = myTrans
            ' The lookup is limited to this company, so the same CUIL under another company is
            ' still inserted. The query runs inside the transaction, so a CUIL repeated later in
            ' the file finds the earlier insert and is skipped.
            If Not cmd.ExecuteReader().Read() Then
                ' Imported employees are always active and FechaBaja is not set.
                cmd = New SqlCeCommand("INSERT INTO Empleados ( Empresa, CUIL, Nombre, Ingreso, Afiliado, Activo ) " &
                                       "VALUES ( @Empresa, @CUIL, @Nombre, @Ingreso, @Afiliado, 'S' )", conn)
                cmd.Parameters.AddWithValue("@Empresa", IdEmpresa)
                cmd.Parameters.AddWithValue("@CUIL", CUIL)
                cmd.Parameters.AddWithValue("@Nombre", Trim(arr(1)))
                cmd.Parameters.AddWithValue("@Ingreso", Ingreso)
                cmd.Parameters.AddWithValue("@Afiliado", arr(3))
                cmd.Transaction = myTrans
                cmd.ExecuteNonQuery()
            End If
        Next
        ' The commit is reached only when every line has passed the check.
        myTrans.Commit(CommitMode.Immediate)
        CargarGrillaEmpleados()
        MsgBox("La importación termino !!")
    End Sub

End Class
