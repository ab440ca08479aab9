' Stand-in for the GXMask control library (not the real library): a text box with an input mask
' (# 9 digit, A a letter or digit, ? letter, & C any; other characters are literals put in as typed),
' upper-casing unless UpperLower, and a Change event that is quiet during initialisation.
Imports System.ComponentModel

Namespace GXMask

    Public Class GMask
        Inherits TextBox
        Implements ISupportInitialize

        Private Const MaskChars As String = "#9Aa?&C"
        Private mInitializing As Boolean
        Private mMask As String = ""
        Private mMaxLength As Short
        Private mUpperLower As Boolean

        Public Event Change(ByVal sender As Object, ByVal e As EventArgs)

        ' Kept for the callers; no prompt characters are shown, so Text never holds any.
        Public Property PromptInclude As Boolean

        Public Sub New()
            CharacterCasing = CharacterCasing.Upper
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            mInitializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            mInitializing = False
        End Sub

        Public Property Mask As String
            Get
                Return mMask
            End Get
            Set(ByVal value As String)
                mMask = If(value, "")
                ApplyMaxLength()
            End Set
        End Property

        Public Shadows Property MaxLength As Short
            Get
                Return mMaxLength
            End Get
            Set(ByVal value As Short)
                mMaxLength = value
                ApplyMaxLength()
            End Set
        End Property

        Private Sub ApplyMaxLength()
            MyBase.MaxLength = If(mMask <> "", mMask.Length, If(mMaxLength > 0, CInt(mMaxLength), Short.MaxValue))
        End Sub

        ' "" or Nothing: plain text; else the first character hides what is typed.
        Public Shadows Property PasswordChar As String
            Get
                Return If(MyBase.PasswordChar = ChrW(0), "", CStr(MyBase.PasswordChar))
            End Get
            Set(ByVal value As String)
                MyBase.PasswordChar = If(String.IsNullOrEmpty(value), ChrW(0), value(0))
            End Set
        End Property

        ' False: upper case only; True: mixed case kept.
        Public Property UpperLower As Boolean
            Get
                Return mUpperLower
            End Get
            Set(ByVal value As Boolean)
                mUpperLower = value
                CharacterCasing = If(value, CharacterCasing.Normal, CharacterCasing.Upper)
            End Set
        End Property

        ' 0 none, 1 single line.
        Public Shadows Property BorderStyle As Short
            Get
                Return If(MyBase.BorderStyle = Windows.Forms.BorderStyle.None, 0S, 1S)
            End Get
            Set(ByVal value As Short)
                MyBase.BorderStyle = If(value = 0, Windows.Forms.BorderStyle.None, Windows.Forms.BorderStyle.Fixed3D)
            End Set
        End Property

        Public Property FontBold As Boolean
            Get
                Return Font.Bold
            End Get
            Set(ByVal value As Boolean)
                Font = New Font(Font, If(value, Font.Style Or FontStyle.Bold, Font.Style And Not FontStyle.Bold))
            End Set
        End Property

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
            If mMask <> "" AndAlso Not Char.IsControl(e.KeyChar) Then
                Dim pos As Integer = SelectionStart
                ' A literal of the mask is put in by itself before the next typed character.
                If pos < mMask.Length AndAlso MaskChars.IndexOf(mMask(pos)) < 0 AndAlso e.KeyChar <> mMask(pos) AndAlso pos = TextLength Then
                    AppendText(mMask(pos))
                    pos += 1
                End If
                If pos >= mMask.Length OrElse Not Fits(mMask(pos), e.KeyChar) Then e.Handled = True
            End If
            MyBase.OnKeyPress(e)
        End Sub

        Private Shared Function Fits(ByVal maskChar As Char, ByVal c As Char) As Boolean
            Select Case maskChar
                Case "#"c : Return Char.IsDigit(c) OrElse c = " "c OrElse c = "+"c OrElse c = "-"c
                Case "9"c : Return Char.IsDigit(c)
                Case "A"c, "a"c : Return Char.IsLetterOrDigit(c)
                Case "?"c : Return Char.IsLetter(c)
                Case "&"c, "C"c : Return True
                Case Else : Return c = maskChar
            End Select
        End Function

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            If Not mInitializing Then RaiseEvent Change(Me, EventArgs.Empty)
        End Sub

    End Class

End Namespace
