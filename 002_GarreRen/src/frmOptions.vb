' Declares the options form's designer fields, its kernel32 INI-file functions and the state it
' keeps across handlers. Field initializers run when an instance is created, before the
' constructor calls InitializeComponent, which builds the controls. Dispose then frees the
' designer container before the base form.
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmOptions
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtFTP As System.Windows.Forms.TextBox
    Friend WithEvents txtFTPpath As System.Windows.Forms.TextBox
    Friend WithEvents btnTest As System.Windows.Forms.Button
    Friend WithEvents btnFiles As System.Windows.Forms.Button
    Friend WithEvents mtbEncrypt As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblEncrypt As System.Windows.Forms.Label
    Friend WithEvents nudBulb As System.Windows.Forms.NumericUpDown
    Friend WithEvents cbxActivation As System.Windows.Forms.ComboBox
    Friend WithEvents cbxShutdown As System.Windows.Forms.ComboBox
    Friend WithEvents lblBulbs As System.Windows.Forms.Label

    Private imgMenuItem As ImageList
    Private imgSystem As ImageList

    ''' <summary>
    ''' Win32 copies at most nSize characters of the found value, or of lpDefault, into
    ''' lpReturnedString and returns the number of characters copied.
    ''' </summary>
    Private Declare Ansi Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, <MarshalAs(UnmanagedType.LPStr)> ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Int32, ByVal lpFileName As String) As Int32
    Private Declare Ansi Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Int32
    ''' <summary>
    ''' Returns nDefault when the section or key is absent.
    ''' </summary>
    Private Declare Ansi Function GetPrivateProfileInt Lib "kernel32" Alias "GetPrivateProfileIntA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal nDefault As Int32, ByVal lpFileName As String) As Int32
    Private WebText As String

    ''' <summary>
    ''' Copied once per form instance, so later changes to modStart.Help.Column are not seen here.
    ''' </summary>
    Private MemHelp As Boolean = modStart.Help.Column

    Private FTPtested As Boolean
    Private cScreen As New clsScreenRes()

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing unless the designer created it, and managed children are
        ' released only when disposing is True.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
