Imports System.ComponentModel

''' <summary>
''' Typed wrapper over the embedded Cry_SubGL2.rpt. Each section property reads a fixed position in
''' that file.
''' </summary>
Public Class Cry_SubGL2
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            ' Must equal the embedded file name. Assigned values are discarded.
            Return "Cry_SubGL2.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            ' The report is located by namespace plus file name. Renaming the .rpt or the
            ' namespace requires updating this value.
            Return "PowerReports.Cry_SubGL2.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Gets a value indicating a Section object corresponding to the report section. 
    ''' </summary>
    <Browsable(false), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Sections are read by index, not by name. A section added, removed or reordered in
            ' the .rpt shifts what Section1 to Section5 return.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    ''' <summary>
    ''' Gets a value indicating a Section object corresponding to the report section. 
    ''' </summary>
    <Browsable(false), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    ''' <summary>
    ''' Gets a value indicating a Section object corresponding to the report section. 
    ''' </summary>
    <Browsable(false), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    ''' <summary>
    ''' Gets a value indicating a Section object corresponding to the report section. 
    ''' </summary>
    <Browsable(false), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    ''' <summary>
    ''' Gets a value indicating a Section object corresponding to the report section. 
    ''' </summary>
    <Browsable(false), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

End Class
