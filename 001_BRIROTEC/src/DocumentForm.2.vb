Imports BRIROTEC.SharedBRIROTEC
Imports Microsoft.Win32
Imports TXTextControl

Partial Class DocumentForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

End Class
