Imports Microsoft.Win32

#Region "MyRegister"
Public Class clsNGSRegistry

#Region "private declare"
    ''' <summary>
    ''' Root codes are 0 ClassesRoot, 1 CurrentConfig, 2 CurrentUser, 5 PerformanceData and 6
    ''' Users. Every other value, including 3 and 4, gives LocalMachine.
    ''' </summary>
    Private Shared Function GetRegKey(ByVal lngRoot As Integer) As Microsoft.Win32.RegistryKey
        Select Case lngRoot
            Case 0
                GetRegKey = Registry.ClassesRoot
            Case 1
                GetRegKey = Registry.CurrentConfig
            Case 2
                GetRegKey = Registry.CurrentUser
            Case 5
                GetRegKey = Registry.PerformanceData
            Case 6
                GetRegKey = Registry.Users
            Case Else
                GetRegKey = Registry.LocalMachine
        End Select
    End Function
#End Region

#Region "public"
    Public Shared Function DoesRegKeyExist(ByVal lngRootKey As Integer, ByVal strKey As String) As Boolean

        Dim regCurKey As RegistryKey
        Dim bOK As Boolean
        regCurKey = GetRegKey(lngRootKey)
        Try
            regCurKey = regCurKey.OpenSubKey(strKey, False)
        Catch
        End Try
        If (regCurKey Is Nothing) Then
            bOK = False
        Else
            bOK = True
        End If
        If Not regCurKey Is Nothing Then
            regCurKey.Close()
            regCurKey = Nothing
        End If
        DoesRegKeyExist = bOK
    End Function

    Public Shared Function CreateRegKey(ByVal lngrootkey As Integer, ByVal strKey As String) As Boolean
        Dim regCurkey As RegistryKey
        Dim bCreated As Boolean
        regCurkey = GetRegKey(lngrootkey)
        Try
            ' CreateSubKey also opens a key that already exists, so an existing key counts as
            ' created.
            regCurkey = regCurkey.CreateSubKey(strKey)
        Catch
        End Try
        If regCurkey Is Nothing Then
            bCreated = False
        Else
            bCreated = True
            regCurkey.Close()
            regCurkey = Nothing
        End If
        CreateRegKey = bCreated
    End Function

    ''' <summary>
    ''' Shared like the other helpers. A missing key is created first, and the value is always
    ''' stored as a string.
    ''' </summary>
    Public Shared Function CreateValue(ByVal lngrootkey As Integer, ByVal strKey As String, ByVal strValName As String, ByVal objVal As String) As Boolean
        If DoesRegKeyExist(lngrootkey, strKey) = False Then
            If CreateRegKey(lngrootkey, strKey) = False Then
                CreateValue = False
                Exit Function
            End If
        End If

        Dim regCurKey As RegistryKey
        Dim bOK As Boolean
        regCurKey = GetRegKey(lngrootkey)
        Try
            regCurKey = regCurKey.OpenSubKey(strKey, True)
        Catch
            bOK = False
        End Try
        If Not regCurKey Is Nothing Then
            regCurKey.SetValue(strValName, objVal)
            regCurKey.Flush()
            bOK = True
            regCurKey.Close()
            regCurKey = Nothing
        Else
            bOK = False
        End If
        CreateValue = bOK
    End Function

    Public Shared Function DeleteRegKey(ByVal lngrootkey As Integer, ByVal strKey As String, Optional ByVal bRecursive As Boolean = False) As Boolean
        Dim regkey As RegistryKey
        If DoesRegKeyExist(lngrootkey, strKey) = False Then
            DeleteRegKey = False
            Exit Function
        End If
        regkey = GetRegKey(lngrootkey)
        ' DeleteSubKey refuses a key that has subkeys, so in that case the whole tree is
        ' removed. Exceptions from either call reach the caller.
        If regkey.OpenSubKey(strKey).SubKeyCount > 0 Then
            regkey.DeleteSubKeyTree(strKey)

        Else
            regkey.DeleteSubKey(strKey)
        End If

        regkey.Close()
        regkey = Nothing
        DeleteRegKey = True
    End Function

    Public Shared Function DeleteValue(ByVal lngrootkey As Integer, ByVal strKey As String, ByVal strValName As String) As Boolean

        Dim regCurkey As RegistryKey
        ' An empty name is refused so that the key's default value is never removed here.
        If strValName = "" Then
            DeleteValue = False
            Exit Function
        End If
        regCurkey = GetRegKey(lngrootkey)
        Try
            regCurkey = regCurkey.OpenSubKey(strKey, True)
            If Not regCurkey Is Nothing Then
                regCurkey.DeleteValue(strValName)
                regCurkey.Flush()
                regCurkey.Close()
                regCurkey = Nothing
            End If
        Catch
        End Try
        ' True is returned even when the key is missing or the deletion failed. Only an empty
        ' name gives False.
        DeleteValue = True
    End Function

    ''' <summary>
    ''' objDefault is returned only when the key opens and the value is missing. A missing key,
    ''' a failed read or a failed conversion gives "" instead.
    ''' </summary>
    Public Shared Function QueryRegValue(ByVal lngrootkey As Integer, ByVal strKey As String, ByVal strValName As String, Optional ByVal objDefault As String = "") As String
        Dim regcurkey As RegistryKey
        regcurkey = GetRegKey(lngrootkey)
        Try
            regcurkey = regcurkey.OpenSubKey(strKey)
            If regcurkey Is Nothing Then
                QueryRegValue = ""
                Exit Function
            End If
            QueryRegValue = regcurkey.GetValue(strValName, objDefault)
            regcurkey.Close()
            regcurkey = Nothing
        Catch
            QueryRegValue = ""
        End Try
    End Function

    Public Shared Function QueryRegNames(ByVal lngrootkey As Integer, ByVal strKey As String) As String()
        ' On a missing key or an error the result is a one-element array holding Nothing,
        ' never an empty array, so callers cannot test for Length = 0.
        Dim sTmp(0) As String
        Dim regcurkey As RegistryKey
        regcurkey = GetRegKey(lngrootkey)
        Try
            regcurkey = regcurkey.OpenSubKey(strKey)
            If regcurkey Is Nothing Then
                QueryRegNames = sTmp
                Exit Function
            End If
            QueryRegNames = regcurkey.GetValueNames
        Catch
            QueryRegNames = sTmp
        End Try
    End Function

    Public Shared Function QueryRegKeys(ByVal lngrootkey As Integer, ByVal strKey As String) As String()
        ' As in QueryRegNames, failure gives a one-element array holding Nothing.
        Dim sTmp(0) As String
        Dim regcurkey As RegistryKey
        regcurkey = GetRegKey(lngrootkey)
        Try
            regcurkey = regcurkey.OpenSubKey(strKey)
            If regcurkey Is Nothing Then
                QueryRegKeys = sTmp
                Exit Function
            End If
            QueryRegKeys = regcurkey.GetSubKeyNames
        Catch
            QueryRegKeys = sTmp
        End Try
    End Function

    Public Shared Function FindRegValue(ByVal lngrootkey As Integer, ByVal strKey As String, ByVal strVal As String) As String
        Dim regcurkey As RegistryKey
        regcurkey = GetRegKey(lngrootkey)
        FindRegValue = ""
        Try
            regcurkey = regcurkey.OpenSubKey(strKey)
            If regcurkey Is Nothing Then
                Exit Function
            End If
            Dim strVname As String
            Dim strTmp As String
            ' Returns the first value name whose data contains strVal, compared
            ' case-insensitively. The result is "" when nothing matches or the key is missing,
            ' and an empty strVal matches the first value.
            For Each strVname In regcurkey.GetValueNames
                strTmp = ""
                ' tady, pokud bude treba, nastavis vychozi hodnotu vyhledavaneho value na "", pokud je rezervovany, tak asi nejaky bez mezer ("nijakyzbytecnytext")
                If LCase(CType(regcurkey.GetValue(strVname, strTmp), String)).Contains(LCase(strVal)) Then
                    FindRegValue = strVname
                    Exit For
                End If
            Next
            regcurkey.Close()
            regcurkey = Nothing
        Catch
        End Try

    End Function

    ''' <summary>
    ''' Removes the file type registration that ties .extension to progId: HKCR\.extension when
    ''' its default value is progId, and HKCR\progId. Other registrations are left alone.
    ''' </summary>
    Public Shared Function UnregFileType(ByVal strExtension As String, ByVal strProgId As String) As Boolean
        If strExtension = "" Or strProgId = "" Then Return False
        Dim strKey As String = "." & strExtension.TrimStart("."c)
        If DoesRegKeyExist(0, strKey) AndAlso QueryRegValue(0, strKey, "") = strProgId Then
            DeleteRegKey(0, strKey, True)
        End If
        Return DeleteRegKey(0, strProgId, True)
    End Function
#End Region

End Class
#End Region
