' Stand-in for the report engine (not the real library): no designed layout (.rpt) is loaded; a report's text objects and parameters are the ones the code names, and ExportToText writes the report (title, text objects, parameters, the rows of its data source) to a plain text file.
Imports System.ComponentModel
Imports System.IO
Imports System.Text

Namespace CrystalDecisions.CrystalReports.Engine

    ''' <summary>
    ''' One report: its definition (text objects, sections), its parameters, its summary and the
    ''' data set it prints.
    ''' </summary>
    Public Class ReportDocument
        Inherits Component

        Private _dataSource As DataSet

        Public ReadOnly Property ReportDefinition As New ReportDefinition
        Public ReadOnly Property DataDefinition As New DataDefinition
        Public ReadOnly Property SummaryInfo As New SummaryInfo

        Public Sub SetDataSource(ByVal dataSet As DataSet)
            _dataSource = dataSet
        End Sub

        Public Sub SetParameterValue(ByVal name As String, ByVal val As Object)
            DataDefinition.ParameterFields(name).CurrentValue = val
        End Sub

        ''' <summary>
        ''' Writes the report as text to path (UTF-8, replaced if present): the title, every text
        ''' object as "name: text", every parameter as "name: value", then each table of the data
        ''' source with its column names and one line per row, values separated by " | ".
        ''' </summary>
        Public Sub ExportToText(ByVal path As String)
            Dim title As String = SummaryInfo.ReportTitle
            If String.IsNullOrEmpty(title) Then title = Me.GetType().Name

            Using w As New StreamWriter(path, False, New UTF8Encoding(False))
                w.WriteLine(title)
                w.WriteLine(New String("="c, title.Length))
                w.WriteLine()

                For Each obj As ReportObject In ReportDefinition.ReportObjects
                    If TypeOf obj Is TextObject Then
                        w.WriteLine(obj.Name & ": " & CType(obj, TextObject).Text)
                    End If
                Next
                w.WriteLine()

                If DataDefinition.ParameterFields.Count > 0 Then
                    For Each param As ParameterFieldDefinition In DataDefinition.ParameterFields
                        w.WriteLine(param.Name & ": " & FormatValue(param.CurrentValue))
                    Next
                    w.WriteLine()
                End If

                If _dataSource IsNot Nothing Then
                    For Each table As DataTable In _dataSource.Tables
                        w.WriteLine("[" & table.TableName & "]")
                        Dim names As New List(Of String)
                        For Each col As DataColumn In table.Columns
                            names.Add(col.ColumnName)
                        Next
                        w.WriteLine(String.Join(" | ", names))
                        For Each row As DataRow In table.Rows
                            Dim values As New List(Of String)
                            For Each item As Object In row.ItemArray
                                values.Add(FormatValue(item))
                            Next
                            w.WriteLine(String.Join(" | ", values))
                        Next
                        w.WriteLine()
                    Next
                End If
            End Using
        End Sub

        ''' <summary>
        ''' Text of one value: empty for a null, the byte count for an image, otherwise ToString.
        ''' </summary>
        Private Shared Function FormatValue(ByVal value As Object) As String
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return ""
            If TypeOf value Is Byte() Then Return "(" & CType(value, Byte()).Length & " bytes)"
            Return value.ToString()
        End Function
    End Class

    ''' <summary>
    ''' Base of the project's typed report classes. The resource names say which designed report
    ''' the class stands for; the stand-in reads no resource.
    ''' </summary>
    Public Class ReportClass
        Inherits ReportDocument

        Public Overridable Property ResourceName As String = ""
        Public Overridable Property NewGenerator As Boolean
        Public Overridable Property FullResourceName As String = ""
    End Class

    Public Class SummaryInfo
        Public Property ReportTitle As String = ""
    End Class

    Public Class ReportDefinition
        Public ReadOnly Property ReportObjects As New ReportObjects
        Public ReadOnly Property Sections As New Sections
    End Class

    Public Class DataDefinition
        Public ReadOnly Property ParameterFields As New ParameterFieldDefinitions
    End Class

    Public Class ReportObject
        Public Property Name As String = ""
    End Class

    Public Class TextObject
        Inherits ReportObject

        Public Property Text As String = ""
    End Class

    ''' <summary>
    ''' The report's objects by name. With no designed layout, the first use of a name adds a text
    ''' object of that name, so the report holds the text objects the code fills, in that order.
    ''' </summary>
    Public Class ReportObjects
        Implements IEnumerable

        Private ReadOnly _items As New List(Of ReportObject)

        Default Public ReadOnly Property Item(ByVal name As String) As ReportObject
            Get
                For Each obj As ReportObject In _items
                    If String.Equals(obj.Name, name, StringComparison.OrdinalIgnoreCase) Then Return obj
                Next
                Dim added As New TextObject
                added.Name = name
                _items.Add(added)
                Return added
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _items.GetEnumerator()
        End Function
    End Class

    ''' <summary>
    ''' One section of a designed layout (the stand-in has none).
    ''' </summary>
    Public Class Section
    End Class

    ''' <summary>
    ''' The report's sections by position. Without a designed layout a report has none.
    ''' </summary>
    Public Class Sections
        Private ReadOnly _items As New List(Of Section)

        Default Public ReadOnly Property Item(ByVal index As Integer) As Section
            Get
                Return _items(index)
            End Get
        End Property
    End Class

    Public Class ParameterFieldDefinition
        Implements CrystalDecisions.Shared.IParameterField

        Private _name As String = ""

        Public ReadOnly Property Name As String Implements CrystalDecisions.Shared.IParameterField.Name
            Get
                Return _name
            End Get
        End Property

        Public Property CurrentValue As Object

        Public Sub New(ByVal name As String)
            _name = name
        End Sub
    End Class

    ''' <summary>
    ''' The report's parameters, by position or by name. The first use of a name adds the
    ''' parameter, so positions follow the order in which the code sets them.
    ''' </summary>
    Public Class ParameterFieldDefinitions
        Implements IEnumerable

        Private ReadOnly _items As New List(Of ParameterFieldDefinition)

        Default Public ReadOnly Property Item(ByVal name As String) As ParameterFieldDefinition
            Get
                For Each param As ParameterFieldDefinition In _items
                    If String.Equals(param.Name, name, StringComparison.OrdinalIgnoreCase) Then Return param
                Next
                Dim added As New ParameterFieldDefinition(name)
                _items.Add(added)
                Return added
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ParameterFieldDefinition
            Get
                Return _items(index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _items.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _items.GetEnumerator()
        End Function
    End Class

End Namespace
