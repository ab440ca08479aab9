' Stand-in for the report engine's shared types (not the real library): only the types the reports name.
Namespace CrystalDecisions.Shared

    ''' <summary>
    ''' A report parameter, as the typed report classes hand it out.
    ''' </summary>
    Public Interface IParameterField
        ReadOnly Property Name As String
    End Interface

    ''' <summary>
    ''' Export settings. Only named as the anchor type of a toolbox bitmap attribute.
    ''' </summary>
    Public Class ExportOptions
    End Class

    ''' <summary>
    ''' The request a cached report is created for. Only named as a parameter type.
    ''' </summary>
    Public Class RequestContext
    End Class

End Namespace
