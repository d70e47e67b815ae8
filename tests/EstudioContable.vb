''' <summary>
''' Checks the accounting firm's part of FormPrincipal: the files fetched at start and on request,
''' the firm's data panel and its validation, and how the other panels are held back until that data
''' is valid. Tests that need downloads run inside a Using over Servidor.Iniciar on Carpeta, so the
''' server stops before the asserts. ActivaBarra, VerificarConta and the DatosConta field are
''' reached by reflection through Llamar and Campo.
''' </summary>
Public Class EstudioContable

    <Fact>
    Public Sub ArranqueBajaLosArchivosDelServidor()
        ' Descargas holds the source files. Their copies in Carpeta are deleted first, so starting
        ' the program has to fetch each one again.
        Dim Origen = Path.Combine(Carpeta, "Descargas")
        For Each Archivo In Directory.GetFiles(Origen)
            File.Delete(Path.Combine(Carpeta, Path.GetFileName(Archivo)))
        Next
        Using Servidor.Iniciar(Servidor.Direccion, Carpeta)
            Abrir()
            Cerrar()
        End Using
        ' All eight source files must have been fetched, each equal byte for byte to its source.
        Assert.Equal(8, Directory.GetFiles(Origen).Length)
        For Each Archivo In Directory.GetFiles(Origen)
            Assert.Equal(File.ReadAllBytes(Archivo), File.ReadAllBytes(Path.Combine(Carpeta, Path.GetFileName(Archivo))))
        Next
        ' After start, Dir_Array must hold exactly these three values, in this order.
        Assert.Equal({"http://127.0.0.1|8077", "ELROTOR", "Pna"}, Dir_Array)
    End Sub

    <Fact>
    Public Sub ActualizacionesBajaDeNuevoLosArchivos()
        Dim f = Abrir()
        Try
            ' With no server running, the download reports this file as failed and does not create
            ' it.
            File.Delete(Path.Combine(Carpeta, "Pagar.jpg"))
            ' The click handler is called directly through Llamar, with the button as sender.
            Llamar(f, "ButtonDescargaActualizaciones_Click", f.ButtonDescargaActualizaciones, EventArgs.Empty)
            Assert.Contains("Pagar.jpg: no se pudo descargar", Ventanas)
            Assert.False(File.Exists(Path.Combine(Carpeta, "Pagar.jpg")))
            Ventanas.Clear()
            Using Servidor.Iniciar(Servidor.Direccion, Carpeta)
                Llamar(f, "ButtonDescargaActualizaciones_Click", f.ButtonDescargaActualizaciones, EventArgs.Empty)
            End Using
            ' With the server running, the dialog lists seven lines. One of them gives the fetched
            ' file's size, which must equal the length of its source.
            Assert.Equal(7, Ventanas.Count)
            Assert.Contains("Pagar.jpg: " & New FileInfo(Path.Combine(Carpeta, "Descargas", "Pagar.jpg")).Length & " bytes", Ventanas)
        Finally
            Cerrar()
        End Try
    End Sub

    <Fact>
    Public Sub DatosDelEstudioSeGrabanYSeVuelvenAMostrar()
        Dim f = Abrir()
        Try
            f.ButtonDatosConta.PerformClick()
            Assert.True(f.GroupBoxEstudioContable.Visible)
            Assert.False(f.UltraExplorerBar1.Enabled)
            ' Required boxes that are still empty start out red.
            Assert.Equal(Color.PaleVioletRed, f.TextBoxRazonSocialConta.BackColor)
            Assert.Equal(Color.PaleVioletRed, f.TextBoxMailConta.BackColor)
            ' Three letters of locality stay red and four turn green, the same minimum that the
            ' VerificarConta cases show.
            f.TextBoxLocalidadConta.Text = "PAR"
            Assert.Equal(Color.PaleVioletRed, f.TextBoxLocalidadConta.BackColor)
            f.TextBoxLocalidadConta.Text = "PARA"
            Assert.Equal(Color.PaleGreen, f.TextBoxLocalidadConta.BackColor)
            CompletarEstudio(f)
            ' Saving through CompletarEstudio leaves exactly this message, closes the panel and
            ' re-enables the bar.
            Assert.Equal({"Los datos del estudio contable fueron modificados"}, Mensajes)
            Assert.False(f.GroupBoxEstudioContable.Visible)
            Assert.True(f.UltraExplorerBar1.Enabled)
        Finally
            Cerrar()
        End Try
        ' Reopened on the same database, the panel reloads the five saved values, and the mail
        ' shows as valid.
        f = Abrir(BaseNueva:=False)
        Try
            f.ButtonDatosConta.PerformClick()
            Assert.Equal(EstudioValido, {f.TextBoxRazonSocialConta.Text, f.TextBoxDireccionConta.Text, f.TextBoxLocalidadConta.Text, f.TextBoxTelefonoConta.Text, f.TextBoxMailConta.Text})
            Assert.Equal(Color.PaleGreen, f.TextBoxMailConta.BackColor)
        Finally
            Cerrar()
        End Try
    End Sub

    <Fact>
    Public Sub SinDatosDelEstudioLosPanelesLlevanAlEstudio()
        Dim f = Abrir()
        Try
            Dim Paneles = {f.GroupBoxEmpresa, f.GroupBoxEmpleados, f.GroupBoxGeneracion}
            Dim Botones = {f.ButtonEmpresas, f.ButtonEmpleados, f.ButtonGenerar}
            ' The mail has no dot after '@', which VerificarConta rejects (see the a@b case), so
            ' the saved data stays invalid.
            CompletarEstudio(f, {"ESTUDIO PEREZ", "SAN MARTIN 123", "PARANA", "0343 4555-1234", "estudio@perez"})
            For i = 0 To 2
                Mensajes.Clear()
                ' Closes the firm's panel, so each button is pressed from the bar rather than from
                ' the panel left open.
                f.ButtonContaCierra.PerformClick()
                Botones(i).PerformClick()
                Assert.Equal(1, Mensajes.Count)
                Assert.NotEmpty(Mensajes(0))
                Assert.True(f.GroupBoxEstudioContable.Visible)
                ' With invalid data, each button shows one message and opens the firm's panel
                ' instead of its own.
                Assert.False(Paneles(i).Visible)
            Next
            CompletarEstudio(f)
            For i = 0 To 2
                Mensajes.Clear()
                ' ActivaBarra is called before each button. With valid data, the button then opens
                ' its own panel with no message.
                Llamar(f, "ActivaBarra")
                Botones(i).PerformClick()
                Assert.Empty(Mensajes)
                Assert.True(Paneles(i).Visible)
                Assert.False(f.GroupBoxEstudioContable.Visible)
            Next
        Finally
            Cerrar()
        End Try
    End Sub

    <Fact>
    Public Sub VerificarContaPideLosMinimosDeCadaDato()
        Dim f = Abrir()
        Try
            ' Each case pairs five values with the expected DatosConta. 'ESTUDIO' fails as the
            ' name. 'SAN MART' (eight characters) passes and 'SAN MAR' (seven) fails. 'PARA'
            ' passes and 'PAR' fails. '455-123' passes and '455-12' fails. A letter in the phone,
            ' a mail with no dot after '@', or a name made only of spaces also fails.
            Dim Casos = {({"ESTUDIO", "SAN MARTIN 123", "PARANA", "4555-1234", "a@b.ar"}, False),
                         ({"ESTUDIO PEREZ", "SAN MART", "PARANA", "4555-1234", "a@b.ar"}, True),
                         ({"ESTUDIO PEREZ", "SAN MAR", "PARANA", "4555-1234", "a@b.ar"}, False),
                         ({"ESTUDIO PEREZ", "SAN MARTIN 123", "PAR", "4555-1234", "a@b.ar"}, False),
                         ({"ESTUDIO PEREZ", "SAN MARTIN 123", "PARA", "455-123", "a@b.ar"}, True),
                         ({"ESTUDIO PEREZ", "SAN MARTIN 123", "PARANA", "455-12", "a@b.ar"}, False),
                         ({"ESTUDIO PEREZ", "SAN MARTIN 123", "PARANA", "4555-12A4", "a@b.ar"}, False),
                         ({"ESTUDIO PEREZ", "SAN MARTIN 123", "PARANA", "4555-1234", "a@b"}, False),
                         ({"        ", "SAN MARTIN 123", "PARANA", "4555-1234", "a@b.ar"}, False)}
            For Each Caso In Casos
                CompletarEstudio(f, Caso.Item1)
                Llamar(f, "VerificarConta")
                ' DatosConta is read from its field, walking up base types if needed.
                Assert.Equal(Caso.Item2, Campo(f, "DatosConta"))
            Next
        Finally
            Cerrar()
        End Try
    End Sub

End Class
