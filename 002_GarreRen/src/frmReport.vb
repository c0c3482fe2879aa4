''' <summary>
''' Shows a block of report text set through ReportList, under a title set through SetText. Both
''' must be set before the form loads, because Load copies them once.
''' </summary>
Public Class frmReport
    Private Report As String
    Private endScroll As Boolean = True
    Private formText As String = "Report"

    Public Property ReportList() As String
        Get
            Return Report
        End Get
        Set(ByVal sRep As String)
            Report = sRep
        End Set
    End Property
    Public Property SetText() As String
        Get
            Return formText
        End Get
        Set(ByVal sRep As String)
            formText = sRep
        End Set
    End Property

    Private Sub frmReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtReport.Text = Me.Report
        ' The caret starts at the top with no text selected.
        txtReport.SelectionStart = 0
        txtReport.SelectionLength = 0
        Me.Text = Me.formText
    End Sub
End Class
