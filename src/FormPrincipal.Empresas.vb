Partial Public Class FormPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lists the companies by name; each item is the company's row, and none is chosen.
    ''' </summary>
    Private Sub LlenarComboEmpresas(ByVal Combo As ComboBox)
        Dim Empresas As New DataTable
        ' There is no filter on Activa, so inactive companies are listed too. Every column the
        ' companies panel reads from the item is selected here.
        Dim Adaptador As New SqlCeDataAdapter(New SqlCeCommand("SELECT IdEmpresa, CUIT, Descripcion, Domicilio, Localidad, Activa FROM Empresas ORDER BY Descripcion", conn))
        Adaptador.Fill(Empresas)
        ' Both panels call this, and each call binds a new DataTable.
        Combo.DataSource = Empresas
        Combo.DisplayMember = "Descripcion"
        ' An index of -1 leaves nothing chosen, and both change handlers exit on a negative index.
        Combo.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' The companies panel at rest: the combo to choose a company, no data and no save button.
    ''' </summary>
    Private Sub PreparaGroupBoxEmpresa()
        LlenarComboEmpresas(ComboBoxEmpresasEmpresas)
        ComboBoxEmpresasEmpresas.Visible = True
        ' The CUIT box is visible only for a new company, because the UPDATE in Modificar never
        ' writes CUIT.
        MaskedTextBoxCuitAlta.Visible = False
        MaskedTextBoxCuitAlta.Text = ""
        TextBoxDescripcion.Text = ""
        TextBoxDomicilio.Text = ""
        TextBoxLocalidad.Text = ""
        CheckBoxActivaEmpresa.Checked = False
        ButtonGrabarEmpresa.Visible = False
        ButtonModificarEmpresa.Visible = False
        ButtonEstadoCuentaE.Visible = False
        ' Nueva disables itself when clicked and is enabled again only here.
        ButtonNuevaEmpresa.Enabled = True
    End Sub

    Private Sub ComboBoxEmpresasEmpresas_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEmpresasEmpresas.SelectedIndexChanged
        ' Skips the events raised during the refill under IniciaGroupEmpresa, and the event raised
        ' when the selection is set back to -1.
        If IniciaGroupEmpresa Or ComboBoxEmpresasEmpresas.SelectedIndex < 0 Then Exit Sub
        Dim Empresa As DataRowView = ComboBoxEmpresasEmpresas.SelectedItem
        ' This is the same IdEmpresa the employees panel uses, and ButtonModificarEmpresa's UPDATE
        ' targets it.
        IdEmpresa = CStr(Empresa("IdEmpresa"))
        MaskedTextBoxCuitAlta.Text = Empresa("CUIT")
        TextBoxDescripcion.Text = Empresa("Descripcion")
        ' Domicilio and Localidad may be NULL in the row, so they fall back to empty text. CUIT
        ' and Descripcion are assigned directly.
        TextBoxDomicilio.Text = If(IsDBNull(Empresa("Domicilio")), "", Empresa("Domicilio"))
        TextBoxLocalidad.Text = If(IsDBNull(Empresa("Localidad")), "", Empresa("Localidad"))
        CheckBoxActivaEmpresa.Checked = Empresa("Activa") = "S"
        ButtonModificarEmpresa.Visible = True
        ButtonEstadoCuentaE.Visible = True
    End Sub

    Private Sub ButtonNuevaEmpresa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevaEmpresa.Click
        ' The panel is reset first so every box starts empty, and then it switches from the combo
        ' to CUIT entry.
        PreparaGroupBoxEmpresa()
        ComboBoxEmpresasEmpresas.Visible = False
        MaskedTextBoxCuitAlta.Visible = True
        ButtonGrabarEmpresa.Visible = True
        ButtonNuevaEmpresa.Enabled = False
        MaskedTextBoxCuitAlta.Focus()
    End Sub

    ''' <summary>
    ''' Saves a new company once the tax agency's registry holds its CUIT as active.
    ''' </summary>
    Private Sub ButtonGrabarEmpresa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabarEmpresa.Click
        style = MsgBoxStyle.OkOnly
        title = "Aviso de validación"
        If Not MaskedTextBoxCuitAlta.MaskCompleted Or Trim(TextBoxDescripcion.Text) = "" Then
            msg = "Complete el CUIT y la razón social de la empresa"
            MsgBox(msg, style, title)
            Exit Sub
        End If
        ' Under "T", VerificarCUIT also fails when the registry returns nothing. A company cannot
        ' be saved while the registry is unreachable, and the message then blames the CUIT.
        If Not VerificarCUIT(MaskedTextBoxCuitAlta.Text, "T") Then
            msg = "El CUIT " & MaskedTextBoxCuitAlta.Text & " no figura activo en el padrón de la AFIP, la empresa no se grabó"
            MsgBox(msg, style, title)
            Exit Sub
        End If
        ' The transaction and command prepared here are completed and committed by
        ' GrabarDatosEmpresa, which relies on the caller having set both.
        myTrans = conn.BeginTransaction
        ' Companies saved here are marked Verificada 'S' because they passed the check above.
        cmd = New SqlCeCommand("INSERT INTO Empresas ( CUIT, Descripcion, Domicilio, Localidad, Activa, Verificada ) " &
                               "VALUES ( @CUIT, @Descripcion, @Domicilio, @Localidad, @Activa, 'S' )", conn)
        cmd.Parameters.AddWithValue("@CUIT", MaskedTextBoxCuitAlta.Text)
        GrabarDatosEmpresa()
        msg = "La empresa fue grabada"
        title = "Aviso del sistema"
        MsgBox(msg, style, title)
        ' The reset refills the combo, so the new company appears in the list.
        PreparaGroupBoxEmpresa()
    End Sub

    Private Sub ButtonModificarEmpresa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonModificarEmpresa.Click
        myTrans = conn.BeginTransaction
        cmd = New SqlCeCommand("UPDATE Empresas SET Descripcion = @Descripcion, Domicilio = @Domicilio, Localidad = @Localidad, Activa = @Activa " &
                               "WHERE IdEmpresa = @IdEmpresa", conn)
        ' The Modificar button is shown only after a selection, so IdEmpresa holds the chosen
        ' company's id.
        cmd.Parameters.AddWithValue("@IdEmpresa", IdEmpresa)
        GrabarDatosEmpresa()
        msg = "Los datos de la empresa fueron modificados"
        style = MsgBoxStyle.OkOnly
        title = "Aviso del sistema"
        MsgBox(msg, style, title)
        PreparaGroupBoxEmpresa()
    End Sub

    ''' <summary>
    ''' Runs the company's INSERT or UPDATE in cmd with the panel's values, and commits.
    ''' </summary>
    Private Sub GrabarDatosEmpresa()
        ' Both the INSERT and the UPDATE use these four parameter names, so a rename here must be
        ' made in both SQL texts.
        cmd.Parameters.AddWithValue("@Descripcion", Trim(TextBoxDescripcion.Text))
        cmd.Parameters.AddWithValue("@Domicilio", Trim(TextBoxDomicilio.Text))
        cmd.Parameters.AddWithValue("@Localidad", Trim(TextBoxLocalidad.Text))
        cmd.Parameters.AddWithValue("@Activa", IIf(CheckBoxActivaEmpresa.Checked, "S", "N"))
        cmd.Transaction = myTrans
        cmd.ExecuteNonQuery()
        ' This commit ends the transaction that the calling handler began.
        myTrans.Commit(CommitMode.Immediate)
    End Sub

    Private Sub ButtonCancelarEmpresa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancelarEmpresa.Click
        PreparaGroupBoxEmpresa()
    End Sub

    Private Sub ButtonEmpresaCierra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEmpresaCierra.Click
        ActivaBarra()
    End Sub

    ''' <summary>
    ''' The CUIT and CUIL boxes take digits; Enter moves on to the next box.
    ''' </summary>
    Private Sub MaskedTextBoxCuitAlta_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles MaskedTextBoxCuitAlta.KeyPress, MaskedTextBoxCUILAlta.KeyPress
        ' SoloNumerosCUI returns 0 for a rejected key, and the key is then dropped.
        If SoloNumerosCUI(Asc(e.KeyChar)) = 0 Then e.Handled = True
        If e.KeyChar = vbCr Then SendKeys.Send("{TAB}")
    End Sub

    ''' <summary>
    ''' The company's name, address and locality, and the employee's name, take what the
    ''' accounting firm's boxes take.
    ''' </summary>
    Private Sub TextBoxDescripcion_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBoxDescripcion.KeyPress, TextBoxDomicilio.KeyPress, TextBoxLocalidad.KeyPress, TextBoxNombreApellido.KeyPress
        ' The accounting-firm handler upper-cases the key and lets through only letters, digits,
        ' separators, control keys, % and the listed accented vowels.
        TextBoxRazonSocialConta_KeyPress(sender, e)
    End Sub

    Private Sub CheckBoxActivaEmpresa_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles CheckBoxActivaEmpresa.KeyPress, CheckBoxActivo.KeyPress, CheckBoxAfiliado.KeyPress
        ' Enter on a checkbox moves on to the next control, as it does in the text boxes.
        If e.KeyChar = vbCr Then SendKeys.Send("{TAB}")
    End Sub

End Class
