''' <summary>
''' Values that the whole program shares: the folder it runs from (without a trailing backslash),
''' the trial days used, and the verified licence type (empty while none is verified).
''' </summary>
Module Declarer
    Public startPath As String
    Public usedDays As Long
    Public licenseType As String = String.Empty
End Module
