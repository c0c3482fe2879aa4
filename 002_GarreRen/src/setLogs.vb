Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of the start and end history (logs.xml).
'''</summary>
<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Xml.Serialization.XmlRootAttribute("setLogs")> _
Public Class setLogs
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' The only table of this set, created in the constructor and exposed read-only through
    ''' tabLogs.
    ''' </summary>
    Private tabletabLogs As tabLogsDataTable

    ''' <summary>
    ''' DataSetName becomes the root element and Namespace the namespace of the XML this set writes.
    ''' EnforceConstraints keeps the unique time key checked on every add.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.DataSetName = "setLogs"
        Me.Namespace = "http://tempuri.org/setLogs.xsd"
        Me.EnforceConstraints = True
        Me.tabletabLogs = New tabLogsDataTable()
        MyBase.Tables.Add(Me.tabletabLogs)
        Me.EndInit()
    End Sub

    Public ReadOnly Property tabLogs() As tabLogsDataTable
        Get
            Return Me.tabletabLogs
        End Get
    End Property

    '''<summary>
    '''One row a start or end: stav the state, datum the time (the key), os the system.
    '''</summary>
    Public Class tabLogsDataTable
        Inherits Global.System.Data.DataTable

        ''' <summary>
        ''' Kept as a field because the unique key in the constructor is built on it.
        ''' </summary>
        Private columndatum As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "tabLogs"
            Me.BeginInit()
            MyBase.Columns.Add(New Global.System.Data.DataColumn("stav", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            Me.columndatum = New Global.System.Data.DataColumn("datum", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndatum)
            MyBase.Columns.Add(New Global.System.Data.DataColumn("os", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            ' The last argument True makes datum the primary key, which FindBydatum relies on.
            ' Adding a second row with the same time throws a ConstraintException.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columndatum}, True))
            Me.EndInit()
        End Sub

        Public Sub AddtabLogsRow(ByVal row As tabLogsRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Returns Nothing when no row holds exactly that time.
        ''' </summary>
        Public Function FindBydatum(ByVal datum As Date) As tabLogsRow
            Return CType(Me.Rows.Find(New Object() {datum}), tabLogsRow)
        End Function

        ''' <summary>
        ''' NewRow goes through NewRowFromBuilder, so the cast succeeds. The row stays detached
        ''' until it is passed to AddtabLogsRow.
        ''' </summary>
        Public Function NewtabLogsRow() As tabLogsRow
            Return CType(Me.NewRow, tabLogsRow)
        End Function

        ''' <summary>
        ''' Clone and Copy call this, so copies keep the typed table class.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tabLogsDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tabLogsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tabLogsRow)
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class tabLogsRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        ''' <summary>
        ''' No column of this table has a default. Reading stav, datum or os from a cell holding
        ''' DBNull therefore throws an InvalidCastException, so callers must test for DBNull first.
        ''' </summary>
        Public Property stav() As String
            Get
                Return CType(Me("stav"), String)
            End Get
            Set(ByVal value As String)
                Me("stav") = value
            End Set
        End Property

        Public Property datum() As Date
            Get
                Return CType(Me("datum"), Date)
            End Get
            Set(ByVal value As Date)
                Me("datum") = value
            End Set
        End Property

        Public Property os() As String
            Get
                Return CType(Me("os"), String)
            End Get
            Set(ByVal value As String)
                Me("os") = value
            End Set
        End Property
    End Class
End Class
