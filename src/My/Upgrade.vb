#If _MyType <> "Empty" Then

Namespace My
    ''' <summary>
    ''' HideModuleName lets callers use this module's members without naming the module.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleName()> _
    Module Upgrade
    End Module
End Namespace

#End If
