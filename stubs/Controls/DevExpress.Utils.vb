' Stand-in for DevExpress.Utils and DevExpress.LookAndFeel (DevExpress utility library): the style and
' format types the designers set, and the look-and-feel component, on plain WinForms.
Namespace DevExpress.Utils
    Public Enum FormatType
        None
        Numeric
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

    <Flags()> Public Enum StyleOptions
        None = 0
        StyleEnabled = 1
        UseBackColor = 2
        UseDrawEndEllipsis = 4
        UseDrawFocusRect = 8
        UseFont = 16
        UseForeColor = 32
        UseHorzAlignment = 64
        UseImage = 128
        UseVertAlignment = 256
        UseWordWrap = 512
    End Enum

    ' The display format of an editor (CalcEdit: Numeric shows the value as a number).
    Public Class FormatInfo
        Public Property FormatType As FormatType
    End Class

    ' A named set of appearance settings; editors use its alignment.
    Public Class ViewStyle
        Public Property Name As String
        Public Property ParentName As String
        Public Property Font As Font
        Public Property Options As StyleOptions
        Public Property HAlignment As HorzAlignment
        Public Property VAlignment As VertAlignment
        Public Property Image As Image
        Public Property BackColor As Color
        Public Property ForeColor As Color

        Public Sub New(ByVal name As String, ByVal parentName As String, ByVal font As Font, ByVal fontName As String, ByVal options As StyleOptions, ByVal wordWrap As Boolean, ByVal endEllipsis As Boolean, ByVal focusRect As Boolean, ByVal hAlignment As HorzAlignment, ByVal vAlignment As VertAlignment, ByVal image As Image, ByVal backColor As Color, ByVal foreColor As Color)
            Me.Name = name : Me.ParentName = parentName : Me.Font = font : Me.Options = options
            Me.HAlignment = hAlignment : Me.VAlignment = vAlignment : Me.Image = image
            Me.BackColor = backColor : Me.ForeColor = foreColor
        End Sub
    End Class
End Namespace

Namespace DevExpress.LookAndFeel
    ' The application-wide look; here the controls keep the WinForms look (the bar manager switches its own).
    Public Class DefaultLookAndFeel
        Inherits Component
    End Class
End Namespace
