Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of the synchronization dates (szjs.xml), kept on the
'''FTP server beside the files.
'''</summary>
<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Xml.Serialization.XmlRootAttribute("setSynch")> _
Public Class setSynch
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' The one table instance, made in New and registered in Tables; the dtSynch property returns
    ''' this same object, so rows added through it are part of the DataSet.
    ''' </summary>
    Private tabledtSynch As dtSynchDataTable

    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.DataSetName = "setSynch"
        Me.Namespace = "http://tempuri.org/setSynch.xsd"
        ' With EnforceConstraints on, the unique key on Soubor is checked as rows are added, so a
        ' second row with the same file name throws instead of being stored.
        Me.EnforceConstraints = True
        Me.tabledtSynch = New dtSynchDataTable()
        MyBase.Tables.Add(Me.tabledtSynch)
        Me.EndInit()
    End Sub

    Public ReadOnly Property dtSynch() As dtSynchDataTable
        Get
            Return Me.tabledtSynch
        End Get
    End Property

    '''<summary>
    '''One row a remote file: Soubor its name on the server (the key), Datum its synchronization date.
    '''</summary>
    Public Class dtSynchDataTable
        Inherits Global.System.Data.DataTable

        Private columnSoubor As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "dtSynch"
            Me.BeginInit()
            ' Soubor is kept in a field because the key and AllowDBNull refer to it; Datum is
            ' added by name only and read back by name in dtSynchRow.
            Me.columnSoubor = New Global.System.Data.DataColumn("Soubor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSoubor)
            MyBase.Columns.Add(New Global.System.Data.DataColumn("Datum", GetType(Date), Nothing, Global.System.Data.MappingType.Element))
            ' The True argument makes this constraint the primary key, which Rows.Find in
            ' FindBySoubor needs; without a primary key Find throws.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnSoubor}, True))
            Me.columnSoubor.AllowDBNull = False
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' NewRow goes through NewRowFromBuilder, so the CType to dtSynchRow holds; the values must
        ''' follow column order, Soubor then Datum, and a repeated Soubor fails at Rows.Add.
        ''' </summary>
        Public Function AdddtSynchRow(ByVal Soubor As String, ByVal Datum As Date) As dtSynchRow
            Dim rowdtSynchRow As dtSynchRow = CType(Me.NewRow, dtSynchRow)
            rowdtSynchRow.ItemArray = New Object() {Soubor, Datum}
            Me.Rows.Add(rowdtSynchRow)
            Return rowdtSynchRow
        End Function

        ''' <summary>
        ''' Returns Nothing when no row has this name.
        ''' </summary>
        Public Function FindBySoubor(ByVal Soubor As String) As dtSynchRow
            Return CType(Me.Rows.Find(New Object() {Soubor}), dtSynchRow)
        End Function

        ''' <summary>
        ''' Clone and Copy create the new table through this, so copies stay dtSynchDataTable.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtSynchDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtSynchRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtSynchRow)
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class dtSynchRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' Friend: rows are made only by the table's NewRowFromBuilder, not by outside code.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property Datum() As Date
            Get
                ' Datum is not marked non-null, so reading a row whose Datum is DBNull throws on
                ' this cast.
                Return CType(Me("Datum"), Date)
            End Get
            Set(ByVal value As Date)
                Me("Datum") = value
            End Set
        End Property
    End Class
End Class
