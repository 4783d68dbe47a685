Public Class frmImportaFile
    Inherits DevExpress.XtraEditors.XtraForm

End Class
