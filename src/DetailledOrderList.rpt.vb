' Wraps the DetailledOrderList.rpt report as a typed class for the report engine. The engine loads
' the report layout through the fixed resource names returned by its properties. The other
' properties give named access to the report's sections and parameter fields by their fixed
' positions. A section is reached through ReportDefinition.Sections, and a parameter through
' DataDefinition.ParameterFields. Every position is hard-coded, so the property names stay correct
' only while the .rpt file keeps the same section and parameter order.
Option Strict Off
Option Explicit On

Imports System.ComponentModel

Public Class DetailledOrderList
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
 
  ''' <summary>
  ''' Short name of the report file. The setter ignores any value, so the name cannot be redirected
  ''' at runtime.
  ''' </summary>
  Public Overrides Property ResourceName() As String
    Get
      Return "DetailledOrderList.rpt"
    End Get
    Set(ByVal value As String)
      ' Do nothing
    End Set
  End Property

  ''' <summary>
  ''' Always True, and an assigned value is dropped.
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
  ''' Embedded resource name with the "GUIDta" namespace prefix. It must match the name the report
  ''' was embedded under, or the layout cannot be found.
  ''' </summary>
  Public Overrides Property FullResourceName() As String
		Get
      Return "GUIDta.DetailledOrderList.rpt"
		End Get
		Set(ByVal value As String)
			'Do nothing
		End Set
	End Property

  ''' <summary>
  ''' Browsable(False) and Hidden keep these accessors out of the property grid and out of
  ''' designer-generated code, so they are only reachable from code.
  ''' </summary>
  <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(0)
    End Get
  End Property

  <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property PageHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      ' Sits between Section1 at index 0 and Section2 at index 2. Adding a section to the report
      ' shifts every later index.
      Return Me.ReportDefinition.Sections(1)
    End Get
  End Property

  <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(2)
    End Get
  End Property

  <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property GroupHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      ' The five group headers occupy indexes 3 to 7 in name order, from GroupHeaderSection1 to
      ' GroupHeaderSection5.
      Return Me.ReportDefinition.Sections(3)
    End Get
  End Property

  <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property GroupHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(4)
    End Get
  End Property

  <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property GroupHeaderSection3() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(5)
    End Get
  End Property

  <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property GroupHeaderSection4() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(6)
    End Get
  End Property

  <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property GroupHeaderSection5() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(7)
    End Get
  End Property

  <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      ' Section3 sits at index 8, between the last group header at index 7 and the first group
      ' footer at index 9.
      Return Me.ReportDefinition.Sections(8)
    End Get
  End Property

  <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property GroupFooterSection5() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      ' The group footers run in reverse name order. GroupFooterSection5 is at index 9 and
      ' GroupFooterSection1 at index 13, mirroring the headers around Section3.
      Return Me.ReportDefinition.Sections(9)
    End Get
  End Property

  <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property GroupFooterSection4() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(10)
    End Get
  End Property

  <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property GroupFooterSection3() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(11)
    End Get
  End Property

  <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property GroupFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(12)
    End Get
  End Property

  <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(13)
    End Get
  End Property

  <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      ' Section4 and Section5 follow all the group footers at indexes 14 and 15. Removing any
      ' earlier section would make Sections(15) fail.
      Return Me.ReportDefinition.Sections(14)
    End Get
  End Property

  <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(15)
    End Get
  End Property

  ''' <summary>
  ''' Parameters are taken by position. PLblPartner is 0, PLblDate is 1 and PLblConfirmationNumber
  ''' is 2, and they must follow the report's parameter order.
  ''' </summary>
  <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_PLblPartner() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(0)
    End Get
  End Property

  <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_PLblDate() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(1)
    End Get
  End Property

  <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_PLblConfirmationNumber() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(2)
    End Get
  End Property

End Class
