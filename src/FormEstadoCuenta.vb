Public Class FormEstadoCuenta

    ''' <summary>
    ''' The generated declarations of the company chosen in the main window's open panel: Generar,
    ''' or else Empresas. Each by period and type, with its totals and due dates.
    ''' </summary>
    Private Sub FormEstadoCuenta_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim CUIT As String = IIf(FormPrincipal.GroupBoxGeneracion.Visible, FormPrincipal.LabelCUITGenera.Text, FormPrincipal.MaskedTextBoxCuitAlta.Text)
        Dim Envios As New DataTable
        Dim cmd As New SqlCeCommand("SELECT m.Descripcion, e.Periodo, e.Tipo, e.Vencimiento, e.SegundoVencimiento, e.Empleados, e.TotalAporte, " &
                                    "e.TotalCuota, e.TotalOtros, e.TotalIntereses, e.TotalDeposito, e.FechaGeneracion " &
                                    "FROM Envios e INNER JOIN Empresas m ON m.IdEmpresa = e.Empresa " &
                                    "WHERE m.CUIT = @CUIT AND e.FechaGeneracion IS NOT NULL ORDER BY e.Periodo, e.Tipo", conn)
        cmd.Parameters.AddWithValue("@CUIT", CUIT)
        Dim Adaptador As New SqlCeDataAdapter(cmd)
        Adaptador.Fill(Envios)
        LabelEmpresa.Text = CUIT
        For Each Envio As DataRow In Envios.Rows
            LabelEmpresa.Text = CUIT & "  " & Envio("Descripcion")
            Envio("Periodo") = Mid(Envio("Periodo"), 1, 4) & "/" & Mid(Envio("Periodo"), 5, 2)
            Envio("Tipo") = IIf(Envio("Tipo") = "O", "Original", "Rectificativa")
            ' A second due date not after the first is the mark of none.
            Envio("SegundoVencimiento") = IIf(Envio("SegundoVencimiento") > Envio("Vencimiento"),
                Date.ParseExact(Envio("SegundoVencimiento"), "yyyyMMdd", Nothing).ToShortDateString(), "")
            Envio("Vencimiento") = Date.ParseExact(Envio("Vencimiento"), "yyyyMMdd", Nothing).ToShortDateString()
        Next
        Envios.Columns.Remove("Descripcion")
        DataGridViewEnvios.DataSource = Envios
        For Each Columna As String In {"TotalAporte", "TotalCuota", "TotalOtros", "TotalIntereses", "TotalDeposito"}
            DataGridViewEnvios.Columns(Columna).DefaultCellStyle.Format = "N2"
            DataGridViewEnvios.Columns(Columna).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next
    End Sub

End Class
