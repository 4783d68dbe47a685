' Stand-in for DevExpress.XtraGrid (commercial, not available here): the grid control as a
' DataGridView, its view as the columns, selection and options applied to it, and the print
' preview through Windows Forms printing.

Imports System.ComponentModel
Imports System.Drawing.Printing
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Namespace XtraGrid

    Public Class GridControl
        Inherits DataGridView

        Private Vista As BaseView

        Public ReadOnly Property ViewCollection As New List(Of BaseView)
        Public Property MenuManager As Object

        Public Sub New()
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            RowHeadersVisible = False
            SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End Sub

        Public Property MainView As BaseView
            Get
                Return Vista
            End Get
            Set(ByVal value As BaseView)
                Vista = value
                If value IsNot Nothing Then value.GridControl = Me
            End Set
        End Property

        ''' <summary>A double-click handler may close the form: the grid's own work after it is then left out.</summary>
        Protected Overrides Sub OnDoubleClick(ByVal e As EventArgs)
            Try
                MyBase.OnDoubleClick(e)
            Catch ex As ObjectDisposedException When IsDisposed
            End Try
        End Sub

        Protected Overrides Sub OnDataBindingComplete(ByVal e As DataGridViewBindingCompleteEventArgs)
            If Vista IsNot Nothing Then Vista.Applica()
            MyBase.OnDataBindingComplete(e)
        End Sub

        ''' <summary>Shows the print preview of the visible columns and rows.</summary>
        Public Sub ShowRibbonPrintPreview()
            ' A plain Windows Forms preview stands in for DevExpress's ribbon preview window: it
            ' prints the visible columns in display order, without the selector, as plain text,
            ' with the header row repeated on every page and no cell appearance, grouping or
            ' summaries.
            Dim Colonne = Columns.Cast(Of DataGridViewColumn)().
                Where(Function(c) c.Visible AndAlso c.Name <> GridView.Selettore).
                OrderBy(Function(c) c.DisplayIndex).ToList()
            Dim Riga As Integer = 0
            Using Documento As New PrintDocument, Anteprima As New PrintPreviewDialog
                AddHandler Documento.BeginPrint, Sub() Riga = 0
                AddHandler Documento.PrintPage,
                    Sub(s As Object, e As PrintPageEventArgs)
                        Dim Area = e.MarginBounds
                        ' Columns share the printable width equally whatever their widths on
                        ' screen: four columns on a margin area 650 wide get 162.5 each; Math.Max
                        ' keeps the division defined when no column is visible.
                        Dim Larghezza = CSng(Area.Width) / Math.Max(1, Colonne.Count)
                        Dim Altezza = Font.GetHeight(e.Graphics) + 4
                        Dim y = CSng(Area.Top)
                        Using Grassetto As New Font(Font, FontStyle.Bold)
                            For i = 0 To Colonne.Count - 1
                                e.Graphics.DrawString(Colonne(i).HeaderText, Grassetto, Brushes.Black, New RectangleF(Area.Left + i * Larghezza, y, Larghezza, Altezza))
                            Next
                        End Using
                        y += Altezza
                        While Riga < Rows.Count AndAlso y + Altezza <= Area.Bottom
                            For i = 0 To Colonne.Count - 1
                                Dim Testo = CStr(If(Rows(Riga).Cells(Colonne(i).Index).FormattedValue, ""))
                                e.Graphics.DrawString(Testo, Font, Brushes.Black, New RectangleF(Area.Left + i * Larghezza, y, Larghezza, Altezza))
                            Next
                            y += Altezza
                            Riga += 1
                        End While
                        e.HasMorePages = Riga < Rows.Count
                    End Sub
                Anteprima.Document = Documento
                Anteprima.ShowDialog(FindForm())
            End Using
        End Sub
    End Class

End Namespace

