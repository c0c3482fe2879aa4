' Stand-in for the Windows shell's shortcut class that SeltaVik's autostart uses (outside code
' over IShellLink, which this machine does not have). Only the members SeltaVik calls; Save
' writes a minimal Shell Link (.lnk) file: the 76-byte header, then the description, the target
' path as the relative path, the working folder and the icon as counted UTF-16 strings.
Imports System.IO

Namespace MSjogren.Samples.ShellLink.VB

    Public Class ShellShortcut
        Private ReadOnly sLinkPath As String

        Public Property Path As String = ""
        Public Property WindowStyle As ProcessWindowStyle = ProcessWindowStyle.Normal
        Public Property Description As String = ""
        Public Property WorkingDirectory As String = ""
        Public Property IconPath As String = ""
        Public Property IconIndex As Integer

        Public Sub New(ByVal LinkPath As String)
            sLinkPath = LinkPath
        End Sub

        Public Sub Save()
            Using w As New BinaryWriter(File.Create(sLinkPath))
                w.Write(&H4C)
                w.Write(New Guid("00021401-0000-0000-C000-000000000046").ToByteArray)
                ' HasName, HasRelativePath, HasWorkingDir, HasIconLocation, IsUnicode
                w.Write(&H4 Or &H8 Or &H10 Or &H40 Or &H80)
                w.Write(0) : w.Write(0L) : w.Write(0L) : w.Write(0L) : w.Write(0)
                w.Write(IconIndex)
                ' SW_SHOWNORMAL, SW_SHOWMAXIMIZED or SW_SHOWMINNOACTIVE; hidden opens minimized.
                w.Write(If(WindowStyle = ProcessWindowStyle.Maximized, 3, If(WindowStyle = ProcessWindowStyle.Normal, 1, 7)))
                w.Write(CShort(0)) : w.Write(CShort(0)) : w.Write(0) : w.Write(0)
                For Each s As String In {Description, Path, WorkingDirectory, IconPath}
                    w.Write(CShort(s.Length))
                    w.Write(Text.Encoding.Unicode.GetBytes(s))
                Next
                w.Write(0)
            End Using
        End Sub
    End Class

End Namespace
