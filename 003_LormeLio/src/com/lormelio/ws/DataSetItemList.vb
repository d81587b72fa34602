' Defines a typed ADO.NET DataSet holding one table, ItemList, whose twelve columns describe an
' item with a unique string ItemID, a title, content, author and reader fields, start and end
' times, a processed marker, a deleted flag and a last-update time. DataSetItemList owns the table
' and keeps its cached tableItemList field in step through InitVars whenever the table is built,
' cloned, deserialized or removed. ItemListDataTable builds the columns and keeps its own cached
' column fields, which ItemListRow reads for every typed property. Row events from the base
' DataTable are re-raised as typed events carrying an ItemListRowChangeEvent, and the shared
' schema methods let XML serialization describe both types.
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
    ''' The XmlSchemaProvider attribute makes XML serialization call GetTypedDataSetSchema to
    ''' describe this type, and XmlRoot fixes the element name to DataSetItemList.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     System.Serializable(),  _
     System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
     System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
     System.Xml.Serialization.XmlRootAttribute("DataSetItemList"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.ComponentModel.ToolboxItem(true)>  _
    Public Class DataSetItemList
        Inherits System.Data.DataSet
        
        ''' <summary>
        ''' Cached reference to the ItemList table; it is reassigned by InitVars and becomes Nothing
        ''' if the table is missing or has been removed from Tables.
        ''' </summary>
        Private tableItemList As ItemListDataTable
        
        ''' <summary>
        ''' Backing field for the overridden SchemaSerializationMode; it starts as IncludeSchema, so
        ''' a serialized instance carries its schema unless a caller switches it to ExcludeSchema.
        ''' </summary>
        Private _schemaSerializationMode As System.Data.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        
        ''' <summary>
        ''' Builds the fixed schema between BeginInit and EndInit, then hooks SchemaChanged so later
        ''' removals from Tables or Relations refresh the cached table field.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.BeginInit
            Me.InitClass
            ' One handler instance serves both collections because SchemaChanged reacts only to
            ' the kind of change, not to which collection raised it.
            Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
            AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Deserialization constructor; the base is told not to construct the schema itself (the
        ''' false argument), so this code rebuilds it in one of three ways before loading data.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context, false)
            ' For binary payloads the base has already restored the tables, so only the table
            ' reference is rebound; InitVars(False) leaves the column fields alone because the
            ' typed table's own deserialization constructor has already bound them.
            If (Me.IsBinarySerialized(info, context) = true) Then
                Me.InitVars(false)
                Dim schemaChangedHandler1 As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
                AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
                AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
                Return
            End If
            ' The schema travels as an XML string under the XmlSchema key and is needed by both
            ' remaining branches.
            Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
            ' With IncludeSchema the schema is first read into a plain scratch DataSet, then the
            ' ItemList table is re-created as the typed class so rows come back as ItemListRow
            ' rather than plain DataRow.
            If (Me.DetermineSchemaSerializationMode(info, context) = System.Data.SchemaSerializationMode.IncludeSchema) Then
                Dim ds As System.Data.DataSet = New System.Data.DataSet()
                ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
                ' The ItemListDataTable(DataTable) constructor copies only name and table options,
                ' not columns, so the typed table is empty here.
                If (Not (ds.Tables("ItemList")) Is Nothing) Then
                    MyBase.Tables.Add(New ItemListDataTable(ds.Tables("ItemList")))
                End If
                Me.DataSetName = ds.DataSetName
                Me.Prefix = ds.Prefix
                Me.Namespace = ds.Namespace
                Me.Locale = ds.Locale
                Me.CaseSensitive = ds.CaseSensitive
                Me.EnforceConstraints = ds.EnforceConstraints
                ' Merge with MissingSchemaAction.Add copies the columns and constraints of the
                ' scratch set into the typed table; InitVars must run afterwards because the
                ' column fields stay Nothing until then.
                Me.Merge(ds, false, System.Data.MissingSchemaAction.Add)
                Me.InitVars
            Else
                ' With ExcludeSchema the stored schema is applied straight to this instance.
                Me.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            End If
            ' Row data is loaded only after the schema exists in either branch, since the rows
            ' need the columns to land in.
            Me.GetSerializationData(info, context)
            Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
        End Sub
        
        ''' <summary>
        ''' Returns the cached table, which is Nothing when a deserialized schema or XML document
        ''' had no table named ItemList.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.ComponentModel.Browsable(false),  _
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
        Public ReadOnly Property ItemList() As ItemListDataTable
            Get
                Return Me.tableItemList
            End Get
        End Property
        
        ''' <summary>
        ''' Overridden so the mode is stored per instance; Clone copies it explicitly because a new
        ''' instance would otherwise reset it to IncludeSchema in InitClass.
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
        ''' Shadowed only to hide the collection from designer serialization; it returns the same
        ''' base collection.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
        Public Shadows ReadOnly Property Tables() As System.Data.DataTableCollection
            Get
                Return MyBase.Tables
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
        Public Shadows ReadOnly Property Relations() As System.Data.DataRelationCollection
            Get
                Return MyBase.Relations
            End Get
        End Property
        
        ''' <summary>
        ''' Base hook that rebuilds this set's fixed schema; it runs the same InitClass sequence as
        ''' the default constructor.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub InitializeDerivedDataSet()
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' The base Clone creates a new DataSetItemList and copies the schema into it, so the
        ''' cached table and column fields must be rebound to the clone's own objects.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As System.Data.DataSet
            Dim cln As DataSetItemList = CType(MyBase.Clone,DataSetItemList)
            cln.InitVars
            cln.SchemaSerializationMode = Me.SchemaSerializationMode
            Return cln
        End Function
        
        ''' <summary>
        ''' Returning False keeps the designer from writing out the Tables collection, since
        ''' InitClass recreates it.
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
        ''' Reads this set from XML supplied through XML serialization, choosing the path from the
        ''' schema mode detected in the reader.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub ReadXmlSerializable(ByVal reader As System.Xml.XmlReader)
            ' Reset clears the current tables first, so the typed ItemList table added below does
            ' not collide with the one InitClass created.
            If (Me.DetermineSchemaSerializationMode(reader) = System.Data.SchemaSerializationMode.IncludeSchema) Then
                Me.Reset
                Dim ds As System.Data.DataSet = New System.Data.DataSet()
                ' ReadXml on the scratch set consumes both the inline schema and the data, and the
                ' Merge below moves the rows into the typed table.
                ds.ReadXml(reader)
                If (Not (ds.Tables("ItemList")) Is Nothing) Then
                    MyBase.Tables.Add(New ItemListDataTable(ds.Tables("ItemList")))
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
                ' Without an inline schema the XML is read against the existing typed schema, and
                ' InitVars rebinds in case the read changed the tables.
                Me.ReadXml(reader)
                Me.InitVars
            End If
        End Sub
        
        ''' <summary>
        ''' Produces this set's XSD as an XmlSchema object by writing it to memory and parsing it
        ''' back.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetSchemaSerializable() As System.Xml.Schema.XmlSchema
            Dim stream As System.IO.MemoryStream = New System.IO.MemoryStream()
            Me.WriteXmlSchema(New System.Xml.XmlTextWriter(stream, Nothing))
            ' Rewinding is needed because the writer leaves the stream at its end, and the reader
            ' would otherwise see no content.
            stream.Position = 0
            Return System.Xml.Schema.XmlSchema.Read(New System.Xml.XmlTextReader(stream), Nothing)
        End Function
        
        ''' <summary>
        ''' Shorthand that rebinds both the table reference and, through the table, its column
        ''' fields.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Overloads Sub InitVars()
            Me.InitVars(true)
        End Sub
        
        ''' <summary>
        ''' Looks the table up by name, so the result depends on the current Tables contents; when
        ''' initTable is True and the table exists, its column fields are refreshed too.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Overloads Sub InitVars(ByVal initTable As Boolean)
            Me.tableItemList = CType(MyBase.Tables("ItemList"),ItemListDataTable)
            If (initTable = true) Then
                If (Not (Me.tableItemList) Is Nothing) Then
                    Me.tableItemList.InitVars
                End If
            End If
        End Sub
        
        ''' <summary>
        ''' Sets the set-level name, namespace and constraint checking, then creates the one typed
        ''' table and registers it; the default constructor and InitializeDerivedDataSet both rely
        ''' on this.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.DataSetName = "DataSetItemList"
            Me.Prefix = ""
            Me.Namespace = "http://tempuri.org/DataSetItemList.xsd"
            Me.EnforceConstraints = true
            Me.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
            Me.tableItemList = New ItemListDataTable()
            MyBase.Tables.Add(Me.tableItemList)
        End Sub
        
        ''' <summary>
        ''' Keeps the designer from persisting the ItemList property separately from the set.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function ShouldSerializeItemList() As Boolean
            Return false
        End Function
        
        ''' <summary>
        ''' Only removals are handled: after a table is removed InitVars looks it up again, so
        ''' removing ItemList leaves tableItemList as Nothing instead of a detached table.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub SchemaChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
            If (e.Action = System.ComponentModel.CollectionChangeAction.Remove) Then
                Me.InitVars
            End If
        End Sub
        
        ''' <summary>
        ''' Schema provider for XML serialization: a throwaway instance adds its full XSD to the
        ''' schema set, and the returned type is a sequence holding one wildcard element in the
        ''' set's namespace.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedDataSetSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
            Dim ds As DataSetItemList = New DataSetItemList()
            Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = ds.Namespace
            sequence.Items.Add(any1)
            type.Particle = sequence
            Return type
        End Function
        
        ''' <summary>
        ''' Signature shared by the four typed row events of ItemListDataTable.
        ''' </summary>
        Public Delegate Sub ItemListRowChangeEventHandler(ByVal sender As Object, ByVal e As ItemListRowChangeEvent)
        
        '''<summary>
        '''Represents the strongly named DataTable class.
        '''</summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
         System.Serializable(),  _
         System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
        Public Class ItemListDataTable
            Inherits System.Data.DataTable
            Implements System.Collections.IEnumerable
            
            ''' <summary>
            ''' Cached column objects filled by InitClass for a new table or by InitVars after
            ''' cloning or deserialization; the row properties and the column accessors below read
            ''' these fields.
            ''' </summary>
            Private columnItemID As System.Data.DataColumn
            
            Private columnTitle As System.Data.DataColumn
            
            Private columnContent As System.Data.DataColumn
            
            Private columnFromAuthor As System.Data.DataColumn
            
            Private columnToReader As System.Data.DataColumn
            
            Private columnImportant As System.Data.DataColumn
            
            Private columnStartTime As System.Data.DataColumn
            
            Private columnEndTime As System.Data.DataColumn
            
            Private columnRegID As System.Data.DataColumn
            
            Private columnProcessed As System.Data.DataColumn
            
            Private columnDeleted As System.Data.DataColumn
            
            Private columnLastUpdateTime As System.Data.DataColumn
            
            ''' <summary>
            ''' Creates the table named ItemList and builds its twelve columns and key constraint
            ''' inside BeginInit and EndInit.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub New()
                MyBase.New
                Me.TableName = "ItemList"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
            ''' <summary>
            ''' Copies name, prefix and capacity from a plain table, but no columns; it reads
            ''' table.DataSet, so the source table must belong to a DataSet.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Friend Sub New(ByVal table As System.Data.DataTable)
                MyBase.New
                Me.TableName = table.TableName
                ' Case sensitivity, locale and namespace are set only when the source table
                ' overrides its DataSet's value, so values it merely inherited stay inherited once
                ' this table is added to a set.
                If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                    Me.CaseSensitive = table.CaseSensitive
                End If
                ' Locales are compared by their names, so for example en-US on both table and set
                ' counts as equal and the locale is not set here.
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
            ''' The base restores columns and rows from the serialized data, and InitVars then binds
            ''' the column fields to the restored columns by name.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property ItemIDColumn() As System.Data.DataColumn
                Get
                    Return Me.columnItemID
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property TitleColumn() As System.Data.DataColumn
                Get
                    Return Me.columnTitle
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property ContentColumn() As System.Data.DataColumn
                Get
                    Return Me.columnContent
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property FromAuthorColumn() As System.Data.DataColumn
                Get
                    Return Me.columnFromAuthor
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property ToReaderColumn() As System.Data.DataColumn
                Get
                    Return Me.columnToReader
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property ImportantColumn() As System.Data.DataColumn
                Get
                    Return Me.columnImportant
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property StartTimeColumn() As System.Data.DataColumn
                Get
                    Return Me.columnStartTime
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property EndTimeColumn() As System.Data.DataColumn
                Get
                    Return Me.columnEndTime
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property RegIDColumn() As System.Data.DataColumn
                Get
                    Return Me.columnRegID
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property ProcessedColumn() As System.Data.DataColumn
                Get
                    Return Me.columnProcessed
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property DeletedColumn() As System.Data.DataColumn
                Get
                    Return Me.columnDeleted
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property LastUpdateTimeColumn() As System.Data.DataColumn
                Get
                    Return Me.columnLastUpdateTime
                End Get
            End Property
            
            ''' <summary>
            ''' Same value as Rows.Count, exposed so the table can be used like a list of rows.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.ComponentModel.Browsable(false)>  _
            Public ReadOnly Property Count() As Integer
                Get
                    Return Me.Rows.Count
                End Get
            End Property
            
            ''' <summary>
            ''' Typed indexer over Rows; valid indexes run from 0 to Count minus 1, and the cast
            ''' succeeds because NewRowFromBuilder makes every row an ItemListRow.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Default ReadOnly Property Item(ByVal index As Integer) As ItemListRow
                Get
                    Return CType(Me.Rows(index),ItemListRow)
                End Get
            End Property
            
            Public Event ItemListRowChanging As ItemListRowChangeEventHandler
            
            Public Event ItemListRowChanged As ItemListRowChangeEventHandler
            
            Public Event ItemListRowDeleting As ItemListRowChangeEventHandler
            
            Public Event ItemListRowDeleted As ItemListRowChangeEventHandler
            
            ''' <summary>
            ''' The row must come from this table's NewItemListRow and not already be in Rows; the
            ''' unique key on ItemID is checked when it is added.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Overloads Sub AddItemListRow(ByVal row As ItemListRow)
                Me.Rows.Add(row)
            End Sub
            
            ''' <summary>
            ''' Parameters are placed into ItemArray in column order, so their order must match the
            ''' Columns.Add order in InitClass; adding the same ItemID twice, for example A1 then
            ''' A1, fails on the second call because ItemID is the primary key.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Overloads Function AddItemListRow(ByVal ItemID As String, ByVal Title As String, ByVal Content As String, ByVal FromAuthor As String, ByVal ToReader As String, ByVal Important As String, ByVal StartTime As Date, ByVal EndTime As Date, ByVal RegID As String, ByVal Processed As String, ByVal Deleted As Boolean, ByVal LastUpdateTime As Date) As ItemListRow
                Dim rowItemListRow As ItemListRow = CType(Me.NewRow,ItemListRow)
                Dim columnValuesArray() As Object = New Object() {ItemID, Title, Content, FromAuthor, ToReader, Important, StartTime, EndTime, RegID, Processed, Deleted, LastUpdateTime}
                rowItemListRow.ItemArray = columnValuesArray
                Me.Rows.Add(rowItemListRow)
                Return rowItemListRow
            End Function
            
            ''' <summary>
            ''' Rows.Find searches by primary key, which the Constraint1 definition makes ItemID; it
            ''' returns Nothing when no row has that value.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function FindByItemID(ByVal ItemID As String) As ItemListRow
                Return CType(Me.Rows.Find(New Object() {ItemID}),ItemListRow)
            End Function
            
            ''' <summary>
            ''' Enumerates Rows, so For Each over the table yields its rows, typed at runtime as
            ''' ItemListRow.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
                Return Me.Rows.GetEnumerator
            End Function
            
            ''' <summary>
            ''' The base Clone copies the column structure into an instance made by CreateInstance,
            ''' so the column fields of the copy have to be bound by InitVars.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Overrides Function Clone() As System.Data.DataTable
                Dim cln As ItemListDataTable = CType(MyBase.Clone,ItemListDataTable)
                cln.InitVars
                Return cln
            End Function
            
            ''' <summary>
            ''' Lets base operations such as Clone create a typed table instead of a plain
            ''' DataTable.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Function CreateInstance() As System.Data.DataTable
                Return New ItemListDataTable()
            End Function
            
            ''' <summary>
            ''' Binds each column field by name; a name absent from Columns leaves that field as
            ''' Nothing, and any row property using it then fails.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Friend Sub InitVars()
                Me.columnItemID = MyBase.Columns("ItemID")
                Me.columnTitle = MyBase.Columns("Title")
                Me.columnContent = MyBase.Columns("Content")
                Me.columnFromAuthor = MyBase.Columns("FromAuthor")
                Me.columnToReader = MyBase.Columns("ToReader")
                Me.columnImportant = MyBase.Columns("Important")
                Me.columnStartTime = MyBase.Columns("StartTime")
                Me.columnEndTime = MyBase.Columns("EndTime")
                Me.columnRegID = MyBase.Columns("RegID")
                Me.columnProcessed = MyBase.Columns("Processed")
                Me.columnDeleted = MyBase.Columns("Deleted")
                Me.columnLastUpdateTime = MyBase.Columns("LastUpdateTime")
            End Sub
            
            ''' <summary>
            ''' Builds the twelve columns in the order that ItemArray and AddItemListRow depend on,
            ''' then applies key, null and length rules.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Private Sub InitClass()
                Me.columnItemID = New System.Data.DataColumn("ItemID", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnItemID)
                Me.columnTitle = New System.Data.DataColumn("Title", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnTitle)
                Me.columnContent = New System.Data.DataColumn("Content", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnContent)
                Me.columnFromAuthor = New System.Data.DataColumn("FromAuthor", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnFromAuthor)
                Me.columnToReader = New System.Data.DataColumn("ToReader", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnToReader)
                Me.columnImportant = New System.Data.DataColumn("Important", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnImportant)
                Me.columnStartTime = New System.Data.DataColumn("StartTime", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnStartTime)
                Me.columnEndTime = New System.Data.DataColumn("EndTime", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEndTime)
                Me.columnRegID = New System.Data.DataColumn("RegID", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnRegID)
                Me.columnProcessed = New System.Data.DataColumn("Processed", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnProcessed)
                Me.columnDeleted = New System.Data.DataColumn("Deleted", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnDeleted)
                Me.columnLastUpdateTime = New System.Data.DataColumn("LastUpdateTime", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnLastUpdateTime)
                ' The final True makes this unique constraint the primary key, which FindByItemID
                ' relies on.
                Me.Constraints.Add(New System.Data.UniqueConstraint("Constraint1", New System.Data.DataColumn() {Me.columnItemID}, true))
                ' ItemID and Title are the only columns that reject DBNull; every other column may
                ' be null and has an IsXNull and SetXNull pair on the row.
                Me.columnItemID.AllowDBNull = false
                Me.columnItemID.Unique = true
                ' MaxLength limits apply to string columns only, for example at most 50 characters
                ' for ItemID and 4000 for Content; a longer value is rejected when assigned.
                Me.columnItemID.MaxLength = 50
                Me.columnTitle.AllowDBNull = false
                Me.columnTitle.MaxLength = 50
                Me.columnContent.MaxLength = 4000
                Me.columnFromAuthor.MaxLength = 50
                Me.columnToReader.MaxLength = 50
                Me.columnImportant.MaxLength = 50
                Me.columnRegID.MaxLength = 50
                Me.columnProcessed.MaxLength = 50
            End Sub
            
            ''' <summary>
            ''' Returns a detached typed row carrying column defaults; it joins the table only
            ''' through AddItemListRow.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function NewItemListRow() As ItemListRow
                Return CType(Me.NewRow,ItemListRow)
            End Function
            
            ''' <summary>
            ''' Base NewRow calls this, so every row this table creates is an ItemListRow; the casts
            ''' in Item, NewItemListRow and the event handlers depend on it.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
                Return New ItemListRow(builder)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Function GetRowType() As System.Type
                Return GetType(ItemListRow)
            End Function
            
            ''' <summary>
            ''' The base event is raised first, then the typed event; checking for handlers skips
            ''' building the event argument object when nobody listens.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
                MyBase.OnRowChanged(e)
                If (Not (Me.ItemListRowChangedEvent) Is Nothing) Then
                    RaiseEvent ItemListRowChanged(Me, New ItemListRowChangeEvent(CType(e.Row,ItemListRow), e.Action))
                End If
            End Sub
            
            ''' <summary>
            ''' Raised before a change is committed, with the same typed wrapping as OnRowChanged.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
                MyBase.OnRowChanging(e)
                If (Not (Me.ItemListRowChangingEvent) Is Nothing) Then
                    RaiseEvent ItemListRowChanging(Me, New ItemListRowChangeEvent(CType(e.Row,ItemListRow), e.Action))
                End If
            End Sub
            
            ''' <summary>
            ''' Raised after a row is deleted, wrapping the row in an ItemListRowChangeEvent when
            ''' handlers exist.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
                MyBase.OnRowDeleted(e)
                If (Not (Me.ItemListRowDeletedEvent) Is Nothing) Then
                    RaiseEvent ItemListRowDeleted(Me, New ItemListRowChangeEvent(CType(e.Row,ItemListRow), e.Action))
                End If
            End Sub
            
            ''' <summary>
            ''' Raised before a row is deleted, after the base handling, when typed handlers exist.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
                MyBase.OnRowDeleting(e)
                If (Not (Me.ItemListRowDeletingEvent) Is Nothing) Then
                    RaiseEvent ItemListRowDeleting(Me, New ItemListRowChangeEvent(CType(e.Row,ItemListRow), e.Action))
                End If
            End Sub
            
            ''' <summary>
            ''' Rows.Remove takes the row out of the table at once, unlike calling Delete on the
            ''' row, which only marks it deleted until changes are accepted.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub RemoveItemListRow(ByVal row As ItemListRow)
                Me.Rows.Remove(row)
            End Sub
            
            ''' <summary>
            ''' Schema provider for the table alone: it adds the whole set's XSD to the schema set
            ''' and describes the table as any number of schema elements followed by one diffgram
            ''' element, both validated laxly.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
                Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
                Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
                Dim ds As DataSetItemList = New DataSetItemList()
                xs.Add(ds.GetSchemaSerializable)
                Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
                any1.Namespace = "http://www.w3.org/2001/XMLSchema"
                any1.MinOccurs = New Decimal(0)
                ' Decimal.MaxValue is how XmlSchemaAny expresses an unbounded MaxOccurs.
                any1.MaxOccurs = Decimal.MaxValue
                any1.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
                sequence.Items.Add(any1)
                Dim any2 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
                any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
                any2.MinOccurs = New Decimal(1)
                any2.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
                sequence.Items.Add(any2)
                ' Two fixed-value attributes record the set's namespace and the typed table class
                ' name so the reader of the schema can tie it back to ItemListDataTable.
                Dim attribute1 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
                attribute1.Name = "namespace"
                attribute1.FixedValue = ds.Namespace
                type.Attributes.Add(attribute1)
                Dim attribute2 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
                attribute2.Name = "tableTypeName"
                attribute2.FixedValue = "ItemListDataTable"
                type.Attributes.Add(attribute2)
                type.Particle = sequence
                Return type
            End Function
        End Class
        
        '''<summary>
        '''Represents strongly named DataRow class.
        '''</summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Class ItemListRow
            Inherits System.Data.DataRow
            
            ''' <summary>
            ''' Owning table captured at construction, used to reach the cached column objects on
            ''' every property access.
            ''' </summary>
            Private tableItemList As ItemListDataTable
            
            ''' <summary>
            ''' Called only through NewRowFromBuilder; the Table cast therefore always finds an
            ''' ItemListDataTable.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableItemList = CType(Me.Table,ItemListDataTable)
            End Sub
            
            ''' <summary>
            ''' ItemID and Title disallow DBNull, so their getters cast directly without a DBNull
            ''' guard.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Property ItemID() As String
                Get
                    Return CType(Me(Me.tableItemList.ItemIDColumn),String)
                End Get
                Set
                    Me(Me.tableItemList.ItemIDColumn) = value
                End Set
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Property Title() As String
                Get
                    Return CType(Me(Me.tableItemList.TitleColumn),String)
                End Get
                Set
                    Me(Me.tableItemList.TitleColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' A DBNull value fails the String cast with InvalidCastException, which is rethrown as
            ''' StrongTypingException naming the table and column; callers should test IsContentNull
            ''' first.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Property Content() As String
                Get
                    Try 
                        Return CType(Me(Me.tableItemList.ContentColumn),String)
                    Catch e As System.InvalidCastException
                        Throw New System.Data.StrongTypingException("表""ItemList""中列""Content""的值为 DBNull。", e)
                    End Try
                End Get
                Set
                    Me(Me.tableItemList.ContentColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Nullable column: reading DBNull throws StrongTypingException, so check
            ''' IsFromAuthorNull before reading.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Property FromAuthor() As String
                Get
                    Try 
                        Return CType(Me(Me.tableItemList.FromAuthorColumn),String)
                    Catch e As System.InvalidCastException
                        Throw New System.Data.StrongTypingException("表""ItemList""中列""FromAuthor""的值为 DBNull。", e)
                    End Try
                End Get
                Set
                    Me(Me.tableItemList.FromAuthorColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Nullable column read through the same guarded cast; IsToReaderNull tells whether a
            ''' value is present.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Property ToReader() As String
                Get
                    Try 
                        Return CType(Me(Me.tableItemList.ToReaderColumn),String)
                    Catch e As System.InvalidCastException
                        Throw New System.Data.StrongTypingException("表""ItemList""中列""ToReader""的值为 DBNull。", e)
                    End Try
                End Get
                Set
                    Me(Me.tableItemList.ToReaderColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Stored as a string of up to 50 characters, not a Boolean; DBNull is reported as
            ''' StrongTypingException.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Property Important() As String
                Get
                    Try 
                        Return CType(Me(Me.tableItemList.ImportantColumn),String)
                    Catch e As System.InvalidCastException
                        Throw New System.Data.StrongTypingException("表""ItemList""中列""Important""的值为 DBNull。", e)
                    End Try
                End Get
                Set
                    Me(Me.tableItemList.ImportantColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Nullable date column; when it holds DBNull the Date cast fails and
            ''' StrongTypingException is thrown instead of returning a default date.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Property StartTime() As Date
                Get
                    Try 
                        Return CType(Me(Me.tableItemList.StartTimeColumn),Date)
                    Catch e As System.InvalidCastException
                        Throw New System.Data.StrongTypingException("表""ItemList""中列""StartTime""的值为 DBNull。", e)
                    End Try
                End Get
                Set
                    Me(Me.tableItemList.StartTimeColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Same guarded Date read as StartTime; no rule in this table ties EndTime to
            ''' StartTime.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Property EndTime() As Date
                Get
                    Try 
                        Return CType(Me(Me.tableItemList.EndTimeColumn),Date)
                    Catch e As System.InvalidCastException
                        Throw New System.Data.StrongTypingException("表""ItemList""中列""EndTime""的值为 DBNull。", e)
                    End Try
                End Get
                Set
                    Me(Me.tableItemList.EndTimeColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Nullable string column of up to 50 characters, guarded against DBNull like the
            ''' others.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Property RegID() As String
                Get
                    Try 
                        Return CType(Me(Me.tableItemList.RegIDColumn),String)
                    Catch e As System.InvalidCastException
                        Throw New System.Data.StrongTypingException("表""ItemList""中列""RegID""的值为 DBNull。", e)
                    End Try
                End Get
                Set
                    Me(Me.tableItemList.RegIDColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Stored as a string of up to 50 characters; DBNull reads throw StrongTypingException.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Property Processed() As String
                Get
                    Try 
                        Return CType(Me(Me.tableItemList.ProcessedColumn),String)
                    Catch e As System.InvalidCastException
                        Throw New System.Data.StrongTypingException("表""ItemList""中列""Processed""的值为 DBNull。", e)
                    End Try
                End Get
                Set
                    Me(Me.tableItemList.ProcessedColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' This column is a stored Boolean field and is separate from the row's own RowState,
            ''' which RemoveItemListRow and Delete change.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Property Deleted() As Boolean
                Get
                    Try 
                        Return CType(Me(Me.tableItemList.DeletedColumn),Boolean)
                    Catch e As System.InvalidCastException
                        Throw New System.Data.StrongTypingException("表""ItemList""中列""Deleted""的值为 DBNull。", e)
                    End Try
                End Get
                Set
                    Me(Me.tableItemList.DeletedColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Nullable date column read with the same DBNull guard as the other dates.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Property LastUpdateTime() As Date
                Get
                    Try 
                        Return CType(Me(Me.tableItemList.LastUpdateTimeColumn),Date)
                    Catch e As System.InvalidCastException
                        Throw New System.Data.StrongTypingException("表""ItemList""中列""LastUpdateTime""的值为 DBNull。", e)
                    End Try
                End Get
                Set
                    Me(Me.tableItemList.LastUpdateTimeColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Each IsXNull and SetXNull pair checks or assigns DBNull directly, which is the
            ''' supported way to test or clear a nullable column without triggering
            ''' StrongTypingException.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsContentNull() As Boolean
                Return Me.IsNull(Me.tableItemList.ContentColumn)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetContentNull()
                ' Writing DBNull goes through the normal column setter, so row change events fire
                ' as for any other assignment.
                Me(Me.tableItemList.ContentColumn) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsFromAuthorNull() As Boolean
                Return Me.IsNull(Me.tableItemList.FromAuthorColumn)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetFromAuthorNull()
                Me(Me.tableItemList.FromAuthorColumn) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsToReaderNull() As Boolean
                Return Me.IsNull(Me.tableItemList.ToReaderColumn)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetToReaderNull()
                Me(Me.tableItemList.ToReaderColumn) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsImportantNull() As Boolean
                Return Me.IsNull(Me.tableItemList.ImportantColumn)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetImportantNull()
                Me(Me.tableItemList.ImportantColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' Test this before reading StartTime, since a DBNull value makes the getter throw.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsStartTimeNull() As Boolean
                Return Me.IsNull(Me.tableItemList.StartTimeColumn)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetStartTimeNull()
                Me(Me.tableItemList.StartTimeColumn) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsEndTimeNull() As Boolean
                Return Me.IsNull(Me.tableItemList.EndTimeColumn)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetEndTimeNull()
                Me(Me.tableItemList.EndTimeColumn) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsRegIDNull() As Boolean
                Return Me.IsNull(Me.tableItemList.RegIDColumn)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetRegIDNull()
                Me(Me.tableItemList.RegIDColumn) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsProcessedNull() As Boolean
                Return Me.IsNull(Me.tableItemList.ProcessedColumn)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetProcessedNull()
                Me(Me.tableItemList.ProcessedColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' True when the Deleted flag column itself is DBNull, which is distinct from the flag
            ''' being False.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsDeletedNull() As Boolean
                Return Me.IsNull(Me.tableItemList.DeletedColumn)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetDeletedNull()
                Me(Me.tableItemList.DeletedColumn) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function IsLastUpdateTimeNull() As Boolean
                Return Me.IsNull(Me.tableItemList.LastUpdateTimeColumn)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub SetLastUpdateTimeNull()
                Me(Me.tableItemList.LastUpdateTimeColumn) = System.Convert.DBNull
            End Sub
        End Class
        
        '''<summary>
        '''Row event argument class
        '''</summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Class ItemListRowChangeEvent
            Inherits System.EventArgs
            
            ''' <summary>
            ''' Row the event concerns; for delete events it is the row being or already deleted.
            ''' </summary>
            Private eventRow As ItemListRow
            
            ''' <summary>
            ''' The DataRowAction passed in by the base event, such as Add, Change or Delete.
            ''' </summary>
            Private eventAction As System.Data.DataRowAction
            
            ''' <summary>
            ''' Stores the row and action unchanged for handlers of the four typed row events.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub New(ByVal row As ItemListRow, ByVal action As System.Data.DataRowAction)
                MyBase.New
                Me.eventRow = row
                Me.eventAction = action
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property Row() As ItemListRow
                Get
                    Return Me.eventRow
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property Action() As System.Data.DataRowAction
                Get
                    Return Me.eventAction
                End Get
            End Property
        End Class
    End Class
End Namespace
