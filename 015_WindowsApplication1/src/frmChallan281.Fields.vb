Partial Public Class frmChallan281
    Inherits System.Windows.Forms.Form

    ' Members that the form's code (frmChallan281.2.vb) and 016's designer use and that 015's files
    ' do not declare: the designer's component container and the row being edited.
    Private components As System.ComponentModel.IContainer
    Dim dr As DataRow
    Dim dt As DataTable
    Dim blnAddNew As Boolean
End Class
