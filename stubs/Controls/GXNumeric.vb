' Stand-in for the GXNumeric control library (not the real library): a text box for whole numbers
' (a leading minus when Negative), shown with ViewFormat when it loses focus, 0 when left empty
' unless GAllowEmpty, and a Change event that is quiet during initialisation.
Imports System.ComponentModel

Namespace GXNumeric

    Public Class GNumeric
        Inherits TextBox
        Implements ISupportInitialize

        Public Class ChangeEventArgs
            Inherits EventArgs
        End Class

        Private mInitializing As Boolean

        Public Event Change(ByVal sender As Object, ByVal e As ChangeEventArgs)

        Public Property GAllowEmpty As Boolean
        Public Property Negative As Boolean
        Public Property ViewFormat As String = ""

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            mInitializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            mInitializing = False
        End Sub

        Public Property FontSize As Short
            Get
                Return CShort(Font.Size)
            End Get
            Set(ByVal value As Short)
                Font = New Font(Font.FontFamily, value, Font.Style)
            End Set
        End Property

        Public Property GEnabled As Boolean
            Get
                Return Enabled
            End Get
            Set(ByVal value As Boolean)
                Enabled = value
            End Set
        End Property

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            If Not Char.IsControl(e.KeyChar) AndAlso Not Char.IsDigit(e.KeyChar) AndAlso
               Not (Negative AndAlso e.KeyChar = "-"c AndAlso SelectionStart = 0 AndAlso Not Text.StartsWith("-")) Then
                e.Handled = True
            End If
            MyBase.OnKeyPress(e)
        End Sub

        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            Dim number As Long
            If Text = "" AndAlso Not GAllowEmpty Then
                Text = "0"
            ElseIf ViewFormat <> "" AndAlso Long.TryParse(Text, number) Then
                Text = number.ToString(ViewFormat)
            End If
            MyBase.OnLeave(e)
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            If Not mInitializing Then RaiseEvent Change(Me, New ChangeEventArgs)
        End Sub

    End Class

End Namespace
