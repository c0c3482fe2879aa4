Imports System.Runtime.InteropServices

''' <summary>
''' The screen modes of the primary display, read and changed through user32's
''' EnumDisplaySettings and ChangeDisplaySettings. Resolutions are "WxH", rates are in Hz.
''' </summary>
Public Class clsScreenRes

    ''' <summary>
    ''' When set, ChangeResolution asks whether to keep the new mode and goes back to the old one
    ''' unless the answer is yes.
    ''' </summary>
    Public bRevertPrompt As Boolean

    Private Const ENUM_CURRENT_SETTINGS As Integer = -1
    Private Const CDS_TEST As Integer = 2
    Private Const DISP_CHANGE_SUCCESSFUL As Integer = 0
    Private Const DM_BITSPERPEL As Integer = &H40000
    Private Const DM_PELSWIDTH As Integer = &H80000
    Private Const DM_PELSHEIGHT As Integer = &H100000
    Private Const DM_DISPLAYFREQUENCY As Integer = &H400000

    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Ansi)> _
    Private Structure DEVMODE
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=32)> Public dmDeviceName As String
        Public dmSpecVersion, dmDriverVersion, dmSize, dmDriverExtra As Short
        Public dmFields As Integer
        Public dmPositionX, dmPositionY, dmDisplayOrientation, dmDisplayFixedOutput As Integer
        Public dmColor, dmDuplex, dmYResolution, dmTTOption, dmCollate As Short
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=32)> Public dmFormName As String
        Public dmLogPixels As Short
        Public dmBitsPerPel, dmPelsWidth, dmPelsHeight, dmDisplayFlags, dmDisplayFrequency As Integer
        Public dmICMMethod, dmICMIntent, dmMediaType, dmDitherType, dmReserved1, dmReserved2, dmPanningWidth, dmPanningHeight As Integer
    End Structure

    Private Declare Ansi Function EnumDisplaySettings Lib "user32" Alias "EnumDisplaySettingsA" (ByVal lpszDeviceName As IntPtr, ByVal iModeNum As Integer, ByRef lpDevMode As DEVMODE) As Boolean
    Private Declare Ansi Function ChangeDisplaySettings Lib "user32" Alias "ChangeDisplaySettingsA" (ByRef lpDevMode As DEVMODE, ByVal dwFlags As Integer) As Integer

    Private Function GetMode(ByVal iMode As Integer, ByRef dm As DEVMODE) As Boolean
        dm = New DEVMODE
        dm.dmSize = CShort(Marshal.SizeOf(GetType(DEVMODE)))
        Return EnumDisplaySettings(IntPtr.Zero, iMode, dm)
    End Function

    ''' <summary>
    ''' The distinct resolutions of every mode, in the display's order, comma separated.
    ''' </summary>
    Public Function ValidResolutions() As String
        Dim list As New List(Of String)
        Dim dm As DEVMODE
        Dim i As Integer
        While GetMode(i, dm)
            If Not list.Contains(dm.dmPelsWidth & "x" & dm.dmPelsHeight) Then list.Add(dm.dmPelsWidth & "x" & dm.dmPelsHeight)
            i += 1
        End While
        Return String.Join(",", list)
    End Function

    ''' <summary>
    ''' The distinct refresh rates of the modes of one resolution, comma separated.
    ''' </summary>
    Public Function ValidRefreshRates(ByVal Width As Integer, ByVal Height As Integer) As String
        Dim list As New List(Of String)
        Dim dm As DEVMODE
        Dim i As Integer
        While GetMode(i, dm)
            If dm.dmPelsWidth = Width And dm.dmPelsHeight = Height And Not list.Contains(CStr(dm.dmDisplayFrequency)) Then list.Add(CStr(dm.dmDisplayFrequency))
            i += 1
        End While
        Return String.Join(",", list)
    End Function

    Public Function CurrentResolution() As String
        Dim dm As DEVMODE
        If Not GetMode(ENUM_CURRENT_SETTINGS, dm) Then Return ""
        Return dm.dmPelsWidth & "x" & dm.dmPelsHeight
    End Function

    Public Function CurrentRefreshRate() As String
        Dim dm As DEVMODE
        If Not GetMode(ENUM_CURRENT_SETTINGS, dm) Then Return ""
        Return CStr(dm.dmDisplayFrequency)
    End Function

    ''' <summary>
    ''' Changes the display to the mode when the display accepts it; False when it does not, or
    ''' when the user did not keep it.
    ''' </summary>
    Public Function ChangeResolution(ByVal Width As Integer, ByVal Height As Integer, ByVal Bits As Integer, ByVal Frequency As Integer) As Boolean
        Dim dmOld, dmNew As DEVMODE
        If Not GetMode(ENUM_CURRENT_SETTINGS, dmOld) Then Return False
        GetMode(ENUM_CURRENT_SETTINGS, dmNew)
        dmNew.dmPelsWidth = Width
        dmNew.dmPelsHeight = Height
        dmNew.dmBitsPerPel = Bits
        dmNew.dmFields = DM_PELSWIDTH Or DM_PELSHEIGHT Or DM_BITSPERPEL
        If Frequency > 0 Then
            dmNew.dmDisplayFrequency = Frequency
            dmNew.dmFields = dmNew.dmFields Or DM_DISPLAYFREQUENCY
        End If
        If ChangeDisplaySettings(dmNew, CDS_TEST) <> DISP_CHANGE_SUCCESSFUL Then Return False
        If ChangeDisplaySettings(dmNew, 0) <> DISP_CHANGE_SUCCESSFUL Then Return False
        If bRevertPrompt Then
            If MessageBox.Show(If(bLge, "Ponechat rozlišení ", "Keep resolution ") & Width & "x" & Height & "x" & Frequency & "?", _
                "SeltaVik", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then
                ChangeDisplaySettings(dmOld, 0)
                Return False
            End If
        End If
        Return True
    End Function
End Class
