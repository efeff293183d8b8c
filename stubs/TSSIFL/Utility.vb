' Stand-in for the string helper of the maker's TSSIFL library, which no registry serves: only
' the member that the program calls.
Namespace TSSIFL.Utility

    Public Module General
        ''' <summary>
        ''' True when value is one of values.
        ''' </summary>
        Public Function InStrings(value As String, ParamArray values As String()) As Boolean
            Return Array.IndexOf(values, value) >= 0
        End Function
    End Module

End Namespace
