' A strongly typed DataSet holding one table, "Application", with five data columns and an
' auto-incremented integer key column "Index". The outer class builds that table either fresh
' through InitClass or by reading a schema (from serialization info or XML) into a scratch DataSet
' and merging it in. Every path that replaces tables then calls InitVars, which re-points the
' cached table field and the table's cached column fields at the live objects; without it the
' typed accessors would read through stale or Nothing columns. ApplicationRow turns column reads
' into typed properties and rethrows DBNull casts as StrongTypingException. ApplicationDataTable
' re-raises the base row events as typed ApplicationRowChangeEvent events.
Option Strict Off
Option Explicit On

<System.Serializable(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Diagnostics.DebuggerStepThrough(), _
 System.ComponentModel.ToolboxItem(True)> _
Public Class dsApplicationReview
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Cached reference to the "Application" table, refreshed by InitVars. It is Nothing when a
    ''' loaded schema carried no table of that name.
    ''' </summary>
    Private tableApplication As ApplicationDataTable

    ''' <summary>
    ''' Builds the fixed schema, then hooks SchemaChanged to both collections so that removing a
    ''' table or relation re-runs InitVars.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitClass()
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf SchemaChanged
        AddHandler Tables.CollectionChanged, schemaChangedHandler
        AddHandler Relations.CollectionChanged, schemaChangedHandler
    End Sub

    ''' <summary>
    ''' Deserialization path. When the info holds an "XmlSchema" entry, the schema is rebuilt from
    ''' it; otherwise the default schema from InitClass is used. In both cases GetSerializationData
    ''' then loads the data into whatever tables now exist.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New()
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
        If Not (strSchema Is Nothing) Then
            Dim ds As System.Data.DataSet = New System.Data.DataSet()
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            ' The typed table is added before the Merge so that Merge finds an existing
            ' "Application" table and fills it rather than adding a plain DataTable of that name.
            ' The copy constructor brings only table settings; the columns arrive through the
            ' Merge.
            If Not (ds.Tables("Application") Is Nothing) Then Tables.Add(New ApplicationDataTable(ds.Tables("Application")))
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' With MissingSchemaAction.Add, the Merge copies columns, constraints and any further
            ' tables from the scratch schema into this instance.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' Must follow the Merge, because only then do the typed table's columns exist to be
            ' looked up by name.
            InitVars()
        Else
            InitClass()
        End If
        ' Reads row data only after the schema is in place, so the values land in the typed
        ' table's columns.
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf SchemaChanged
        AddHandler Tables.CollectionChanged, schemaChangedHandler
        AddHandler Relations.CollectionChanged, schemaChangedHandler
    End Sub

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property Application() As ApplicationDataTable
        Get
            ' Returns Nothing if the schema this instance was loaded from had no "Application"
            ' table.
            Return Me.tableApplication
        End Get
    End Property

    ''' <summary>
    ''' The base Clone copies the schema into a new instance of this type. InitVars then points the
    ''' clone's cached fields at its own table and columns, not at those of the source.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsApplicationReview = CType(MyBase.Clone, dsApplicationReview)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Returning False tells the base DataSet that the Tables collection needs no separate
    ''' persistence, since the constructors rebuild it.
    ''' </summary>
    Protected Overloads Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Same as for Tables: the relations are recreated by this class, not persisted.
    ''' </summary>
    Protected Overloads Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Reading XML into the dataset. Reset empties the current schema and data so the incoming XML
    ''' defines both. The steps then follow the deserialization constructor, except that ReadXml
    ''' also loads rows, so the Merge brings data as well as schema.
    ''' </summary>
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As System.Xml.XmlReader)
        Me.Reset()
        Dim ds As System.Data.DataSet = New System.Data.DataSet()
        ds.ReadXml(reader)
        If Not (ds.Tables("Application") Is Nothing) Then Tables.Add(New ApplicationDataTable(ds.Tables("Application")))
        Me.DataSetName = ds.DataSetName
        Me.Prefix = ds.Prefix
        Me.Namespace = ds.Namespace
        Me.Locale = ds.Locale
        Me.CaseSensitive = ds.CaseSensitive
        Me.EnforceConstraints = ds.EnforceConstraints
        Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
        InitVars()
    End Sub

    ''' <summary>
    ''' Writes this dataset's schema to a memory stream and parses it back as an XmlSchema object.
    ''' The Nothing encoding makes XmlTextWriter use UTF-8.
    ''' </summary>
    Protected Overrides Function GetSchemaSerializable() As System.Xml.Schema.XmlSchema
        Dim stream As System.IO.MemoryStream = New System.IO.MemoryStream()
        Me.WriteXmlSchema(New System.Xml.XmlTextWriter(stream, Nothing))
        ' Writing leaves the stream at its end; without rewinding, the reader would see an empty
        ' document.
        stream.Position = 0
        Return System.Xml.Schema.XmlSchema.Read(New System.Xml.XmlTextReader(stream), Nothing)
    End Function

    Friend Sub InitVars()
        ' The table is looked up by name and cast. A table of that name that is not an
        ' ApplicationDataTable would make this cast throw.
        Me.tableApplication = CType(Me.Tables("Application"), ApplicationDataTable)
        If Not (Me.tableApplication Is Nothing) Then Me.tableApplication.InitVars()
    End Sub

    ''' <summary>
    ''' Fixed dataset settings: en-US locale, case-insensitive string comparison and enforced
    ''' constraints, followed by the single typed table.
    ''' </summary>
    Private Sub InitClass()
        Me.DataSetName = "dsApplicationReview"
        Me.Prefix = ""
        Me.Namespace = "http://www.tempuri.org/dsApplicationReview.xsd"
        Me.Locale = New System.Globalization.CultureInfo("en-US")
        Me.CaseSensitive = False
        Me.EnforceConstraints = True
        Me.tableApplication = New ApplicationDataTable()
        Me.Tables.Add(tableApplication)
    End Sub

    ''' <summary>
    ''' Returning False keeps the designer from persisting the Application property separately.
    ''' </summary>
    Private Function ShouldSerializeApplication() As Boolean
        Return False
    End Function

    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        ' Only removals trigger a refresh. After the "Application" table is removed,
        ' tableApplication becomes Nothing instead of still pointing at the detached table.
        If e.Action = System.ComponentModel.CollectionChangeAction.Remove Then InitVars()
    End Sub

    Public Delegate Sub ApplicationRowChangeEventHandler(ByVal sender As Object, ByVal e As ApplicationRowChangeEvent)

    ''' <summary>
    ''' Typed table whose column fields give ApplicationRow direct DataColumn access without name
    ''' lookups. Enumerating it yields the rows of Rows.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ApplicationDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' The column fields are set either by InitClass for a fresh table, or by InitVars once
        ''' columns arrive through a Merge or Clone.
        ''' </summary>
        Private columnTitle As System.Data.DataColumn

        Private columnFluidType As System.Data.DataColumn

        Private columnFluid As System.Data.DataColumn

        Private columnCustomerName As System.Data.DataColumn

        Private columnCreationDate As System.Data.DataColumn

        Private columnIndex As System.Data.DataColumn

        Friend Sub New()
            MyBase.New("Application")
            InitClass()
        End Sub

        ''' <summary>
        ''' Copies table-level settings from a scratch table. CaseSensitive, Locale and Namespace
        ''' are copied only where they differ from the source's DataSet, so values inherited from
        ''' the dataset stay inherited. The source must belong to a DataSet, or reading
        ''' table.DataSet fails. Columns are not copied here.
        ''' </summary>
        Friend Sub New(ByVal table As System.Data.DataTable)
            MyBase.New(table.TableName)
            If table.CaseSensitive <> table.DataSet.CaseSensitive Then Me.CaseSensitive = table.CaseSensitive
            If table.Locale.ToString <> table.DataSet.Locale.ToString Then Me.Locale = table.Locale
            If table.Namespace <> table.DataSet.Namespace Then Me.Namespace = table.Namespace
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
            Me.DisplayExpression = table.DisplayExpression
        End Sub

        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                ' Rows.Count includes rows marked Deleted until AcceptChanges removes them.
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Friend accessors through which ApplicationRow reads and writes each column.
        ''' </summary>
        Friend ReadOnly Property TitleColumn() As System.Data.DataColumn
            Get
                Return Me.columnTitle
            End Get
        End Property

        Friend ReadOnly Property FluidTypeColumn() As System.Data.DataColumn
            Get
                Return Me.columnFluidType
            End Get
        End Property

        Friend ReadOnly Property FluidColumn() As System.Data.DataColumn
            Get
                Return Me.columnFluid
            End Get
        End Property

        Friend ReadOnly Property CustomerNameColumn() As System.Data.DataColumn
            Get
                Return Me.columnCustomerName
            End Get
        End Property

        Friend ReadOnly Property CreationDateColumn() As System.Data.DataColumn
            Get
                Return Me.columnCreationDate
            End Get
        End Property

        Friend ReadOnly Property IndexColumn() As System.Data.DataColumn
            Get
                Return Me.columnIndex
            End Get
        End Property

        ''' <summary>
        ''' Positional access into Rows, not a lookup by the Index column. With rows whose keys are
        ''' 5 and 9, Item(0) is the key-5 row; use FindByIndex(9) to look up by key.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As ApplicationRow
            Get
                Return CType(Me.Rows(index), ApplicationRow)
            End Get
        End Property

        Public Event ApplicationRowDeleted As ApplicationRowChangeEventHandler

        Public Event ApplicationRowDeleting As ApplicationRowChangeEventHandler

        Public Event ApplicationRowChanging As ApplicationRowChangeEventHandler

        Public Event ApplicationRowChanged As ApplicationRowChangeEventHandler

        Public Overloads Sub AddApplicationRow(ByVal row As ApplicationRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' The ItemArray must follow the column order set in InitClass: Title, FluidType, Fluid,
        ''' CustomerName, CreationDate, Index. Passing Nothing for Index leaves the auto-incremented
        ''' value in place. On a fresh table with the default seed 0 and step 1, the first two rows
        ''' get 0 and 1.
        ''' </summary>
        Public Overloads Function AddApplicationRow(ByVal Title As String, ByVal FluidType As String, ByVal Fluid As String, ByVal CustomerName As String, ByVal CreationDate As Date) As ApplicationRow
            Dim rowApplicationRow As ApplicationRow = CType(Me.NewRow, ApplicationRow)
            rowApplicationRow.ItemArray = New Object() {Title, FluidType, Fluid, CustomerName, CreationDate, Nothing}
            Me.Rows.Add(rowApplicationRow)
            Return rowApplicationRow
        End Function

        Public Function FindByIndex(ByVal Index As Integer) As ApplicationRow
            ' Rows.Find searches the primary key that InitClass sets on Index and returns Nothing
            ' when no row matches.
            Return CType(Me.Rows.Find(New Object() {Index}), ApplicationRow)
        End Function

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        Public Overrides Function Clone() As System.Data.DataTable
            Dim cln As ApplicationDataTable = CType(MyBase.Clone, ApplicationDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' The base Clone and Copy call this so that the new table is again an
        ''' ApplicationDataTable.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New ApplicationDataTable()
        End Function

        ''' <summary>
        ''' Looks columns up by name after a Merge or Clone. A missing column leaves its field
        ''' Nothing, and the matching row property then fails.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnTitle = MyBase.Columns("Title")
            Me.columnFluidType = MyBase.Columns("FluidType")
            Me.columnFluid = MyBase.Columns("Fluid")
            Me.columnCustomerName = MyBase.Columns("CustomerName")
            Me.columnCreationDate = MyBase.Columns("CreationDate")
            Me.columnIndex = MyBase.Columns("Index")
        End Sub

        Private Sub InitClass()
            Me.columnTitle = New System.Data.DataColumn("Title", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTitle)
            Me.columnFluidType = New System.Data.DataColumn("FluidType", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFluidType)
            Me.columnFluid = New System.Data.DataColumn("Fluid", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFluid)
            Me.columnCustomerName = New System.Data.DataColumn("CustomerName", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomerName)
            Me.columnCreationDate = New System.Data.DataColumn("CreationDate", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreationDate)
            Me.columnIndex = New System.Data.DataColumn("Index", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndex)
            ' The True argument makes Index the primary key, which FindByIndex depends on.
            ' AutoIncrement and AllowDBNull False mean a row added without an Index still gets a
            ' unique, non-null value.
            Me.Constraints.Add(New System.Data.UniqueConstraint("Constraint1", New System.Data.DataColumn() {Me.columnIndex}, True))
            Me.columnIndex.AutoIncrement = True
            Me.columnIndex.AllowDBNull = False
            Me.columnIndex.Unique = True
        End Sub

        Public Function NewApplicationRow() As ApplicationRow
            Return CType(Me.NewRow, ApplicationRow)
        End Function

        ''' <summary>
        ''' Makes NewRow build ApplicationRow instances, which every CType to ApplicationRow in this
        ''' class relies on.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New ApplicationRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(ApplicationRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            ' The base handlers run first, then the typed event. Checking for subscribers first
            ' avoids building event arguments that nobody would receive.
            If Not (Me.ApplicationRowChangedEvent Is Nothing) Then RaiseEvent ApplicationRowChanged(Me, New ApplicationRowChangeEvent(CType(e.Row, ApplicationRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            ' Fires before a change is committed; an exception thrown by a handler here propagates
            ' out of the change.
            If Not (Me.ApplicationRowChangingEvent Is Nothing) Then RaiseEvent ApplicationRowChanging(Me, New ApplicationRowChangeEvent(CType(e.Row, ApplicationRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            ' Raised after deletion, with the same typed wrapping as the other row events.
            If Not (Me.ApplicationRowDeletedEvent Is Nothing) Then RaiseEvent ApplicationRowDeleted(Me, New ApplicationRowChangeEvent(CType(e.Row, ApplicationRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            ' Raised before deletion, mirroring OnRowChanging.
            If Not (Me.ApplicationRowDeletingEvent Is Nothing) Then RaiseEvent ApplicationRowDeleting(Me, New ApplicationRowChangeEvent(CType(e.Row, ApplicationRow), e.Action))
        End Sub

        Public Sub RemoveApplicationRow(ByVal row As ApplicationRow)
            ' Removes the row from the collection outright instead of marking it Deleted for a
            ' later AcceptChanges.
            Me.Rows.Remove(row)
        End Sub

    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ApplicationRow
        Inherits System.Data.DataRow

        Private tableApplication As ApplicationDataTable

        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Rows are only built by ApplicationDataTable's builder, so this cast holds. Caching
            ' the table lets each property reach the column fields directly.
            Me.tableApplication = CType(Me.Table, ApplicationDataTable)
        End Sub

        Public Property Title() As String
            Get
                ' A DBNull cell cannot be converted to String; the InvalidCastException is
                ' rethrown as StrongTypingException. Callers should check IsTitleNull before
                ' reading.
                Try
                    Return CType(Me(Me.tableApplication.TitleColumn), String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableApplication.TitleColumn) = Value
            End Set
        End Property

        Public Property FluidType() As String
            Get
                Try
                    ' Same DBNull handling as Title.
                    Return CType(Me(Me.tableApplication.FluidTypeColumn), String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableApplication.FluidTypeColumn) = Value
            End Set
        End Property

        Public Property Fluid() As String
            Get
                Try
                    ' Same DBNull handling as Title.
                    Return CType(Me(Me.tableApplication.FluidColumn), String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableApplication.FluidColumn) = Value
            End Set
        End Property

        Public Property CustomerName() As String
            Get
                Try
                    ' Same DBNull handling as Title.
                    Return CType(Me(Me.tableApplication.CustomerNameColumn), String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableApplication.CustomerNameColumn) = Value
            End Set
        End Property

        Public Property CreationDate() As Date
            Get
                Try
                    ' A DBNull cell cannot become a Date, so the same rethrow applies. Check
                    ' IsCreationDateNull first.
                    Return CType(Me(Me.tableApplication.CreationDateColumn), Date)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Date)
                Me(Me.tableApplication.CreationDateColumn) = Value
            End Set
        End Property

        Public Property Index() As Integer
            Get
                ' There is no DBNull handling here because the Index column disallows nulls.
                Return CType(Me(Me.tableApplication.IndexColumn), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableApplication.IndexColumn) = Value
            End Set
        End Property

        Public Function IsTitleNull() As Boolean
            ' Null test for the column; each Is*Null method pairs with a Set*Null method that
            ' stores DBNull.
            Return Me.IsNull(Me.tableApplication.TitleColumn)
        End Function

        Public Sub SetTitleNull()
            ' Stores DBNull in the cell, after which the Title getter throws until a value is set
            ' again.
            Me(Me.tableApplication.TitleColumn) = System.Convert.DBNull
        End Sub

        Public Function IsFluidTypeNull() As Boolean
            Return Me.IsNull(Me.tableApplication.FluidTypeColumn)
        End Function

        Public Sub SetFluidTypeNull()
            ' Stores DBNull, so the FluidType getter throws until a value is set again.
            Me(Me.tableApplication.FluidTypeColumn) = System.Convert.DBNull
        End Sub

        Public Function IsFluidNull() As Boolean
            Return Me.IsNull(Me.tableApplication.FluidColumn)
        End Function

        Public Sub SetFluidNull()
            ' Stores DBNull, so the Fluid getter throws until a value is set again.
            Me(Me.tableApplication.FluidColumn) = System.Convert.DBNull
        End Sub

        Public Function IsCustomerNameNull() As Boolean
            Return Me.IsNull(Me.tableApplication.CustomerNameColumn)
        End Function

        Public Sub SetCustomerNameNull()
            ' Stores DBNull, so the CustomerName getter throws until a value is set again.
            Me(Me.tableApplication.CustomerNameColumn) = System.Convert.DBNull
        End Sub

        Public Function IsCreationDateNull() As Boolean
            Return Me.IsNull(Me.tableApplication.CreationDateColumn)
        End Function

        Public Sub SetCreationDateNull()
            ' Stores DBNull, so the CreationDate getter throws until a value is set again.
            Me(Me.tableApplication.CreationDateColumn) = System.Convert.DBNull
        End Sub

    End Class

    ''' <summary>
    ''' Immutable event data carrying the typed row and the DataRowAction that the base row event
    ''' reported.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ApplicationRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As ApplicationRow

        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As ApplicationRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As ApplicationRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
