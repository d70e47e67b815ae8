''' <summary>
''' Starts FormPrincipal as the program does and answers its modal dialogs: each message box is
''' recorded in Mensajes and answered OK, each file dialog with the next path in Archivos.
''' </summary>
Friend Module Pantalla

    ''' <summary>
    ''' Text of each message box, in order. Tests clear it before the action whose messages they
    ''' count.
    ''' </summary>
    Friend ReadOnly Mensajes As New List(Of String)
    ''' <summary>
    ''' Paths handed to file dialogs in the order the dialogs open. When it is empty, the dialog is
    ''' cancelled.
    ''' </summary>
    Friend ReadOnly Archivos As New Queue(Of String)
    ''' <summary>
    ''' One line per list item or grid row of each of the program's own dialogs, with grid cells
    ''' joined by '|'.
    ''' </summary>
    Friend ReadOnly Ventanas As New List(Of String)
    ''' <summary>
    ''' Reaches instance members of any visibility, but never shared ones.
    ''' </summary>
    Private Const Oculto As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance
    ''' <summary>
    ''' Ticks on the UI thread keep firing while a modal dialog runs its own message loop, which is
    ''' how Reloj_Tick gets to answer dialogs.
    ''' </summary>
    Private WithEvents Reloj As Timer
    Private Abierto As FormPrincipal

    Friend ReadOnly Property Carpeta As String
        Get
            Return Application.StartupPath
        End Get
    End Property

    Friend Function Abrir(Optional ByVal BaseNueva As Boolean = True) As FormPrincipal
        ' Deleting the database file makes the program start with no earlier data. Passing False
        ' keeps the file, so a test can check what was stored.
        If BaseNueva Then File.Delete(Path.Combine(Carpeta, "JalroRix.sdf"))
        Mensajes.Clear()
        Archivos.Clear()
        Ventanas.Clear()
        ' A new timer is created on every Abrir and disposed in Cerrar.
        Reloj = New Timer With {.Interval = 50, .Enabled = True}
        ' This is the My.Forms default instance; once Cerrar disposes it, the next access creates
        ' a fresh form.
        Abierto = JalroRix.My.MyProject.Forms.FormPrincipal
        Abierto.Show()
        ' Raises Activated directly, so its handler runs even if the window never gets focus.
        GetType(Form).GetMethod("OnActivated", Oculto).Invoke(Abierto, {EventArgs.Empty})
        Application.DoEvents()
        Return Abierto
    End Function

    ''' <summary>
    ''' Must follow every Abrir. Closing conn as well as the form releases the database file before
    ''' a later Abrir may delete it.
    ''' </summary>
    Friend Sub Cerrar()
        Abierto.Close()
        Abierto.Dispose()
        conn.Close()
        Reloj.Dispose()
    End Sub

    Friend ReadOnly EstudioValido As String() = {"ESTUDIO PEREZ", "SAN MARTIN 123", "PARANA", "0343 4555-1234", "estudio@perez.com.ar"}

    ''' <summary>
    ''' Saves the accounting firm's data through its panel, and closes the panel.
    ''' </summary>
    Friend Sub CompletarEstudio(ByVal f As FormPrincipal, Optional ByVal valores As String() = Nothing)
        f.ButtonDatosConta.PerformClick()
        Dim Cajas = {f.TextBoxRazonSocialConta, f.TextBoxDireccionConta, f.TextBoxLocalidadConta, f.TextBoxTelefonoConta, f.TextBoxMailConta}
        For i = 0 To 4
            ' When valores is Nothing, the five EstudioValido values are used.
            Cajas(i).Text = If(valores, EstudioValido)(i)
        Next
        f.ButtonModificaConta.PerformClick()
    End Sub

    Friend Function Llamar(ByVal objeto As Object, ByVal metodo As String, ParamArray argumentos As Object()) As Object
        ' Looks the method up by name at any visibility and passes the arguments as given; an
        ' unknown name fails because GetMethod returns Nothing.
        Return objeto.GetType().GetMethod(metodo, Oculto).Invoke(objeto, argumentos)
    End Function

    Friend Function Campo(ByVal objeto As Object, ByVal nombre As String) As Object
        Dim tipo As Type = objeto.GetType()
        ' GetField does not return private fields declared in base types, so the search climbs
        ' BaseType until some type declares the field.
        Do Until tipo.GetField(nombre, Oculto) IsNot Nothing
            tipo = tipo.BaseType
        Loop
        Return tipo.GetField(nombre, Oculto).GetValue(objeto)
    End Function

    ''' <summary>
    ''' Every query must name its single column Fila. Each row becomes one string through CStr.
    ''' </summary>
    Friend Function Consultar(ByVal sql As String) As List(Of String)
        Dim filas As New List(Of String)
        Dim rdr = New SqlCeCommand(sql, conn).ExecuteReader()
        Do While rdr.Read()
            filas.Add(CStr(rdr("Fila")))
        Loop
        Return filas
    End Function

    Private Sub Reloj_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Reloj.Tick
        ' Iterates over a copy, because answering a dialog closes it and changes OpenForms.
        For Each ventana As Form In Application.OpenForms.Cast(Of Form).ToList()
            If ventana.GetType().Name = "MessageBoxForm" AndAlso ventana.Visible Then
                ' The box's text is read from its msgbox_text field.
                Mensajes.Add(CStr(Campo(ventana, "msgbox_text")))
                ventana.DialogResult = DialogResult.OK
            ElseIf ventana.Visible AndAlso ventana.Modal AndAlso ventana.GetType().Assembly Is GetType(FormPrincipal).Assembly Then
                ' The program's own dialogs: their lists and grids, a line each, then closed.
                For Each Control As Control In ventana.Controls
                    If TypeOf Control Is ListBox Then Ventanas.AddRange(CType(Control, ListBox).Items.Cast(Of String))
                    If TypeOf Control Is DataGridView Then
                        Ventanas.AddRange(CType(Control, DataGridView).Rows.Cast(Of DataGridViewRow).Select(
                            Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.FormattedValue))))
                    End If
                Next
                ' Setting DialogResult closes the modal form and returns control to the code that
                ' opened it.
                ventana.DialogResult = DialogResult.OK
            End If
        Next
        ' Between Cerrar and the next Abrir the form is disposed, and its dialogs must not be
        ' touched.
        If Abierto Is Nothing OrElse Abierto.IsDisposed Then Exit Sub
        For Each dialogo As FileDialog In {Abierto.OpenFileDialogEmpleados, Abierto.SaveFileDialogEmpleados}
            ' Whether a file dialog is on screen is judged from the window held in its field named
            ' form.
            Dim ventana = CType(Campo(dialogo, "form"), Form)
            If ventana IsNot Nothing AndAlso ventana.Visible Then
                If Archivos.Count > 0 Then
                    ' The next queued path becomes the chosen file name before the dialog is
                    ' closed with OK.
                    dialogo.FileName = Archivos.Dequeue()
                    GetType(FileDialog).GetMethod("CleanupOnClose", Oculto).Invoke(dialogo, Nothing)
                    ventana.DialogResult = DialogResult.OK
                Else
                    ventana.DialogResult = DialogResult.Cancel
                End If
            End If
        Next
    End Sub

End Module
