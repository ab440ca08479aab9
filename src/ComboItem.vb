' Pairs a hidden code with a display label, so a list control can show the label while the code
' stays available for lookup.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports GPLApplication
Imports System
Imports System.Math
Imports System.Data.SqlClient
Imports GUI
Imports GData
Imports Skidata.Internationalization

Friend Class ComboItem
	Public Code As String
	Public Label As String
	Public Sub New(ByVal c As String, ByVal l As String)
        Code = c
        Label = l
    End Sub 'New

    ''' <summary>
    ''' List controls display an item through ToString, so the label is what appears.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Label
    End Function 'ToString
End Class 'ComboItem
