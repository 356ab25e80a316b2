Partial Friend Class Database

    ''' <summary>
    ''' What an attached document belongs to, stored as tblDocuments.DocTypeID. The values are the
    ''' rows of tblDocTypes: 1 "BRIROTEC Word Documents", 2 "BRIROTEC Word Invoices". A document
    ''' attached by hand is a BRIROTEC Word document as well.
    ''' </summary>
    Public Enum AssociatedDocumentOwner
        Project = 1
        Invoice = 2
        Other = 1
    End Enum

End Class
