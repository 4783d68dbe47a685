' Stand-in for DevExpress.XtraEditors and DevExpress.XtraScheduler.UI (commercial, not available
' here): the editors the program uses, built on the Windows Forms controls they resemble.

Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace XtraEditors

    Public Enum FindMode
        [Default]
        Always
        FindClick
    End Enum

    Public Class XtraForm
        Inherits Form

        Public ReadOnly Property IconOptions As New ImageOptions
        Public ReadOnly Property Appearance As New AppearanceObject

        Private EliminaDopoDialogo As Boolean

        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            If Appearance.Options.UseBackColor Then BackColor = Appearance.BackColor
            MyBase.OnLoad(e)
        End Sub

        ' Mono's modal loop waits for the end of the program when a dialog is disposed from its own
        ' handlers; the dialog is then closed, and disposed when ShowDialog returns.
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso Modal AndAlso Not IsDisposed Then
                EliminaDopoDialogo = True
                Close()
                Exit Sub
            End If
            MyBase.Dispose(disposing)
        End Sub

        Public Shadows Function ShowDialog() As DialogResult
            Dim Esito = MyBase.ShowDialog()
            If EliminaDopoDialogo Then Dispose()
            Return Esito
        End Function
    End Class

    Public Class GroupControl
        Inherits GroupBox
        Implements ISupportInitialize

        Public Property GroupStyle As GroupStyle

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class SimpleButton
        Inherits Button

        Public ReadOnly Property ImageOptions As New ImageOptions
        Public ReadOnly Property Appearance As New AppearanceObject
        Public Property ShowFocusRectangle As DefaultBoolean
    End Class

    Public Class TextEdit
        Inherits TextBox

        Public ReadOnly Property Properties As RepositoryItemTextEdit

        Public Sub New()
            Properties = New RepositoryItemTextEdit(Me)
        End Sub

        ''' <summary>
        ''' EditValue always gives the text as a String here, even under a numeric mask, and Nothing
        ''' or DBNull becomes empty text; DevExpress's TextEdit keeps the value set, with its own
        ''' type.
        ''' </summary>
        Public Property EditValue As Object
            Get
                Return Text
            End Get
            Set(ByVal value As Object)
                Text = If(value Is Nothing OrElse IsDBNull(value), "", CStr(value))
            End Set
        End Property

        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            Properties.ApplicaMaschera()
            MyBase.OnLeave(e)
        End Sub
    End Class

    Public Class CheckEdit
        Inherits CheckBox

        Public ReadOnly Property Properties As RepositoryItemCheckEdit

        Public Sub New()
            Properties = New RepositoryItemCheckEdit(Me)
        End Sub

        Public Property EditValue As Object
            Get
                Return Checked
            End Get
            Set(ByVal value As Object)
                ' DBNull makes CBool throw here, unlike DevExpress's CheckEdit, which accepts a
                ' null or DBNull value without an error.
                Checked = CBool(value)
            End Set
        End Property
    End Class

End Namespace

Namespace XtraEditors.Controls

    Public Enum ButtonPredefines
        Combo
        Ellipsis
    End Enum

    Public Class EditorButton
        Public ReadOnly Property Kind As ButtonPredefines

        Public Sub New(ByVal Tipo As ButtonPredefines)
            Kind = Tipo
        End Sub
    End Class

    Public Class EditorButtonCollection
        Inherits List(Of EditorButton)
    End Class

    ''' <summary>An item of a combo: the text shown and the value it stands for.</summary>
    Public Class ImageComboBoxItem
        Public Property Description As String
        Public Property Value As Object
        Public Property ImageIndex As Integer

        Public Overrides Function ToString() As String
            Return Description
        End Function
    End Class

    Public Class ImageComboBoxItemCollection
        Private ReadOnly Combo As ComboBox

        Friend Sub New(ByVal Proprietario As ComboBox)
            Combo = Proprietario
        End Sub

        Public Sub Add(ByVal Description As String, ByVal Value As Object, ByVal ImageIndex As Integer)
            Combo.Items.Add(New ImageComboBoxItem With {.Description = Description, .Value = Value, .ImageIndex = ImageIndex})
        End Sub

        Public Sub Clear()
            Combo.Items.Clear()
        End Sub
    End Class

End Namespace

