Partial Public Class CDCReportData
  Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

  Public Overrides Property ResourceName() As String
    Get
      Return "CDCReportData.rpt"
    End Get
    Set(ByVal value As String)
      ' Do nothing
    End Set
  End Property

  Public Overrides Property NewGenerator() As Boolean
    Get
      Return True
    End Get
    Set(ByVal value As Boolean)
      ' Do nothing
    End Set
  End Property

  Public Overrides Property FullResourceName() As String
    Get
      Return "HiTrack_4_Reports.CDCReportData.rpt"
    End Get
    Set(ByVal value As String)
      ' do nothing
    End Set
  End Property

  <System.ComponentModel.Browsable(False), _
   System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(0)
    End Get
  End Property

  <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
   System.ComponentModel.Browsable(False)> _
  Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(1)
    End Get
  End Property

  <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
   System.ComponentModel.Browsable(False)> _
  Public ReadOnly Property Section8() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(2)
    End Get
  End Property

  <System.ComponentModel.Browsable(False), _
   System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(3)
    End Get
  End Property

  <System.ComponentModel.Browsable(False), _
   System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section6() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(4)
    End Get
  End Property

  <System.ComponentModel.Browsable(False), _
   System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property DetailSection7() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(5)
    End Get
  End Property

  <System.ComponentModel.Browsable(False), _
   System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section10() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(6)
    End Get
  End Property

  <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
   System.ComponentModel.Browsable(False)> _
  Public ReadOnly Property DetailSection8() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(7)
    End Get
  End Property

  <System.ComponentModel.Browsable(False), _
   System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property DetailSection5() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(8)
    End Get
  End Property

  <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
   System.ComponentModel.Browsable(False)> _
  Public ReadOnly Property Section7() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(9)
    End Get
  End Property

  <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
   System.ComponentModel.Browsable(False)> _
  Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(10)
    End Get
  End Property

  <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
   System.ComponentModel.Browsable(False)> _
  Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(11)
    End Get
  End Property

  <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
   System.ComponentModel.Browsable(False)> _
  Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(12)
    End Get
  End Property

End Class
