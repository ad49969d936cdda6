''' <summary>
''' Holds one shared public string, RetieneIva, which starts out empty.
''' </summary>
Module KRN_RetencionIVA
    Public RetieneIva As String = ""
End Module
