' Stand-in for DevExpress.Utils and DevExpress.Data (commercial, not available here): the enums,
' appearance settings and images that the program's designers set.

Imports System.ComponentModel
Imports System.Globalization

Namespace Utils

    Public Enum DefaultBoolean
        [True]
        [False]
        [Default]
    End Enum

    Public Enum HorzAlignment
        [Default]
        Near
        Center
        Far
    End Enum

    Public Enum VertAlignment
        [Default]
        Top
        Center
        Bottom
    End Enum

    Public Enum GroupStyle
        [Default]
        Light
        Title
        Card
    End Enum

    Public Enum FormatType
        None
        Numeric
        DateTime
        Custom
    End Enum

    Public Class AppearanceOptions
        Public Property UseFont As Boolean
        Public Property UseTextOptions As Boolean
        Public Property UseBackColor As Boolean
    End Class

    Public Class TextOptions
        Public Property HAlignment As HorzAlignment
        Public Property VAlignment As VertAlignment
    End Class

    Public Class AppearanceObject
        Public Property Font As Font
        Public Property BackColor As Color
        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As New TextOptions

        ''' <summary>The Windows Forms alignment of the horizontal text option, when it is in use.</summary>
        Friend Function Allineamento(ByVal Predefinito As HorizontalAlignment) As HorizontalAlignment
            If Not Options.UseTextOptions Then Return Predefinito
            Select Case TextOptions.HAlignment
                Case HorzAlignment.Center : Return HorizontalAlignment.Center
                Case HorzAlignment.Far : Return HorizontalAlignment.Right
                Case HorzAlignment.Near : Return HorizontalAlignment.Left
            End Select
            Return Predefinito
        End Function
    End Class

    Public Class FormatInfo
        Public Property FormatString As String = ""
        Public Property FormatType As FormatType
    End Class

    ''' <summary>The images of a button, bar item or form; kept, as the art is a blank placeholder.</summary>
    Public Class ImageOptions
        Public Property Image As Image
        Public Property SvgImage As Svg.SvgImage
    End Class

End Namespace

Namespace Utils.Svg

    ''' <summary>An SVG image, kept as the bytes it was read from.</summary>
    <TypeConverter(GetType(SvgImageConverter))>
    Public Class SvgImage
        Public ReadOnly Property Bytes As Byte()

        Public Sub New(ByVal Dati As Byte())
            Bytes = Dati
        End Sub
    End Class

    ''' <summary>Reads an SvgImage from the bytes stored in a form's resources.</summary>
    Public Class SvgImageConverter
        Inherits TypeConverter

        Public Overrides Function CanConvertFrom(ByVal context As ITypeDescriptorContext, ByVal sourceType As Type) As Boolean
            Return sourceType Is GetType(Byte()) OrElse MyBase.CanConvertFrom(context, sourceType)
        End Function

        Public Overrides Function ConvertFrom(ByVal context As ITypeDescriptorContext, ByVal culture As CultureInfo, ByVal value As Object) As Object
            If TypeOf value Is Byte() Then Return New SvgImage(CType(value, Byte()))
            Return MyBase.ConvertFrom(context, culture, value)
        End Function
    End Class

End Namespace

Namespace Data

    Public Enum ColumnSortOrder
        None
        Ascending
        Descending
    End Enum

End Namespace

Namespace Data.Mask

    ''' <summary>Numeric masks ("n", "d"): the editor formats its number on leaving.</summary>
    Public Class NumericMaskManager
    End Class

    ''' <summary>Fixed masks such as "00/00/0000": the editor takes the text as typed.</summary>
    Public Class SimpleMaskManager
    End Class

End Namespace
