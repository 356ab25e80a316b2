Partial Public Class Update312
    Inherits System.ComponentModel.Component

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents da_tblDocuments As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents ucDataset As Update312Dataset

    Friend WithEvents cmdSelect_tblDocuments As System.Data.OleDb.OleDbCommand

    Friend WithEvents cmdInsert_tblDocuments As System.Data.OleDb.OleDbCommand

    Friend WithEvents cmdUpdate_tblDocuments As System.Data.OleDb.OleDbCommand

    Friend WithEvents cmdDelete_tblDocuments As System.Data.OleDb.OleDbCommand

    Friend WithEvents da_tblAssociatedDocuments As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents cmdSelect_tblAssociatedDocuments As System.Data.OleDb.OleDbCommand

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.da_tblDocuments = New System.Data.OleDb.OleDbDataAdapter
        Me.cmdDelete_tblDocuments = New System.Data.OleDb.OleDbCommand
        Me.cmdInsert_tblDocuments = New System.Data.OleDb.OleDbCommand
        Me.cmdSelect_tblDocuments = New System.Data.OleDb.OleDbCommand
        Me.cmdUpdate_tblDocuments = New System.Data.OleDb.OleDbCommand
        Me.ucDataset = New Update312Dataset
        Me.da_tblAssociatedDocuments = New System.Data.OleDb.OleDbDataAdapter
        Me.cmdSelect_tblAssociatedDocuments = New System.Data.OleDb.OleDbCommand
        CType(Me.ucDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'da_tblDocuments
        '
        Me.da_tblDocuments.DeleteCommand = Me.cmdDelete_tblDocuments
        Me.da_tblDocuments.InsertCommand = Me.cmdInsert_tblDocuments
        Me.da_tblDocuments.SelectCommand = Me.cmdSelect_tblDocuments
        Me.da_tblDocuments.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "tblDocuments", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Description", "Description"), New System.Data.Common.DataColumnMapping("DocID", "DocID"), New System.Data.Common.DataColumnMapping("DocTypeID", "DocTypeID"), New System.Data.Common.DataColumnMapping("File", "File"), New System.Data.Common.DataColumnMapping("IsBRIROTECDoc", "IsBRIROTECDoc"), New System.Data.Common.DataColumnMapping("Notes", "Notes"), New System.Data.Common.DataColumnMapping("ProjectID", "ProjectID"), New System.Data.Common.DataColumnMapping("InvoiceID", "InvoiceID")})})
        Me.da_tblDocuments.UpdateCommand = Me.cmdUpdate_tblDocuments
        '
        'cmdDelete_tblDocuments
        '
        Me.cmdDelete_tblDocuments.CommandText = "DELETE FROM tblDocuments WHERE (DocID = ?) AND (Description = ? OR ? IS NULL AND" & _
            " Description IS NULL) AND (DocTypeID = ?) AND (File = ?) AND (InvoiceID = ? OR ?" & _
            " IS NULL AND InvoiceID IS NULL) AND (IsBRIROTECDoc = ?) AND (ProjectID = ?)"
        Me.cmdDelete_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DocID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DocID", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Description", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Description", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Description1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Description", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DocTypeID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DocTypeID", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_File", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "File", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_InvoiceID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InvoiceID", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_InvoiceID1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InvoiceID", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_IsBRIROTECDoc", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsBRIROTECDoc", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ProjectID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProjectID", System.Data.DataRowVersion.Original, Nothing))
        '
        'cmdInsert_tblDocuments
        '
        Me.cmdInsert_tblDocuments.CommandText = "INSERT INTO tblDocuments(Description, DocTypeID, File, IsBRIROTECDoc, Notes, ProjectID," & _
            " InvoiceID) VALUES (?, ?, ?, ?, ?, ?, ?)"
        Me.cmdInsert_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("Description", System.Data.OleDb.OleDbType.VarWChar, 50, "Description"))
        Me.cmdInsert_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("DocTypeID", System.Data.OleDb.OleDbType.[Integer], 0, "DocTypeID"))
        Me.cmdInsert_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("File", System.Data.OleDb.OleDbType.VarWChar, 255, "File"))
        Me.cmdInsert_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("IsBRIROTECDoc", System.Data.OleDb.OleDbType.Boolean, 2, "IsBRIROTECDoc"))
        Me.cmdInsert_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("Notes", System.Data.OleDb.OleDbType.VarWChar, 0, "Notes"))
        Me.cmdInsert_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("ProjectID", System.Data.OleDb.OleDbType.[Integer], 0, "ProjectID"))
        Me.cmdInsert_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("InvoiceID", System.Data.OleDb.OleDbType.[Integer], 0, "InvoiceID"))
        '
        'cmdSelect_tblDocuments
        '
        Me.cmdSelect_tblDocuments.CommandText = "SELECT Description, DocID, DocTypeID, File, IsBRIROTECDoc, Notes, ProjectID, InvoiceID " & _
            "FROM tblDocuments"
        '
        'cmdUpdate_tblDocuments
        '
        Me.cmdUpdate_tblDocuments.CommandText = "UPDATE tblDocuments SET Description = ?, DocTypeID = ?, File = ?, IsBRIROTECDoc = ?, No" & _
            "tes = ?, ProjectID = ?, InvoiceID = ? WHERE (DocID = ?) AND (Description = ? OR " & _
            "? IS NULL AND Description IS NULL) AND (DocTypeID = ?) AND (File = ?) AND (Invoi" & _
            "ceID = ? OR ? IS NULL AND InvoiceID IS NULL) AND (IsBRIROTECDoc = ?) AND (ProjectID =" & _
            " ?)"
        Me.cmdUpdate_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("Description", System.Data.OleDb.OleDbType.VarWChar, 50, "Description"))
        Me.cmdUpdate_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("DocTypeID", System.Data.OleDb.OleDbType.[Integer], 0, "DocTypeID"))
        Me.cmdUpdate_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("File", System.Data.OleDb.OleDbType.VarWChar, 255, "File"))
        Me.cmdUpdate_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("IsBRIROTECDoc", System.Data.OleDb.OleDbType.Boolean, 2, "IsBRIROTECDoc"))
        Me.cmdUpdate_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("Notes", System.Data.OleDb.OleDbType.VarWChar, 0, "Notes"))
        Me.cmdUpdate_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("ProjectID", System.Data.OleDb.OleDbType.[Integer], 0, "ProjectID"))
        Me.cmdUpdate_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("InvoiceID", System.Data.OleDb.OleDbType.[Integer], 0, "InvoiceID"))
        Me.cmdUpdate_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DocID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DocID", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Description", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Description", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Description1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Description", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DocTypeID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DocTypeID", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_File", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "File", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_InvoiceID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InvoiceID", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_InvoiceID1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InvoiceID", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_IsBRIROTECDoc", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsBRIROTECDoc", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ProjectID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProjectID", System.Data.DataRowVersion.Original, Nothing))
        '
        'ucDataset
        '
        Me.ucDataset.DataSetName = "Update312Dataset"
        Me.ucDataset.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'da_tblAssociatedDocuments
        '
        Me.da_tblAssociatedDocuments.SelectCommand = Me.cmdSelect_tblAssociatedDocuments
        Me.da_tblAssociatedDocuments.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "tblAssociatedDocuments", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Document", "Document"), New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("Notes", "Notes"), New System.Data.Common.DataColumnMapping("ProjectID", "ProjectID"), New System.Data.Common.DataColumnMapping("TypeOfDocument", "TypeOfDocument")})})
        '
        'cmdSelect_tblAssociatedDocuments
        '
        Me.cmdSelect_tblAssociatedDocuments.CommandText = "SELECT Document, ID, Notes, ProjectID, TypeOfDocument FROM tblAssociatedDocuments " & _
            "ORDER BY ID"
        CType(Me.ucDataset, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
