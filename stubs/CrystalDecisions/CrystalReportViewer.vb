' Stand-in for the Crystal Reports viewer control for Windows Forms
' (CrystalDecisions.Windows.Forms.CrystalReportViewer), holding only what frmReportContainerCry
' and its designer call. Setting ReportSource shows the report's resource name and its text
' objects in a read-only text box, and the rows of its data source in a read-only grid.

Imports CrystalDecisions.CrystalReports.Engine

Namespace Windows.Forms

    Public Class CrystalReportViewer
        Inherits UserControl

        Private ReadOnly rows As New DataGridView With {.ReadOnly = True, .AllowUserToAddRows = False, .Dock = DockStyle.Fill}
        Private ReadOnly view As New TextBox With {.Multiline = True, .ReadOnly = True, .WordWrap = False, .ScrollBars = ScrollBars.Both, .Height = 200, .Dock = DockStyle.Top, .TabStop = False}
        Private source As Object

        Public Sub New()
            ' The grid goes first so that it fills what the text box leaves.
            Controls.Add(rows)
            Controls.Add(view)
        End Sub

        Public Property ActiveViewIndex As Integer

        Public Property DisplayGroupTree As Boolean

        Public Property SelectionFormula As String

        Public Property ViewTimeSelectionFormula As String

        Public Property ReportSource As Object
            Get
                Return source
            End Get
            Set(ByVal value As Object)
                source = value
                Dim report As ReportClass = DirectCast(value, ReportClass)
                Dim lines As New List(Of String)
                lines.Add(report.FullResourceName)
                lines.Add("")
                For Each sec As Section In report.ReportDefinition.sectionList
                    For Each obj As KeyValuePair(Of String, TextObject) In sec.objects
                        lines.Add(obj.Key & " = " & obj.Value.Text)
                    Next
                Next
                view.Text = String.Join(Environment.NewLine, lines)
                rows.DataSource = report.data
            End Set
        End Property
    End Class

End Namespace
