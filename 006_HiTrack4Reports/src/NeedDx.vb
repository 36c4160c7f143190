''' <summary>
''' Typed wrapper for the NeedDx.rpt layout, like Amplification. The layout itself is not in the
''' project; the sections are those its callers read, by position.
''' </summary>
Partial Public Class NeedDx
  Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

  ''' <summary>
  ''' The setter ignores any value assigned, so the resource name stays "NeedDx.rpt".
  ''' </summary>
  Public Overrides Property ResourceName() As String
    Get
      Return "NeedDx.rpt"
    End Get
    Set(ByVal value As String)
      ' Do nothing
    End Set
  End Property

  ''' <summary>
  ''' Always True; like the other overrides here, an assignment is dropped.
  ''' </summary>
  Public Overrides Property NewGenerator() As Boolean
    Get
      Return True
    End Get
    Set(ByVal value As Boolean)
      ' Do nothing
    End Set
  End Property

  ''' <summary>
  ''' ResourceName with the "HiTrack_4_Reports." prefix, so renaming the layout file means changing
  ''' both strings together.
  ''' </summary>
  Public Overrides Property FullResourceName() As String
    Get
      Return "HiTrack_4_Reports.NeedDx.rpt"
    End Get
    Set(ByVal value As String)
      ' do nothing
    End Set
  End Property

  ''' <summary>
  ''' Hidden from designer serialization and the property grid, so it is only read from code at run
  ''' time.
  ''' </summary>
  <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
   System.ComponentModel.Browsable(False)> _
  Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      ' Section1 is the first section, index 0.
      Return Me.ReportDefinition.Sections(0)
    End Get
  End Property

  <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
   System.ComponentModel.Browsable(False)> _
  Public ReadOnly Property ContactInfoSection() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      ' Second section, index 1, coming right after Section1.
      Return Me.ReportDefinition.Sections(1)
    End Get
  End Property

  <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
   System.ComponentModel.Browsable(False)> _
  Public ReadOnly Property NotesSection() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      ' Third section, index 2; the notes come between the contact and explanation sections, and
      ' inserting a section anywhere before it in the layout shifts this and the next index.
      Return Me.ReportDefinition.Sections(2)
    End Get
  End Property

  <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
   System.ComponentModel.Browsable(False)> _
  Public ReadOnly Property ExplanationSection() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      ' Fourth section, index 3, the last one read here; SetExplanationText overrides such as
      ' EarlyInterventionReport's un-suppress the section they receive and set its
      ' "txtExplanation" text object.
      Return Me.ReportDefinition.Sections(3)
    End Get
  End Property
End Class
