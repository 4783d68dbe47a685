Imports DevExpress.XtraEditors
Imports System.Security.Cryptography
Imports DevExpress.LookAndFeel
Imports BaseGridLookUpEdit = DevExpress.XtraEditors.Repository.BaseGridLookUpEdit

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmModello
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    ''' <summary>
    ''' Typed as the IContainer interface, so it can hold any container of components, and it stays
    ''' Nothing until something assigns it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Declaring the controls WithEvents lets Handles clauses in any part of this partial class
    ''' bind to their events, and assigning a different object to one of these fields moves those
    ''' handlers onto the new object.
    ''' </summary>
    Private WithEvents tabModello As DevExpress.XtraBars.Navigation.TabPane
    Private WithEvents UiTabPageDati As DevExpress.XtraBars.Navigation.TabNavigationPage
    Private WithEvents UiTabPageDichiarazione As DevExpress.XtraBars.Navigation.TabNavigationPage
    Private WithEvents UiTabPageQuadroA As DevExpress.XtraBars.Navigation.TabNavigationPage
    Private WithEvents grpTipoModello As DevExpress.XtraEditors.GroupControl
    Private WithEvents txtNUMERO As DevExpress.XtraEditors.TextEdit
    Private WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Private WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Private WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Private WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Private WithEvents txtDATAFIRMA As DevExpress.XtraEditors.TextEdit
    Private WithEvents txtFIRMAST As DevExpress.XtraEditors.TextEdit
    Private WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Private WithEvents chkFIRMA As DevExpress.XtraEditors.CheckEdit
    Private WithEvents txtFIRMASTINT As DevExpress.XtraEditors.TextEdit
    Private WithEvents txtDATAIMPEGNO As DevExpress.XtraEditors.TextEdit
    Private WithEvents GroupControl8 As DevExpress.XtraEditors.GroupControl
    Private WithEvents GroupControl10 As DevExpress.XtraEditors.GroupControl
    Private WithEvents chkDOGANA As DevExpress.XtraEditors.CheckEdit
    Private WithEvents GroupControl7 As DevExpress.XtraEditors.GroupControl
    Private WithEvents txtPROTOCOLLO2 As DevExpress.XtraEditors.TextEdit
    Private WithEvents txtPROTOCOLLO1 As DevExpress.XtraEditors.TextEdit
    Private WithEvents chkINTEGRATIVA As DevExpress.XtraEditors.CheckEdit
    Private WithEvents grpDichiarazione As DevExpress.XtraEditors.GroupControl
    Private WithEvents GroupControl6 As DevExpress.XtraEditors.GroupControl
    Private WithEvents txtIMPFINOACONCORRENZA As DevExpress.XtraEditors.TextEdit
    Private WithEvents txtIMPOPERAZIONE As DevExpress.XtraEditors.TextEdit
    Private WithEvents txtDESCRIZIONEMERCE As DevExpress.XtraEditors.TextEdit
    Private WithEvents txtDESTPIVA As DevExpress.XtraEditors.TextEdit
    Private WithEvents txtDESTDENOMINAZIONE As DevExpress.XtraEditors.TextEdit
    Private WithEvents txtDESTNOME As DevExpress.XtraEditors.TextEdit
    Private WithEvents txtDESTCOGNOME As DevExpress.XtraEditors.TextEdit
    Private WithEvents cmdHelp As DevExpress.XtraEditors.SimpleButton
    Private WithEvents txtDESTCF As DevExpress.XtraEditors.TextEdit
    Private WithEvents grpQA2 As DevExpress.XtraEditors.GroupControl
    Private WithEvents chkOPSTRAORDINARIE As DevExpress.XtraEditors.CheckEdit
    Private WithEvents chkOPASSIMILATE As DevExpress.XtraEditors.CheckEdit
    Private WithEvents chkCESSIONISANMARINO As DevExpress.XtraEditors.CheckEdit
    Private WithEvents chkCESSIONIINTRA As DevExpress.XtraEditors.CheckEdit
    Private WithEvents chkESPORTAZIONI As DevExpress.XtraEditors.CheckEdit
    Private WithEvents chkDICIVAPRESENTATA As DevExpress.XtraEditors.CheckEdit
    Private WithEvents grpQA1 As DevExpress.XtraEditors.GroupControl

    ''' <summary>
    ''' These three flags start as False, the Boolean default, until code in this class assigns
    ''' them, and being Private they can be read or set only from within frmModello.
    ''' </summary>
    Private ControllaUscita As Boolean
    Private Anomalia As Boolean
    Private InviaFile As Boolean

End Class
