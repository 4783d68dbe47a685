' A search dialog that loads either the current company's templates or the full recipients list
' into a grid and passes the chosen row back through shared fields in basModulo. CostruisciRicerca
' fills the grid for a given table key. OK or a double-click stores the first column of the
' selected row in RisultatoRicerca and closes the form. Cancel blanks all four result fields,
' while Load clears only the first two.
Imports DevExpress.XtraBars.Ribbon

Public Class frmRicerca
    ''' <summary>
    ''' Holds the key most recently passed to CostruisciRicerca; in this class it is read only by
    ''' that method's Select Case.
    ''' </summary>
    Private TabellaRicerca As String

    Private Sub frmRicerca_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        basModulo.RisultatoRicerca = ""
        basModulo.RisultatoRicerca1 = ""
    End Sub

    ''' <summary>
    ''' Only the keys "Modelli" and "Destinatari" load anything; any other key fills nothing.
    ''' </summary>
    Public Sub CostruisciRicerca(cTabellaRicerca As String, Optional cParametro As String = "")
        Dim RsTabella As New ADODB.Recordset
        Dim DS As DataSet

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        ' Disabling the form stops clicks while the grid is being built; each branch turns it back
        ' on after its columns are set.
        Me.Enabled = False
        TabellaRicerca = cTabellaRicerca
        Select Case TabellaRicerca
            Case "Modelli"
                DS = New DataSet
                Cursor.Current = Cursors.WaitCursor
                ' Quotes are doubled so the company code stays inside the SQL literal. A
                ' forward-only, read-only recordset is enough for a one-time Fill.
                RsTabella.Open("SELECT * FROM [AB_MODELLO] WHERE CodiceAZ='" & Replace(basModulo.CodAnaAzienda, "'", "''") & "'", basModulo.Base, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)
                RiempiDaRecordset(DS, RsTabella, "AB_MODELLO")
                GridControlRicerca.DataSource = DS
                GridControlRicerca.DataMember = "AB_MODELLO"
                ' The ID column is hidden but stays in the bound row, so cmdOk can still return it
                ' if the query puts it in the first column.
                GridViewRicerca.Columns("ID").Visible = False
                GridViewRicerca.Columns("NUMERO").Caption = "Numero"
                GridViewRicerca.Columns("ANNO").Caption = "Anno"
                GridViewRicerca.Columns("DESTCF").Caption = "C.F. Dest."
                GridViewRicerca.Columns("DESTPIVA").Caption = "P.IVA Dest."
                GridViewRicerca.Columns("DESTCOGNOME").Caption = "Cognome Dest."
                GridViewRicerca.Columns("DESTNOME").Caption = "Nome Dest."
                GridViewRicerca.Columns("DESTDENOMINAZIONE").Caption = "Denominazione Dest."
                GridViewRicerca.Columns("DOGANA").Caption = "Dogana"
                ' Only the templates grid resizes its columns to fit their contents.
                GridViewRicerca.BestFitColumns()
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                Me.Enabled = True

            Case "Destinatari"
                DS = New DataSet
                ' Recipients are not filtered by company code and are sorted by DESTCF.
                RsTabella.Open("SELECT * FROM [ANA_DESTINATARI] ORDER BY DESTCF", basModulo.Base, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)
                RiempiDaRecordset(DS, RsTabella, "ANA_DESTINATARI")
                GridControlRicerca.DataSource = DS
                GridControlRicerca.DataMember = "ANA_DESTINATARI"
                GridViewRicerca.Columns("DESTCF").Caption = "C.F. Dest."
                GridViewRicerca.Columns("DESTPIVA").Caption = "P.IVA Dest."
                GridViewRicerca.Columns("DESTCOGNOME").Caption = "Cognome Dest."
                GridViewRicerca.Columns("DESTNOME").Caption = "Nome Dest."
                GridViewRicerca.Columns("DESTDENOMINAZIONE").Caption = "Denominazione Dest."
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                Me.Enabled = True
        End Select
    End Sub

    Private Sub cmdOk_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdOk.ItemClick
        basModulo.RisultatoRicerca = ""
        Dim DrRow As DataRowView
        Dim selectedIndizes() As Integer
        selectedIndizes = GridViewRicerca.GetSelectedRows
        ' With no selected row, RisultatoRicerca stays empty and the dialog stays open.
        If selectedIndizes.Length = 0 Then Exit Sub
        ' If several rows are selected, only the first one is used.
        DrRow = GridViewRicerca.GetRow(selectedIndizes(0))
        basModulo.RisultatoRicerca = CStr(DrRow(0))
        Me.Close()
    End Sub

    Private Sub cmdCancel_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdCancel.ItemClick
        ' All four result fields are blanked so the caller sees no leftover value from an earlier
        ' search.
        basModulo.RisultatoRicerca = ""
        basModulo.RisultatoRicerca1 = ""
        basModulo.RisultatoRicerca2 = ""
        basModulo.RisultatoRicerca3 = ""
        Me.Close()
    End Sub

    Private Sub GridControlRicerca_DoubleClick(sender As Object, e As EventArgs) Handles GridControlRicerca.DoubleClick
        ' Passing Nothing is fine because the OK handler uses neither of its arguments.
        cmdOk_ItemClick(Nothing, Nothing)
    End Sub

    Private Sub BarButtonItemStampa_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItemStampa.ItemClick
        ' The preview prints the grid as it is shown, including captions and hidden columns.
        GridControlRicerca.ShowRibbonPrintPreview()
    End Sub

    Private Sub GridControlRicerca_Click(sender As Object, e As EventArgs) Handles GridControlRicerca.Click

    End Sub
End Class
