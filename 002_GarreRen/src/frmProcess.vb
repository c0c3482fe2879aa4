''' <summary>
''' Lists running processes that have a main window title, and returns the clicked process id
''' through ProcessID. Right-click reloads the list, and left-click closes the form. Clicking a
''' column header sorts by that column using the type name stored in its Tag. The sort direction
''' flips on each click.
''' </summary>
Public Class frmProcess
    Private iID As Integer
    Private SortAscending As Boolean = True
    Public Class ListViewItemComparer
        Implements IComparer
        Private iCol As Integer
        Private sType As String
        Private bAscending As Boolean
        ''' <summary>
        ''' The flag arrives as Descending and is stored inverted.
        ''' </summary>
        Public Sub New(ByVal Column As Integer, ByVal Type As String, ByVal Descending As Boolean)
            iCol = Column
            bAscending = Not Descending
            sType = Type
        End Sub
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            ' A column whose Tag is none of these four names makes every pair compare equal,
            ' because the function then returns 0.
            Select Case sType
                Case "date"
                    Dim d1 As DateTime = CDate(CType(x, ListViewItem).SubItems(iCol).Text)
                    Dim d2 As DateTime = CDate(CType(y, ListViewItem).SubItems(iCol).Text)
                    If bAscending Then
                        Return d1.CompareTo(d2)
                    Else
                        Return d2.CompareTo(d1)
                    End If
                Case "single"
                    Dim s1 As Single = CSng(CType(x, ListViewItem).SubItems(iCol).Text)
                    Dim s2 As Single = CSng(CType(y, ListViewItem).SubItems(iCol).Text)
                    If bAscending Then
                        Return s1.CompareTo(s2)
                    Else
                        Return s2.CompareTo(s1)
                    End If
                Case "integer"
                    Dim i1 As Integer = CInt(CType(x, ListViewItem).SubItems(iCol).Text)
                    Dim i2 As Integer = CInt(CType(y, ListViewItem).SubItems(iCol).Text)
                    If bAscending Then
                        Return i1.CompareTo(i2)
                    Else
                        Return i2.CompareTo(i1)
                    End If
                Case "string"
                    Dim i3 As String = CStr(CType(x, ListViewItem).SubItems(iCol).Text)
                    Dim i4 As String = CStr(CType(y, ListViewItem).SubItems(iCol).Text)
                    If bAscending Then
                        Return i3.CompareTo(i4)
                    Else
                        Return i4.CompareTo(i3)
                    End If
            End Select
        End Function
    End Class
    Public Property ProcessID() As Integer
        Get
            Return iID
        End Get
        Set(ByVal Value As Integer)
            iID = Value
        End Set
    End Property

    Private Sub frmProcess_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = If(bLge, "Vyberte spuštěný proces", "Select running process")
        chdID.Text = If(bLge, "ID procesu", "Process ID")
        chdName.Text = If(bLge, "Jméno procesu", "Process Name")
        chdPriority.Text = If(bLge, "Priorita", "Priority")
        chdTitle.Text = If(bLge, "Titulek hlavního okna", "Main Window Title")
        Reload()
    End Sub

    Private Sub lvwProcess_ItemSelectionChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs) Handles lvwProcess.ItemSelectionChanged
        ' The first column holds the process id, so it is parsed back into the value ProcessID
        ' returns.
        iID = CInt(e.Item.Text)
    End Sub

    Private Sub lvwProcess_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvwProcess.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then Reload()
        ' Closes on left-click, leaving ProcessID at the last selection.
        If e.Button = Windows.Forms.MouseButtons.Left Then Me.Close()
    End Sub

    Private Sub Reload()
        lvwProcess.Items.Clear()
        Dim pListe() As Process = Process.GetProcesses
        Dim lvwItem As ListViewItem
        For Each Task As Process In pListe
            If Not Task.MainWindowTitle = "" Then
                lvwItem = New ListViewItem(Task.Id.ToString)
                Try
                    lvwItem.SubItems.Add(Task.ProcessName)
                    ' Reading PriorityClass can throw for processes the caller may not query; such
                    ' processes are left out of the list.
                    lvwItem.SubItems.Add(Task.PriorityClass.ToString)
                    lvwItem.SubItems.Add(Task.MainWindowTitle)
                Catch
                    lvwItem = Nothing
                End Try
                If Not IsNothing(lvwItem) Then lvwProcess.Items.Add(lvwItem)
            End If
            ' Each Process object is disposed once its values are copied into the row.
            Task.Dispose()
        Next
    End Sub

    Private Sub lvwProcess_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvwProcess.ColumnClick
        ' Columns without a Tag cannot be sorted.
        If lvwProcess.Columns.Item(e.Column).Tag Is Nothing Then Exit Sub
        ' Flipped before use, so successive clicks alternate the order.
        SortAscending = Not SortAscending
        lvwProcess.ListViewItemSorter = New ListViewItemComparer(e.Column, lvwProcess.Columns.Item(e.Column).Tag.ToString, SortAscending)
    End Sub
End Class
