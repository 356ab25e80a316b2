Module DataFunctions

    ''' <summary>
    ''' Template categories in the order of the category combos (values 0-5): Contract, Envelope,
    ''' Fax, Correspondence (Letter), Invoice, Other (Generic).
    ''' </summary>
    Friend Enum DocumentType
        Contract = 0
        Envelope = 1
        Fax = 2
        Letter = 3
        Invoice = 4
        Generic = 5
    End Enum

End Module
