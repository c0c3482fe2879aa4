Imports FluentFTP

''' <summary>
''' The FTP client of the synchronization window and of the options' connection test. One
''' connection at a time; folders are entered one by one, each below the current one.
''' </summary>
Public Class KFTP

    Public Enum ConnectionModes
        Passive = 0
        Active = 1
    End Enum

    ''' <summary>
    ''' A remote file: Cesta its name, Zmeneno the time it was last modified.
    ''' </summary>
    Public Structure SouborInfo
        Public Cesta As String
        Public Zmeneno As DateTime
    End Structure

    Private Client As FtpClient

    Public Function ConnectToServer(ByVal Server As String, ByVal Port As Integer, ByVal Mode As ConnectionModes, ByVal User As String, ByVal Password As String) As Boolean
        CloseConnection()
        Client = New FtpClient(Server, User, Password, Port)
        Client.Config.DataConnectionType = If(Mode = ConnectionModes.Active, FtpDataConnectionType.PORT, FtpDataConnectionType.PASV)
        Try
            Client.Connect()
        Catch
            Return False
        End Try
        Return Client.IsAuthenticated
    End Function

    Public Function SetWorkingDir(ByVal Folder As String) As Boolean
        Try
            Client.SetWorkingDirectory(Folder)
        Catch
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' The files of the current folder, or Nothing when it cannot be listed.
    ''' </summary>
    Public Function GetFileList() As SouborInfo()
        Try
            Return Client.GetListing().Where(Function(f) f.Type = FtpObjectType.File) _
                .Select(Function(f) New SouborInfo With {.Cesta = f.Name, .Zmeneno = f.Modified}).ToArray
        Catch
            Return Nothing
        End Try
    End Function

    Public Function GetFile(ByVal LocalPath As String, ByVal RemoteName As String) As Boolean
        Try
            Return Client.DownloadFile(LocalPath, RemoteName, FtpLocalExists.Overwrite) = FtpStatus.Success
        Catch
            Return False
        End Try
    End Function

    Public Function PutFile(ByVal LocalPath As String, ByVal RemoteName As String) As Boolean
        Try
            Return Client.UploadFile(LocalPath, RemoteName, FtpRemoteExists.Overwrite) = FtpStatus.Success
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' A file that is not there is no error: callers delete before they upload.
    ''' </summary>
    Public Sub DeleteFile(ByVal RemoteName As String)
        Try
            Client.DeleteFile(RemoteName)
        Catch
        End Try
    End Sub

    Public Sub CloseConnection()
        If Client Is Nothing Then Exit Sub
        Try
            If Client.IsConnected Then Client.Disconnect()
        Catch
        End Try
        Client.Dispose()
        Client = Nothing
    End Sub
End Class
