' Defines a strongly typed DataSet holding one table of application version records, plus the
' event-argument types that hand such a table back when a getAppLatestVersionList call completes
' asynchronously. DataSetAppVersion builds its single LatestAppVersionDataTable in InitClass. It
' keeps a cached reference to that table, and the table keeps cached references to its columns.
' Typed rows read and write their cells only through those cached columns. Whenever the underlying
' collections are rebuilt, InitVars must be called to re-bind the cached fields by name. This
' happens after deserialization, XML reading, cloning or the removal of a table or relation. The
' completion event arguments expose the table as element 0 of the results array, once the base
' class has confirmed that the call neither failed nor was cancelled.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.lormelio.ws
    
    ''' <summary>
    ''' Signature for handlers notified when a getAppLatestVersionList call finishes; e carries the
    ''' outcome and, on success, the returned table.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub getAppLatestVersionListCompletedEventHandler(ByVal sender As Object, ByVal e As getAppLatestVersionListCompletedEventArgs)
    
    ''' <summary>
    ''' Carries the outcome of a completed getAppLatestVersionList call. The base class stores the
    ''' error, the cancellation flag and the caller's state object, while the results array stores
    ''' the returned values.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getAppLatestVersionListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw return values of the call; only element 0 is ever read, by Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so it is only built inside this assembly. Exception, cancelled and userState go
        ''' to the base class, which Result consults before it touches results.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As DataSetAppVersion.LatestAppVersionDataTable
            Get
                ' Throws when an error was recorded or the operation was cancelled, so a failed
                ' call never reaches the cast below with an unusable results array.
                Me.RaiseExceptionIfNecessary
                ' Element 0 must be a LatestAppVersionDataTable or Nothing; any other object makes
                ' CType throw InvalidCastException.
                Return CType(Me.results(0),DataSetAppVersion.LatestAppVersionDataTable)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Typed DataSet with a single table, LatestAppVersion. The XmlSchemaProvider attribute makes
    ''' XML serialization ask GetTypedDataSetSchema for its schema. Code that rebuilds Tables must
    ''' follow up with InitVars so the LatestAppVersion property points at the live table.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.ComponentModel.ToolboxItem(true),  _
     System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
     System.Xml.Serialization.XmlRootAttribute("DataSetAppVersion"),  _
     System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class DataSetAppVersion
        Inherits DataSet
        
        ''' <summary>
        ''' Cached typed reference to the table in Tables. It is reassigned by InitVars and becomes
        ''' Nothing if no table of that name is present.
        ''' </summary>
        Private tableLatestAppVersion As LatestAppVersionDataTable
        
        ''' <summary>
        ''' Backs the overridden SchemaSerializationMode; it defaults to IncludeSchema, so
        ''' serialized output carries the schema that the deserializing constructor and
        ''' ReadXmlSerializable read back.
        ''' </summary>
        Private _schemaSerializationMode As SchemaSerializationMode = SchemaSerializationMode.IncludeSchema
        
        ''' <summary>
        ''' BeginInit and EndInit bracket InitClass so the table and its columns are set up as one
        ''' initialization. The SchemaChanged handler is attached only afterwards, so adding the
        ''' table itself does not trigger it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.BeginInit
            Me.InitClass
            ' One handler watches both Tables and Relations, so removing either a table or a
            ' relation re-binds the cached table field.
            Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
            AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Deserialization constructor. Passing false to the base constructor stops it from
        ''' building the schema itself, leaving this code to create the typed table.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context, false)
            ' The binary format restores the tables through the base constructor, so only the
            ' cached table field is re-bound here. InitVars(false) leaves the table's column
            ' fields as the table's own deserialization constructor set them.
            If (Me.IsBinarySerialized(info, context) = true) Then
                Me.InitVars(false)
                Dim schemaChangedHandler1 As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
                AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
                AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
                Return
            End If
            ' Outside the binary format, the schema arrives as a string under the key XmlSchema
            ' and is parsed before any data is read.
            Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
            ' With IncludeSchema, the schema is parsed into a plain DataSet, wrapped into the
            ' typed table class, and the plain DataSet's settings are copied onto this instance.
            ' Otherwise the schema is read straight into this instance.
            If (Me.DetermineSchemaSerializationMode(info, context) = SchemaSerializationMode.IncludeSchema) Then
                Dim ds As DataSet = New DataSet
                ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
                ' The Friend table constructor copies only the name and settings, not the columns;
                ' the Merge below with MissingSchemaAction.Add supplies the columns. If the schema
                ' has no LatestAppVersion table, no typed table is added and InitVars leaves the
                ' field Nothing.
                If (Not (ds.Tables("LatestAppVersion")) Is Nothing) Then
                    MyBase.Tables.Add(New LatestAppVersionDataTable(ds.Tables("LatestAppVersion")))
                End If
                Me.DataSetName = ds.DataSetName
                Me.Prefix = ds.Prefix
                Me.Namespace = ds.Namespace
                Me.Locale = ds.Locale
                Me.CaseSensitive = ds.CaseSensitive
                Me.EnforceConstraints = ds.EnforceConstraints
                ' preserveChanges is False, and MissingSchemaAction.Add lets the merge create
                ' every column and table the typed shell lacks.
                Me.Merge(ds, false, System.Data.MissingSchemaAction.Add)
                ' Runs after Merge, so the column fields bind to columns that now exist rather
                ' than to Nothing.
                Me.InitVars
            Else
                Me.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            End If
            ' Loads the row data in both branches, only after the schema is in place.
            Me.GetSerializationData(info, context)
            Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
        End Sub
        
        ''' <summary>
        ''' Returns the cached field, not a lookup, so the result is only current if InitVars has
        ''' run since the last change to Tables.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.ComponentModel.Browsable(false),  _
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
        Public ReadOnly Property LatestAppVersion() As LatestAppVersionDataTable
            Get
                Return Me.tableLatestAppVersion
            End Get
        End Property
        
        ''' <summary>
        ''' Kept in this class's own field rather than the base, which is why Clone copies it
        ''' explicitly.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.ComponentModel.BrowsableAttribute(true),  _
         System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
        Public Overrides Property SchemaSerializationMode() As System.Data.SchemaSerializationMode
            Get
                Return Me._schemaSerializationMode
            End Get
            Set
                Me._schemaSerializationMode = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same collection as the base; shadowed only to hide it from designer serialization.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
        Public Shadows ReadOnly Property Tables() As System.Data.DataTableCollection
            Get
                Return MyBase.Tables
            End Get
        End Property
        
        ''' <summary>
        ''' Same collection as the base; shadowed only to hide it from designer serialization.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
        Public Shadows ReadOnly Property Relations() As System.Data.DataRelationCollection
            Get
                Return MyBase.Relations
            End Get
        End Property
        
        ''' <summary>
        ''' Called by the base DataSet to set up a derived instance. It repeats the public
        ''' constructor's setup but does not attach the SchemaChanged handler.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub InitializeDerivedDataSet()
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' The base Clone builds the copy's tables, so the copy's cached field must be re-bound.
        ''' The serialization mode is copied by hand because it lives in this class's own field.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As DataSet
            Dim cln As DataSetAppVersion = CType(MyBase.Clone,DataSetAppVersion)
            cln.InitVars
            cln.SchemaSerializationMode = Me.SchemaSerializationMode
            Return cln
        End Function
        
        ''' <summary>
        ''' Returning False keeps Tables and Relations out of designer serialization; InitClass
        ''' recreates the table in each new instance.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function ShouldSerializeTables() As Boolean
            Return false
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function ShouldSerializeRelations() As Boolean
            Return false
        End Function
        
        ''' <summary>
        ''' With IncludeSchema, the instance is cleared and the XML is loaded into a plain DataSet.
        ''' It is then converted into the typed table the same way as in the deserializing
        ''' constructor. Otherwise ReadXml reads directly into this instance. Either way, InitVars
        ''' must follow so the cached table and columns point at the newly created objects.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub ReadXmlSerializable(ByVal reader As System.Xml.XmlReader)
            If (Me.DetermineSchemaSerializationMode(reader) = SchemaSerializationMode.IncludeSchema) Then
                ' Reset drops the existing tables; each removal fires SchemaChanged, so the cached
                ' field may be Nothing until InitVars runs at the end of this branch.
                Me.Reset
                Dim ds As DataSet = New DataSet
                ds.ReadXml(reader)
                If (Not (ds.Tables("LatestAppVersion")) Is Nothing) Then
                    MyBase.Tables.Add(New LatestAppVersionDataTable(ds.Tables("LatestAppVersion")))
                End If
                Me.DataSetName = ds.DataSetName
                Me.Prefix = ds.Prefix
                Me.Namespace = ds.Namespace
                Me.Locale = ds.Locale
                Me.CaseSensitive = ds.CaseSensitive
                Me.EnforceConstraints = ds.EnforceConstraints
                Me.Merge(ds, false, System.Data.MissingSchemaAction.Add)
                Me.InitVars
            Else
                Me.ReadXml(reader)
                Me.InitVars
            End If
        End Sub
        
        ''' <summary>
        ''' Writes this instance's schema into memory and parses it back as an XmlSchema object.
        ''' Setting Position to 0 is required, because the writer leaves the stream at its end and
        ''' the reader would otherwise find nothing.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetSchemaSerializable() As System.Xml.Schema.XmlSchema
            Dim stream As System.IO.MemoryStream = New System.IO.MemoryStream
            Me.WriteXmlSchema(New System.Xml.XmlTextWriter(stream, Nothing))
            stream.Position = 0
            Return System.Xml.Schema.XmlSchema.Read(New System.Xml.XmlTextReader(stream), Nothing)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Overloads Sub InitVars()
            Me.InitVars(true)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Overloads Sub InitVars(ByVal initTable As Boolean)
            Me.tableLatestAppVersion = CType(MyBase.Tables("LatestAppVersion"),LatestAppVersionDataTable)
            If (initTable = true) Then
                If (Not (Me.tableLatestAppVersion) Is Nothing) Then
                    Me.tableLatestAppVersion.InitVars
                End If
            End If
        End Sub
        
        ''' <summary>
        ''' Sets the fixed dataset name, namespace and constraint mode, then creates and adds the
        ''' single typed table. The namespace set here is the one both schema provider methods
        ''' expose.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.DataSetName = "DataSetAppVersion"
            Me.Prefix = ""
            Me.Namespace = "http://tempuri.org/DataSetAppVersion.xsd"
            Me.EnforceConstraints = true
            Me.SchemaSerializationMode = SchemaSerializationMode.IncludeSchema
            Me.tableLatestAppVersion = New LatestAppVersionDataTable
            MyBase.Tables.Add(Me.tableLatestAppVersion)
        End Sub
        
        ''' <summary>
        ''' Returning False keeps the LatestAppVersion property out of designer serialization, like
        ''' Tables above.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function ShouldSerializeLatestAppVersion() As Boolean
            Return false
        End Function
        
        ''' <summary>
        ''' Only removals re-bind. Every path in this class that adds the table either sets the
        ''' field directly or calls InitVars itself.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub SchemaChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
            If (e.Action = System.ComponentModel.CollectionChangeAction.Remove) Then
                Me.InitVars
            End If
        End Sub
        
        ''' <summary>
        ''' Adds this type's full schema to xs and returns a complex type whose only particle is an
        ''' any element restricted to the dataset's namespace, so the containing schema refers to
        ''' the content without restating it. A throwaway instance is built just to produce that
        ''' schema.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedDataSetSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
            Dim ds As DataSetAppVersion = New DataSetAppVersion
            Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny
            any1.Namespace = ds.Namespace
            sequence.Items.Add(any1)
            type.Particle = sequence
            Return type
        End Function
        
        ''' <summary>
        ''' Signature for the four typed row events on LatestAppVersionDataTable.
        ''' </summary>
        Public Delegate Sub LatestAppVersionRowChangeEventHandler(ByVal sender As Object, ByVal e As LatestAppVersionRowChangeEvent)
        
        ''' <summary>
        ''' Strongly typed table. Its columns are created in InitClass and cached in fields.
        ''' NewRowFromBuilder and GetRowType make the rows it creates LatestAppVersionRow instances,
        ''' which is what the indexer and the typed events cast to.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
         System.Serializable(),  _
         System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
        Public Class LatestAppVersionDataTable
            Inherits DataTable
            Implements System.Collections.IEnumerable
            
            ''' <summary>
            ''' Cached column objects, set by InitClass for a new table and by InitVars after
            ''' cloning or deserialization; the typed row properties reach their cells through
            ''' these.
            ''' </summary>
            Private columnAppID As DataColumn
            
            Private columnAppName As DataColumn
            
            Private columnMajor As DataColumn
            
            Private columnMinor As DataColumn
            
            Private columnBuilder As DataColumn
            
            Private columnRevision As DataColumn
            
            Private columnpath As DataColumn
            
            Private columnLastWriteTime As DataColumn
            
            ''' <summary>
            ''' TableName is set before InitClass, so the columns are added to an already named
            ''' table.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub New()
                MyBase.New
                Me.TableName = "LatestAppVersion"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
            ''' <summary>
            ''' Builds an empty typed shell from an untyped table, copying only the name and
            ''' per-table settings, not columns or rows. The caller must then add the columns, as
            ''' Merge does, and call InitVars. table.DataSet must not be Nothing, since it is read
            ''' for the comparisons.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Friend Sub New(ByVal table As DataTable)
                MyBase.New
                Me.TableName = table.TableName
                ' Settings are copied only where they differ from the source DataSet's, so
                ' otherwise the new table takes the values of the DataSet it joins.
                If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                    Me.CaseSensitive = table.CaseSensitive
                End If
                ' Locales are compared by their string form, so two equal cultures held in
                ' different CultureInfo objects count as the same.
                If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                    Me.Locale = table.Locale
                End If
                If (table.Namespace <> table.DataSet.Namespace) Then
                    Me.Namespace = table.Namespace
                End If
                Me.Prefix = table.Prefix
                Me.MinimumCapacity = table.MinimumCapacity
            End Sub
            
            ''' <summary>
            ''' The base constructor restores the columns from the serialized data; InitVars then
            ''' binds the cached fields to them by name.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property AppIDColumn() As DataColumn
                Get
                    Return Me.columnAppID
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property AppNameColumn() As DataColumn
                Get
                    Return Me.columnAppName
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property MajorColumn() As DataColumn
                Get
                    Return Me.columnMajor
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property MinorColumn() As DataColumn
                Get
                    Return Me.columnMinor
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property BuilderColumn() As DataColumn
                Get
                    Return Me.columnBuilder
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property RevisionColumn() As DataColumn
                Get
                    Return Me.columnRevision
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property pathColumn() As DataColumn
                Get
                    Return Me.columnpath
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property LastWriteTimeColumn() As DataColumn
                Get
                    Return Me.columnLastWriteTime
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.ComponentModel.Browsable(false)>  _
            Public ReadOnly Property Count() As Integer
                Get
                    Return Me.Rows.Count
                End Get
            End Property
            
            ''' <summary>
            ''' Throws for an index outside 0 to Count - 1; the cast holds because this table builds
            ''' its rows through NewRowFromBuilder.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Default ReadOnly Property Item(ByVal index As Integer) As LatestAppVersionRow
                Get
                    Return CType(Me.Rows(index),LatestAppVersionRow)
                End Get
            End Property
            
            ''' <summary>
            ''' Raised by the OnRow overrides below after the base handlers run, with the row
            ''' already cast to the typed row.
            ''' </summary>
            Public Event LatestAppVersionRowChanging As LatestAppVersionRowChangeEventHandler
            
            Public Event LatestAppVersionRowChanged As LatestAppVersionRowChangeEventHandler
            
            Public Event LatestAppVersionRowDeleting As LatestAppVersionRowChangeEventHandler
            
            Public Event LatestAppVersionRowDeleted As LatestAppVersionRowChangeEventHandler
            
            ''' <summary>
            ''' Adds an existing typed row, normally one obtained from NewLatestAppVersionRow, so it
            ''' must not already belong to a table.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Overloads Sub AddLatestAppVersionRow(ByVal row As LatestAppVersionRow)
                Me.Rows.Add(row)
            End Sub
            
            ''' <summary>
            ''' Values go into ItemArray by position, in the column order built by InitClass, so
            ''' reordering the columns there silently shifts this mapping. Column rules apply. For
            ''' example, an AppName of 60 characters breaks MaxLength 50, and passing Nothing for
            ''' path becomes DBNull, which Rows.Add rejects because the column disallows nulls.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Overloads Function AddLatestAppVersionRow(ByVal AppID As String, ByVal AppName As String, ByVal Major As Integer, ByVal Minor As Integer, ByVal Builder As Integer, ByVal Revision As Integer, ByVal path As String, ByVal LastWriteTime As Date) As LatestAppVersionRow
                Dim rowLatestAppVersionRow As LatestAppVersionRow = CType(Me.NewRow,LatestAppVersionRow)
                Dim columnValuesArray() As Object = New Object() {AppID, AppName, Major, Minor, Builder, Revision, path, LastWriteTime}
                rowLatestAppVersionRow.ItemArray = columnValuesArray
                Me.Rows.Add(rowLatestAppVersionRow)
                Return rowLatestAppVersionRow
            End Function
            
            ''' <summary>
            ''' Enumerates the Rows collection, so a For Each over the table yields the rows, which
            ''' can be cast to LatestAppVersionRow.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
                Return Me.Rows.GetEnumerator
            End Function
            
            ''' <summary>
            ''' The base Clone creates new column objects, so the copy's cached column fields must
            ''' be re-bound or they would be Nothing.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Overrides Function Clone() As DataTable
                Dim cln As LatestAppVersionDataTable = CType(MyBase.Clone,LatestAppVersionDataTable)
                cln.InitVars
                Return cln
            End Function
            
            ''' <summary>
            ''' The base Clone and Copy create instances through this override, which is why the
            ''' CType in Clone succeeds.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Function CreateInstance() As DataTable
                Return New LatestAppVersionDataTable
            End Function
            
            ''' <summary>
            ''' Looks up each column by name; a name that is missing leaves its field Nothing, and
            ''' the matching row property then fails when used.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Friend Sub InitVars()
                Me.columnAppID = MyBase.Columns("AppID")
                Me.columnAppName = MyBase.Columns("AppName")
                Me.columnMajor = MyBase.Columns("Major")
                Me.columnMinor = MyBase.Columns("Minor")
                Me.columnBuilder = MyBase.Columns("Builder")
                Me.columnRevision = MyBase.Columns("Revision")
                Me.columnpath = MyBase.Columns("path")
                Me.columnLastWriteTime = MyBase.Columns("LastWriteTime")
            End Sub
            
            ''' <summary>
            ''' Column order here fixes the ItemArray positions used by AddLatestAppVersionRow.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Private Sub InitClass()
                Me.columnAppID = New DataColumn("AppID", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnAppID)
                Me.columnAppName = New DataColumn("AppName", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnAppName)
                Me.columnMajor = New DataColumn("Major", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnMajor)
                Me.columnMinor = New DataColumn("Minor", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnMinor)
                Me.columnBuilder = New DataColumn("Builder", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnBuilder)
                Me.columnRevision = New DataColumn("Revision", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnRevision)
                Me.columnpath = New DataColumn("path", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnpath)
                Me.columnLastWriteTime = New DataColumn("LastWriteTime", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnLastWriteTime)
                ' Every column except LastWriteTime disallows nulls, and the string columns get
                ' length limits of 50, 50 and 500. LastWriteTime is the only nullable column,
                ' which is why only it has null helpers on the row.
                Me.columnAppID.AllowDBNull = false
                Me.columnAppID.MaxLength = 50
                Me.columnAppName.AllowDBNull = false
                Me.columnAppName.MaxLength = 50
                Me.columnMajor.AllowDBNull = false
                Me.columnMinor.AllowDBNull = false
                Me.columnBuilder.AllowDBNull = false
                Me.columnRevision.AllowDBNull = false
                Me.columnpath.AllowDBNull = false
                Me.columnpath.MaxLength = 500
            End Sub
            
            ''' <summary>
            ''' NewRow goes through NewRowFromBuilder, so the cast always succeeds. The new row is
            ''' detached until it is added.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function NewLatestAppVersionRow() As LatestAppVersionRow
                Return CType(Me.NewRow,LatestAppVersionRow)
            End Function
            
            ''' <summary>
            ''' Hook that makes every row this table creates a LatestAppVersionRow.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
                Return New LatestAppVersionRow(builder)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Function GetRowType() As System.Type
                Return GetType(LatestAppVersionRow)
            End Function
            
            ''' <summary>
            ''' Base handling runs first. The typed event is raised only when a handler is attached,
            ''' because the hidden event field is Nothing otherwise. The same pattern applies to the
            ''' three overrides below.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
                MyBase.OnRowChanged(e)
                If (Not (Me.LatestAppVersionRowChangedEvent) Is Nothing) Then
                    RaiseEvent LatestAppVersionRowChanged(Me, New LatestAppVersionRowChangeEvent(CType(e.Row,LatestAppVersionRow), e.Action))
                End If
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
                MyBase.OnRowChanging(e)
                If (Not (Me.LatestAppVersionRowChangingEvent) Is Nothing) Then
                    RaiseEvent LatestAppVersionRowChanging(Me, New LatestAppVersionRowChangeEvent(CType(e.Row,LatestAppVersionRow), e.Action))
                End If
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
                MyBase.OnRowDeleted(e)
                If (Not (Me.LatestAppVersionRowDeletedEvent) Is Nothing) Then
                    RaiseEvent LatestAppVersionRowDeleted(Me, New LatestAppVersionRowChangeEvent(CType(e.Row,LatestAppVersionRow), e.Action))
                End If
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
                MyBase.OnRowDeleting(e)
                If (Not (Me.LatestAppVersionRowDeletingEvent) Is Nothing) Then
                    RaiseEvent LatestAppVersionRowDeleting(Me, New LatestAppVersionRowChangeEvent(CType(e.Row,LatestAppVersionRow), e.Action))
                End If
            End Sub
            
            ''' <summary>
            ''' Removes the row outright rather than marking it Deleted, so the change is not left
            ''' pending for AcceptChanges or RejectChanges.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub RemoveLatestAppVersionRow(ByVal row As LatestAppVersionRow)
                Me.Rows.Remove(row)
            End Sub
            
            ''' <summary>
            ''' Describes the table as any number of inline schema elements followed by exactly one
            ''' DiffGram element. It adds fixed namespace and tableTypeName attributes so a reader
            ''' can map the content back to this typed table class.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
                Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType
                Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence
                Dim ds As DataSetAppVersion = New DataSetAppVersion
                xs.Add(ds.GetSchemaSerializable)
                Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny
                any1.Namespace = "http://www.w3.org/2001/XMLSchema"
                ' A MinOccurs of 0 with MaxOccurs at Decimal.MaxValue means the inline schema may
                ' be absent or repeated without limit.
                any1.MinOccurs = New Decimal(0)
                any1.MaxOccurs = Decimal.MaxValue
                any1.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
                sequence.Items.Add(any1)
                Dim any2 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny
                any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
                any2.MinOccurs = New Decimal(1)
                any2.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
                sequence.Items.Add(any2)
                Dim attribute1 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute
                attribute1.Name = "namespace"
                attribute1.FixedValue = ds.Namespace
                type.Attributes.Add(attribute1)
                Dim attribute2 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute
                attribute2.Name = "tableTypeName"
                attribute2.FixedValue = "LatestAppVersionDataTable"
                type.Attributes.Add(attribute2)
                type.Particle = sequence
                Return type
            End Function
        End Class
        
        ''' <summary>
        ''' Typed row: each property reads or writes one cell through the column objects cached on
        ''' the owning table.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Class LatestAppVersionRow
            Inherits DataRow
            
            ''' <summary>
            ''' Owning table, cached at construction to reach its column fields; the cast holds
            ''' because only NewRowFromBuilder creates these rows.
            ''' </summary>
            Private tableLatestAppVersion As LatestAppVersionDataTable
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Friend Sub New(ByVal rb As DataRowBuilder)
                MyBase.New(rb)
                Me.tableLatestAppVersion = CType(Me.Table,LatestAppVersionDataTable)
            End Sub
            
            ''' <summary>
            ''' The non-null columns use a bare CType, so a DBNull left in a row that was never
            ''' filled surfaces as a plain InvalidCastException, unlike LastWriteTime.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Property AppID() As String
                Get
                    Return CType(Me(Me.tableLatestAppVersion.AppIDColumn),String)
                End Get
                Set
                    Me(Me.tableLatestAppVersion.AppIDColumn) = value
                End Set
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Property AppName() As String
                Get
                    Return CType(Me(Me.tableLatestAppVersion.AppNameColumn),String)
                End Get
                Set
                    Me(Me.tableLatestAppVersion.AppNameColumn) = value
                End Set
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Property Major() As Integer
                Get
                    Return CType(Me(Me.tableLatestAppVersion.MajorColumn),Integer)
                End Get
                Set
                    Me(Me.tableLatestAppVersion.MajorColumn) = value
                End Set
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Property Minor() As Integer
                Get
                    Return CType(Me(Me.tableLatestAppVersion.MinorColumn),Integer)
                End Get
                Set
                    Me(Me.tableLatestAppVersion.MinorColumn) = value
                End Set
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Property Builder() As Integer
                Get
                    Return CType(Me(Me.tableLatestAppVersion.BuilderColumn),Integer)
                End Get
                Set
                    Me(Me.tableLatestAppVersion.BuilderColumn) = value
                End Set
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Property Revision() As Integer
                Get
                    Return CType(Me(Me.tableLatestAppVersion.RevisionColumn),Integer)
                End Get
                Set
                    Me(Me.tableLatestAppVersion.RevisionColumn) = value
                End Set
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Property path() As String
                Get
                    Return CType(Me(Me.tableLatestAppVersion.pathColumn),String)
                End Get
                Set
                    Me(Me.tableLatestAppVersion.pathColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' The column is nullable, so the getter turns the InvalidCastException from casting
            ''' DBNull into a StrongTypingException whose message names the table and column. Check
            ''' IsLastWriteTimeNull first to avoid it.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Property LastWriteTime() As Date
                Get
                    Try 
                        Return CType(Me(Me.tableLatestAppVersion.LastWriteTimeColumn),Date)
                    Catch e As InvalidCastException
                        Throw New StrongTypingException("表""LatestAppVersion""中列""LastWriteTime""的值为 DBNull。", e)
                    End Try
                End Get
                Set
                    Me(Me.tableLatestAppVersion.LastWriteTimeColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' True when the cell holds DBNull; use it before reading LastWriteTime.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsLastWriteTimeNull() As Boolean
                Return Me.IsNull(Me.tableLatestAppVersion.LastWriteTimeColumn)
            End Function
            
            ''' <summary>
            ''' The only way to clear the value, since assigning Nothing to a Date stores the
            ''' default date rather than DBNull.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetLastWriteTimeNull()
                Me(Me.tableLatestAppVersion.LastWriteTimeColumn) = System.Convert.DBNull
            End Sub
        End Class
        
        ''' <summary>
        ''' Event arguments for the typed row events, pairing the affected typed row with the
        ''' DataRowAction reported by the base row-change event.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Class LatestAppVersionRowChangeEvent
            Inherits EventArgs
            
            Private eventRow As LatestAppVersionRow
            
            Private eventAction As DataRowAction
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub New(ByVal row As LatestAppVersionRow, ByVal action As DataRowAction)
                MyBase.New
                Me.eventRow = row
                Me.eventAction = action
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property Row() As LatestAppVersionRow
                Get
                    Return Me.eventRow
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property Action() As DataRowAction
                Get
                    Return Me.eventAction
                End Get
            End Property
        End Class
    End Class
End Namespace
