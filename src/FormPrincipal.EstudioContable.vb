' Supports the main form's accounting-firm section and its navigation buttons.
' VerificarDatosConexion loads a server address list from a downloaded file.
' VerificarEstructuraBase brings the local SQL Server Compact database up to date with the
' columns, index and Dominios settings rows the rest of the form reads. VerificarConta checks five
' Dominios rows (CONAPE, CONDOM, CONLOC, CONTEL, CONMAIL) against minimum lengths and formats, and
' the Empresas, Empleados and Generar buttons call it first, sending the user to the firm-data
' panel when it fails. The firm-data text boxes filter keys and turn green or red using the same
' thresholds, and the save button writes all five rows in one transaction. The form-level conn,
' cmd, myTrans and rdr fields are shared, so each new command replaces the one before it.
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe
Imports Bytescout.BarCode
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports System.Net.Mail

Partial Public Class FormPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills Dir_Array from the first line of a downloaded file, split on semicolons. Any failure
    ''' to open or read it, such as a missing file, uses the built-in fallback string and returns
    ''' early. The machine-name check below then overrides whatever was read. File number 1 is
    ''' hard-coded, so it must not be held open elsewhere while this runs.
    ''' </summary>
    Private Sub VerificarDatosConexion()
        BajarArchivo("cytelor.dir")
        Try
            ' PathDescargar is the folder where BajarArchivo is expected to place the file.
            FileOpen(1, PathDescargar + "\cytelor.dir", OpenMode.Input, OpenAccess.Read, OpenShare.Shared)
            Dir_Array = Split(LineInput(1), ";")
            FileClose(1)
        Catch ex As Exception
            FileClose(1)
            Dir_Array = Split("http://server.example|8888", ";")
            Exit Sub
        End Try
        ' Overrides the value read from the file only on the machine with this exact name. Every
        ' other machine keeps the file's contents.
        If My.Computer.Name = "DEV-PC" Then
            Dir_Array = Split("http://server.example|8888", ";")
        End If
    End Sub

    ''' <summary>
    ''' Key filter for the period field. SoloNumerosCUI returns 0 for any key it rejects, and that
    ''' key is then swallowed.
    ''' </summary>
    Private Sub MaskedTextBoxPeriodoCopia_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MaskedTextBoxPeriodoCopia.KeyPress
        Dim keyAscii As Short = Asc(e.KeyChar)
        keyAscii = SoloNumerosCUI(keyAscii)
        If keyAscii = 0 Then
            e.Handled = True
        End If
        ' The Enter check reads e.KeyChar directly, so it still runs the lookup even if
        ' SoloNumerosCUI rejected the carriage return. BuscarVencimientos runs before focus moves
        ' on.
        If e.KeyChar = vbCr Then
            BuscarVencimientos()
            RadioButtonOriginal.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Looks up the CUIT with the tax agency and returns whether the caller may proceed. A null
    ''' lookup result gives False for type "T" and True for any other type. Missing datosGenerales
    ''' shows a warning and returns True. Otherwise the result is True only when estadoClave is
    ''' exactly "ACTIVO".
    ''' </summary>
    Private Function VerificarCUIT(ByVal CUITEmpresa As String, ByVal TipoVerificacion As String) As Boolean
        Dim bValor As Boolean
        bValor = False
        ' CUITVerificado is reset on every call, and the lookup result stays in the shared
        ' PersonaAFIP field for later use by callers.
        CUITVerificado = False
        ' Hyphens are removed before the Long conversion, so "12-3-4" is looked up as 1234. Any
        ' other non-digit character makes CLng throw before the lookup runs.
        PersonaAFIP = TicketAFIP.ObtenerDatosAFIP(CLng(Replace(CUITEmpresa, "-", "")))

        If IsNothing(PersonaAFIP) Then
            If TipoVerificacion = "T" Then
                bValor = False
            Else
                bValor = True
            End If
        Else
            If Not IsNothing(PersonaAFIP.datosGenerales) Then
                If PersonaAFIP.datosGenerales.estadoClave = "ACTIVO" Then
                    bValor = True
                    If TipoVerificacion = "T" Then
                    End If
                Else
                    bValor = False
                End If

            Else
                MsgBox("Verifique el CUIT, tiene problemas en la AFIP")
                bValor = True
            End If
        End If
        Return bValor
    End Function

    ''' <summary>
    ''' Migrates the database schema and settings in place and is meant to run on every start. Each
    ''' step first checks whether its change is already present, or lets the failure of a repeat
    ''' attempt be caught, so running it again leaves existing data as it is.
    ''' </summary>
    Private Sub VerificarEstructuraBase()
        Dim rdr As SqlCeDataReader
        ' Probes for the Verificada column. A failing SELECT is taken to mean the column is
        ' missing, so it is added and every existing company is marked 'N'.
        cmd = New SqlCeCommand("SELECT Verificada FROM Empresas", conn)
        Try
            rdr = cmd.ExecuteReader
        Catch ex As Exception
            cmd = New SqlCeCommand("ALTER TABLE Empresas ADD Verificada nvarchar(1)", conn)
            cmd.ExecuteNonQuery()
            cmd = New SqlCeCommand("UPDATE Empresas SET Verificada = 'N'", conn)
            cmd.ExecuteNonQuery()
        End Try
        ' If CONAPE is absent, all five firm contact rows are assumed absent and are created
        ' together in one transaction. VerificarConta reads these rows without checking Read, and
        ' ButtonModificaConta only updates them, so they must exist first.
        cmd = New SqlCeCommand("SELECT DatoTexto FROM Dominios WHERE IdDominio = 'CONAPE'", conn)
        rdr = cmd.ExecuteReader
        If Not rdr.Read Then
            myTrans = conn.BeginTransaction
            cmd = New SqlCeCommand("INSERT INTO Dominios ( IdDominio, DatoTexto, DatoNumerico ) VALUES ('CONAPE','',0)", conn)
            cmd.Transaction = myTrans
            cmd.ExecuteNonQuery()
            cmd = New SqlCeCommand("INSERT INTO Dominios ( IdDominio, DatoTexto, DatoNumerico ) VALUES ('CONDOM','',0)", conn)
            cmd.Transaction = myTrans
            cmd.ExecuteNonQuery()
            cmd = New SqlCeCommand("INSERT INTO Dominios ( IdDominio, DatoTexto, DatoNumerico ) VALUES ('CONLOC','',0)", conn)
            cmd.Transaction = myTrans
            cmd.ExecuteNonQuery()
            cmd = New SqlCeCommand("INSERT INTO Dominios ( IdDominio, DatoTexto, DatoNumerico ) VALUES ('CONTEL','',0)", conn)
            cmd.Transaction = myTrans
            cmd.ExecuteNonQuery()
            cmd = New SqlCeCommand("INSERT INTO Dominios ( IdDominio, DatoTexto, DatoNumerico ) VALUES ('CONMAIL','',0)", conn)
            cmd.Transaction = myTrans
            cmd.ExecuteNonQuery()
            myTrans.Commit(CommitMode.Immediate)
        End If
        ' PORAUT sets CalculaPorcentaje to True only for the text 'S'. When the row is missing it
        ' is created as 'N', and CalculaPorcentaje is left unchanged here.
        cmd = New SqlCeCommand("SELECT DatoTexto FROM Dominios WHERE IdDominio = 'PORAUT'", conn)
        rdr = cmd.ExecuteReader
        If rdr.Read Then
            If rdr("DatoTexto") = "S" Then
                CalculaPorcentaje = True
            Else
                CalculaPorcentaje = False
            End If
        Else
            myTrans = conn.BeginTransaction
            cmd = New SqlCeCommand("INSERT INTO Dominios ( IdDominio, DatoTexto, DatoNumerico ) VALUES ('PORAUT','N',0)", conn)
            cmd.Transaction = myTrans
            cmd.ExecuteNonQuery()
            myTrans.Commit(CommitMode.Immediate)
        End If
        ' Keeps IMPREA as 'S' once any company exists. A stored 'N' becomes 'S' as soon as
        ' Empresas has rows; for example, 'N' with 3 companies becomes 'S'. A stored 'S' is never
        ' turned back, and a missing row is created as 'S' or 'N' depending on whether the count
        ' is nonzero.
        cmd = New SqlCeCommand("SELECT DatoTexto FROM Dominios WHERE IdDominio = 'IMPREA'", conn)
        rdr = cmd.ExecuteReader
        If rdr.Read Then
            If rdr("DatoTexto") = "N" Then
                cmd = New SqlCeCommand("SELECT Count(*) as Cant FROM Empresas", conn)
                Dim rdrCant As SqlCeDataReader
                rdrCant = cmd.ExecuteReader
                If rdrCant.Read Then
                    If rdrCant("Cant") <> 0 Then
                        myTrans = conn.BeginTransaction
                        cmd = New SqlCeCommand("UPDATE Dominios SET DatoTexto = 'S' WHERE IdDominio = 'IMPREA'", conn)
                        cmd.Transaction = myTrans
                        cmd.ExecuteNonQuery()
                        myTrans.Commit(CommitMode.Immediate)
                    Else

                    End If
                End If
            End If
        Else
            cmd = New SqlCeCommand("SELECT Count(*) as Cant FROM Empresas", conn)
            Dim rdrCant As SqlCeDataReader
            rdrCant = cmd.ExecuteReader
            If rdrCant.Read Then
                If rdrCant("Cant") <> 0 Then
                    myTrans = conn.BeginTransaction
                    cmd = New SqlCeCommand("INSERT INTO Dominios ( IdDominio, DatoTexto, DatoNumerico ) VALUES ('IMPREA','S',0)", conn)
                    cmd.Transaction = myTrans
                    cmd.ExecuteNonQuery()
                    myTrans.Commit(CommitMode.Immediate)
                Else
                    myTrans = conn.BeginTransaction
                    cmd = New SqlCeCommand("INSERT INTO Dominios ( IdDominio, DatoTexto, DatoNumerico ) VALUES ('IMPREA','N',0)", conn)
                    cmd.Transaction = myTrans
                    cmd.ExecuteNonQuery()
                    myTrans.Commit(CommitMode.Immediate)
                End If
            End If
        End If

        ' Loads ULTREM into UltimoMensaje and MostrarMensaje. A null DatoTexto is repaired to 'N'
        ' and 0 in both the table and the fields. If the row does not exist at all, both fields
        ' stay as they were.
        cmd = New SqlCeCommand("SELECT DatoNumerico, DatoTexto FROM Dominios WHERE IdDominio = 'ULTREM'", conn)
        rdr = cmd.ExecuteReader
        If rdr.Read Then
            If IsDBNull(rdr("DatoTexto")) Then
                myTrans = conn.BeginTransaction
                cmd = New SqlCeCommand("UPDATE Dominios SET DatoTexto = 'N', DatoNumerico = 0 WHERE IdDominio = 'ULTREM'", conn)
                cmd.Transaction = myTrans
                cmd.ExecuteNonQuery()
                myTrans.Commit(CommitMode.Immediate)
                UltimoMensaje = 0
                MostrarMensaje = "N"
            Else
                UltimoMensaje = CInt(rdr("DatoNumerico"))
                MostrarMensaje = CStr(rdr("DatoTexto"))
            End If
        End If

        ' Builds the Empresa/Periodo index on Declaras. Any error, such as the index already
        ' existing, is ignored so the rest of the migration still runs.
        Try
            cmd = New SqlCeCommand("CREATE Index [IX_Declaras_Empresa_Periodo] On [Declaras] ([Empresa] ASC, [Periodo] ASC)", conn)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        ' The ALTER throws on every run after the column exists. That sends control straight to
        ' the empty Catch, which also skips the UPDATE below.
        Try
            cmd = New SqlCeCommand("ALTER TABLE [Empleados] ADD [FechaBaja] DATETIME", conn)
            cmd.ExecuteNonQuery()
            ' Only when the column was just added: the employees already inactive get the fixed
            ' date, and a FechaBaja stored later stays as it is.
            cmd = New SqlCeCommand("UPDATE Empleados SET FechaBaja = '2019-01-01' WHERE  Activo = 'N'", conn)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try


    End Sub

    ''' <summary>
    ''' Sets DatosConta by checking the five firm rows in a fixed order and stops at the first
    ''' failure. Name and address need at least 8 characters, locality 4, phone 7 and numeric once
    ''' spaces and hyphens are removed, and mail 4 plus validar_Mail. Null or blank values always
    ''' fail. Len counts the raw stored text, spaces included.
    ''' </summary>
    Private Sub VerificarConta()
        DatosConta = True
        cmd = New SqlCeCommand("SELECT DatoTexto FROM Dominios WHERE IdDominio ='CONAPE'", conn)
        rdr = cmd.ExecuteReader
        ' The result of Read is not tested, so this depends on VerificarEstructuraBase having
        ' created the row.
        rdr.Read()
        If IsDBNull(rdr("DatoTexto")) Then
            DatosConta = False
        Else
            If Trim(CStr(rdr("DatoTexto"))) = "" Then
                DatosConta = False
            Else
                If Len(rdr("DatoTexto")) < 8 Then
                    DatosConta = False
                End If
            End If
        End If
        If DatosConta = False Then
            Exit Sub
        End If
        cmd = New SqlCeCommand("SELECT DatoTexto FROM Dominios WHERE IdDominio ='CONDOM'", conn)
        rdr = cmd.ExecuteReader
        rdr.Read()
        If IsDBNull(rdr("DatoTexto")) Then
            DatosConta = False
        Else
            If Trim(CStr(rdr("DatoTexto"))) = "" Then
                DatosConta = False
            Else
                If Len(rdr("DatoTexto")) < 8 Then
                    DatosConta = False
                End If
            End If
        End If
        If DatosConta = False Then
            Exit Sub
        End If
        cmd = New SqlCeCommand("SELECT DatoTexto FROM Dominios WHERE IdDominio ='CONLOC'", conn)
        rdr = cmd.ExecuteReader
        rdr.Read()
        If IsDBNull(rdr("DatoTexto")) Then
            DatosConta = False
        Else
            If Trim(CStr(rdr("DatoTexto"))) = "" Then
                DatosConta = False
            Else
                If Len(rdr("DatoTexto")) < 4 Then
                    DatosConta = False
                End If
            End If
        End If
        If DatosConta = False Then
            Exit Sub
        End If
        cmd = New SqlCeCommand("SELECT DatoTexto FROM Dominios WHERE IdDominio ='CONTEL'", conn)
        rdr = cmd.ExecuteReader
        rdr.Read()
        If IsDBNull(rdr("DatoTexto")) Then
            DatosConta = False
        Else
            If Trim(CStr(rdr("DatoTexto"))) = "" Then
                DatosConta = False
            Else
                If Len(rdr("DatoTexto")) < 7 Then
                    DatosConta = False
                Else
                    ' Spaces and hyphens are stripped before the numeric test. For example, "011
                    ' 4555-1234" becomes "01145551234", which is numeric, so it passes.
                    If IsNumeric(Replace(Replace(CStr(rdr("DatoTexto")), " ", ""), "-", "")) = False Then
                        DatosConta = False
                    End If
                End If
            End If
        End If
        If DatosConta = False Then
            Exit Sub
        End If
        cmd = New SqlCeCommand("SELECT DatoTexto FROM Dominios WHERE IdDominio ='CONMAIL'", conn)
        rdr = cmd.ExecuteReader
        rdr.Read()
        If IsDBNull(rdr("DatoTexto")) Then
            DatosConta = False
        Else
            If Trim(CStr(rdr("DatoTexto"))) = "" Then
                DatosConta = False
            Else
                If Len(rdr("DatoTexto")) < 4 Then
                    DatosConta = False
                Else
                    ' For the mail row, validar_Mail decides the final value of DatosConta
                    ' directly.
                    DatosConta = validar_Mail(CStr(rdr("DatoTexto")))
                End If
            End If
        End If
        If DatosConta = False Then
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Saves the five firm text boxes into their Dominios rows inside one transaction, so either
    ''' all five change or none do. Nothing is validated here, so red fields are still stored, and
    ''' VerificarConta will then block the other sections until they are corrected.
    ''' </summary>
    Private Sub ButtonModificaConta_Click(sender As Object, e As EventArgs) Handles ButtonModificaConta.Click
        myTrans = conn.BeginTransaction
        ' The UPDATE only matches an existing row. If the row is missing, zero rows change and no
        ' error is raised.
        cmd = New SqlCeCommand("UPDATE Dominios SET DatoTExto = @DatoTexto WHERE IdDominio = 'CONAPE'", conn)
        cmd.Parameters.AddWithValue("@DatoTexto", TextBoxRazonSocialConta.Text)
        cmd.Transaction = myTrans
        cmd.ExecuteNonQuery()
        cmd = New SqlCeCommand("UPDATE Dominios SET DatoTExto = @DatoTexto WHERE IdDominio = 'CONDOM'", conn)
        cmd.Parameters.AddWithValue("@DatoTexto", TextBoxDireccionConta.Text)
        cmd.Transaction = myTrans
        cmd.ExecuteNonQuery()
        cmd = New SqlCeCommand("UPDATE Dominios SET DatoTExto = @DatoTexto WHERE IdDominio = 'CONLOC'", conn)
        cmd.Parameters.AddWithValue("@DatoTexto", TextBoxLocalidadConta.Text)
        cmd.Transaction = myTrans
        cmd.ExecuteNonQuery()
        cmd = New SqlCeCommand("UPDATE Dominios SET DatoTExto = @DatoTexto WHERE IdDominio = 'CONTEL'", conn)
        cmd.Parameters.AddWithValue("@DatoTexto", TextBoxTelefonoConta.Text)
        cmd.Transaction = myTrans
        cmd.ExecuteNonQuery()
        cmd = New SqlCeCommand("UPDATE Dominios SET DatoTExto = @DatoTexto WHERE IdDominio = 'CONMAIL'", conn)
        cmd.Parameters.AddWithValue("@DatoTexto", TextBoxMailConta.Text)
        cmd.Transaction = myTrans
        cmd.ExecuteNonQuery()
        myTrans.Commit(CommitMode.Immediate)
        msg = "Los datos del estudio contable fueron modificados"
        style = MsgBoxStyle.OkOnly
        title = "Aviso del sistema"
        MsgBox(msg, style, title)
        ' Re-enables the button bar that ButtonDatosConta_Click disabled when it opened this
        ' panel.
        ActivaBarra()
    End Sub

    Private Sub ButtonContaCierra_Click(sender As Object, e As EventArgs) Handles ButtonContaCierra.Click
        ' Closes the firm panel without saving by restoring the bar.
        ActivaBarra()
    End Sub

    ''' <summary>
    ''' Converts the key to uppercase first, so every accepted letter is stored in capitals.
    ''' Letters, digits, separators, control keys and '%' pass. Any other symbol, such as '.' or
    ''' '-', is swallowed. Enter is turned into a Tab keystroke to move to the next field.
    ''' </summary>
    Private Sub TextBoxRazonSocialConta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxRazonSocialConta.KeyPress

        e.KeyChar = UCase(e.KeyChar)
        If Char.IsLetter(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            If e.KeyChar = vbCr Then
                SendKeys.Send("{TAB}")
            End If
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsNumber(e.KeyChar) Then
            e.Handled = False
        ElseIf e.KeyChar = "%" Then
            e.Handled = False
        ElseIf e.KeyChar = "á" Then
            e.Handled = False
        ElseIf e.KeyChar = "é" Then
            e.Handled = False
        ElseIf e.KeyChar = "í" Then
            e.Handled = False
        ElseIf e.KeyChar = "ó" Then
            e.Handled = False
        ElseIf e.KeyChar = "ú" Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Turns green at 8 trimmed characters, the same minimum VerificarConta applies to CONAPE.
    ''' </summary>
    Private Sub TextBoxRazonSocialConta_TextChanged(sender As Object, e As EventArgs) Handles TextBoxRazonSocialConta.TextChanged
        If Len(Trim(TextBoxRazonSocialConta.Text)) >= 8 Then
            TextBoxRazonSocialConta.BackColor = Color.PaleGreen
        Else
            TextBoxRazonSocialConta.BackColor = Color.PaleVioletRed
        End If
    End Sub

    ''' <summary>
    ''' Uses the same key rules as the company-name box.
    ''' </summary>
    Private Sub TextBoxDireccionConta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxDireccionConta.KeyPress
        e.KeyChar = UCase(e.KeyChar)
        If Char.IsLetter(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            If e.KeyChar = vbCr Then
                SendKeys.Send("{TAB}")
            End If
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsNumber(e.KeyChar) Then
            e.Handled = False
        ElseIf e.KeyChar = "%" Then
            e.Handled = False
        ElseIf e.KeyChar = "á" Then
            e.Handled = False
        ElseIf e.KeyChar = "é" Then
            e.Handled = False
        ElseIf e.KeyChar = "í" Then
            e.Handled = False
        ElseIf e.KeyChar = "ó" Then
            e.Handled = False
        ElseIf e.KeyChar = "ú" Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Uses the same 8-character threshold VerificarConta applies to CONDOM.
    ''' </summary>
    Private Sub TextBoxDireccionConta_TextChanged(sender As Object, e As EventArgs) Handles TextBoxDireccionConta.TextChanged
        If Len(Trim(TextBoxDireccionConta.Text)) >= 8 Then
            TextBoxDireccionConta.BackColor = Color.PaleGreen
        Else
            TextBoxDireccionConta.BackColor = Color.PaleVioletRed
        End If
    End Sub

    ''' <summary>
    ''' Uses the same key rules as the company-name box.
    ''' </summary>
    Private Sub TextBoxLocalidadConta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxLocalidadConta.KeyPress
        e.KeyChar = UCase(e.KeyChar)
        If Char.IsLetter(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            If e.KeyChar = vbCr Then
                SendKeys.Send("{TAB}")
            End If
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsNumber(e.KeyChar) Then
            e.Handled = False
        ElseIf e.KeyChar = "%" Then
            e.Handled = False
        ElseIf e.KeyChar = "á" Then
            e.Handled = False
        ElseIf e.KeyChar = "é" Then
            e.Handled = False
        ElseIf e.KeyChar = "í" Then
            e.Handled = False
        ElseIf e.KeyChar = "ó" Then
            e.Handled = False
        ElseIf e.KeyChar = "ú" Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Uses a 4-character threshold, matching the CONLOC check.
    ''' </summary>
    Private Sub TextBoxLocalidadConta_TextChanged(sender As Object, e As EventArgs) Handles TextBoxLocalidadConta.TextChanged
        If Len(Trim(TextBoxLocalidadConta.Text)) >= 4 Then
            TextBoxLocalidadConta.BackColor = Color.PaleGreen
        Else
            TextBoxLocalidadConta.BackColor = Color.PaleVioletRed
        End If
    End Sub

    ''' <summary>
    ''' Accepts only digits, separators, hyphens and control keys. Enter moves focus directly to the
    ''' mail box instead of sending Tab.
    ''' </summary>
    Private Sub TextBoxTelefonoConta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxTelefonoConta.KeyPress
        If Char.IsNumber(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            If e.KeyChar = vbCr Then
                TextBoxMailConta.Focus()
            End If
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        ElseIf e.KeyChar = "-" Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Spaces and hyphens are removed before measuring. For example, "11 4555-12" becomes
    ''' "11455512", which is 8 numeric characters, so the box turns green.
    ''' </summary>
    Private Sub TextBoxTelefonoConta_TextChanged(sender As Object, e As EventArgs) Handles TextBoxTelefonoConta.TextChanged
        Dim Telefono As String
        Telefono = Replace(Replace(TextBoxTelefonoConta.Text, " ", ""), "-", "")
        If Len(Telefono) >= 7 Then
            If IsNumeric(Telefono) Then
                TextBoxTelefonoConta.BackColor = Color.PaleGreen
            Else
                TextBoxTelefonoConta.BackColor = Color.PaleVioletRed
            End If
        Else
            TextBoxTelefonoConta.BackColor = Color.PaleVioletRed
        End If

    End Sub

    ''' <summary>
    ''' Enter moves focus to the save button. Apostrophes, commas and spaces are replaced with the
    ''' null character so they are not typed.
    ''' </summary>
    Private Sub TextBoxMailConta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxMailConta.KeyPress
        If e.KeyChar = vbCr Then
            ButtonModificaConta.Focus()
        End If
        If e.KeyChar = "'" Then e.KeyChar = vbNullChar
        If e.KeyChar = "," Then e.KeyChar = vbNullChar
        If e.KeyChar = " " Then e.KeyChar = vbNullChar
    End Sub

    ''' <summary>
    ''' Empty or blank text turns red without calling validar_Mail. Any other text takes its colour
    ''' from validar_Mail.
    ''' </summary>
    Private Sub TextBoxMailConta_TextChanged(sender As Object, e As EventArgs) Handles TextBoxMailConta.TextChanged
        If Len(Trim(TextBoxMailConta.Text)) > 0 Then
            If validar_Mail(TextBoxMailConta.Text) Then
                TextBoxMailConta.BackColor = Color.PaleGreen
            Else
                TextBoxMailConta.BackColor = Color.PaleVioletRed
            End If
        Else
            TextBoxMailConta.BackColor = Color.PaleVioletRed
        End If
    End Sub

    ''' <summary>
    ''' Opens the companies panel only after VerificarConta passes. On failure it shows the error
    ''' message and opens the firm-data panel through its button, so the user lands where the fix is
    ''' made.
    ''' </summary>
    Private Sub ButtonEmpresas_Click(sender As Object, e As EventArgs) Handles ButtonEmpresas.Click
        VerificarConta()
        If DatosConta = False Then
            msg = MensajeErrorEstudioContable
            style = MsgBoxStyle.OkOnly
            title = "Verificar datos"
            MsgBox(msg, style, title)
            ButtonDatosConta.PerformClick()
        Else
            DesactivaBarra()
            ' All four panels share this position and size, and only the one being opened is left
            ' visible.
            GroupBoxEmpresa.Top = 4
            GroupBoxEmpresa.Left = 208
            GroupBoxEmpresa.Width = 768
            GroupBoxEmpresa.Height = 540
            GroupBoxEmpresa.Visible = True
            GroupBoxEmpleados.Visible = False
            GroupBoxGeneracion.Visible = False
            GroupBoxEstudioContable.Visible = False
            ' IniciaGroupEmpresa is True only while PreparaGroupBoxEmpresa runs, so other code can
            ' tell the panel is being filled.
            IniciaGroupEmpresa = True
            PreparaGroupBoxEmpresa()
            IniciaGroupEmpresa = False
        End If

    End Sub

    ''' <summary>
    ''' Follows the same gate as the companies button, but for the employees panel.
    ''' </summary>
    Private Sub ButtonEmpleados_Click(sender As Object, e As EventArgs) Handles ButtonEmpleados.Click
        VerificarConta()
        If DatosConta = False Then
            msg = MensajeErrorEstudioContable
            style = MsgBoxStyle.OkOnly
            title = "Verificar datos"
            MsgBox(msg, style, title)
            ButtonDatosConta.PerformClick()
        Else
            DesactivaBarra()
            GroupBoxEmpleados.Top = 4
            GroupBoxEmpleados.Left = 208
            GroupBoxEmpleados.Width = 768
            GroupBoxEmpleados.Height = 540
            GroupBoxEmpleados.Visible = True
            GroupBoxEmpresa.Visible = False
            GroupBoxGeneracion.Visible = False
            GroupBoxEstudioContable.Visible = False
            ' IniciaGroupEmpleado is True only while PreparaGroupBoxEmpleado runs.
            IniciaGroupEmpleado = True
            PreparaGroupBoxEmpleado()
            IniciaGroupEmpleado = False
        End If
    End Sub

    ''' <summary>
    ''' Opens the firm-data panel without calling VerificarConta, so it stays reachable as the place
    ''' where failures are corrected.
    ''' </summary>
    Private Sub ButtonDatosConta_Click(sender As Object, e As EventArgs) Handles ButtonDatosConta.Click
        DesactivaBarra()
        GroupBoxEstudioContable.Top = 4
        GroupBoxEstudioContable.Left = 208
        GroupBoxEstudioContable.Width = 768
        GroupBoxEstudioContable.Height = 540
        GroupBoxEstudioContable.Visible = True
        GroupBoxEmpleados.Visible = False
        GroupBoxEmpresa.Visible = False
        GroupBoxGeneracion.Visible = False
        ' IniciaGroupConta is True only while PreparaGroupBoxConta fills the panel.
        IniciaGroupConta = True
        PreparaGroupBoxConta()
        IniciaGroupConta = False
    End Sub

    Private Sub ButtonDescargaActualizaciones_Click(sender As Object, e As EventArgs) Handles ButtonDescargaActualizaciones.Click
        ' Shows the updates form modally, so this handler waits until it closes.
        FormActualizaciones.ShowDialog()
    End Sub

    ''' <summary>
    ''' Follows the same gate as the companies button, but for the generation panel.
    ''' </summary>
    Private Sub ButtonGenerar_Click(sender As Object, e As EventArgs) Handles ButtonGenerar.Click
        VerificarConta()
        If DatosConta = False Then
            msg = MensajeErrorEstudioContable
            style = MsgBoxStyle.OkOnly
            title = "Verificar datos"
            MsgBox(msg, style, title)
            ButtonDatosConta.PerformClick()
        Else
            DesactivaBarra()
            GroupBoxGeneracion.Top = 4
            GroupBoxGeneracion.Left = 208
            GroupBoxGeneracion.Width = 768
            GroupBoxGeneracion.Height = 540
            GroupBoxGeneracion.Visible = True
            GroupBoxEmpresa.Visible = False
            GroupBoxEmpleados.Visible = False
            GroupBoxEstudioContable.Visible = False
            ' IniciaGroupGenerar is True only while PreparaGroupBoxGenerar runs.
            IniciaGroupGenerar = True
            PreparaGroupBoxGenerar()
            IniciaGroupGenerar = False
        End If
    End Sub

    ''' <summary>
    ''' Recolours the mail box when its size changes. Unlike TextChanged, empty text is also passed
    ''' to validar_Mail here.
    ''' </summary>
    Private Sub TextBoxMailConta_SizeChanged(sender As Object, e As EventArgs) Handles TextBoxMailConta.SizeChanged
        If validar_Mail(TextBoxMailConta.Text) Then
            TextBoxMailConta.BackColor = Color.PaleGreen
        Else
            TextBoxMailConta.BackColor = Color.PaleVioletRed
        End If

    End Sub

End Class