Namespace XtraEditors.Repository

    Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize

        Public Property Name As String = ""
        Public ReadOnly Property Appearance As New AppearanceObject

        Public Overridable Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Overridable Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>The settings of a mask: "mask" (such as "n", "d", "00/00/0000") and its manager.</summary>
    Public Class MaskSettings
        Private ReadOnly Valori As New Dictionary(Of String, Object)

        Public Sub [Set](ByVal Nome As String, ByVal Valore As Object)
            Valori(Nome) = Valore
        End Sub

        Public Function [Get](ByVal Nome As String) As Object
            Dim Valore As Object = Nothing
            Valori.TryGetValue(Nome, Valore)
            Return Valore
        End Function
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem

        Private ReadOnly Editor As TextBox

        Friend Sub New(ByVal Proprietario As TextBox)
            Editor = Proprietario
        End Sub

        Public ReadOnly Property MaskSettings As New MaskSettings
        Public Property UseMaskAsDisplayFormat As Boolean

        Public Property MaxLength As Integer
            Get
                Return Editor.MaxLength
            End Get
            Set(ByVal value As Integer)
                Editor.MaxLength = value
            End Set
        End Property

        Public Property CharacterCasing As CharacterCasing
            Get
                Return Editor.CharacterCasing
            End Get
            Set(ByVal value As CharacterCasing)
                Editor.CharacterCasing = value
            End Set
        End Property

        ''' <summary>
        ''' The appearance reaches the editor only once, at the end of initialization; later changes
        ''' to it are not applied here, unlike DevExpress, where they show at once.
        ''' </summary>
        Public Overrides Sub EndInit()
            Editor.TextAlign = Appearance.Allineamento(Editor.TextAlign)
            If Appearance.Options.UseFont AndAlso Appearance.Font IsNot Nothing Then Editor.Font = Appearance.Font
        End Sub

        ''' <summary>A numeric mask shows its number formatted: "n" with two decimals, "d" as a whole number.</summary>
        Friend Sub ApplicaMaschera()
            ' Only the numeric mask is imitated, and only when focus leaves the editor: text that
            ' is not a number becomes 0, so "abc" under "n" shows 0 with two decimals; other
            ' masks, such as dates, are not enforced at all, while DevExpress limits what can be
            ' typed as it is typed.
            If Not Object.Equals(MaskSettings.Get("MaskManagerType"), GetType(Data.Mask.NumericMaskManager)) Then Exit Sub
            Dim Numero As Double = If(IsNumeric(Editor.Text), CDbl(Editor.Text), 0)
            Select Case CStr(MaskSettings.Get("mask"))
                Case "n" : Editor.Text = FormatNumber(Numero, 2)
                Case "d" : Editor.Text = CLng(Numero).ToString()
            End Select
        End Sub
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem

        Private ReadOnly Editor As CheckBox

        Friend Sub New(ByVal Proprietario As CheckBox)
            Editor = Proprietario
        End Sub

        Public Property Caption As String
            Get
                Return Editor.Text
            End Get
            Set(ByVal value As String)
                Editor.Text = value
            End Set
        End Property

        Public Overrides Sub EndInit()
            If Appearance.Options.UseFont AndAlso Appearance.Font IsNot Nothing Then Editor.Font = Appearance.Font
        End Sub
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItem

        Public ReadOnly Property Items As ImageComboBoxItemCollection
        Public ReadOnly Property Buttons As New EditorButtonCollection

        Friend Sub New(ByVal Proprietario As ComboBox)
            Items = New ImageComboBoxItemCollection(Proprietario)
        End Sub
    End Class

    Public Class RepositoryItemProgressBar
        Inherits RepositoryItem

        Public Property Minimum As Integer
        Public Property Maximum As Integer = 100
    End Class

End Namespace

Namespace XtraScheduler.UI

    ''' <summary>A drop-down list of descriptions whose EditValue is the value of the chosen item.</summary>
    Public Class ResourcesComboBoxControl
        Inherits ComboBox

        Public ReadOnly Property Properties As RepositoryItemComboBox

        Public Sub New()
            Properties = New RepositoryItemComboBox(Me)
            DropDownStyle = ComboBoxStyle.DropDownList
        End Sub

        Public Property EditValue As Object
            Get
                Return If(SelectedItem Is Nothing, Nothing, CType(SelectedItem, ImageComboBoxItem).Value)
            End Get
            Set(ByVal value As Object)
                SelectedIndex = -1
                For i = 0 To Items.Count - 1
                    If Object.Equals(CType(Items(i), ImageComboBoxItem).Value, value) Then SelectedIndex = i
                Next
            End Set
        End Property
    End Class

End Namespace
