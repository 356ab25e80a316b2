Partial Friend Class TemplateData

    ''' <summary>
    ''' The kind of report a Startup.xml asks for, compared with TemplateType when a merged report is
    ''' saved (DocumentForm.Show(TemplateData)). The numbers follow the template categories of the
    ''' Template Manager: 0 Contracts, 1 Envelopes, 2 Faxes, 3 Correspondence, 4 Invoices, 5 Other.
    ''' Type 1 is the one merge that is never saved (ConfirmChangesSaved skips its prompt too).
    ''' </summary>
    Friend Enum TemplateTypes
        ProjectContract = 0
        Letter = 1
        ContactContract = 2
        ProjectGeneral = 3
        ProjectInvoice = 4
        ContactGeneral = 5
    End Enum

End Class
