' Stand-in for the Crystal Reports engine classes (CrystalDecisions.CrystalReports.Engine) that the
' typed reports (repcLamp9Cols, repcLampA1, repcLampB1) and frmReportContainerCry call. It reads
' no .rpt layout: a section or text object comes into being the first time the program asks for
' it, by position or by name, and keeps the text set on it; CrystalReportViewer lists them with
' the rows of the data source.

Namespace CrystalReports.Engine

    Public Class ReportDocument
        Inherits System.ComponentModel.Component

        Friend data As DataTable

        Public ReadOnly Property ReportDefinition As New ReportDefinition

        Public Sub SetDataSource(ByVal dataTable As DataTable)
            data = dataTable
        End Sub
    End Class

    ''' <summary>
    ''' Base of a typed report; the typed report names its embedded layout by overriding these.
    ''' </summary>
    Public Class ReportClass
        Inherits ReportDocument

        Public Overridable Property ResourceName As String

        Public Overridable Property NewGenerator As Boolean

        Public Overridable Property FullResourceName As String
    End Class

    Public Class ReportDefinition
        Friend ReadOnly sectionList As New List(Of Section)

        Public ReadOnly Property Sections(ByVal index As Integer) As Section
            Get
                While sectionList.Count <= index
                    sectionList.Add(New Section)
                End While
                Return sectionList(index)
            End Get
        End Property
    End Class

    Public Class Section
        Friend ReadOnly objects As New Dictionary(Of String, TextObject)

        Public ReadOnly Property ReportObjects(ByVal name As String) As TextObject
            Get
                If Not objects.ContainsKey(name) Then
                    objects.Add(name, New TextObject)
                End If
                Return objects(name)
            End Get
        End Property
    End Class

    Public Class TextObject
        Public Property Text As String
    End Class

End Namespace
