Public Class frmAnagrafiche
    Inherits DevExpress.XtraEditors.XtraForm

End Class