Namespace XtraGrid.Views.Base

    Public Class BaseView
        Inherits Component
        Implements ISupportInitialize

        Public Property Name As String = ""
        Public Property GridControl As GridControl

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Applica()
        End Sub

        ''' <summary>Applies the view's options and columns to the grid control.</summary>
        Friend Overridable Sub Applica()
        End Sub
    End Class

End Namespace

Namespace XtraGrid.Views.Grid

    Public Enum GridMultiSelectMode
        RowSelect
        CellSelect
        CheckBoxRowSelect
    End Enum

    Public Enum GridBestFitMode
        [Default]
        Fast
        Full
    End Enum

    Public Class OptionsBehavior
        Public Property Editable As Boolean = True
    End Class

    Public Class OptionsView
        ''' <summary>
        ''' Nothing reads ShowGroupPanel here, so no group panel is ever shown, unlike DevExpress's
        ''' GridView, which shows one by default.
        ''' </summary>
        Public Property ShowGroupPanel As Boolean = True
        Public Property ColumnHeaderAutoHeight As DefaultBoolean
        Public Property BestFitMode As GridBestFitMode
    End Class

    Public Class OptionsSelection
        Public Property MultiSelect As Boolean
        Public Property MultiSelectMode As GridMultiSelectMode
        Public Property CheckBoxSelectorColumnWidth As Integer = 30
    End Class

    ''' <summary>
    ''' These options are only stored: no find panel is ever shown, unlike DevExpress's GridView,
    ''' where AlwaysVisible shows one above the rows.
    ''' </summary>
    Public Class OptionsFind
        Public Property AlwaysVisible As Boolean
        Public Property ShowFindButton As Boolean = True
        Public Property FindMode As FindMode
        Public Property FindNullPrompt As String = ""
    End Class

    Public Class OptionsScrollAnnotations
        Public Property ShowSelectedRows As DefaultBoolean
    End Class

    ''' <summary>
    ''' The rows of the grid control, with a row handle being the row's index as shown. In
    ''' CheckBoxRowSelect mode the selected rows are those ticked in the selector column.
    ''' </summary>
    Public Class GridView
        Inherits BaseView

        Friend Const Selettore As String = "SelettoreRiga"

        Public ReadOnly Property Columns As GridColumnCollection
        Public ReadOnly Property SortInfo As New GridColumnSortInfoCollection
        Public ReadOnly Property OptionsBehavior As New OptionsBehavior
        Public ReadOnly Property OptionsView As New OptionsView
        Public ReadOnly Property OptionsSelection As New OptionsSelection
        Public ReadOnly Property OptionsFind As New OptionsFind
        Public ReadOnly Property OptionsScrollAnnotations As New OptionsScrollAnnotations
        Public Property ColumnPanelRowHeight As Integer

        Public Sub New()
            Columns = New GridColumnCollection(Me)
        End Sub

        Private ReadOnly Property CaselleDiSelezione As Boolean
            Get
                Return OptionsSelection.MultiSelect AndAlso OptionsSelection.MultiSelectMode = GridMultiSelectMode.CheckBoxRowSelect
            End Get
        End Property

        Friend Overrides Sub Applica()
            Dim Griglia = GridControl
            If Griglia Is Nothing Then Exit Sub
            Griglia.MultiSelect = OptionsSelection.MultiSelect AndAlso Not CaselleDiSelezione
            If CaselleDiSelezione AndAlso Not Griglia.Columns.Contains(Selettore) Then
                Griglia.Columns.Insert(0, New DataGridViewCheckBoxColumn With {.Name = Selettore, .HeaderText = "", .Width = OptionsSelection.CheckBoxSelectorColumnWidth})
            End If
            Griglia.ReadOnly = Not OptionsBehavior.Editable AndAlso Not CaselleDiSelezione
            Dim Ordine As Integer = If(CaselleDiSelezione, 1, 0)
            For Each Colonna In Columns.Where(Function(c) c.Visible).OrderBy(Function(c) c.VisibleIndex)
                Colonna.Posizione = Ordine
                Ordine += 1
            Next
            For Each Colonna As DataGridViewColumn In Griglia.Columns
                If Colonna.Name = Selettore Then
                    Colonna.DisplayIndex = 0
                    Continue For
                End If
                Colonna.ReadOnly = Not OptionsBehavior.Editable
                Dim Definita = Columns.Trova(Colonna.DataPropertyName)
                If Definita IsNot Nothing Then
                    Definita.ApplicaA(Colonna)
                ElseIf Columns.Progettate Then
                    Colonna.Visible = False
                End If
            Next
            ' Each sort entry sorts the whole grid again by one column, so only the last entry
            ' counts, and only when a data source is bound; DevExpress sorts by all the entries
            ' together.
            For Each Ordinamento In SortInfo
                Dim Ordinata = ColonnaGriglia(Ordinamento.Column.FieldName)
                If Ordinata IsNot Nothing AndAlso Griglia.DataSource IsNot Nothing Then
                    Griglia.Sort(Ordinata, If(Ordinamento.SortOrder = Data.ColumnSortOrder.Descending, ListSortDirection.Descending, ListSortDirection.Ascending))
                End If
            Next
        End Sub

        ''' <summary>The grid's column bound to the field, if the grid has it.</summary>
        Friend Function ColonnaGriglia(ByVal Campo As String) As DataGridViewColumn
            If GridControl Is Nothing Then Return Nothing
            Return GridControl.Columns.Cast(Of DataGridViewColumn)().
                FirstOrDefault(Function(c) String.Equals(c.DataPropertyName, Campo, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Function GetSelectedRows() As Integer()
            If GridControl Is Nothing Then Return New Integer() {}
            If CaselleDiSelezione Then
                GridControl.EndEdit()
                Return GridControl.Rows.Cast(Of DataGridViewRow)().
                    Where(Function(r) Object.Equals(r.Cells(Selettore).Value, True)).Select(Function(r) r.Index).ToArray()
            End If
            Dim Selezionate = GridControl.SelectedRows.Cast(Of DataGridViewRow)().Select(Function(r) r.Index).OrderBy(Function(i) i).ToArray()
            ' The focused row, the first one until another is chosen, counts as selected.
            If Selezionate.Length = 0 AndAlso GridControl.Rows.Count > 0 Then
                Return {If(GridControl.CurrentRow Is Nothing, 0, GridControl.CurrentRow.Index)}
            End If
            Return Selezionate
        End Function

        Public ReadOnly Property SelectedRowsCount As Integer
            Get
                Return GetSelectedRows().Length
            End Get
        End Property

        Public Function GetRow(ByVal RowHandle As Integer) As Object
            ' A handle outside the rows throws here, whereas DevExpress's GetRow returns Nothing
            ' for an invalid handle.
            Return GridControl.Rows(RowHandle).DataBoundItem
        End Function

        Public Sub SelectAll()
            If CaselleDiSelezione Then
                For Each Riga As DataGridViewRow In GridControl.Rows
                    Riga.Cells(Selettore).Value = True
                Next
            Else
                GridControl.SelectAll()
            End If
        End Sub

        ''' <summary>Ends the edit of the current cell.</summary>
        Public Sub CloseEditor()
            GridControl.EndEdit()
        End Sub

        ''' <summary>Writes the current row's edits to its data row.</summary>
        Public Sub UpdateCurrentRow()
            If GridControl.DataSource IsNot Nothing Then GridControl.BindingContext(GridControl.DataSource, GridControl.DataMember).EndCurrentEdit()
        End Sub

        ''' <summary>
        ''' Every column is sized to all its cells whatever BestFitMode says; that option is never
        ''' read here.
        ''' </summary>
        Public Sub BestFitColumns()
            GridControl.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
        End Sub
    End Class

End Namespace

Namespace XtraGrid.Columns

    ''' <summary>
    ''' A column of the view, for the grid's column bound to FieldName; its settings reach that column
    ''' now, or when the grid makes it.
    ''' </summary>
    Public Class GridColumn
        Inherits Component

        Friend Vista As GridView
        Friend Posizione As Integer = -1
        Private Titolo As String = ""
        Private Visibile As Boolean

        Public Property Name As String = ""
        Public Property FieldName As String = ""
        Public Property VisibleIndex As Integer = -1
        Public Property Width As Integer
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property AppearanceCell As New AppearanceObject
        Public ReadOnly Property AppearanceHeader As New AppearanceObject

        Public Property Caption As String
            Get
                Return Titolo
            End Get
            Set(ByVal value As String)
                Titolo = value
                Aggiorna()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return Visibile
            End Get
            Set(ByVal value As Boolean)
                Visibile = value
                Aggiorna()
            End Set
        End Property

        Private Sub Aggiorna()
            If Vista Is Nothing Then Exit Sub
            Dim Colonna = Vista.ColonnaGriglia(FieldName)
            If Colonna IsNot Nothing Then ApplicaA(Colonna)
        End Sub

        Friend Sub ApplicaA(ByVal Colonna As DataGridViewColumn)
            If Titolo <> "" Then Colonna.HeaderText = Titolo
            Colonna.Visible = Visibile
            If Width > 0 Then Colonna.Width = Width
            If Posizione >= 0 AndAlso Posizione < Colonna.DataGridView.Columns.Count Then Colonna.DisplayIndex = Posizione
            If DisplayFormat.FormatString <> "" Then Colonna.DefaultCellStyle.Format = DisplayFormat.FormatString
            ' Only the horizontal alignment of the cell appearance is applied; AppearanceHeader
            ' and the other cell appearance settings are never read here, unlike DevExpress.
            Select Case AppearanceCell.Allineamento(HorizontalAlignment.Left)
                Case HorizontalAlignment.Center : Colonna.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                Case HorizontalAlignment.Right : Colonna.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End Select
        End Sub
    End Class

    ''' <summary>
    ''' The view's columns. Those the designer adds are the only ones shown; a field asked for by name
    ''' that the designer did not add gets a visible column.
    ''' </summary>
    Public Class GridColumnCollection
        Inherits List(Of GridColumn)

        Private ReadOnly Vista As GridView
        Friend Progettate As Boolean

        Friend Sub New(ByVal Proprietaria As GridView)
            Vista = Proprietaria
        End Sub

        Public Shadows Sub AddRange(ByVal Colonne As GridColumn())
            Progettate = True
            For Each Colonna In Colonne
                Colonna.Vista = Vista
                Add(Colonna)
            Next
        End Sub

        Friend Function Trova(ByVal Campo As String) As GridColumn
            Return Find(Function(c) String.Equals(c.FieldName, Campo, StringComparison.OrdinalIgnoreCase))
        End Function

        Default Public Shadows ReadOnly Property Item(ByVal FieldName As String) As GridColumn
            Get
                Dim Colonna = Trova(FieldName)
                If Colonna Is Nothing Then
                    Colonna = New GridColumn With {.FieldName = FieldName, .Vista = Vista}
                    Add(Colonna)
                    Colonna.Visible = True
                End If
                Return Colonna
            End Get
        End Property
    End Class

    Public Class GridColumnSortInfo
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property SortOrder As Data.ColumnSortOrder

        Public Sub New(ByVal Colonna As GridColumn, ByVal Ordine As Data.ColumnSortOrder)
            Column = Colonna
            SortOrder = Ordine
        End Sub
    End Class

    Public Class GridColumnSortInfoCollection
        Inherits List(Of GridColumnSortInfo)
    End Class

End Namespace
