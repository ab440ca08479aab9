' Stand-in for the GXText and ColorXText control libraries (not the real libraries): the forms import
' these namespaces and use nothing from them; each holds its plain text box control.

Namespace GXText

    Public Class GText
        Inherits TextBox
    End Class

End Namespace

Namespace ColorXText

    Public Class ColorText
        Inherits TextBox
    End Class

End Namespace
