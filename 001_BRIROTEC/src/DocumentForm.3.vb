Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Rebar
Imports TXTextControl

Partial Friend Class DocumentForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

End Class
