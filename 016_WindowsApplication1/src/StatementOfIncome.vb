''' <summary>
''' Wraps a Crystal Reports report so callers can load it through the ReportClass base and reach its
''' sections by name instead of by position. The three overridden properties at the top give the
''' base the report's identity: a short file name, a fully qualified resource name and a fixed flag.
''' Every one of their setters discards the value it is given, so that identity cannot be changed on
''' an instance. Each section property reads ReportDefinition.Sections at a fixed zero-based index
''' from 0 to 25. This ties the class to the order in which sections are stored in the report file.
''' </summary>
Public Class StatementOfIncome
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Short report file name. The getter always returns the same literal, so code that assigns
    ''' another name still reads this one back.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "StatementOfIncome.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Always reports True to the base class. Assigning False is dropped by the empty setter, so
    ''' the flag cannot differ between instances.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Qualified name made of the project namespace, a dot and the same file name that ResourceName
    ''' returns. If either the namespace or the .rpt file name changes, this literal must change
    ''' with it, or the name will no longer match the embedded report.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "WindowsApplication1.StatementOfIncome.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property
    ''' <summary>
    ''' Browsable(False) hides the property from property grids.
    ''' DesignerSerializationVisibility.Hidden keeps form designers from writing it into their code.
    ''' The same pair sits on every section property below, because each section is looked up live
    ''' from the definition rather than stored.
    ''' </summary>
    <Global.System.ComponentModel.BrowsableAttribute(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 0 is the first section in the report layout. Every property here hard-codes
            ' its position, so inserting, deleting or reordering sections in the report file
            ' shifts all later positions. These names would then return the wrong section.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property
    <Global.System.ComponentModel.BrowsableAttribute(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 1 is the second section. A name like Section2 says nothing about content, so
            ' this index is the only link to the layout.
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property
    <Global.System.ComponentModel.BrowsableAttribute(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property AssesseeDetails() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Named sections begin at index 2. Code that hides or formats AssesseeDetails acts on
            ' whatever section is third in the file.
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property
    <Global.System.ComponentModel.BrowsableAttribute(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property STIncome() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 3 is the fourth section. Its position is fixed here, not looked up by the
            ' section's name in the report.
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property
    <Global.System.ComponentModel.BrowsableAttribute(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property AdvanceTaxDetails() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 4 follows directly after STIncome. Every index from 0 to 25 is used exactly
            ' once, so no section is exposed by two properties.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
    <Global.System.ComponentModel.BrowsableAttribute(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property SATaxDetails() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 5 is the sixth section.
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property
    <Global.System.ComponentModel.BrowsableAttribute(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property TDSInformation() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Worked example: TDSInformation reads index 6, the seventh section. If one earlier
            ' section were removed from the report, index 6 would return the section that
            ' TCSDetails exposes today.
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property
    <Global.System.ComponentModel.BrowsableAttribute(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property TCSDetails() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 7 is the eighth section.
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property
    <Global.System.ComponentModel.BrowsableAttribute(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property InterestDetails() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 8 is the ninth section.
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property
    <Global.System.ComponentModel.BrowsableAttribute(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property FirmPartnerDetails() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 9 is the tenth section. Each property returns the Section object held by the
            ' definition rather than a copy, so any change a caller makes through it applies to
            ' this report instance.
            Return Me.ReportDefinition.Sections(9)
        End Get
    End Property
    <Global.System.ComponentModel.BrowsableAttribute(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property CYLADetails() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 10 is the eleventh section.
            Return Me.ReportDefinition.Sections(10)
        End Get
    End Property
    <Global.System.ComponentModel.BrowsableAttribute(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property UnabsorbedDep() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 11 is the twelfth section.
            Return Me.ReportDefinition.Sections(11)
        End Get
    End Property
    <Global.System.ComponentModel.BrowsableAttribute(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property BFLADetails() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 12 is the thirteenth section.
            Return Me.ReportDefinition.Sections(12)
        End Get
    End Property
    <Global.System.ComponentModel.BrowsableAttribute(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property SalaryArrears() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' SalaryArrears and SalaryCompensation read the adjacent indices 13 and 14. Swapping
            ' those sections in the report requires swapping these two numbers as well.
            Return Me.ReportDefinition.Sections(13)
        End Get
    End Property
    <Global.System.ComponentModel.BrowsableAttribute(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property SalaryCompensation() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 14 is the fifteenth section.
            Return Me.ReportDefinition.Sections(14)
        End Get
    End Property
    <Global.System.ComponentModel.BrowsableAttribute(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property IncomeFromFirm() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 15 is the sixteenth section.
            Return Me.ReportDefinition.Sections(15)
        End Get
    End Property
    <Global.System.ComponentModel.BrowsableAttribute(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property HPTenant() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' HPTenant reads index 16 and HPCoOwner reads index 17. Their order here must match
            ' their order in the layout.
            Return Me.ReportDefinition.Sections(16)
        End Get
    End Property
    <Global.System.ComponentModel.BrowsableAttribute(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property HPCoOwner() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 17 is the eighteenth section.
            Return Me.ReportDefinition.Sections(17)
        End Get
    End Property
    <Global.System.ComponentModel.BrowsableAttribute(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property FinancialBusiness() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 18 is the nineteenth section.
            Return Me.ReportDefinition.Sections(18)
        End Get
    End Property
    <Global.System.ComponentModel.BrowsableAttribute(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property MATC() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 19 is the twentieth section.
            Return Me.ReportDefinition.Sections(19)
        End Get
    End Property
    <Global.System.ComponentModel.BrowsableAttribute(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property SecDepreciation() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 20 is the twenty-first section.
            Return Me.ReportDefinition.Sections(20)
        End Get
    End Property
    <Global.System.ComponentModel.BrowsableAttribute(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReturnFile() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 21 is the twenty-second section.
            Return Me.ReportDefinition.Sections(21)
        End Get
    End Property
    <Global.System.ComponentModel.BrowsableAttribute(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Sign() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 22 is the twenty-third section.
            Return Me.ReportDefinition.Sections(22)
        End Get
    End Property
    <Global.System.ComponentModel.BrowsableAttribute(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property StOfIncNoteDetails() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 23 is the last of the descriptively named sections.
            Return Me.ReportDefinition.Sections(23)
        End Get
    End Property
    <Global.System.ComponentModel.BrowsableAttribute(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Despite its name, Section4 reads index 24. The number in a property's name does not
            ' give its position.
            Return Me.ReportDefinition.Sections(24)
        End Get
    End Property
    <Global.System.ComponentModel.BrowsableAttribute(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 25 is the highest position read, so the report must contain at least 26
            ' sections for every property here to resolve.
            Return Me.ReportDefinition.Sections(25)
        End Get
    End Property
End Class
