Partial Public Class FormPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the database beside the program, building it from Esquema.sql the first time.
    ''' </summary>
    Private Sub FormPrincipal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' IniciaPrograma stays True for the whole load, which keeps
        ' RadioButtonPrimerVencimiento_Click from calling SacaIntereses while the controls are set
        ' up.
        IniciaPrograma = True
        Dim Base As String = System.IO.Path.Combine(Application.StartupPath, "JalroRix.sdf")
        ' Whether the database file exists is noted before the connection is opened.
        Dim BaseNueva As Boolean = Not My.Computer.FileSystem.FileExists(Base)
        conn = New SqlCeConnection("Data Source=" & Base)
        conn.Open()
        If BaseNueva Then
            ' The script is split on ";" and each piece runs as its own command, with blank
            ' pieces, such as the one after the last semicolon, skipped. A semicolon inside a
            ' statement's text would split that statement.
            For Each Sentencia As String In Split(My.Computer.FileSystem.ReadAllText(System.IO.Path.Combine(Application.StartupPath, "Esquema.sql")), ";")
                If Sentencia.Trim() <> "" Then
                    cmd = New SqlCeCommand(Sentencia, conn)
                    cmd.ExecuteNonQuery()
                End If
            Next
        End If
        LeerConexion()
        VerificarDatosConexion()
        MensajeErrorEstudioContable = "Complete los datos del estudio contable: razón social, dirección, localidad, teléfono y mail"
        ActivaBarra()
        IniciaPrograma = False
    End Sub

    ''' <summary>
    ''' Hides the four group boxes and enables the explorer bar, leaving no section shown.
    ''' </summary>
    Private Sub ActivaBarra()
        GroupBoxEmpresa.Visible = False
        GroupBoxEmpleados.Visible = False
        GroupBoxGeneracion.Visible = False
        GroupBoxEstudioContable.Visible = False
        UltraExplorerBar1.Enabled = True
    End Sub

    Private Sub DesactivaBarra()
        UltraExplorerBar1.Enabled = False
    End Sub

    ''' <summary>
    ''' Loads the five accounting-firm values into their boxes, each coloured by its rule.
    ''' </summary>
    Private Sub PreparaGroupBoxConta()
        ' Cajas and Claves pair by index: the box at position i shows the DatoTexto of key i, and
        ' a missing row or NULL value leaves that box empty.
        Dim Cajas As TextBox() = {TextBoxRazonSocialConta, TextBoxDireccionConta, TextBoxLocalidadConta, TextBoxTelefonoConta, TextBoxMailConta}
        Dim Claves As String() = {"CONAPE", "CONDOM", "CONLOC", "CONTEL", "CONMAIL"}
        For i As Integer = 0 To 4
            cmd = New SqlCeCommand("SELECT DatoTexto FROM Dominios WHERE IdDominio = @IdDominio", conn)
            cmd.Parameters.AddWithValue("@IdDominio", Claves(i))
            rdr = cmd.ExecuteReader
            Cajas(i).Text = If(rdr.Read AndAlso Not IsDBNull(rdr("DatoTexto")), CStr(rdr("DatoTexto")), "")
        Next
        ' The handlers are called directly so each box gets its colour even when the loaded text
        ' equals the old text and no TextChanged fires.
        TextBoxRazonSocialConta_TextChanged(TextBoxRazonSocialConta, EventArgs.Empty)
        TextBoxDireccionConta_TextChanged(TextBoxDireccionConta, EventArgs.Empty)
        TextBoxLocalidadConta_TextChanged(TextBoxLocalidadConta, EventArgs.Empty)
        TextBoxTelefonoConta_TextChanged(TextBoxTelefonoConta, EventArgs.Empty)
        TextBoxMailConta_TextChanged(TextBoxMailConta, EventArgs.Empty)
        TextBoxRazonSocialConta.Focus()
    End Sub

End Class
