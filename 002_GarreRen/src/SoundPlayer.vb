Imports System.Runtime.InteropServices

<System.Reflection.DefaultMember("FilePath")>
Public Class SoundPlayer

    Dim fileName As String = Nothing

    Private Declare Function waveOutGetNumDevs Lib "winmm.dll" () As Integer 'used to see how many sound cards are installed
    Private Declare Function sndPlaySound Lib "winmm.dll" Alias "sndPlaySoundA" (ByVal lpszSoundName As String, ByVal uFlags As Integer) As Integer

    Private Declare Function MciSendString Lib "winmm.dll" Alias "mciSendStringA" (ByVal lpstrCommand As String, ByVal lpstrReturnString As String, ByVal uReturnLength As Integer, ByVal hwndCallback As Integer) As Integer

    Private Declare Function GetShortPathName Lib "kernel32" Alias "GetShortPathNameA" (ByVal lpszLongPath As String, ByVal lpszShortPath As String, ByVal cchBuffer As Integer) As Integer

    ''' <summary>
    ''' Returns the short form of the path, or "" when the call fails and returns 0. The
    ''' 250-character buffer is trimmed to the length the call reports.
    ''' </summary>
    Private Function Short_Name(ByRef Long_Path As String) As String
        Dim lLengthBuffer As Integer
        Dim sReturnString As String

        sReturnString = Space(250)
        lLengthBuffer = GetShortPathName(Long_Path, sReturnString, Len(sReturnString))
        If lLengthBuffer > 0 Then
            Short_Name = Left(sReturnString, lLengthBuffer)
        Else
            Short_Name = ""
        End If
    End Function

    ''' <summary>
    ''' Every member defaults to the same alias, so single-file use needs no ID. Separate IDs let
    ''' several files stay open at once.
    ''' </summary>
    Public Sub SPause(Optional ByRef MultiPlayID As String = "GalaxyAudio1")  'pauses the current sound
        MciSendString("Pause " & MultiPlayID, 0, 0, 0)
    End Sub

    Public Sub SResume(Optional ByRef MultiPlayID As String = "GalaxyAudio1") 'resumes the current sound from the point it was paused
        MciSendString("Resume " & MultiPlayID, 0, 0, 0)
    End Sub

    Public Sub SPlay(Optional ByRef MultiPlayID As String = "GalaxyAudio1")
        MciSendString("Play " & MultiPlayID, 0, 0, 0)
    End Sub

    Public Sub SStop(Optional ByRef MultiPlayID As String = "GalaxyAudio1") 'stops the current sound
        MciSendString("Stop " & MultiPlayID, 0, 0, 0)
    End Sub

    Public Sub SSeek(ByVal nPosition As Single, Optional ByRef MultiPlayID As String = "GalaxyAudio1") 'Adjusts the number of milliseconds into the beginning of the sound file that we want to begin
        MciSendString("Seek " & MultiPlayID & " to " & nPosition, "", 0, 0) 'amount passed is in Ms that we need to "seek" into the file
    End Sub

    Public Property FilePath(Optional ByVal MultiPlayID As String = "GalaxyAudio1") As String
        Get
            ' Callers see "NoFile", never an empty value, when no path is set.
            If (fileName = "") Or (fileName = Nothing) Then
                FilePath = "NoFile"
            Else
                FilePath = fileName
            End If
        End Get
        Set(ByVal value As String)
            fileName = value
            ' Assigning "" closes the alias instead of opening a file. A new path closes the old
            ' alias first, so that the alias is free to open it.
            If fileName = "" Then
                MciSendString("Close " & MultiPlayID, 0, 0, 0)
            Else
                MciSendString("Close " & MultiPlayID, 0, 0, 0)
                ' MCI commands are split on spaces, so the short 8.3 form keeps a path containing
                ' spaces from breaking the command. The file stays open under MultiPlayID, and
                ' every other member must be given that same ID to reach it.
                MciSendString("OPEN " & Short_Name(fileName) & " Alias " & MultiPlayID, 0, 0, 0) 'puts the file into memory ready to play
            End If
        End Set
    End Property

    Public ReadOnly Property SoundNumberCards() As Integer 'number of sound card devices installed
        Get
            SoundNumberCards = waveOutGetNumDevs()
        End Get
    End Property

    Public ReadOnly Property SoundCardInstalled() As Boolean 'checks to see if there is at least one sound card device installed
        Get
            If waveOutGetNumDevs() > 0 Then
                SoundCardInstalled = True
            Else
                SoundCardInstalled = False
            End If
        End Get
    End Property

    Public ReadOnly Property SoundLength(Optional ByVal MultiPlayID As String = "GalaxyAudio1") As Integer 'length, in ms, of the input file (returns 0 if cannot be determined)
        Get
            Dim nPos As Integer
            Dim nRet As Integer
            Dim nLen As Integer
            Dim sRet As String
            ' The buffer is filled with nulls so the reply ends at the first null. If nothing was
            ' written, the result is "" and the length is 0. A reply of "12345" gives 12345.
            sRet = StrDup(255, Chr(0))
            nRet = MciSendString("Status " & MultiPlayID & " length", sRet, 255, 0)
            nPos = InStr(sRet, Chr(0))
            sRet = Left$(sRet, nPos - 1)
            If IsNumeric(sRet) Then nLen = Val(sRet)
            SoundLength = nLen
        End Get
    End Property
    Public ReadOnly Property SoundPosition(Optional ByVal MultiPlayID As String = "GalaxyAudio1") As Integer 'current position (in ms) of the currently playing sound input file (returns 0 if cannot be determined)
        Get
            Dim nPos As Integer
            Dim nRet As Integer
            Dim nLen As Integer
            Dim sRet As String
            sRet = StrDup(255, Chr(0))
            nRet = MciSendString("Status " & MultiPlayID & " position", sRet, 255, 0)
            nPos = InStr(sRet, Chr(0))
            sRet = Left$(sRet, nPos - 1)
            If IsNumeric(sRet) Then nLen = Val(sRet)
            SoundPosition = nLen
        End Get
    End Property

    Public ReadOnly Property SoundStatus(Optional ByVal MultiPlayID As String = "GalaxyAudio1") As String 'Currently playing status
        Get
            Dim nPos As Integer
            Dim nRet As Integer
            Dim sRet As String
            Dim sStatus As String
            sRet = StrDup(255, Chr(0))
            nRet = MciSendString("Status " & MultiPlayID & " mode", sRet, 255, 0)
            nPos = InStr(sRet, Chr(0))
            ' This is empty when MCI wrote nothing to the buffer.
            sStatus = Left$(sRet, nPos - 1)
            SoundStatus = sStatus
        End Get
    End Property
End Class
