Imports System.IO.MemoryMappedFiles

''' <summary>
''' A named shared memory that holds one text (UTF-16, ended by a NUL), so that another program
''' that opens the same name reads what Put wrote: the map lies over a file of that name in the
''' temp folder, which other processes open under Mono too.
''' </summary>
Public Class mySharedMemory
    Private Const Size As Integer = 1024
    Private Memory As MemoryMappedFile
    Private View As MemoryMappedViewAccessor

    Public Sub Open(ByVal Name As String)
        Memory = MemoryMappedFile.CreateFromFile(IO.Path.Combine(IO.Path.GetTempPath(), Name), IO.FileMode.OpenOrCreate, Nothing, Size)
        View = Memory.CreateViewAccessor()
    End Sub

    Public Sub Put(ByVal Text As String)
        If View Is Nothing Then Exit Sub
        Dim bytes() As Byte = System.Text.Encoding.Unicode.GetBytes(Strings.Left(Text, Size \ 2 - 1) & ChrW(0))
        View.WriteArray(0, bytes, 0, bytes.Length)
    End Sub

    Public Sub ResetMemory()
        If View Is Nothing Then Exit Sub
        View.WriteArray(0, New Byte(Size - 1) {}, 0, Size)
    End Sub
End Class
