''' <summary>
''' What the wizard removes: the program SeltaVik, its files and what it registers outside its
''' folder.
''' </summary>
Module modSetup

    Public appName As String = "SeltaVik"
    Public appSafeName As String = "SeltaVik"
    Public sCompany As String = "ObvoZo"
    ''' <summary>
    ''' SeltaVik's web page (its modStart.WebPage), opened by lblMadeBy while actLnk is set.
    ''' </summary>
    Public sURL As String = "http://vb.sample.example"
    Public actLnk As Boolean = True
    ''' <summary>
    ''' True: the language comes from the system (GetLocalLge); defLge True is Czech.
    ''' </summary>
    Public autoLge As Boolean = True
    Public defLge As Boolean
    ''' <summary>
    ''' The page the wizard starts on: 0 language, 1 welcome, 2 options, 3 removal.
    ''' </summary>
    Public defPge As Integer = 0
    ''' <summary>
    ''' Extensions registered to SeltaVik, separated by ";": the menu files it exports.
    ''' </summary>
    Public RegExtensions As String = "sxml"
    Public sFiles() As mySourceFiles

    ''' <summary>
    ''' A file of the program. A nameless entry stands for every file of its extension; Database
    ''' files are the user's data, OnlyRemove files are written at run time, not installed.
    ''' </summary>
    Public Structure mySourceFiles
        Public Name As String
        Public Extension As String
        Public Size As Long
        Public Destination As String
        Public Version As String
        Public Database As Boolean
        Public OnlyRemove As Boolean
        Public Folder As String
    End Structure

    Private Function NewFile(ByVal Name As String, ByVal Extension As String, Optional ByVal Database As Boolean = False, Optional ByVal OnlyRemove As Boolean = False) As mySourceFiles
        NewFile.Name = Name
        NewFile.Extension = Extension
        NewFile.Database = Database
        NewFile.OnlyRemove = OnlyRemove
        NewFile.Destination = ""
        NewFile.Folder = ""
    End Function

    ''' <summary>
    ''' SeltaVik's files, SeltaVik.exe first with the version its build carries.
    ''' </summary>
    Public Sub loadFiles()
        sFiles = New mySourceFiles() {NewFile("SeltaVik", "exe"), NewFile("ClearTemp", "exe"), _
            NewFile("SeltaVik.exe", "config"), NewFile("ClearTemp.exe", "config"), NewFile("Uninstall.exe", "config"), _
            NewFile("FluentFTP", "dll"), NewFile("System.Resources.Extensions", "dll"), NewFile("System.Buffers", "dll"), _
            NewFile("System.Memory", "dll"), NewFile("System.Numerics.Vectors", "dll"), NewFile("System.Runtime.CompilerServices.Unsafe", "dll"), _
            NewFile("", "sxml", Database:=True), _
            NewFile("options", "xml", OnlyRemove:=True), NewFile("logs", "xml", OnlyRemove:=True), NewFile("szjs", "xml", OnlyRemove:=True), _
            NewFile("StartEnd34", "log", OnlyRemove:=True), NewFile("ScreenShot", "png", OnlyRemove:=True), NewFile("InstSeltaVik", "exe", OnlyRemove:=True)}
        sFiles(0).Version = "3.4.0"
    End Sub

    ''' <summary>
    ''' Removes what SeltaVik registers outside its folder: its Run value and its Startup shortcut.
    ''' </summary>
    Public Sub AddToUninstall()
        clsNGSRegistry.DeleteValue(2, "Software\Microsoft\Windows\CurrentVersion\Run", appSafeName)
        Dim sStartup As String = Environment.GetFolderPath(Environment.SpecialFolder.Startup)
        If sStartup <> "" AndAlso IO.File.Exists(sStartup & "\" & appSafeName & ".lnk") Then IO.File.Delete(sStartup & "\" & appSafeName & ".lnk")
    End Sub
End Module
