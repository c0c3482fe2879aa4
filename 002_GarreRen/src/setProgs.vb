Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of the user's SeltaVik menu (USERprogs.sxml):
'''the themes (columns), their programs, and the files kept in synchronization.
'''</summary>
<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Xml.Serialization.XmlRootAttribute("setProgs")> _
Public Class setProgs
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' The three tables are created once in InitClass and exposed only through the read-only
    ''' properties below.
    ''' </summary>
    Private tabletableTheme As tableThemeDataTable

    Private tabletableProgs As tableProgsDataTable

    Private tabletableSynch As tableSynchDataTable

    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    Public ReadOnly Property tableTheme() As tableThemeDataTable
        Get
            Return Me.tabletableTheme
        End Get
    End Property

    Public ReadOnly Property tableProgs() As tableProgsDataTable
        Get
            Return Me.tabletableProgs
        End Get
    End Property

    Public ReadOnly Property tableSynch() As tableSynchDataTable
        Get
            Return Me.tabletableSynch
        End Get
    End Property

    ''' <summary>
    ''' Called once from the constructor between BeginInit and EndInit. The tables must be in Tables
    ''' before the relation at the end is added, because a DataRelation needs both its columns in
    ''' the same DataSet.
    ''' </summary>
    Private Sub InitClass()
        ' These names must match the XML the menu files are saved with.
        Me.DataSetName = "setProgs"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/setProgs.xsd"
        Me.EnforceConstraints = True
        Me.tabletableTheme = New tableThemeDataTable()
        MyBase.Tables.Add(Me.tabletableTheme)
        Me.tabletableProgs = New tableProgsDataTable()
        MyBase.Tables.Add(Me.tabletableProgs)
        Me.tabletableSynch = New tableSynchDataTable()
        ' With its last argument True, the relation also puts a foreign key on tableProgs.theme
        ' with cascading rules. Renaming a theme renames it in its programs, and deleting a theme
        ' deletes them. A program naming a theme with no row is refused with an
        ' InvalidConstraintException.
        MyBase.Tables.Add(Me.tabletableSynch)
        ' Each program belongs to the theme of the same name; GetChildRows names this relation.
        Me.Relations.Add(New Global.System.Data.DataRelation("tableTheme_tableProgs", _
            New Global.System.Data.DataColumn() {Me.tabletableTheme.themeColumn}, _
            New Global.System.Data.DataColumn() {Me.tabletableProgs.themeColumn}, True))
    End Sub

    '''<summary>
    '''The themes, one column of the SeltaVik menu each, keyed by theme.
    '''</summary>
    Public Class tableThemeDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        ''' <summary>
        ''' The column fields are filled in InitClass; only columntheme is exposed, for the
        ''' relation.
        ''' </summary>
        Private columntheme As Global.System.Data.DataColumn
        Private columnicon As Global.System.Data.DataColumn
        Private columncolor As Global.System.Data.DataColumn
        Private columnhidden As Global.System.Data.DataColumn
        Private columnbackcolor As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "tableTheme"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' setProgs.InitClass uses this as the parent side of the theme relation.
        ''' </summary>
        Public ReadOnly Property themeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntheme
            End Get
        End Property

        ''' <summary>
        ''' Values go into ItemArray in InitClass's column order (theme, icon, color, hidden,
        ''' backcolor), so the two must change together. A theme already present makes Rows.Add
        ''' throw a ConstraintException.
        ''' </summary>
        Public Function AddtableThemeRow(ByVal theme As String, ByVal icon As String, ByVal color As Boolean, ByVal hidden As Boolean, ByVal backcolor As Integer) As tableThemeRow
            Dim rowtableThemeRow As tableThemeRow = CType(Me.NewRow, tableThemeRow)
            rowtableThemeRow.ItemArray = New Object() {theme, icon, color, hidden, backcolor}
            Me.Rows.Add(rowtableThemeRow)
            Return rowtableThemeRow
        End Function

        ''' <summary>
        ''' Searches the primary key and returns Nothing when no theme matches. Under the DataSet's
        ''' default case-insensitive comparison, "Games" and "games" count as the same theme, both
        ''' here and in the unique key.
        ''' </summary>
        Public Function FindBytheme(ByVal theme As String) As tableThemeRow
            Return CType(Me.Rows.Find(New Object() {theme}), tableThemeRow)
        End Function

        ''' <summary>
        ''' DataTable itself does not enumerate its rows, so For Each over the table uses this. It
        ''' yields the rows of Rows except deleted ones.
        ''' </summary>
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return CurrentRows(Me)
        End Function

        ''' <summary>
        ''' Clone and Copy call this, so a copy keeps the typed table class.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tableThemeDataTable()
        End Function

        Private Sub InitClass()
            Me.columntheme = New Global.System.Data.DataColumn("theme", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntheme)
            Me.columnicon = New Global.System.Data.DataColumn("icon", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnicon)
            Me.columncolor = New Global.System.Data.DataColumn("color", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncolor)
            Me.columnhidden = New Global.System.Data.DataColumn("hidden", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhidden)
            Me.columnbackcolor = New Global.System.Data.DataColumn("backcolor", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbackcolor)
            ' True makes theme the primary key, which both FindBytheme and the relation need.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columntheme}, True))
            Me.columntheme.AllowDBNull = False
            ' NewRow applies these defaults, so a row made that way holds values before anything
            ' is set. AddtableThemeRow passes every value itself.
            Me.columnicon.DefaultValue = CType("favourites", String)
            Me.columncolor.DefaultValue = CType(True, Boolean)
            Me.columnhidden.DefaultValue = CType(False, Boolean)
            ' -1296 is FloralWhite.
            Me.columnbackcolor.DefaultValue = CType(-1296, Integer)
        End Sub

        ''' <summary>
        ''' NewRow creates rows through this, so every row of the table is a tableThemeRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tableThemeRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tableThemeRow)
        End Function
    End Class

    '''<summary>
    '''The programs of the menu, each under the theme of its column.
    '''</summary>
    Public Class tableProgsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        ''' <summary>
        ''' No key is declared on this table, so two programs may share a name or a path.
        ''' </summary>
        Private columnname As Global.System.Data.DataColumn
        Private columnpath As Global.System.Data.DataColumn
        Private columnhidden As Global.System.Data.DataColumn
        Private columnhighlight As Global.System.Data.DataColumn
        Private columnresolution As Global.System.Data.DataColumn
        Private columntheme As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "tableProgs"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property themeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntheme
            End Get
        End Property

        ''' <summary>
        ''' The theme is copied from parenttableThemeRow, so Nothing throws before anything is
        ''' added. A parent whose theme is not in tableTheme is refused by the foreign key.
        ''' ItemArray follows InitClass's order: name, path, hidden, highlight, resolution, theme.
        ''' </summary>
        Public Function AddtableProgsRow(ByVal name As String, ByVal path As String, ByVal hidden As Boolean, ByVal highlight As Boolean, ByVal resolution As String, ByVal parenttableThemeRow As tableThemeRow) As tableProgsRow
            Dim rowtableProgsRow As tableProgsRow = CType(Me.NewRow, tableProgsRow)
            rowtableProgsRow.ItemArray = New Object() {name, path, hidden, highlight, resolution, parenttableThemeRow.theme}
            Me.Rows.Add(rowtableProgsRow)
            Return rowtableProgsRow
        End Function

        ''' <summary>
        ''' Same deleted-row filtering as the theme table, through CurrentRows.
        ''' </summary>
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return CurrentRows(Me)
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tableProgsDataTable()
        End Function

        Private Sub InitClass()
            Me.columnname = New Global.System.Data.DataColumn("name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname)
            Me.columnpath = New Global.System.Data.DataColumn("path", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpath)
            Me.columnhidden = New Global.System.Data.DataColumn("hidden", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhidden)
            Me.columnhighlight = New Global.System.Data.DataColumn("highlight", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhighlight)
            Me.columnresolution = New Global.System.Data.DataColumn("resolution", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnresolution)
            Me.columntheme = New Global.System.Data.DataColumn("theme", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntheme)
            ' Adding a row with no name or no path throws a NoNullAllowedException.
            Me.columnname.AllowDBNull = False
            Me.columnpath.AllowDBNull = False
            Me.columnhidden.DefaultValue = CType(False, Boolean)
            Me.columnhighlight.DefaultValue = CType(False, Boolean)
            ' An empty resolution launches the program without changing the screen mode.
            Me.columnresolution.DefaultValue = CType("", String)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tableProgsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tableProgsRow)
        End Function
    End Class

    '''<summary>
    '''The files kept in synchronization through the FTP server, keyed by file.
    '''</summary>
    Public Class tableSynchDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        ''' <summary>
        ''' file is this table's key; the value read through the row's _auto property is stored
        ''' under the column name "auto".
        ''' </summary>
        Private columnfile As Global.System.Data.DataColumn
        Private columnauto As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "tableSynch"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' Adding a file already listed throws a ConstraintException, because file is unique.
        ''' </summary>
        Public Function AddtableSynchRow(ByVal file As String, ByVal _auto As Boolean) As tableSynchRow
            Dim rowtableSynchRow As tableSynchRow = CType(Me.NewRow, tableSynchRow)
            rowtableSynchRow.ItemArray = New Object() {file, _auto}
            Me.Rows.Add(rowtableSynchRow)
            Return rowtableSynchRow
        End Function

        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return CurrentRows(Me)
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tableSynchDataTable()
        End Function

        Private Sub InitClass()
            Me.columnfile = New Global.System.Data.DataColumn("file", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfile)
            Me.columnauto = New Global.System.Data.DataColumn("auto", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnauto)
            ' True makes file the primary key, so Rows.Find can look up a file directly.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnfile}, True))
            Me.columnfile.AllowDBNull = False
            Me.columnauto.DefaultValue = CType(False, Boolean)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tableSynchRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tableSynchRow)
        End Function
    End Class

    ''' <summary>
    ''' For Each over a table walks its rows, leaving out those deleted since the last save.
    ''' </summary>
    Private Shared Function CurrentRows(ByVal table As Global.System.Data.DataTable) As Global.System.Collections.IEnumerator
        ' Deleted rows stay in Rows until AcceptChanges, and reading their fields throws a
        ' DeletedRowInaccessibleException, so they are filtered out. The Where runs lazily, one
        ' row at a time as For Each advances, and detached rows are never in Rows.
        Return table.Rows.Cast(Of Global.System.Data.DataRow).Where(Function(r) r.RowState <> Global.System.Data.DataRowState.Deleted).GetEnumerator
    End Function

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class tableThemeRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' Friend, so code outside this assembly gets rows only through the table's NewRow.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property theme() As String
            Get
                Return CType(Me("theme"), String)
            End Get
            Set(ByVal value As String)
                ' Setting a new theme on a row that has programs cascades the name into their
                ' theme column through the relation. A name already used by another theme throws a
                ' ConstraintException.
                Me("theme") = value
            End Set
        End Property

        ''' <summary>
        ''' icon, color, hidden and backcolor start from their column defaults. Rows made through
        ''' NewRow can be read before being set, but a DBNull stored later makes these getters throw
        ''' an InvalidCastException.
        ''' </summary>
        Public Property icon() As String
            Get
                Return CType(Me("icon"), String)
            End Get
            Set(ByVal value As String)
                Me("icon") = value
            End Set
        End Property

        Public Property color() As Boolean
            Get
                Return CType(Me("color"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("color") = value
            End Set
        End Property

        Public Property hidden() As Boolean
            Get
                Return CType(Me("hidden"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("hidden") = value
            End Set
        End Property

        Public Property backcolor() As Integer
            Get
                Return CType(Me("backcolor"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("backcolor") = value
            End Set
        End Property
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class tableProgsRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        ''' <summary>
        ''' name and path cannot hold DBNull once the row is in the table, so these getters meet no
        ''' null there.
        ''' </summary>
        Public Property name() As String
            Get
                Return CType(Me("name"), String)
            End Get
            Set(ByVal value As String)
                Me("name") = value
            End Set
        End Property

        Public Property path() As String
            Get
                Return CType(Me("path"), String)
            End Get
            Set(ByVal value As String)
                Me("path") = value
            End Set
        End Property

        Public Property hidden() As Boolean
            Get
                Return CType(Me("hidden"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("hidden") = value
            End Set
        End Property

        Public Property highlight() As Boolean
            Get
                Return CType(Me("highlight"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("highlight") = value
            End Set
        End Property

        Public Property resolution() As String
            Get
                ' Unlike the other getters, this one maps DBNull to "", so a row loaded without a
                ' resolution reads the same as the column default.
                Return If(IsDBNull(Me("resolution")), "", CType(Me("resolution"), String))
            End Get
            Set(ByVal value As String)
                Me("resolution") = value
            End Set
        End Property
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class tableSynchRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property file() As String
            Get
                Return CType(Me("file"), String)
            End Get
            Set(ByVal value As String)
                Me("file") = value
            End Set
        End Property

        ''' <summary>
        ''' Wraps the column "auto", which defaults to False for rows made through NewRow.
        ''' </summary>
        Public Property _auto() As Boolean
            Get
                Return CType(Me("auto"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("auto") = value
            End Set
        End Property
    End Class
End Class
