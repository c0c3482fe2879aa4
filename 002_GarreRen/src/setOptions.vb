Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("setOptions"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class setOptions
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' Cached typed reference to the table named "tabOptions" in the base Tables collection, so
    ''' callers skip the name lookup and the cast. InitClass sets it when the dataset is built from
    ''' scratch. InitVars sets it again after deserialization, ReadXml, Clone or a table removal. It
    ''' is Nothing whenever no table of that name is present at the moment of that lookup.
    ''' </summary>
    Private tabletabOptions As tabOptionsDataTable
    
    ''' <summary>
    ''' Same role for the "tabScreen" table. The two fields are bound independently, so a payload
    ''' that holds only one of the tables can leave one field set and the other Nothing.
    ''' </summary>
    Private tabletabScreen As tabScreenDataTable
    
    ''' <summary>
    ''' Starts as IncludeSchema, so serialized payloads carry their own schema unless a caller sets
    ''' ExcludeSchema. Clone copies this field across, because the base Clone cannot see it.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    ''' <summary>
    ''' Builds an empty dataset with this class's fixed layout: both typed tables, all their
    ''' columns, defaults and keys, and no rows. GetTypedDataSetSchema and both GetTypedTableSchema
    ''' methods also use it, only to read the namespace and schema from a fresh instance.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Sub New()
        ' BeginInit and EndInit bracket InitClass, so the tables, columns and constraints are set
        ' up as one initialization.
        MyBase.New
        Me.BeginInit
        ' InitClass assigns both table fields directly, so this path needs no InitVars call. The
        ' typed tabOptions and tabScreen properties are usable as soon as the constructor returns.
        Me.InitClass
        ' One handler serves both collections. It matters only when a table or relation is
        ' removed, which is when the cached table fields could go stale.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        ' The handler is attached after InitClass has added the two tables, so those two Add
        ' notifications never reach SchemaChanged. They would be ignored there anyway, since it
        ' reacts only to removals.
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        ' This class defines no relations itself. The Relations subscription only comes into play
        ' for relations that other code adds to the dataset and later removes.
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' Called by the runtime when a setOptions is deserialized through ISerializable. It must
    ''' produce the same typed shape whether the payload was written in binary form, with the typed
    ''' tables already restored by the base, or as an XML schema string with separately stored rows.
    ''' The two paths below handle each case, and both end with the SchemaChanged handlers attached.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        ' Passing false tells the base constructor not to build the schema itself. Every branch
        ' below has to produce the tables and columns before any row data is read.
        MyBase.New(info, context, false)
        ' In a binary payload the base constructor has already restored the typed tables. Their
        ' own deserialization constructors have already bound their column fields, so
        ' InitVars(false) only re-reads the two table fields and skips the per-table InitVars.
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            ' The handlers are hooked only after the tables exist. That way restoring them does
            ' not fire SchemaChanged midway.
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            ' Me.Tables is the shadowing property further down, which only returns MyBase.Tables.
            ' So this subscribes to the same collection that the XML path reaches through MyBase.
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            ' The early return matters: the XML path below would read the schema a second time and
            ' add duplicate tables.
            Return
        End If
        ' The XML-based payload stores the schema as one string under the "XmlSchema" key. A
        ' payload written without it fails here, before any table is built.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        ' IncludeSchema means the stored schema may differ from this class's own layout. It is
        ' read into a plain DataSet first and adopted from there, rather than trusting InitClass.
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' The staging DataSet lets the incoming schema be examined table by table before
            ' anything touches this instance. It is a local and is dropped once the Merge below
            ' has copied what is needed from it.
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ' ReadXmlSchema builds tables, columns and constraints from the schema text but loads
            ' no rows; row data arrives later through GetSerializationData. A malformed schema
            ' string throws here, so the constructor fails before any table is added to this
            ' instance.
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            ' A table is wrapped only if the incoming schema names it. If "tabOptions" or
            ' "tabScreen" is absent, the matching typed property returns Nothing after InitVars,
            ' and callers must allow for that.
            If (Not (ds.Tables("tabOptions")) Is Nothing) Then
                ' The copy constructor carries over only table-level settings, not columns or
                ' rows. The Merge call further down supplies the columns and constraints into this
                ' already typed, empty table.
                MyBase.Tables.Add(New tabOptionsDataTable(ds.Tables("tabOptions")))
            End If
            ' The second table gets the same independent check. A table in the staging set under
            ' any other name is not wrapped in a typed class here. Because MissingSchemaAction.Add
            ' lets Merge create missing tables, the Merge below still adds it as a plain
            ' DataTable.
            If (Not (ds.Tables("tabScreen")) Is Nothing) Then
                ' The copy constructor reads table.DataSet, which is the staging set at this
                ' point. That guarantees the table-level settings it compares always have a
                ' dataset to compare against.
                MyBase.Tables.Add(New tabScreenDataTable(ds.Tables("tabScreen")))
            End If
            ' The dataset-level settings are copied before Merge. The merged tables then inherit
            ' the incoming name, namespace, locale and case rules rather than the defaults from
            ' InitClass.
            Me.DataSetName = ds.DataSetName
            ' Prefix and Namespace decide how element names are qualified when this dataset writes
            ' itself out again. Copying them keeps a read-then-write round trip using the names
            ' the payload arrived with.
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            ' Locale drives culture-sensitive string comparison and sorting within the dataset.
            ' Taking the incoming locale keeps key lookups such as FindByuser comparing text under
            ' the same culture the payload was written with.
            Me.Locale = ds.Locale
            ' CaseSensitive governs how the unique keys compare strings. Setting it before the
            ' merge means "ABC" and "abc" collide or not exactly as they did in the source.
            Me.CaseSensitive = ds.CaseSensitive
            ' EnforceConstraints controls whether the unique keys on user and resolution are
            ' checked during the merge and during later edits. If the payload arrived with it
            ' turned off, it stays off here until some code sets it back.
            Me.EnforceConstraints = ds.EnforceConstraints
            ' preserveChanges is false, and MissingSchemaAction.Add lets the merge create every
            ' column the incoming schema defines on the typed tables.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            ' This rebinds both table fields and every column field to the objects the merge just
            ' created. Without it the typed accessors would still point at nothing.
            Me.InitVars
        Else
            ' With ExcludeSchema the schema string is applied straight onto this instance. Only
            ' the IncludeSchema branch wraps tables in the typed table classes before reading.
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Row data is loaded only after the schema exists. Moving this line above the branch would
        ' leave the rows with no columns to land in.
        Me.GetSerializationData(info, context)
        ' Handlers are attached last, so neither schema reading nor data loading triggers
        ' SchemaChanged.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        ' From here on, removing a table or a relation refreshes the cached table fields through
        ' SchemaChanged. Additions still leave the fields untouched.
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        ' Me.Relations is the shadowing property below and returns MyBase.Relations. So this is
        ' the same collection the parameterless constructor subscribes to through MyBase.
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    ''' <summary>
    ''' Typed entry point to the "tabOptions" table. It returns the cached field instead of looking
    ''' the table up, so it reflects the most recent InitClass or InitVars call. Browsable(false)
    ''' hides it from the property grid, and Content visibility lets designer serialization step
    ''' into the table rather than assign a new one.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tabOptions() As tabOptionsDataTable
        Get
            ' This can be Nothing if a deserialized or read-in schema did not contain
            ' "tabOptions".
            Return Me.tabletabOptions
        End Get
    End Property
    
    ''' <summary>
    ''' Typed entry point to the "tabScreen" table, with the same caching behaviour and designer
    ''' attributes as the tabOptions property.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tabScreen() As tabScreenDataTable
        Get
            ' This can be Nothing if a deserialized or read-in schema did not contain "tabScreen".
            Return Me.tabletabScreen
        End Get
    End Property
    
    ''' <summary>
    ''' Overrides the base property so the mode is held in this class's own field. A caller can set
    ''' ExcludeSchema before serializing to leave the schema out of the payload. When that payload
    ''' is read back, DetermineSchemaSerializationMode reports the mode it was written with, and
    ''' both readers below branch on that result rather than on this field.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            ' No validation and no side effect. The new mode only matters the next time the
            ' dataset is serialized.
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    ''' <summary>
    ''' Shadows the base Tables only to hide it from designer serialization. The collection returned
    ''' is the base one, so adding or removing through it still raises the CollectionChanged events
    ''' this class listens to.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    ''' <summary>
    ''' Same hiding for Relations. The collection stays empty unless other code adds relations,
    ''' because InitClass defines none.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    ''' <summary>
    ''' The base DataSet calls this override when it needs the derived class's own schema rather
    ''' than one taken from a payload. It repeats the BeginInit, InitClass and EndInit bracket of
    ''' the public constructor, but attaches no SchemaChanged handler of its own.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' The result is typed as DataSet, so callers cast it back to setOptions to reach the typed
    ''' tables. The cast on the next line holds because the base Clone creates an instance of the
    ''' runtime type, which is this class.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        ' The base Clone produces a new setOptions carrying the copied schema but no rows. Its
        ' typed fields must then be rebound to its own tables, not left pointing at this
        ' instance's.
        Dim cln As setOptions = CType(MyBase.Clone,setOptions)
        cln.InitVars
        ' The mode lives in a private field the base Clone knows nothing about, so it is copied by
        ' hand.
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        ' The returned dataset has the same tables, columns, keys and settings as this one but
        ' holds no rows. Copying the data as well is left to the base Copy.
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        ' Returning false keeps the designer from writing the Tables collection. The tables always
        ' come from InitClass.
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        ' No relations are defined between the two tables. Returning false keeps the designer from
        ' writing the empty collection.
        Return false
    End Function
    
    ''' <summary>
    ''' This is the entry point when the dataset is read through XmlSerializer. The reader may hold
    ''' a payload with or without an inline schema.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        ' The mode is taken from the reader's content, not from this instance's
        ' SchemaSerializationMode field.
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Reset drops both existing tables, so the typed tables added below do not clash by
            ' name. The removals fire SchemaChanged, which leaves the table fields Nothing until
            ' the InitVars at the end of this branch.
            Me.Reset
            ' A fresh plain DataSet receives the payload, not this instance. Reset has already run
            ' by now, so if ReadXml throws, this dataset is left reset and without the incoming
            ' tables.
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ' Schema and rows are read together into a plain DataSet. The typed wrappers are then
            ' built from whatever tables it ended up with.
            ds.ReadXml(reader)
            ' A table the payload does not contain is not recreated. Its typed property stays
            ' Nothing afterwards.
            If (Not (ds.Tables("tabOptions")) Is Nothing) Then
                ' Adding the table raises a CollectionChanged Add event, which SchemaChanged
                ' ignores. The field for this table is therefore not set until the InitVars call
                ' at the end of this branch.
                MyBase.Tables.Add(New tabOptionsDataTable(ds.Tables("tabOptions")))
            End If
            If (Not (ds.Tables("tabScreen")) Is Nothing) Then
                MyBase.Tables.Add(New tabScreenDataTable(ds.Tables("tabScreen")))
            End If
            ' As in the deserialization constructor, the name, prefix, namespace, locale, case and
            ' constraint settings are taken from the payload before the merge, not after.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            ' The copied setting also outlasts the read: a payload that arrived with constraints
            ' off leaves this dataset running with them off for every later edit.
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Unlike the deserialization constructor, this merge carries rows as well as columns.
            ' EnforceConstraints, copied just above, decides whether a duplicate user or
            ' resolution throws here.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            ' Merge used MissingSchemaAction.Add, so any extra column in the payload stays on the
            ' typed table. No typed property exposes it, and it remains reachable only by name
            ' through the base Columns collection.
            Me.InitVars
        Else
            ' Without an inline schema, the data is read into the tables InitClass already built.
            ' Elements that match no existing column are not turned into new columns.
            Me.ReadXml(reader)
            ' No Reset runs on this branch, so rows already in the tables stay in place and the
            ' payload's rows are read in alongside them. InitVars then re-reads the table and
            ' column fields against whatever tables the read left behind.
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Supplies the schema object that GetTypedDataSetSchema and both GetTypedTableSchema methods
    ''' register with an XmlSchemaSet. The text comes from WriteXmlSchema, so it describes this
    ''' instance's current tables and columns, including any changes made since InitClass.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        ' The schema is written out and parsed back, because WriteXmlSchema produces text, not an
        ' XmlSchema object.
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        ' A Nothing encoding makes XmlTextWriter write UTF-8.
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' The stream is rewound; otherwise XmlSchema.Read would start at the end and find nothing.
        stream.Position = 0
        ' Passing Nothing as the validation handler means a schema error found while parsing
        ' throws, instead of being reported to a callback and skipped.
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    ''' <summary>
    ''' Called after any step that may have replaced tables or columns: the deserialization
    ''' constructor's XML path, both branches of ReadXmlSerializable, Clone and SchemaChanged.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars()
        ' The parameterless form always re-initializes each table's column fields too.
        Me.InitVars(true)
    End Sub
    
    ''' <summary>
    ''' Rebinds the two table fields by name in the base collection. When initTable is true, each
    ''' table that is found also rebinds its own column fields. A missing table is skipped rather
    ''' than raising an error.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        ' The cast is Nothing when no table of that name exists. The per-table InitVars is
        ' guarded, so a missing table leaves its field Nothing rather than throwing.
        Me.tabletabOptions = CType(MyBase.Tables("tabOptions"),tabOptionsDataTable)
        ' initTable is false only where the tables have already bound their own columns, as in
        ' binary deserialization.
        If (initTable = true) Then
            If (Not (Me.tabletabOptions) Is Nothing) Then
                Me.tabletabOptions.InitVars
            End If
        End If
        ' This lookup is independent of the first one, so a missing "tabOptions" does not stop
        ' "tabScreen" from being bound. The table collection's name indexer falls back to a
        ' case-insensitive match, so "TabScreen" would also be found.
        Me.tabletabScreen = CType(MyBase.Tables("tabScreen"),tabScreenDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletabScreen) Is Nothing) Then
                Me.tabletabScreen.InitVars
            End If
        End If
    End Sub
    
    ''' <summary>
    ''' Defines the whole default layout: dataset identity and settings first, then both tables. The
    ''' public constructor and InitializeDerivedDataSet call it inside BeginInit and EndInit. The
    ''' deserialization constructor and ReadXmlSerializable never call it, because they take their
    ''' schema from the payload.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        ' These names must match the XML the file was saved with. Changing DataSetName or
        ' Namespace stops older files from mapping onto these tables.
        Me.DataSetName = "setOptions"
        ' An empty prefix writes the dataset's elements without a namespace prefix; they are
        ' qualified by the Namespace on the next line instead.
        Me.Prefix = ""
        ' GetTypedDataSetSchema and both GetTypedTableSchema methods read this value back. They
        ' place it in the wildcard of the dataset type and in the fixed namespace attribute of
        ' each table type, so changing it here changes all three schema types.
        Me.Namespace = "http://tempuri.org/setOptions.xsd"
        ' With constraints enforced, a second row with the same user or the same resolution is
        ' rejected as soon as it is added.
        Me.EnforceConstraints = true
        ' This matches the field's initializer, so a freshly built dataset writes its schema
        ' inline until some code changes the mode.
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        ' Each table field is set before the table is added, so the typed properties are valid as
        ' soon as InitClass returns.
        Me.tabletabOptions = New tabOptionsDataTable()
        ' Once the table joins the dataset, its case sensitivity, locale and namespace follow the
        ' dataset's unless they are set on the table itself. The copy constructors depend on
        ' exactly that rule when they decide which settings to copy.
        MyBase.Tables.Add(Me.tabletabOptions)
        Me.tabletabScreen = New tabScreenDataTable()
        ' Both tables live in the same dataset, but no relation or foreign key joins them. A row
        ' in one table therefore places no constraint on rows in the other.
        MyBase.Tables.Add(Me.tabletabScreen)
    End Sub
    
    ''' <summary>
    ''' The designer finds this method through its name: ShouldSerialize followed by the property
    ''' name tabOptions. When it returns false, the designer writes nothing for that property.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializetabOptions() As Boolean
        ' Returning false keeps the designer from serializing the table's contents as code.
        Return false
    End Function
    
    ''' <summary>
    ''' Same naming convention for the tabScreen property. The false result keeps that table's
    ''' contents out of designer-written code.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializetabScreen() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' One handler serves both the Tables and the Relations collections. A relation removal also
    ''' triggers a full InitVars, even though relations do not affect the table fields; that call
    ''' only repeats name lookups, so nothing is lost by running it.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        ' Only removals matter. After a table is removed the cached field would still point at it,
        ' so InitVars looks both tables up again by name.
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            ' This parameterless form also rebinds column fields. A table that was removed ends
            ' with its typed field Nothing, and a table still present keeps working with freshly
            ' bound columns.
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' XmlSerializer and related tooling call this method because the XmlSchemaProviderAttribute on
    ''' the class names it. It returns a complex type whose content is one element from the
    ''' dataset's namespace, and it makes sure the full dataset schema is present in xs so that
    ''' element can be resolved.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        ' A throwaway instance is built only to get the namespace and the schema text.
        Dim ds As setOptions = New setOptions()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        ' The wildcard is limited to the dataset's namespace. MinOccurs and MaxOccurs are left at
        ' their default of one, so exactly one element from that namespace is expected.
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        ' A new instance means a new schema is produced on each call. It always describes the
        ' default layout from InitClass, whatever changes other instances have made to their own
        ' schema.
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        ' If the set already holds a schema for this target namespace, the full schema is added
        ' only when none of those schemas is byte-for-byte the same. An identical one is reused.
        If xs.Contains(dsSchema.TargetNamespace) Then
            ' Two in-memory buffers hold the written text of the new schema and of each candidate.
            ' XmlSchema objects are compared here by their serialized bytes, not by reference or
            ' field equality.
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                ' s1 is written once and kept for every candidate, with its position reset to zero
                ' before each comparison.
                dsSchema.Write(s1)
                ' Only schemas registered under the same target namespace become candidates.
                ' Schemas for other namespaces are never compared.
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    ' s2 is reused for each candidate schema, so it is emptied before each write.
                    s2.SetLength(0)
                    schema.Write(s2)
                    ' Schemas of different length cannot be identical, so the byte comparison only
                    ' runs on equal lengths.
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        ' AndAlso stops before ReadByte once s1 is used up. Both streams advance
                        ' one byte per test, so the loop leaves s1 short of its end at the first
                        ' differing byte.
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        ' Only a full pass with no mismatch counts as identical. For two 500-byte
                        ' schemas that first differ at byte 120, Position ends at 121, not 500, so
                        ' the search moves on.
                        If (s1.Position = s1.Length) Then
                            ' Returning here skips xs.Add. A set that already holds this exact
                            ' schema is left unchanged, and no duplicate is registered, which
                            ' XmlSchemaSet would otherwise hold as a second schema for the same
                            ' namespace.
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                ' Both memory streams are closed in every case, including the early return when a
                ' match is found.
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        ' This is reached when no identical schema was found, or when none was registered for the
        ' namespace.
        xs.Add(dsSchema)
        ' The same complex type is returned on both paths. Only the schema set differs: on this
        ' path it gains dsSchema.
        Return type
    End Function
    
    ''' <summary>
    ''' Handler for the typed row events of tabOptions. The argument exposes the row already cast to
    ''' tabOptionsRow.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub tabOptionsRowChangeEventHandler(ByVal sender As Object, ByVal e As tabOptionsRowChangeEvent)
    
    ''' <summary>
    ''' Handler for the typed row events of tabScreen.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub tabScreenRowChangeEventHandler(ByVal sender As Object, ByVal e As tabScreenRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class tabOptionsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Key column for the table. InitClass puts the primary key on it, and it is the only
        ''' column that rejects DBNull.
        ''' </summary>
        Private columnuser As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' autostart through shutdownsystem form a run of Boolean columns. Each gets a default in
        ''' InitClass, so a new row holds a real value in every one of them.
        ''' </summary>
        Private columnautostart As Global.System.Data.DataColumn
        
        Private columncleantemp As Global.System.Data.DataColumn
        
        Private columnfirsthelp As Global.System.Data.DataColumn
        
        Private columnalarmclock As Global.System.Data.DataColumn
        
        Private columncalculator As Global.System.Data.DataColumn
        
        Private columnseltavik As Global.System.Data.DataColumn
        
        Private columnendprogram As Global.System.Data.DataColumn
        
        Private columnshutdownsystem As Global.System.Data.DataColumn
        
        Private columnitemsview As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' server and port have defaults, a fixed host string and 25. Both read without error on a
        ''' new row, with no assignment needed.
        ''' </summary>
        Private columnserver As Global.System.Data.DataColumn
        
        Private columnport As Global.System.Data.DataColumn
        
        Private columnusername As Global.System.Data.DataColumn
        
        Private columnpassword As Global.System.Data.DataColumn
        
        Private columnalarmemail As Global.System.Data.DataColumn
        
        Private columnalarmzvuk As Global.System.Data.DataColumn
        
        Private columncalcmemory As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' alarmkey, calckey and startkey are Integer columns with fixed integer defaults. The
        ''' table stores them as plain numbers and gives them no further meaning.
        ''' </summary>
        Private columnalarmkey As Global.System.Data.DataColumn
        
        Private columncalckey As Global.System.Data.DataColumn
        
        Private columnstartkey As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' today is the only Date column. Its default comes from the shared parsed value declared
        ''' below the column fields, not from a literal in InitClass.
        ''' </summary>
        Private columntoday As Global.System.Data.DataColumn
        
        Private columncalcsmall As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' calcleft and calctop are Integer columns that both default to 100.
        ''' </summary>
        Private columncalcleft As Global.System.Data.DataColumn
        
        Private columncalctop As Global.System.Data.DataColumn
        
        Private columnalarmfolder As Global.System.Data.DataColumn
        
        Private columncalcfront As Global.System.Data.DataColumn
        
        Private columnlargeicon As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' alarmenclosure is the one Integer column with no default, so it holds DBNull on a new
        ''' row.
        ''' </summary>
        Private columnalarmenclosure As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' email has no default, unlike alarmemail, whose default is an empty string. The two
        ''' therefore behave differently on a new row: one throws on read, the other returns "".
        ''' </summary>
        Private columnemail As Global.System.Data.DataColumn
        
        Private columnresolution As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Of the FTP columns, only ftpType, ftpPort and ftpMenu get defaults, of 0, 21 and True.
        ''' The rest start as DBNull.
        ''' </summary>
        Private columnftpServer As Global.System.Data.DataColumn
        
        Private columnftpUser As Global.System.Data.DataColumn
        
        Private columnftpPass As Global.System.Data.DataColumn
        
        Private columnftpPath As Global.System.Data.DataColumn
        
        Private columnftpType As Global.System.Data.DataColumn
        
        Private columnftpPort As Global.System.Data.DataColumn
        
        Private columnftpEncrypt As Global.System.Data.DataColumn
        
        Private columnftpMenu As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' bulbs, itemactivation and shutdown are Integer columns defaulting to 1, 1 and 0.
        ''' </summary>
        Private columnbulbs As Global.System.Data.DataColumn
        
        Private columnitemactivation As Global.System.Data.DataColumn
        
        Private columnshutdown As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Shared, so the string is parsed once for the whole type, not on every table
        ''' construction. The text carries no offset, so the parsed value has an unspecified Kind.
        ''' </summary>
        Private Shared columntoday_defaultValue As Date = Global.System.DateTime.Parse("2000-01-01T00:00:00")
        
        ''' <summary>
        ''' Builds a standalone table with the full tabOptions layout. CreateInstance uses it for
        ''' the base Clone and Copy, and the dataset's InitClass uses it for the table the dataset
        ''' owns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            ' The name is set before InitClass and before the table joins a dataset. setOptions
            ' finds the table by this exact name in InitVars and in both readers.
            Me.TableName = "tabOptions"
            Me.BeginInit
            ' InitClass adds all 41 columns, then the primary key and the column defaults, inside
            ' the BeginInit and EndInit bracket.
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Friend, so only code in this assembly can build a typed table from an untyped one. It
        ''' copies table-level settings but creates no columns; the caller must supply those
        ''' afterwards.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            ' Keeping the source name is what lets Merge match this typed table with the incoming
            ' one, and lets InitVars find it again by name.
            Me.TableName = table.TableName
            ' table.DataSet is read without a check, so the source table must belong to a DataSet.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                ' Only an explicit difference is copied. For example, a case-sensitive table
                ' inside a case-insensitive dataset makes this table case-sensitive. When the two
                ' agree, nothing is set, and this table keeps inheriting from whatever dataset it
                ' joins.
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by culture name, not by reference.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                ' For example, a table using the en-US culture inside a dataset using de-DE
                ' compares "en-US" against "de-DE", so the table's own locale is copied. Equal
                ' names copy nothing.
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                ' Namespace follows the same rule: it is copied only when the source table
                ' overrides its dataset's namespace.
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity, unlike the three settings above, are copied
            ' unconditionally, with no comparison against the dataset.
            Me.Prefix = table.Prefix
            ' MinimumCapacity only sizes the initial row storage. It places no upper limit on how
            ' many rows the table can hold.
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' Runs when a tabOptionsDataTable is deserialized on its own or as part of a binary
        ''' setOptions payload.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            ' After the base restores columns and rows, the column fields are rebound to them.
            ' Without this the typed accessors would be Nothing.
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' This and every other column accessor return the cached field, with no lookup by name.
        ''' They are what the typed row properties index rows with, so each accessor is only as
        ''' current as the last InitClass or InitVars call.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property userColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnuser
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property autostartColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnautostart
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property cleantempColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncleantemp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property firsthelpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfirsthelp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property alarmclockColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnalarmclock
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property calculatorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncalculator
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property seltavikColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseltavik
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property endprogramColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnendprogram
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property shutdownsystemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnshutdownsystem
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property itemsviewColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnitemsview
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property serverColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnserver
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property portColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnport
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property usernameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnusername
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property passwordColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpassword
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property alarmemailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnalarmemail
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property alarmzvukColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnalarmzvuk
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property calcmemoryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncalcmemory
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property alarmkeyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnalarmkey
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property calckeyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncalckey
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property startkeyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstartkey
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property todayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntoday
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property calcsmallColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncalcsmall
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property calcleftColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncalcleft
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property calctopColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncalctop
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property alarmfolderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnalarmfolder
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property calcfrontColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncalcfront
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property largeiconColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlargeicon
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property alarmenclosureColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnalarmenclosure
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property emailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnemail
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property resolutionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnresolution
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ftpServerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnftpServer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ftpUserColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnftpUser
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ftpPassColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnftpPass
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ftpPathColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnftpPath
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ftpTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnftpType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ftpPortColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnftpPort
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ftpEncryptColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnftpEncrypt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ftpMenuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnftpMenu
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property bulbsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbulbs
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property itemactivationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnitemactivation
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property shutdownColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnshutdown
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                ' Rows marked deleted but not yet accepted are still counted.
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As tabOptionsRow
            Get
                ' An out-of-range index throws from the row collection. The cast holds because
                ' NewRowFromBuilder makes every row a tabOptionsRow.
                Return CType(Me.Rows(index),tabOptionsRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Raised from OnRowChanging before a change to a row is committed. Handlers receive the
        ''' row already cast to tabOptionsRow.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event tabOptionsRowChanging As tabOptionsRowChangeEventHandler
        
        ''' <summary>
        ''' Raised after a change takes effect. That covers adds and edits, and also commit and
        ''' rollback of pending changes; the Action on the argument tells these apart.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event tabOptionsRowChanged As tabOptionsRowChangeEventHandler
        
        ''' <summary>
        ''' Raised before a row is marked deleted, while its current values can still be read.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event tabOptionsRowDeleting As tabOptionsRowChangeEventHandler
        
        ''' <summary>
        ''' Raised after the row is marked deleted.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event tabOptionsRowDeleted As tabOptionsRowChangeEventHandler
        
        ''' <summary>
        ''' Use this overload when only some columns should be set and the rest should keep their
        ''' InitClass defaults: build the row with NewtabOptionsRow, assign what is needed, then
        ''' pass it here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddtabOptionsRow(ByVal row As tabOptionsRow)
            ' The row must come from NewtabOptionsRow on this same table. A null user or a user
            ' already present makes the add throw, and the row stays detached.
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Builds, fills and adds a row in one call. Every column is a parameter, so the Boolean
        ''' and Integer defaults from InitClass never survive this path. For example, passing
        ''' calcleft as 0 stores 0, not the default 100.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddtabOptionsRow( _
                    ByVal user As String,  _
                    ByVal autostart As Boolean,  _
                    ByVal cleantemp As Boolean,  _
                    ByVal firsthelp As Boolean,  _
                    ByVal alarmclock As Boolean,  _
                    ByVal calculator As Boolean,  _
                    ByVal seltavik As Boolean,  _
                    ByVal endprogram As Boolean,  _
                    ByVal shutdownsystem As Boolean,  _
                    ByVal itemsview As Integer,  _
                    ByVal server As String,  _
                    ByVal port As Integer,  _
                    ByVal username As String,  _
                    ByVal password As String,  _
                    ByVal alarmemail As String,  _
                    ByVal alarmzvuk As String,  _
                    ByVal calcmemory As String,  _
                    ByVal alarmkey As Integer,  _
                    ByVal calckey As Integer,  _
                    ByVal startkey As Integer,  _
                    ByVal today As Date,  _
                    ByVal calcsmall As Boolean,  _
                    ByVal calcleft As Integer,  _
                    ByVal calctop As Integer,  _
                    ByVal alarmfolder As String,  _
                    ByVal calcfront As Boolean,  _
                    ByVal largeicon As Boolean,  _
                    ByVal alarmenclosure As Integer,  _
                    ByVal email As String,  _
                    ByVal resolution As Boolean,  _
                    ByVal ftpServer As String,  _
                    ByVal ftpUser As String,  _
                    ByVal ftpPass As String,  _
                    ByVal ftpPath As String,  _
                    ByVal ftpType As Integer,  _
                    ByVal ftpPort As Integer,  _
                    ByVal ftpEncrypt As String,  _
                    ByVal ftpMenu As Boolean,  _
                    ByVal bulbs As Integer,  _
                    ByVal itemactivation As Integer,  _
                    ByVal shutdown As Integer) As tabOptionsRow
            ' The new row starts with the column defaults from InitClass. The array below then
            ' overwrites them slot by slot.
            Dim rowtabOptionsRow As tabOptionsRow = CType(Me.NewRow,tabOptionsRow)
            ' Values are placed by position, not name. Index 0 is user and index 40 is shutdown,
            ' so the order here must match the column order in InitClass exactly.
            Dim columnValuesArray() As Object = New Object() {user, autostart, cleantemp, firsthelp, alarmclock, calculator, seltavik, endprogram, shutdownsystem, itemsview, server, port, username, password, alarmemail, alarmzvuk, calcmemory, alarmkey, calckey, startkey, today, calcsmall, calcleft, calctop, alarmfolder, calcfront, largeicon, alarmenclosure, email, resolution, ftpServer, ftpUser, ftpPass, ftpPath, ftpType, ftpPort, ftpEncrypt, ftpMenu, bulbs, itemactivation, shutdown}
            ' A Nothing element in the array leaves that column at its default. This can only
            ' happen for the String parameters, since a Boolean or Integer argument always carries
            ' a real value. For example, passing Nothing for server keeps the server default, but
            ' passing 0 for port replaces the default port with 0.
            rowtabOptionsRow.ItemArray = columnValuesArray
            ' Adding checks the primary key on user. A duplicate or Nothing user throws here,
            ' after the row has been created but before it joins the table.
            Me.Rows.Add(rowtabOptionsRow)
            ' The caller gets back the row object now held in Rows, not a copy, so later edits
            ' through it change the stored row directly.
            Return rowtabOptionsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByuser(ByVal user As String) As tabOptionsRow
            ' This searches the primary key set at the end of InitClass. It returns Nothing when
            ' no row matches. Under the dataset's default case-insensitive comparison, "ABC" finds
            ' a row stored as "abc".
            Return CType(Me.Rows.Find(New Object() {user}),tabOptionsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            ' This yields the rows as plain objects. A For Each typed As tabOptionsRow works
            ' because every row in this table is one.
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The base Clone builds the copy through CreateInstance and copies the schema without
            ' rows. The column fields of the copy must then be bound to its own columns.
            Dim cln As tabOptionsDataTable = CType(MyBase.Clone,tabOptionsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' This is what makes the base Clone and Copy produce a typed tabOptionsDataTable
            ' rather than a plain DataTable.
            Return New tabOptionsDataTable()
        End Function
        
        ''' <summary>
        ''' Lookups use the column collection's name indexer, which falls back to a case-insensitive
        ''' match. A payload column named "User" would therefore still bind to columnuser.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            ' Columns are looked up by name. Any name missing from the current schema leaves its
            ' field Nothing, and that column's typed row property then fails.
            Me.columnuser = MyBase.Columns("user")
            Me.columnautostart = MyBase.Columns("autostart")
            Me.columncleantemp = MyBase.Columns("cleantemp")
            Me.columnfirsthelp = MyBase.Columns("firsthelp")
            Me.columnalarmclock = MyBase.Columns("alarmclock")
            Me.columncalculator = MyBase.Columns("calculator")
            Me.columnseltavik = MyBase.Columns("seltavik")
            Me.columnendprogram = MyBase.Columns("endprogram")
            Me.columnshutdownsystem = MyBase.Columns("shutdownsystem")
            Me.columnitemsview = MyBase.Columns("itemsview")
            Me.columnserver = MyBase.Columns("server")
            Me.columnport = MyBase.Columns("port")
            Me.columnusername = MyBase.Columns("username")
            Me.columnpassword = MyBase.Columns("password")
            Me.columnalarmemail = MyBase.Columns("alarmemail")
            Me.columnalarmzvuk = MyBase.Columns("alarmzvuk")
            Me.columncalcmemory = MyBase.Columns("calcmemory")
            Me.columnalarmkey = MyBase.Columns("alarmkey")
            Me.columncalckey = MyBase.Columns("calckey")
            Me.columnstartkey = MyBase.Columns("startkey")
            Me.columntoday = MyBase.Columns("today")
            Me.columncalcsmall = MyBase.Columns("calcsmall")
            Me.columncalcleft = MyBase.Columns("calcleft")
            Me.columncalctop = MyBase.Columns("calctop")
            Me.columnalarmfolder = MyBase.Columns("alarmfolder")
            Me.columncalcfront = MyBase.Columns("calcfront")
            Me.columnlargeicon = MyBase.Columns("largeicon")
            Me.columnalarmenclosure = MyBase.Columns("alarmenclosure")
            Me.columnemail = MyBase.Columns("email")
            Me.columnresolution = MyBase.Columns("resolution")
            Me.columnftpServer = MyBase.Columns("ftpServer")
            Me.columnftpUser = MyBase.Columns("ftpUser")
            Me.columnftpPass = MyBase.Columns("ftpPass")
            Me.columnftpPath = MyBase.Columns("ftpPath")
            Me.columnftpType = MyBase.Columns("ftpType")
            Me.columnftpPort = MyBase.Columns("ftpPort")
            Me.columnftpEncrypt = MyBase.Columns("ftpEncrypt")
            Me.columnftpMenu = MyBase.Columns("ftpMenu")
            Me.columnbulbs = MyBase.Columns("bulbs")
            Me.columnitemactivation = MyBase.Columns("itemactivation")
            Me.columnshutdown = MyBase.Columns("shutdown")
        End Sub
        
        ''' <summary>
        ''' Column order here fixes each column's position in ItemArray. For example, user is at 0,
        ''' itemsview at 9, today at 20 and shutdown at 40.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            ' Element mapping makes each column a child element of the row in the XML, not an
            ' attribute.
            Me.columnuser = New Global.System.Data.DataColumn("user", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            ' Columns.Add attaches each column object to this table. A DataColumn can belong to
            ' only one table at a time.
            MyBase.Columns.Add(Me.columnuser)
            Me.columnautostart = New Global.System.Data.DataColumn("autostart", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnautostart)
            Me.columncleantemp = New Global.System.Data.DataColumn("cleantemp", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncleantemp)
            Me.columnfirsthelp = New Global.System.Data.DataColumn("firsthelp", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfirsthelp)
            Me.columnalarmclock = New Global.System.Data.DataColumn("alarmclock", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnalarmclock)
            Me.columncalculator = New Global.System.Data.DataColumn("calculator", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncalculator)
            Me.columnseltavik = New Global.System.Data.DataColumn("seltavik", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseltavik)
            Me.columnendprogram = New Global.System.Data.DataColumn("endprogram", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnendprogram)
            Me.columnshutdownsystem = New Global.System.Data.DataColumn("shutdownsystem", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnshutdownsystem)
            ' First Integer column. Integer columns hold Int32, so stored values cast back to
            ' Integer without conversion.
            Me.columnitemsview = New Global.System.Data.DataColumn("itemsview", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnitemsview)
            Me.columnserver = New Global.System.Data.DataColumn("server", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnserver)
            Me.columnport = New Global.System.Data.DataColumn("port", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnport)
            Me.columnusername = New Global.System.Data.DataColumn("username", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnusername)
            Me.columnpassword = New Global.System.Data.DataColumn("password", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpassword)
            Me.columnalarmemail = New Global.System.Data.DataColumn("alarmemail", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnalarmemail)
            Me.columnalarmzvuk = New Global.System.Data.DataColumn("alarmzvuk", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnalarmzvuk)
            Me.columncalcmemory = New Global.System.Data.DataColumn("calcmemory", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncalcmemory)
            Me.columnalarmkey = New Global.System.Data.DataColumn("alarmkey", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnalarmkey)
            Me.columncalckey = New Global.System.Data.DataColumn("calckey", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncalckey)
            Me.columnstartkey = New Global.System.Data.DataColumn("startkey", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstartkey)
            Me.columntoday = New Global.System.Data.DataColumn("today", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntoday)
            Me.columncalcsmall = New Global.System.Data.DataColumn("calcsmall", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncalcsmall)
            Me.columncalcleft = New Global.System.Data.DataColumn("calcleft", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncalcleft)
            Me.columncalctop = New Global.System.Data.DataColumn("calctop", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncalctop)
            Me.columnalarmfolder = New Global.System.Data.DataColumn("alarmfolder", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnalarmfolder)
            Me.columncalcfront = New Global.System.Data.DataColumn("calcfront", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncalcfront)
            Me.columnlargeicon = New Global.System.Data.DataColumn("largeicon", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlargeicon)
            Me.columnalarmenclosure = New Global.System.Data.DataColumn("alarmenclosure", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnalarmenclosure)
            Me.columnemail = New Global.System.Data.DataColumn("email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnemail)
            Me.columnresolution = New Global.System.Data.DataColumn("resolution", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnresolution)
            Me.columnftpServer = New Global.System.Data.DataColumn("ftpServer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnftpServer)
            Me.columnftpUser = New Global.System.Data.DataColumn("ftpUser", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnftpUser)
            Me.columnftpPass = New Global.System.Data.DataColumn("ftpPass", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnftpPass)
            Me.columnftpPath = New Global.System.Data.DataColumn("ftpPath", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnftpPath)
            Me.columnftpType = New Global.System.Data.DataColumn("ftpType", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnftpType)
            Me.columnftpPort = New Global.System.Data.DataColumn("ftpPort", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnftpPort)
            Me.columnftpEncrypt = New Global.System.Data.DataColumn("ftpEncrypt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnftpEncrypt)
            Me.columnftpMenu = New Global.System.Data.DataColumn("ftpMenu", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnftpMenu)
            Me.columnbulbs = New Global.System.Data.DataColumn("bulbs", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbulbs)
            Me.columnitemactivation = New Global.System.Data.DataColumn("itemactivation", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnitemactivation)
            Me.columnshutdown = New Global.System.Data.DataColumn("shutdown", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnshutdown)
            ' The final true makes this the primary key, which FindByuser depends on. The name
            ' only has to be unique within this table, so tabScreen can reuse it.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnuser}, true))
            ' user is the only column that must hold a value. Every other column may be DBNull,
            ' which is why each of them has an Is...Null and Set...Null pair.
            Me.columnuser.AllowDBNull = false
            ' The primary key just added already makes this column unique. This assignment
            ' therefore finds the existing constraint and adds no second one.
            Me.columnuser.Unique = true
            ' These defaults fill rows created by NewtabOptionsRow. alarmenclosure, email,
            ' ftpServer, ftpUser, ftpPass, ftpPath and ftpEncrypt get none, so on a fresh row they
            ' are DBNull and their getters throw until a value is set.
            Me.columnautostart.DefaultValue = CType(false,Boolean)
            Me.columncleantemp.DefaultValue = CType(false,Boolean)
            ' Of the 13 Boolean columns, seven default to True (firsthelp through shutdownsystem,
            ' and ftpMenu) and six default to False.
            Me.columnfirsthelp.DefaultValue = CType(true,Boolean)
            Me.columnalarmclock.DefaultValue = CType(true,Boolean)
            Me.columncalculator.DefaultValue = CType(true,Boolean)
            Me.columnseltavik.DefaultValue = CType(true,Boolean)
            Me.columnendprogram.DefaultValue = CType(true,Boolean)
            Me.columnshutdownsystem.DefaultValue = CType(true,Boolean)
            Me.columnitemsview.DefaultValue = CType(0,Integer)
            Me.columnserver.DefaultValue = CType("mail.server.com",String)
            ' port defaults to 25, and ftpPort further down defaults to 21. Both are plain Integer
            ' defaults with no range check, so any Int32 value can be stored in either column.
            Me.columnport.DefaultValue = CType(25,Integer)
            ' The string columns with an empty default start as "", which their getters return
            ' normally. This differs from the string columns without a default, which start as
            ' DBNull.
            Me.columnusername.DefaultValue = CType("",String)
            Me.columnpassword.DefaultValue = CType("",String)
            Me.columnalarmemail.DefaultValue = CType("",String)
            Me.columnalarmzvuk.DefaultValue = CType("",String)
            Me.columncalcmemory.DefaultValue = CType("",String)
            ' These three Integer defaults are stored exactly as written. Nothing in this table
            ' checks values assigned to these columns later.
            Me.columnalarmkey.DefaultValue = CType(262230,Integer)
            Me.columncalckey.DefaultValue = CType(262211,Integer)
            Me.columnstartkey.DefaultValue = CType(262232,Integer)
            ' The shared parsed value is used, so every new row gets the same date without parsing
            ' again.
            Me.columntoday.DefaultValue = CType(tabOptionsDataTable.columntoday_defaultValue,Date)
            Me.columncalcsmall.DefaultValue = CType(false,Boolean)
            Me.columncalcleft.DefaultValue = CType(100,Integer)
            Me.columncalctop.DefaultValue = CType(100,Integer)
            Me.columnalarmfolder.DefaultValue = CType("",String)
            Me.columncalcfront.DefaultValue = CType(false,Boolean)
            Me.columnlargeicon.DefaultValue = CType(false,Boolean)
            Me.columnresolution.DefaultValue = CType(false,Boolean)
            Me.columnftpType.DefaultValue = CType(0,Integer)
            Me.columnftpPort.DefaultValue = CType(21,Integer)
            Me.columnftpMenu.DefaultValue = CType(true,Boolean)
            ' bulbs and itemactivation default to 1 and shutdown to 0. As with every default here,
            ' a value carried in a loaded file or passed to AddtabOptionsRow replaces the default.
            Me.columnbulbs.DefaultValue = CType(1,Integer)
            Me.columnitemactivation.DefaultValue = CType(1,Integer)
            Me.columnshutdown.DefaultValue = CType(0,Integer)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewtabOptionsRow() As tabOptionsRow
            ' The row is detached until it is passed to AddtabOptionsRow. No uniqueness or
            ' non-null check happens before then.
            Return CType(Me.NewRow,tabOptionsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' NewRow comes here, which is why every row this table creates is a tabOptionsRow and
            ' the casts elsewhere hold.
            Return New tabOptionsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            ' This tells the base class which row type to use when it builds row arrays for this
            ' table.
            Return GetType(tabOptionsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base call raises the untyped RowChanged first, so plain DataTable handlers
            ' always run before typed ones. The typed event passes on the same row and action.
            MyBase.OnRowChanged(e)
            ' Checking VB's hidden backing field for the event skips building the typed event
            ' argument when no handler is attached. RaiseEvent alone would also do nothing in that
            ' case, just after allocating the argument.
            If (Not (Me.tabOptionsRowChangedEvent) Is Nothing) Then
                RaiseEvent tabOptionsRowChanged(Me, New tabOptionsRowChangeEvent(CType(e.Row,tabOptionsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' An exception thrown from a tabOptionsRowChanging handler propagates out of the call
            ' that changed the row.
            MyBase.OnRowChanging(e)
            If (Not (Me.tabOptionsRowChangingEvent) Is Nothing) Then
                RaiseEvent tabOptionsRowChanging(Me, New tabOptionsRowChangeEvent(CType(e.Row,tabOptionsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' By this point the row is marked deleted. Reading its columns in a handler throws
            ' unless the original version is asked for.
            MyBase.OnRowDeleted(e)
            If (Not (Me.tabOptionsRowDeletedEvent) Is Nothing) Then
                RaiseEvent tabOptionsRowDeleted(Me, New tabOptionsRowChangeEvent(CType(e.Row,tabOptionsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Raised before the delete takes effect, with the row still readable.
            MyBase.OnRowDeleting(e)
            If (Not (Me.tabOptionsRowDeletingEvent) Is Nothing) Then
                ' A tabOptionsRowDeleting handler that throws makes the Delete call fail with that
                ' exception.
                RaiseEvent tabOptionsRowDeleting(Me, New tabOptionsRowChangeEvent(CType(e.Row,tabOptionsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemovetabOptionsRow(ByVal row As tabOptionsRow)
            ' Remove takes the row out of the collection entirely, rather than leaving it marked
            ' deleted. It will not appear as a deleted row in a later save of changes.
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Named in this table's XmlSchemaProviderAttribute. Unlike the dataset version, the
        ''' returned type describes an optional inline schema followed by one diffgram element. It
        ''' carries fixed attributes that name the owning dataset's namespace and this table type.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A whole setOptions is built only to read its namespace and schema.
            Dim ds As setOptions = New setOptions()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' The first wildcard admits zero or more elements from the XML Schema namespace,
            ' meaning an optional inline schema. Lax processing validates them only where a
            ' definition is known.
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue stands for an unbounded occurrence count.
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            ' Sequence order matters: the optional schema elements must come before the required
            ' diffgram element.
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' This is the diffgram namespace, the format a DataSet uses for rows together with
            ' their change state.
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' The diffgram element is required exactly once. MaxOccurs is left at its default of
            ' one.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            ' The fixed namespace and tableTypeName attributes identify which dataset and which
            ' typed table the content belongs to.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            ' The fixed value is this class's name as plain text. It has to stay equal to the
            ' class name for the attribute to identify the right table type.
            attribute2.FixedValue = "tabOptionsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' This registers the dataset-wide schema, the same one GetTypedDataSetSchema uses, so
            ' the dataset and either table all lead to one shared schema in the set.
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' This reuses the same byte-for-byte check as the dataset version, so a schema already
            ' present for the namespace is not added again.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' Truncating to zero before each write keeps a shorter candidate from
                        ' inheriting trailing bytes left by a longer one.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Only equal-length schemas go on to the byte comparison.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' The loop leaves s1 short of its end at the first differing byte.
                            ' Only a full pass reaches the return below.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                ' A match returns the type at once, and xs keeps exactly the
                                ' schemas it already had.
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' This adds the dataset schema when nothing identical is registered for its namespace.
            xs.Add(dsSchema)
            ' On this path the schema set gains dsSchema. The type returned is the same as on the
            ' match path.
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class tabScreenDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' This resolution column holds strings. It is unrelated to the Boolean resolution column
        ''' in tabOptions. No relation links the two tables.
        ''' </summary>
        Private columnresolution As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Builds a standalone "tabScreen" table with its single column and key. CreateInstance and
        ''' the dataset's InitClass both use it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            ' The name must match the one setOptions looks up in InitVars and in both readers.
            Me.TableName = "tabScreen"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' Case, locale and namespace are taken over only where the source table differs from
            ' its own dataset. table.DataSet must not be Nothing.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' As in tabOptionsDataTable, Prefix and MinimumCapacity are copied unconditionally.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' Runs when this table is deserialized on its own or inside a binary setOptions payload.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            ' The column field is rebound after the base restores columns and rows.
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Returns the cached column field that the typed row's resolution property indexes with.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property resolutionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnresolution
            End Get
        End Property
        
        ''' <summary>
        ''' Rows marked deleted but not yet accepted are still counted. For example, after Delete on
        ''' one of three unchanged rows, Count is still 3.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' With three rows, valid indexes are 0 to 2; index 3 throws IndexOutOfRangeException from
        ''' the row collection.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As tabScreenRow
            Get
                ' The cast holds because NewRowFromBuilder makes every row here a tabScreenRow.
                Return CType(Me.Rows(index),tabScreenRow)
            End Get
        End Property
        
        ''' <summary>
        ''' These four typed events mirror those of tabOptionsDataTable. They are raised from the
        ''' OnRow overrides below, after the untyped base events.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event tabScreenRowChanging As tabScreenRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event tabScreenRowChanged As tabScreenRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event tabScreenRowDeleting As tabScreenRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event tabScreenRowDeleted As tabScreenRowChangeEventHandler
        
        ''' <summary>
        ''' Takes a row built with NewtabScreenRow after its resolution has been assigned.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddtabScreenRow(ByVal row As tabScreenRow)
            ' A Nothing resolution or one already in the table makes this throw, and the row stays
            ' detached.
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' For example, AddtabScreenRow("A") stores one row, and a later call with "a" throws under
        ''' the default case-insensitive comparison, because the key treats the two as equal.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddtabScreenRow(ByVal resolution As String) As tabScreenRow
            Dim rowtabScreenRow As tabScreenRow = CType(Me.NewRow,tabScreenRow)
            ' A single slot, for the single column. A Nothing string leaves the column without a
            ' value, and the add then fails the non-null rule.
            Dim columnValuesArray() As Object = New Object() {resolution}
            rowtabScreenRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtabScreenRow)
            ' The row returned is the one now held in Rows.
            Return rowtabScreenRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByresolution(ByVal resolution As String) As tabScreenRow
            ' This searches the primary key on resolution. It returns Nothing when no row matches.
            ' Under the dataset's default case rules, text differing only in letter case counts as
            ' the same key.
            Return CType(Me.Rows.Find(New Object() {resolution}),tabScreenRow)
        End Function
        
        ''' <summary>
        ''' Lets For Each walk the table directly. Rows come back as Object and cast to tabScreenRow
        ''' without failing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The column field of the copy must be bound to the copy's own column, not this
            ' table's.
            Dim cln As tabScreenDataTable = CType(MyBase.Clone,tabScreenDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' This lets the base Clone and Copy produce a typed tabScreenDataTable.
            Return New tabScreenDataTable()
        End Function
        
        ''' <summary>
        ''' Called from the dataset's InitVars, from Clone and from the deserialization constructor.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            ' If the schema lacks a "resolution" column, the field becomes Nothing.
            Me.columnresolution = MyBase.Columns("resolution")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            ' A single String column, mapped as a child element like every column in tabOptions.
            Me.columnresolution = New Global.System.Data.DataColumn("resolution", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnresolution)
            ' The primary key makes each resolution string appear at most once. FindByresolution
            ' depends on this key.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnresolution}, true))
            ' A row cannot be added without a resolution value, so every stored row has one.
            Me.columnresolution.AllowDBNull = false
            ' As with user in tabOptions, the primary key already made the column unique, so this
            ' adds no second constraint.
            Me.columnresolution.Unique = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewtabScreenRow() As tabScreenRow
            ' The new row is detached, and its resolution is DBNull until it is set.
            Return CType(Me.NewRow,tabScreenRow)
        End Function
        
        ''' <summary>
        ''' Makes NewRow return tabScreenRow. The casts in Item, NewtabScreenRow, AddtabScreenRow
        ''' and the event overrides depend on this.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tabScreenRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tabScreenRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Untyped RowChanged handlers run first, then the typed event with the same row and
            ' action.
            MyBase.OnRowChanged(e)
            ' Checking the hidden event field first avoids creating a tabScreenRowChangeEvent when
            ' no handler is attached.
            If (Not (Me.tabScreenRowChangedEvent) Is Nothing) Then
                RaiseEvent tabScreenRowChanged(Me, New tabScreenRowChangeEvent(CType(e.Row,tabScreenRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' An exception from a tabScreenRowChanging handler propagates out of the call that
            ' changed the row.
            MyBase.OnRowChanging(e)
            If (Not (Me.tabScreenRowChangingEvent) Is Nothing) Then
                RaiseEvent tabScreenRowChanging(Me, New tabScreenRowChangeEvent(CType(e.Row,tabScreenRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The row is already marked deleted here, so its current values cannot be read.
            MyBase.OnRowDeleted(e)
            If (Not (Me.tabScreenRowDeletedEvent) Is Nothing) Then
                RaiseEvent tabScreenRowDeleted(Me, New tabScreenRowChangeEvent(CType(e.Row,tabScreenRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Handlers here run before the row is marked deleted and can still read its
            ' resolution.
            MyBase.OnRowDeleting(e)
            If (Not (Me.tabScreenRowDeletingEvent) Is Nothing) Then
                RaiseEvent tabScreenRowDeleting(Me, New tabScreenRowChangeEvent(CType(e.Row,tabScreenRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemovetabScreenRow(ByVal row As tabScreenRow)
            ' The row leaves the collection entirely, so a later save of changes has no deleted
            ' row to report.
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As setOptions = New setOptions()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "tabScreenDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' The dataset schema is added only when no byte-identical schema is already registered
            ' for its namespace.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    ' The comparison of candidate schemas is the same byte-for-byte loop used by
                    ' the other two schema methods.
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' The comparison stops at the first differing byte. Only a full pass
                            ' counts as a match.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                ' A match leaves xs unchanged and returns the table type.
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' This adds the dataset schema when nothing identical is registered for its namespace.
            xs.Add(dsSchema)
            ' The type returned here is the same as on the match path; only the schema set has
            ' changed.
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class tabOptionsRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed reference to the owning table. Every property uses it to reach its column field
        ''' without casting Me.Table on each access.
        ''' </summary>
        Private tabletabOptions As tabOptionsDataTable
        
        ''' <summary>
        ''' Friend, so code outside this assembly cannot construct rows. Within it, the table's
        ''' NewRowFromBuilder is the path this class uses.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            ' The builder ties the row to its table, which is why Table can be read on the very
            ' next line.
            MyBase.New(rb)
            ' The typed table is captured once. A row never moves to another table, so the cached
            ' reference stays valid for the row's life.
            Me.tabletabOptions = CType(Me.Table,tabOptionsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property user() As String
            Get
                ' There is no DBNull check, because user may not be null in a stored row. On a
                ' fresh row from NewtabOptionsRow it is still DBNull, and reading it throws
                ' InvalidCastException rather than StrongTypingException.
                Return CType(Me(Me.tabletabOptions.userColumn),String)
            End Get
            Set
                ' Assigning a user already held by another row in the table throws, because of the
                ' primary key.
                Me(Me.tabletabOptions.userColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' This Boolean getter shows the pattern every nullable column follows: the cast sits
        ''' inside Try, and an InvalidCastException is rethrown as StrongTypingException naming the
        ''' column and table. The original exception is kept as InnerException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property autostart() As Boolean
            Get
                Try 
                    ' The column only ever stores Boolean or DBNull, so a failed cast means the
                    ' value is DBNull. Check IsautostartNull first when a missing value is
                    ' possible.
                    Return CType(Me(Me.tabletabOptions.autostartColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'autostart' in table 'tabOptions' is DBNull.", e)
                End Try
            End Get
            Set
                ' Setting a row that is already in the table raises the row change events, and
                ' re-checks constraints when the edit ends.
                Me(Me.tabletabOptions.autostartColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property cleantemp() As Boolean
            Get
                Try 
                    ' For example, on a new row this returns False from the column default. After
                    ' SetcleantempNull, the same read throws StrongTypingException instead.
                    Return CType(Me(Me.tabletabOptions.cleantempColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cleantemp' in table 'tabOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabOptions.cleantempColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property firsthelp() As Boolean
            Get
                Try 
                    ' firsthelp reads True on a new row, from its default.
                    Return CType(Me(Me.tabletabOptions.firsthelpColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'firsthelp' in table 'tabOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabOptions.firsthelpColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property alarmclock() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletabOptions.alarmclockColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'alarmclock' in table 'tabOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabOptions.alarmclockColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property calculator() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletabOptions.calculatorColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'calculator' in table 'tabOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabOptions.calculatorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property seltavik() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletabOptions.seltavikColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'seltavik' in table 'tabOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabOptions.seltavikColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property endprogram() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletabOptions.endprogramColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'endprogram' in table 'tabOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabOptions.endprogramColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property shutdownsystem() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletabOptions.shutdownsystemColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'shutdownsystem' in table 'tabOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabOptions.shutdownsystemColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property itemsview() As Integer
            Get
                Try 
                    ' Integer getters follow the same pattern: a stored Int32 casts directly,
                    ' while DBNull becomes StrongTypingException.
                    Return CType(Me(Me.tabletabOptions.itemsviewColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'itemsview' in table 'tabOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabOptions.itemsviewColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property server() As String
            Get
                Try 
                    ' A DBNull server throws rather than returning Nothing. An empty string is a
                    ' valid stored value distinct from DBNull.
                    Return CType(Me(Me.tabletabOptions.serverColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'server' in table 'tabOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabOptions.serverColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property port() As Integer
            Get
                Try 
                    ' On a new row this returns 25 from the column default.
                    Return CType(Me(Me.tabletabOptions.portColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'port' in table 'tabOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabOptions.portColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property username() As String
            Get
                Try 
                    ' username defaults to an empty string, so on a new row this returns "" rather
                    ' than throwing.
                    Return CType(Me(Me.tabletabOptions.usernameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'username' in table 'tabOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabOptions.usernameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property password() As String
            Get
                Try 
                    ' The getter returns the stored text exactly as held in the row.
                    Return CType(Me(Me.tabletabOptions.passwordColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'password' in table 'tabOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabOptions.passwordColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property alarmemail() As String
            Get
                Try 
                    Return CType(Me(Me.tabletabOptions.alarmemailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'alarmemail' in table 'tabOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabOptions.alarmemailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property alarmzvuk() As String
            Get
                Try 
                    Return CType(Me(Me.tabletabOptions.alarmzvukColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'alarmzvuk' in table 'tabOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabOptions.alarmzvukColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property calcmemory() As String
            Get
                Try 
                    Return CType(Me(Me.tabletabOptions.calcmemoryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'calcmemory' in table 'tabOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabOptions.calcmemoryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property alarmkey() As Integer
            Get
                Try 
                    ' The stored integer is returned exactly as held. This class does not
                    ' interpret it.
                    Return CType(Me(Me.tabletabOptions.alarmkeyColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'alarmkey' in table 'tabOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabOptions.alarmkeyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property calckey() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletabOptions.calckeyColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'calckey' in table 'tabOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabOptions.calckeyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property startkey() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletabOptions.startkeyColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'startkey' in table 'tabOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabOptions.startkeyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property today() As Date
            Get
                Try 
                    ' The value comes back with the Kind it was stored with. Parsing the shared
                    ' default gives an unspecified Kind.
                    Return CType(Me(Me.tabletabOptions.todayColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'today' in table 'tabOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabOptions.todayColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property calcsmall() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletabOptions.calcsmallColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'calcsmall' in table 'tabOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabOptions.calcsmallColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property calcleft() As Integer
            Get
                Try 
                    ' This Integer is returned as stored, with no range check against any screen
                    ' size.
                    Return CType(Me(Me.tabletabOptions.calcleftColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'calcleft' in table 'tabOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabOptions.calcleftColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property calctop() As Integer
            Get
                Try 
                    ' calctop returns 100 on a new row, like calcleft.
                    Return CType(Me(Me.tabletabOptions.calctopColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'calctop' in table 'tabOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabOptions.calctopColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property alarmfolder() As String
            Get
                Try 
                    ' alarmfolder defaults to an empty string, so it does not throw on a new row.
                    Return CType(Me(Me.tabletabOptions.alarmfolderColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'alarmfolder' in table 'tabOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabOptions.alarmfolderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property calcfront() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletabOptions.calcfrontColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'calcfront' in table 'tabOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabOptions.calcfrontColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property largeicon() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletabOptions.largeiconColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'largeicon' in table 'tabOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabOptions.largeiconColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property alarmenclosure() As Integer
            Get
                Try 
                    ' alarmenclosure has no default, so on a new row this throws until a value is
                    ' assigned.
                    Return CType(Me(Me.tabletabOptions.alarmenclosureColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'alarmenclosure' in table 'tabOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabOptions.alarmenclosureColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property email() As String
            Get
                Try 
                    ' email has no default, so on a new row this throws until a value is assigned.
                    Return CType(Me(Me.tabletabOptions.emailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'email' in table 'tabOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabOptions.emailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property resolution() As Boolean
            Get
                Try 
                    ' This resolution is Boolean and reads False on a new row.
                    Return CType(Me(Me.tabletabOptions.resolutionColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'resolution' in table 'tabOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabOptions.resolutionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ftpServer() As String
            Get
                Try 
                    ' ftpServer, ftpUser, ftpPass and ftpPath have no default, so each throws on a
                    ' new row until assigned.
                    Return CType(Me(Me.tabletabOptions.ftpServerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ftpServer' in table 'tabOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabOptions.ftpServerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ftpUser() As String
            Get
                Try 
                    Return CType(Me(Me.tabletabOptions.ftpUserColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ftpUser' in table 'tabOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabOptions.ftpUserColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ftpPass() As String
            Get
                Try 
                    Return CType(Me(Me.tabletabOptions.ftpPassColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ftpPass' in table 'tabOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabOptions.ftpPassColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ftpPath() As String
            Get
                Try 
                    Return CType(Me(Me.tabletabOptions.ftpPathColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ftpPath' in table 'tabOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabOptions.ftpPathColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ftpType() As Integer
            Get
                Try 
                    ' ftpType defaults to 0 and ftpPort to 21, so both read without error on a new
                    ' row.
                    Return CType(Me(Me.tabletabOptions.ftpTypeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ftpType' in table 'tabOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabOptions.ftpTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ftpPort() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletabOptions.ftpPortColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ftpPort' in table 'tabOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabOptions.ftpPortColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ftpEncrypt() As String
            Get
                Try 
                    ' ftpEncrypt has no default, so on a new row this throws until a value is
                    ' assigned.
                    Return CType(Me(Me.tabletabOptions.ftpEncryptColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ftpEncrypt' in table 'tabOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabOptions.ftpEncryptColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ftpMenu() As Boolean
            Get
                Try 
                    ' ftpMenu reads True on a new row, from its default.
                    Return CType(Me(Me.tabletabOptions.ftpMenuColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ftpMenu' in table 'tabOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabOptions.ftpMenuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property bulbs() As Integer
            Get
                Try 
                    ' bulbs returns 1 on a new row.
                    Return CType(Me(Me.tabletabOptions.bulbsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'bulbs' in table 'tabOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabOptions.bulbsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property itemactivation() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletabOptions.itemactivationColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'itemactivation' in table 'tabOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabOptions.itemactivationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property shutdown() As Integer
            Get
                Try 
                    ' shutdown returns 0 on a new row. It is an Integer column, separate from the
                    ' Boolean shutdownsystem column.
                    Return CType(Me(Me.tabletabOptions.shutdownColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'shutdown' in table 'tabOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabOptions.shutdownColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsautostartNull() As Boolean
            ' Use this before reading autostart when the row may come from a file that left the
            ' column empty. The getter throws on DBNull.
            Return Me.IsNull(Me.tabletabOptions.autostartColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetautostartNull()
            ' The column allows DBNull, so this succeeds. It also fires the row change events if
            ' the row is in a table.
            Me(Me.tabletabOptions.autostartColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IscleantempNull() As Boolean
            ' IsNull reads the row's current version. It needs a row that still has one, so a row
            ' marked deleted cannot be checked this way.
            Return Me.IsNull(Me.tabletabOptions.cleantempColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetcleantempNull()
            ' After this, the cleantemp getter throws until a value is assigned again. Setting
            ' DBNull does not bring the column default back.
            Me(Me.tabletabOptions.cleantempColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsfirsthelpNull() As Boolean
            Return Me.IsNull(Me.tabletabOptions.firsthelpColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetfirsthelpNull()
            Me(Me.tabletabOptions.firsthelpColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsalarmclockNull() As Boolean
            Return Me.IsNull(Me.tabletabOptions.alarmclockColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetalarmclockNull()
            Me(Me.tabletabOptions.alarmclockColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IscalculatorNull() As Boolean
            Return Me.IsNull(Me.tabletabOptions.calculatorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetcalculatorNull()
            Me(Me.tabletabOptions.calculatorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsseltavikNull() As Boolean
            Return Me.IsNull(Me.tabletabOptions.seltavikColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetseltavikNull()
            Me(Me.tabletabOptions.seltavikColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsendprogramNull() As Boolean
            Return Me.IsNull(Me.tabletabOptions.endprogramColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetendprogramNull()
            Me(Me.tabletabOptions.endprogramColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsshutdownsystemNull() As Boolean
            Return Me.IsNull(Me.tabletabOptions.shutdownsystemColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetshutdownsystemNull()
            Me(Me.tabletabOptions.shutdownsystemColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsitemsviewNull() As Boolean
            Return Me.IsNull(Me.tabletabOptions.itemsviewColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetitemsviewNull()
            Me(Me.tabletabOptions.itemsviewColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsserverNull() As Boolean
            ' False on a new row, because server has a default.
            Return Me.IsNull(Me.tabletabOptions.serverColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetserverNull()
            ' Clearing server stores DBNull, not the default host string, and the getter then
            ' throws.
            Me(Me.tabletabOptions.serverColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsportNull() As Boolean
            Return Me.IsNull(Me.tabletabOptions.portColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetportNull()
            Me(Me.tabletabOptions.portColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsusernameNull() As Boolean
            Return Me.IsNull(Me.tabletabOptions.usernameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetusernameNull()
            Me(Me.tabletabOptions.usernameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IspasswordNull() As Boolean
            Return Me.IsNull(Me.tabletabOptions.passwordColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetpasswordNull()
            Me(Me.tabletabOptions.passwordColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsalarmemailNull() As Boolean
            Return Me.IsNull(Me.tabletabOptions.alarmemailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetalarmemailNull()
            Me(Me.tabletabOptions.alarmemailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsalarmzvukNull() As Boolean
            Return Me.IsNull(Me.tabletabOptions.alarmzvukColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetalarmzvukNull()
            Me(Me.tabletabOptions.alarmzvukColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IscalcmemoryNull() As Boolean
            Return Me.IsNull(Me.tabletabOptions.calcmemoryColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetcalcmemoryNull()
            Me(Me.tabletabOptions.calcmemoryColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsalarmkeyNull() As Boolean
            Return Me.IsNull(Me.tabletabOptions.alarmkeyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetalarmkeyNull()
            Me(Me.tabletabOptions.alarmkeyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IscalckeyNull() As Boolean
            Return Me.IsNull(Me.tabletabOptions.calckeyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetcalckeyNull()
            Me(Me.tabletabOptions.calckeyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsstartkeyNull() As Boolean
            Return Me.IsNull(Me.tabletabOptions.startkeyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetstartkeyNull()
            Me(Me.tabletabOptions.startkeyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IstodayNull() As Boolean
            ' False on a new row, since today receives the shared default.
            Return Me.IsNull(Me.tabletabOptions.todayColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SettodayNull()
            Me(Me.tabletabOptions.todayColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IscalcsmallNull() As Boolean
            Return Me.IsNull(Me.tabletabOptions.calcsmallColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetcalcsmallNull()
            Me(Me.tabletabOptions.calcsmallColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IscalcleftNull() As Boolean
            Return Me.IsNull(Me.tabletabOptions.calcleftColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetcalcleftNull()
            Me(Me.tabletabOptions.calcleftColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IscalctopNull() As Boolean
            Return Me.IsNull(Me.tabletabOptions.calctopColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetcalctopNull()
            Me(Me.tabletabOptions.calctopColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsalarmfolderNull() As Boolean
            Return Me.IsNull(Me.tabletabOptions.alarmfolderColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetalarmfolderNull()
            Me(Me.tabletabOptions.alarmfolderColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IscalcfrontNull() As Boolean
            Return Me.IsNull(Me.tabletabOptions.calcfrontColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetcalcfrontNull()
            Me(Me.tabletabOptions.calcfrontColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IslargeiconNull() As Boolean
            Return Me.IsNull(Me.tabletabOptions.largeiconColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetlargeiconNull()
            Me(Me.tabletabOptions.largeiconColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsalarmenclosureNull() As Boolean
            ' True on every new row until alarmenclosure is assigned, because that column has no
            ' default.
            Return Me.IsNull(Me.tabletabOptions.alarmenclosureColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetalarmenclosureNull()
            Me(Me.tabletabOptions.alarmenclosureColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsemailNull() As Boolean
            ' Check this before reading email, which starts as DBNull on every new row.
            Return Me.IsNull(Me.tabletabOptions.emailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetemailNull()
            Me(Me.tabletabOptions.emailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsresolutionNull() As Boolean
            Return Me.IsNull(Me.tabletabOptions.resolutionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetresolutionNull()
            Me(Me.tabletabOptions.resolutionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsftpServerNull() As Boolean
            ' True on a new row. The same holds for IsftpUserNull, IsftpPassNull and
            ' IsftpPathNull.
            Return Me.IsNull(Me.tabletabOptions.ftpServerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetftpServerNull()
            Me(Me.tabletabOptions.ftpServerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsftpUserNull() As Boolean
            Return Me.IsNull(Me.tabletabOptions.ftpUserColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetftpUserNull()
            Me(Me.tabletabOptions.ftpUserColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsftpPassNull() As Boolean
            Return Me.IsNull(Me.tabletabOptions.ftpPassColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetftpPassNull()
            Me(Me.tabletabOptions.ftpPassColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsftpPathNull() As Boolean
            Return Me.IsNull(Me.tabletabOptions.ftpPathColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetftpPathNull()
            Me(Me.tabletabOptions.ftpPathColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsftpTypeNull() As Boolean
            Return Me.IsNull(Me.tabletabOptions.ftpTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetftpTypeNull()
            Me(Me.tabletabOptions.ftpTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsftpPortNull() As Boolean
            Return Me.IsNull(Me.tabletabOptions.ftpPortColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetftpPortNull()
            Me(Me.tabletabOptions.ftpPortColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsftpEncryptNull() As Boolean
            ' True on a new row, because ftpEncrypt has no default.
            Return Me.IsNull(Me.tabletabOptions.ftpEncryptColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetftpEncryptNull()
            Me(Me.tabletabOptions.ftpEncryptColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsftpMenuNull() As Boolean
            ' False on a new row, because ftpMenu defaults to True.
            Return Me.IsNull(Me.tabletabOptions.ftpMenuColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetftpMenuNull()
            Me(Me.tabletabOptions.ftpMenuColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsbulbsNull() As Boolean
            Return Me.IsNull(Me.tabletabOptions.bulbsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetbulbsNull()
            Me(Me.tabletabOptions.bulbsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsitemactivationNull() As Boolean
            Return Me.IsNull(Me.tabletabOptions.itemactivationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetitemactivationNull()
            Me(Me.tabletabOptions.itemactivationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsshutdownNull() As Boolean
            ' False on a new row, because shutdown defaults to 0.
            Return Me.IsNull(Me.tabletabOptions.shutdownColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetshutdownNull()
            ' No Is...Null or Set...Null pair exists for user, because that column may never be
            ' null.
            Me(Me.tabletabOptions.shutdownColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class tabScreenRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Owning table, cached so the resolution property can reach its column field directly.
        ''' </summary>
        Private tabletabScreen As tabScreenDataTable
        
        ''' <summary>
        ''' Reached from tabScreenDataTable.NewRowFromBuilder whenever NewRow runs on that table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The typed table is captured once, since the row stays with it for life.
            Me.tabletabScreen = CType(Me.Table,tabScreenDataTable)
        End Sub
        
        ''' <summary>
        ''' The only property of this row type. There is no Is...Null pair, in line with the
        ''' column's non-null rule.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property resolution() As String
            Get
                ' There is no DBNull check, because resolution may not be null in a stored row. On
                ' a fresh row it is still DBNull, and reading it throws InvalidCastException.
                Return CType(Me(Me.tabletabScreen.resolutionColumn),String)
            End Get
            Set
                ' Assigning a resolution already present in the table throws, because of the
                ' primary key.
                Me(Me.tabletabScreen.resolutionColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class tabOptionsRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' The row the event concerns, already cast to the typed row class so handlers need no cast
        ''' of their own.
        ''' </summary>
        Private eventRow As tabOptionsRow
        
        ''' <summary>
        ''' What happened to the row, such as Add, Change, Delete, Commit or Rollback, copied from
        ''' the untyped event arguments.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As tabOptionsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            ' The row is kept by reference. A handler that reads it later sees its current values,
            ' not those at the time of the event.
            Me.eventRow = row
            ' The action tells a handler what happened to the row, so one handler can serve the
            ' Changing, Changed, Deleting and Deleted events.
            Me.eventAction = action
        End Sub
        
        ''' <summary>
        ''' Read-only: handlers cannot swap in a different row, but they can still edit this one
        ''' through the reference.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As tabOptionsRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' For the deletion events this is Delete, and for a newly added row it is Add.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class tabScreenRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Typed row for tabScreen events.
        ''' </summary>
        Private eventRow As tabScreenRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As tabScreenRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            ' The row is kept by reference, so its values reflect any later edits.
            Me.eventRow = row
            ' The same action value the table passed on from DataRowChangeEventArgs.
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As tabScreenRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
