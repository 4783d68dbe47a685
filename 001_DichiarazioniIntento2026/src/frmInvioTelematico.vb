Public Class frmInvioTelematico
    Inherits DevExpress.XtraEditors.XtraForm

End Class
