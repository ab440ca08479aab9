Option Strict Off
Option Explicit On

''' <summary>
''' Typed wrapper of the report of one order: its header (OrderViewDataSet.OrderView) and its detail lines (OrderDetail).
''' FrmOrderFollowUp fills its data set, title, text objects and shows it through GReportViewer.
''' </summary>
Public Class OrderViewReport
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

  ''' <summary>
  ''' Fixed value. Anything assigned is ignored.
  ''' </summary>
  Public Overrides Property ResourceName() As String
    Get
      Return "OrderViewReport.rpt"
    End Get
    Set(ByVal value As String)
      ' Do nothing
    End Set
  End Property

  ''' <summary>
  ''' Fixed value. Anything assigned is ignored.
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
  ''' Namespace-qualified name of the report. Fixed value; anything assigned is ignored.
  ''' </summary>
  Public Overrides Property FullResourceName() As String
    Get
      Return "GUIDta.OrderViewReport.rpt"
    End Get
    Set(ByVal value As String)
      'Do nothing
    End Set
  End Property

End Class
