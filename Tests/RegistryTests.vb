Imports Xunit
Imports ClearTemp

Public Class RegistryTests

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test writes under its own GUID-named key.
    ''' Leftovers of a failed run then cannot add subkeys to the listing below.
    ''' </summary>
    Private ReadOnly Key As String = "Software\SeltaVikTests\" & Guid.NewGuid.ToString("N")

    <Fact>
    Public Sub Values_AreCreatedReadAndDeleted()
        ' CreateValue also creates the missing Key and Sub keys, which the subkey listing relies
        ' on.
        Assert.True(clsNGSRegistry.CreateValue(2, Key & "\Sub", "Name", "Value"))
        Assert.Equal("Value", clsNGSRegistry.QueryRegValue(2, Key & "\Sub", "Name"))
        ' A missing value in an existing key gives the default. A missing key gives the empty
        ' string even when a default is passed.
        Assert.Equal("dflt", clsNGSRegistry.QueryRegValue(2, Key & "\Sub", "Other", "dflt"))
        Assert.Equal("", clsNGSRegistry.QueryRegValue(2, Key & "\Missing", "Name", "dflt"))
        Assert.Equal("sub", clsNGSRegistry.QueryRegKeys(2, Key).Single, ignoreCase:=True)
        ' Sub holds only Name, so deleting its unnamed value reports False.
        Assert.False(clsNGSRegistry.DeleteValue(2, Key & "\Sub", ""))
        Assert.True(clsNGSRegistry.DeleteValue(2, Key & "\Sub", "Name"))
        Assert.Equal("", clsNGSRegistry.QueryRegValue(2, Key & "\Sub", "Name"))
        ' True lets the key go while it still has the Sub child; afterwards a second delete of the
        ' gone key reports False.
        Assert.True(clsNGSRegistry.DeleteRegKey(2, Key, True))
        Assert.False(clsNGSRegistry.DoesRegKeyExist(2, Key))
        Assert.False(clsNGSRegistry.DeleteRegKey(2, Key))
    End Sub

    <Fact>
    Public Sub UnregFileType_RemovesOnlyTheProgramsRegistration()
        Dim prog As String = "Prog" & Guid.NewGuid.ToString("N")
        Dim own As String = "o" & Guid.NewGuid.ToString("N").Substring(0, 8)
        Dim other As String = "x" & Guid.NewGuid.ToString("N").Substring(0, 8)
        clsNGSRegistry.CreateValue(0, "." & own, "", prog)
        clsNGSRegistry.CreateValue(0, "." & other, "", "SomebodyElse")
        clsNGSRegistry.CreateValue(0, prog & "\shell\open\command", "", "prog.exe %1")
        ' own points at prog and other at another program, so only own's key and prog's key should
        ' go. other's association must survive and is removed by hand at the end.
        clsNGSRegistry.UnregFileType(own, prog)
        clsNGSRegistry.UnregFileType(other, prog)
        Assert.False(clsNGSRegistry.DoesRegKeyExist(0, "." & own))
        Assert.False(clsNGSRegistry.DoesRegKeyExist(0, prog))
        Assert.Equal("SomebodyElse", clsNGSRegistry.QueryRegValue(0, "." & other, ""))
        clsNGSRegistry.DeleteRegKey(0, "." & other)
    End Sub

End Class
