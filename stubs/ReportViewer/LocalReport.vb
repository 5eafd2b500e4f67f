' Stand-in for the local report and its parameters of Microsoft's ReportViewer
' (Microsoft.Reporting.WinForms.LocalReport, ReportParameter), holding only what
' frmReportContainer calls. The report is known by its resource name alone.

Public Class LocalReport
    ' By name: setting a parameter again replaces its values.
    Friend ReadOnly parameters As New Dictionary(Of String, ReportParameter)

    Public Property ReportEmbeddedResource As String

    Public Sub SetParameters(ByVal parameters As IEnumerable(Of ReportParameter))
        For Each p As ReportParameter In parameters
            Me.parameters(p.Name) = p
        Next
    End Sub
End Class

Public Class ReportParameter
    Friend ReadOnly Name As String

    Public Sub New(ByVal name As String)
        Me.Name = name
    End Sub

    Public Sub New(ByVal name As String, ByVal value As String)
        Me.New(name)
        Values.Add(value)
    End Sub

    Public ReadOnly Property Values As New StringCollection
End Class
