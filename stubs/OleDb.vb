' Stand-in for System.Data.OleDb (the Jet provider): Jet can't be had here, and Mono's own OleDb
' classes throw "OleDb is not implemented". These classes take their place and hand on to
' Mono.Data.Sqlite: the file named by the connection string's Data Source is an SQLite database
' (see src/Databases/*.sql). "?" markers take the parameters in their order, parameters beyond a
' statement's markers are left out, and the bare word Index, which SQLite won't take as a name, is
' bracketed. Fill and Update are System.Data.Common's own.

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Only seven members are defined in this stub, with the same values as the real enum, which
    ''' has many more.
    ''' </summary>
    Public Enum OleDbType
        SmallInt = 2
        [Integer] = 3
        [Double] = 5
        [Date] = 7
        [Boolean] = 11
        DBDate = 133
        VarWChar = 202
    End Enum

    Public Class OleDbConnection
        Inherits DbConnection

        Private sConnectionString As String = ""
        Private cnSqlite As SqliteConnection

        Public Overrides Property ConnectionString() As String
            Get
                Return sConnectionString
            End Get
            Set(ByVal value As String)
                sConnectionString = If(value, "")
            End Set
        End Property

        ' The Data Source of the connection string, with Windows separators turned to '/'.
        Public Overrides ReadOnly Property DataSource() As String
            Get
                Dim builder As New DbConnectionStringBuilder
                builder.ConnectionString = sConnectionString
                If Not builder.ContainsKey("Data Source") Then Return ""
                Return CStr(builder("Data Source")).Replace("\"c, "/"c)
            End Get
        End Property

        Public Overrides ReadOnly Property Database() As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion() As String
            Get
                ' With the connection closed this reads a null SQLite connection and fails with a
                ' NullReferenceException, where the real class throws InvalidOperationException.
                Return cnSqlite.ServerVersion
            End Get
        End Property

        Public Overrides ReadOnly Property State() As ConnectionState
            Get
                Return If(cnSqlite Is Nothing, ConnectionState.Closed, ConnectionState.Open)
            End Get
        End Property

        Friend ReadOnly Property Sqlite() As SqliteConnection
            Get
                Return cnSqlite
            End Get
        End Property

        Public Overrides Sub Open()
            If cnSqlite IsNot Nothing Then Throw New InvalidOperationException("The connection is already open.")
            Dim builder As New SqliteConnectionStringBuilder
            builder.DataSource = DataSource
            builder.FailIfMissing = True
            Dim cn As New SqliteConnection(builder.ToString)
            cn.Open()
            cnSqlite = cn
        End Sub

        Public Overrides Sub Close()
            If cnSqlite Is Nothing Then Return
            cnSqlite.Dispose()
            cnSqlite = Nothing
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Throw New NotSupportedException
        End Sub

        ''' <summary>
        ''' Transactions are refused in this stub, while the real OleDbConnection begins one through
        ''' the provider.
        ''' </summary>
        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            Throw New NotSupportedException
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Dim cmd As New OleDbCommand
            cmd.Connection = Me
            Return cmd
        End Function
    End Class

    Public Class OleDbCommand
        Inherits DbCommand

        Private ReadOnly colParameters As New OleDbParameterCollection
        Private sCommandText As String = ""

        Public Overrides Property CommandText() As String
            Get
                Return sCommandText
            End Get
            Set(ByVal value As String)
                sCommandText = If(value, "")
            End Set
        End Property

        Public Shadows Property Connection() As OleDbConnection

        Protected Overrides Property DbConnection() As DbConnection
            Get
                Return Connection
            End Get
            Set(ByVal value As DbConnection)
                Connection = CType(value, OleDbConnection)
            End Set
        End Property

        Public Shadows ReadOnly Property Parameters() As OleDbParameterCollection
            Get
                Return colParameters
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection() As DbParameterCollection
            Get
                Return colParameters
            End Get
        End Property

        ''' <summary>
        ''' CommandTimeout, CommandType and the transaction are only stored here; ToSqlite passes
        ''' none of them to SQLite, unlike the real command.
        ''' </summary>
        Public Overrides Property CommandTimeout() As Integer = 30
        Public Overrides Property CommandType() As CommandType = CommandType.Text
        Protected Overrides Property DbTransaction() As DbTransaction
        Public Overrides Property DesignTimeVisible() As Boolean = True
        Public Overrides Property UpdatedRowSource() As UpdateRowSource = UpdateRowSource.Both

        ''' <summary>
        ''' Cancel and Prepare have empty bodies in this stub; the real command hands both to the
        ''' provider.
        ''' </summary>
        Public Overrides Sub Cancel()
        End Sub

        Public Overrides Sub Prepare()
        End Sub

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New OleDbParameter
        End Function

        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            Return ToSqlite().ExecuteReader(behavior)
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Using cmd As SqliteCommand = ToSqlite()
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using cmd As SqliteCommand = ToSqlite()
                Return cmd.ExecuteScalar()
            End Using
        End Function

        ' The SQLite command for this statement, with the parameters in their order for its "?"
        ' markers (Mono.Data.Sqlite leaves out those beyond the markers).
        Private Function ToSqlite() As SqliteCommand
            If Connection Is Nothing OrElse Connection.Sqlite Is Nothing Then
                Throw New InvalidOperationException("The command's connection is not open.")
            End If
            Dim sSql As String = Regex.Replace(sCommandText, "(?<![\[\w])Index(?![\]\w])", "[Index]", RegexOptions.IgnoreCase)
            Dim cmd As New SqliteCommand(sSql, Connection.Sqlite)
            For Each parameter As OleDbParameter In colParameters
                cmd.Parameters.Add(New SqliteParameter With {.Value = If(parameter.Value, DBNull.Value)})
            Next
            Return cmd
        End Function
    End Class

    Public Class OleDbParameter
        Inherits DbParameter

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String, ByVal value As Object)
            ParameterName = name
            Me.Value = value
        End Sub

        Public Sub New(ByVal name As String, ByVal dataType As OleDbType, ByVal size As Integer, ByVal srcColumn As String)
            ParameterName = name
            OleDbType = dataType
            Me.Size = size
            SourceColumn = srcColumn
        End Sub

        Public Sub New(ByVal parameterName As String, ByVal dbType As OleDbType, ByVal size As Integer, _
                ByVal direction As ParameterDirection, ByVal isNullable As Boolean, ByVal precision As Byte, _
                ByVal scale As Byte, ByVal srcColumn As String, ByVal srcVersion As DataRowVersion, ByVal value As Object)
            ' Precision and scale are dropped in this stub, where the real parameter keeps them.
            Me.New(parameterName, dbType, size, srcColumn)
            Me.Direction = direction
            Me.IsNullable = isNullable
            SourceVersion = srcVersion
            Me.Value = value
        End Sub

        ''' <summary>
        ''' Setting OleDbType leaves DbType as it was in this stub; in the real class each follows
        ''' the other.
        ''' </summary>
        Public Property OleDbType() As OleDbType = OleDbType.VarWChar
        Public Overrides Property DbType() As DbType = DbType.String
        Public Overrides Property Direction() As ParameterDirection = ParameterDirection.Input
        Public Overrides Property IsNullable() As Boolean
        Public Overrides Property ParameterName() As String = ""
        Public Overrides Property Size() As Integer
        Public Overrides Property SourceColumn() As String = ""
        Public Overrides Property SourceColumnNullMapping() As Boolean
        Public Overrides Property SourceVersion() As DataRowVersion = DataRowVersion.Current
        Public Overrides Property Value() As Object

        Public Overrides Sub ResetDbType()
            DbType = DbType.String
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly lstParameters As New List(Of OleDbParameter)

        Public Overloads Function Add(ByVal value As OleDbParameter) As OleDbParameter
            lstParameters.Add(value)
            Return value
        End Function

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, value))
        End Function

        Public Overloads Overrides Function Add(ByVal value As Object) As Integer
            lstParameters.Add(CType(value, OleDbParameter))
            Return lstParameters.Count - 1
        End Function

        Public Overrides Sub AddRange(ByVal values As Array)
            For Each value As Object In values
                Add(value)
            Next
        End Sub

        Public Overrides Sub Clear()
            lstParameters.Clear()
        End Sub

        Public Overrides ReadOnly Property Count() As Integer
            Get
                Return lstParameters.Count
            End Get
        End Property

        Public Overrides ReadOnly Property SyncRoot() As Object
            Get
                Return lstParameters
            End Get
        End Property

        Public Overloads Overrides Function Contains(ByVal value As Object) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overloads Overrides Function Contains(ByVal value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(ByVal array As Array, ByVal index As Integer)
            CType(lstParameters, ICollection).CopyTo(array, index)
        End Sub

        Public Overrides Function GetEnumerator() As IEnumerator
            Return lstParameters.GetEnumerator()
        End Function

        Protected Overloads Overrides Function GetParameter(ByVal index As Integer) As DbParameter
            Return lstParameters(index)
        End Function

        Protected Overloads Overrides Function GetParameter(ByVal parameterName As String) As DbParameter
            Return lstParameters(IndexOf(parameterName))
        End Function

        Public Overloads Overrides Function IndexOf(ByVal value As Object) As Integer
            Return lstParameters.IndexOf(TryCast(value, OleDbParameter))
        End Function

        Public Overloads Overrides Function IndexOf(ByVal parameterName As String) As Integer
            Return lstParameters.FindIndex(Function(p) String.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Overrides Sub Insert(ByVal index As Integer, ByVal value As Object)
            lstParameters.Insert(index, CType(value, OleDbParameter))
        End Sub

        Public Overrides Sub Remove(ByVal value As Object)
            lstParameters.Remove(CType(value, OleDbParameter))
        End Sub

        Public Overloads Overrides Sub RemoveAt(ByVal index As Integer)
            lstParameters.RemoveAt(index)
        End Sub

        Public Overloads Overrides Sub RemoveAt(ByVal parameterName As String)
            lstParameters.RemoveAt(IndexOf(parameterName))
        End Sub

        Protected Overloads Overrides Sub SetParameter(ByVal index As Integer, ByVal value As DbParameter)
            lstParameters(index) = CType(value, OleDbParameter)
        End Sub

        Protected Overloads Overrides Sub SetParameter(ByVal parameterName As String, ByVal value As DbParameter)
            lstParameters(IndexOf(parameterName)) = CType(value, OleDbParameter)
        End Sub
    End Class

    ''' <summary>
    ''' Only SelectCommand is retyped as OleDbCommand here; InsertCommand, UpdateCommand and
    ''' DeleteCommand stay DbCommand from DbDataAdapter, whereas the real adapter types them all as
    ''' OleDbCommand.
    ''' </summary>
    Public Class OleDbDataAdapter
        Inherits DbDataAdapter

        Public Shadows Property SelectCommand() As OleDbCommand
            Get
                Return CType(MyBase.SelectCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.SelectCommand = value
            End Set
        End Property
    End Class

End Namespace
