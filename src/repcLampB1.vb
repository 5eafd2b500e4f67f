''' <summary>
''' Typed wrapper over the embedded repcLampB1.rpt, the eight-column B1 listing. The property
''' setter below discards its value, so the name stays fixed at run time.
''' </summary>
Public Class repcLampB1
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property FullResourceName() As String
        Get
            Return "eSPT._1111.repcLampB1.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property
End Class
