' Crystal Reports stand-in (no Crystal Reports runtime here): the shared types that the
' program's report classes name.
Namespace CrystalDecisions.Shared

    ''' <summary>Named only as a toolbox bitmap anchor by the cached report classes.</summary>
    Public Class ExportOptions
    End Class

    Public Interface IParameterField
        ReadOnly Property Name() As String
        Property CurrentValue() As Object
    End Interface

    Public Class RequestContext
    End Class

End Namespace
