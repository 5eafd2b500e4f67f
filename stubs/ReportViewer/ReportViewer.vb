' Stand-in for Microsoft's ReportViewer control for Windows Forms (Microsoft.Reporting.WinForms),
' holding only what frmReportContainer calls. It has no layout engine and reads no .rdlc:
' RefreshReport lists, in a read-only text box, the local report's resource name and every
' parameter set on it with its values.

Public Class ReportViewer
    Inherits UserControl

    Private ReadOnly view As New TextBox With {.Multiline = True, .ReadOnly = True, .WordWrap = False, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill, .TabStop = False}

    Public Sub New()
        Controls.Add(view)
    End Sub

    Public ReadOnly Property LocalReport As New LocalReport

    Public Property ProcessingMode As ProcessingMode

    Public Property ZoomMode As ZoomMode

    Public Sub RefreshReport()
        Dim lines As New List(Of String)
        lines.Add(LocalReport.ReportEmbeddedResource)
        lines.Add("")
        For Each p As ReportParameter In LocalReport.parameters.Values
            Dim values(p.Values.Count - 1) As String
            p.Values.CopyTo(values, 0)
            lines.Add(p.Name & " = " & String.Join(", ", values))
        Next
        view.Text = String.Join(Environment.NewLine, lines)
    End Sub

    ''' <summary>
    ''' The stand-in has one plain view, so every display mode shows the same list.
    ''' </summary>
    Public Sub SetDisplayMode(ByVal mode As DisplayMode)
    End Sub
End Class

Public Enum ProcessingMode
    Local
End Enum

Public Enum DisplayMode
    PrintLayout
End Enum

Public Enum ZoomMode
    PageWidth
End Enum
