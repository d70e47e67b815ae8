' Stand-in for Microsoft SQL Server Compact (System.Data.SqlServerCe), which runs on Windows only.
' It holds only the members that JalroRix calls and hands the work on to SQLite through Mono.Data.Sqlite.
' SQL Compact lets a reader stay open while other commands run: here each reader is read in full
' before it is returned, so nothing stays locked.
Namespace System.Data.SqlServerCe

    Public Enum CommitMode
        Deferred
        Immediate
    End Enum

    Public Class SqlCeConnection
        Friend ReadOnly Base As Mono.Data.Sqlite.SqliteConnection
        Private Abierta As SqlCeTransaction

        Public Sub New(ByVal connectionString As String)
            Base = New Mono.Data.Sqlite.SqliteConnection(connectionString)
        End Sub

        Public Sub Open()
            Base.Open()
        End Sub

        Public Sub Close()
            Base.Close()
        End Sub

        ' SQL Compact keeps a transaction that was left open beside a new one; SQLite takes one at a
        ' time, so a transaction left neither committed nor rolled back is rolled back here.
        Public Function BeginTransaction() As SqlCeTransaction
            If Abierta IsNot Nothing AndAlso Abierta.Base.Connection IsNot Nothing Then Abierta.Base.Rollback()
            Abierta = New SqlCeTransaction(Base.BeginTransaction())
            Return Abierta
        End Function
    End Class

    Public Class SqlCeTransaction
        Friend ReadOnly Base As Mono.Data.Sqlite.SqliteTransaction

        Friend Sub New(ByVal transaccion As Mono.Data.Sqlite.SqliteTransaction)
            Base = transaccion
        End Sub

        Public Sub Commit(ByVal mode As CommitMode)
            Base.Commit()
        End Sub

        Public Sub Rollback()
            Base.Rollback()
        End Sub
    End Class

    Public Class SqlCeParameterCollection
        Private ReadOnly Base As Mono.Data.Sqlite.SqliteParameterCollection

        Friend Sub New(ByVal parametros As Mono.Data.Sqlite.SqliteParameterCollection)
            Base = parametros
        End Sub

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As Object
            Return Base.AddWithValue(parameterName, value)
        End Function
    End Class

    Public Class SqlCeCommand
        Implements IDisposable

        Private ReadOnly Base As Mono.Data.Sqlite.SqliteCommand
        Private Transaccion As SqlCeTransaction

        Public Sub New(ByVal commandText As String, ByVal connection As SqlCeConnection)
            Base = New Mono.Data.Sqlite.SqliteCommand(commandText, connection.Base)
            Parameters = New SqlCeParameterCollection(Base.Parameters)
        End Sub

        Public ReadOnly Property Parameters As SqlCeParameterCollection

        Public Property Transaction As SqlCeTransaction
            Get
                Return Transaccion
            End Get
            Set(ByVal value As SqlCeTransaction)
                Transaccion = value
                Base.Transaction = value.Base
            End Set
        End Property

        Public Function ExecuteNonQuery() As Integer
            Return Base.ExecuteNonQuery()
        End Function

        Public Function ExecuteReader() As SqlCeDataReader
            Return New SqlCeDataReader(Leer())
        End Function

        Friend Function Leer() As DataTable
            Dim tabla As New DataTable
            Using lector = Base.ExecuteReader()
                For i = 0 To lector.FieldCount - 1
                    tabla.Columns.Add(lector.GetName(i), GetType(Object))
                Next
                Dim valores(lector.FieldCount - 1) As Object
                Do While lector.Read()
                    lector.GetValues(valores)
                    tabla.Rows.Add(valores)
                Loop
            End Using
            Return tabla
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Base.Dispose()
        End Sub
    End Class

    Public Class SqlCeDataAdapter
        Private ReadOnly Comando As SqlCeCommand

        Public Sub New(ByVal selectCommand As SqlCeCommand)
            Comando = selectCommand
        End Sub

        Public Function Fill(ByVal dataTable As DataTable) As Integer
            Dim Filas As DataTable = Comando.Leer()
            dataTable.Merge(Filas)
            Return Filas.Rows.Count
        End Function
    End Class

    Public Class SqlCeDataReader
        Private ReadOnly Base As DataTableReader

        Friend Sub New(ByVal tabla As DataTable)
            Base = tabla.CreateDataReader()
        End Sub

        Public Function Read() As Boolean
            Return Base.Read()
        End Function

        Public Sub Close()
            Base.Close()
        End Sub

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return Base(name)
            End Get
        End Property
    End Class

    ' Declared by the form and never used: no member is called.
    Public Class SqlCeResultSet
    End Class

End Namespace
