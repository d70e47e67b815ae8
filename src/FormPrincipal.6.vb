Partial Public Class FormPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the database beside the program, building it from Esquema.sql the first time.
    ''' </summary>
    Private Sub FormPrincipal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        IniciaPrograma = True
        Dim Base As String = System.IO.Path.Combine(Application.StartupPath, "JalroRix.sdf")
        Dim BaseNueva As Boolean = Not My.Computer.FileSystem.FileExists(Base)
        conn = New SqlCeConnection("Data Source=" & Base)
        conn.Open()
        If BaseNueva Then
            For Each Sentencia As String In Split(My.Computer.FileSystem.ReadAllText(System.IO.Path.Combine(Application.StartupPath, "Esquema.sql")), ";")
                If Sentencia.Trim() <> "" Then
                    cmd = New SqlCeCommand(Sentencia, conn)
                    cmd.ExecuteNonQuery()
                End If
            Next
        End If
        MensajeErrorEstudioContable = "Complete los datos del estudio contable: razón social, dirección, localidad, teléfono y mail"
        ActivaBarra()
        IniciaPrograma = False
    End Sub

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

    Private Sub PreparaGroupBoxConta()
    End Sub

    Private Sub PreparaGroupBoxEmpresa()
    End Sub

    Private Sub PreparaGroupBoxEmpleado()
    End Sub

    Private Sub PreparaGroupBoxGenerar()
    End Sub

    Private Sub BuscarVencimientos()
    End Sub

    Private Sub CargarGrillaDeclara()
    End Sub

    Private Sub CalcularIntereses()
    End Sub

End Class
