''' <summary>
''' Binds the embedded report file Cry_TTServiceTax.rpt to a typed ReportClass and exposes its first
''' five sections by position. The Crystal engine finds the report data through the resource names
''' returned here. CachedCry_TTServiceTax creates instances of this class for the cache. The setters
''' ignore their values, so the names and the generator flag stay fixed whatever callers assign.
''' </summary>
Public Class Cry_TTServiceTax
    Inherits Global.CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Short file name of the embedded report. It must stay in step with the file name part of
    ''' FullResourceName.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "Cry_TTServiceTax.rpt"
        End Get
        Set(value As String)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(value As Boolean)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Manifest name of the embedded .rpt, made of the root namespace PowerReports and the file
    ''' name. If the file is renamed or the root namespace changes and this string is not updated,
    ''' the resource cannot be found and the report will not load.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "PowerReports.Cry_TTServiceTax.rpt"
        End Get
        Set(value As String)
            ' Do nothing
        End Set
    End Property


    ''' <summary>
    ''' Sections are looked up by position in ReportDefinition.Sections, so Section1 is index 0 and
    ''' Section5 is index 4. Reordering sections in the .rpt changes what each property returns, and
    ''' a report with fewer than five sections makes the higher properties fail. The two attributes
    ''' keep these properties out of the property grid and out of code the designer writes.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), _
      Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As Global.CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As Global.CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As Global.CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As Global.CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As Global.CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

End Class
