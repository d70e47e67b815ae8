''' <summary>
''' Checks the companies panel. New companies go through the CUIT check while a local server from
''' Servidor.Iniciar runs, and only those the check accepts are saved. Cargar fills every field of a
''' new company and saves it, and each attempt leaves one message in Mensajes. The companies combo
''' lists only what was saved, and selecting a company loads its fields for modification.
''' </summary>
Public Class Empresas

    Private Shared Sub Cargar(ByVal f As FormPrincipal, ByVal cuit As String, ByVal nombre As String)
        f.ButtonNuevaEmpresa.PerformClick()
        f.MaskedTextBoxCuitAlta.Text = cuit
        f.TextBoxDescripcion.Text = nombre
        f.TextBoxDomicilio.Text = "URQUIZA 456"
        f.TextBoxLocalidad.Text = "PARANA"
        f.CheckBoxActivaEmpresa.Checked = True
        f.ButtonGrabarEmpresa.PerformClick()
    End Sub

    <Fact>
    Public Sub EmpresaConCuitActivoSeGrabaVerificadaYSeModifica()
        Dim f As FormPrincipal = Nothing
        Try
            ' The server is disposed at End Using, so the company loaded after this block is
            ' checked with no server running.
            Using Servidor.Iniciar(Servidor.Direccion, Carpeta)
                f = Abrir()
                CompletarEstudio(f)
                f.ButtonEmpresas.PerformClick()
                Assert.True(f.ComboBoxEmpresasEmpresas.Visible)
                Assert.False(f.ButtonGrabarEmpresa.Visible Or f.ButtonModificarEmpresa.Visible)
                Mensajes.Clear()
                Cargar(f, "30712345671", "METALURGICA DEL LITORAL SA")
                Assert.Equal({"La empresa fue grabada"}, Mensajes)
                Cargar(f, "30698765433", "COMERCIAL PARANA SRL")
                Cargar(f, "30700000006", "SIN PADRON SA")
            End Using
            ' Without the server this company is also rejected, which makes four messages in all.
            Cargar(f, "30700011123", "TRANSPORTES DEL RIO SA")
            ' Only the first attempt was saved; the other three messages all report the CUIT as
            ' not active.
            Assert.Equal(4, Mensajes.Count)
            Assert.All(Mensajes.Skip(1), Sub(m) Assert.Contains("no figura activo", m))
            ' Only the first company was stored, with its CUIT in dashed form and marked active
            ' and verified.
            Assert.Equal({"30-71234567-1|METALURGICA DEL LITORAL SA|URQUIZA 456|PARANA|S|S"},
                         Consultar("SELECT CUIT || '|' || Descripcion || '|' || Domicilio || '|' || Localidad || '|' || Activa || '|' || Verificada AS Fila FROM Empresas"))
            Assert.Equal(1, f.ComboBoxEmpresasEmpresas.Items.Count)
            f.ComboBoxEmpresasEmpresas.SelectedIndex = 0
            Assert.Equal("URQUIZA 456", f.TextBoxDomicilio.Text)
            Assert.True(f.ButtonModificarEmpresa.Visible And f.ButtonEstadoCuentaE.Visible)
            f.TextBoxDomicilio.Text = "ALEM 789"
            ' Unchecking Activa and modifying stores 'N', as the next query shows.
            f.CheckBoxActivaEmpresa.Checked = False
            f.ButtonModificarEmpresa.PerformClick()
            Assert.Equal({"ALEM 789|N"}, Consultar("SELECT Domicilio || '|' || Activa AS Fila FROM Empresas"))
            f.ButtonEmpresaCierra.PerformClick()
            Assert.False(f.GroupBoxEmpresa.Visible)
            Assert.True(f.UltraExplorerBar1.Enabled)
        Finally
            Cerrar()
        End Try
    End Sub

    <Fact>
    Public Sub VerificarCUITSegunElPadron()
        Try
            Using Servidor.Iniciar(Servidor.Direccion, Carpeta)
                Dim f = Abrir()
                Assert.True(Llamar(f, "VerificarCUIT", "30-71234567-1", "T"))
                Assert.False(Llamar(f, "VerificarCUIT", "30-69876543-3", "T"))
                Assert.False(Llamar(f, "VerificarCUIT", "30-70000000-6", "T"))
                ' The same CUIT gives False with "T" and True with "E", so the second argument
                ' changes the verdict.
                Assert.True(Llamar(f, "VerificarCUIT", "30-70000000-6", "E"))
                Mensajes.Clear()
                ' This CUIT is accepted, but it also leaves a warning message.
                Assert.True(Llamar(f, "VerificarCUIT", "27-33333333-9", "T"))
                Assert.Equal({"Verifique el CUIT, tiene problemas en la AFIP"}, Mensajes)
            End Using
        Finally
            Cerrar()
        End Try
    End Sub

End Class
