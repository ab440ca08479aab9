' Stand-in for the VB6 compatibility library (not the real library): VB6.Format with the VB6 styles
' the files use ("00", "!@@@@" text placeholders, "hh:nn" times).
Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Module Support

        Public Function Format(ByVal expression As Object, Optional ByVal style As String = "") As String
            If style.IndexOf("@"c) >= 0 Then
                ' "@" holds one character; "!" fills the placeholders from the left.
                Dim width As Integer = style.Length - style.Replace("@", "").Length
                Dim text As String = CStr(expression)
                Return If(style.StartsWith("!"), text.PadRight(width), text.PadLeft(width))
            End If
            If TypeOf expression Is Date OrElse (TypeOf expression Is String AndAlso Not IsNumeric(expression) AndAlso IsDate(expression)) Then
                ' VB6 "nn" is minutes and "hh" the 24-hour clock.
                Return Strings.Format(CDate(expression), style.Replace("nn", "mm").Replace("hh", "HH"))
            End If
            If TypeOf expression Is String AndAlso IsNumeric(expression) Then Return Strings.Format(CDbl(expression), style)
            Return Strings.Format(expression, style)
        End Function

    End Module

End Namespace
