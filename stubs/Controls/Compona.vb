' Stand-in for Compona.Windows.Forms (the numeric editors CurrencyEditControl, DecimalEditControl,
' IntegerEditControl, PercentEditControl and the TextEditControl) and for
' Compona.Drawing.ControlPaint.ControlStyle, as used by House.exe (002) and IncomeTax.exe (003).
' The editors are plain WinForms text boxes holding a Value. The programs read .Text and parse it
' (Double.Parse, Decimal.Parse, Int16.Parse, CDec, and a percent field minus its "%"), so Text
' always shows the value in exactly that shape, with the editor's DecimalSymbol and without
' grouping: currency and decimal editors "1234.50", integer editors "12", percent editors
' "30.00 %" (Value 0.3; zero shows as "0.00 %", which House.exe tests for). Prefix and postfix
' (" USD") are kept but not shown, since the code parses the whole Text. An emptied field shows
' NullString where AllowNull is set (else 0), an unreadable one goes back to its number when it
' is left, and only number keys are taken.
Imports System.Globalization

Namespace Compona.Drawing

    Public Class ControlPaint
        Public Enum ControlStyle
            Flat
            Mac
        End Enum
    End Class

End Namespace

Namespace Compona.Windows.Forms

    Public Enum BorderStyle
        Fixed3D
        Custom
    End Enum

    Public Enum FormatMode
        Custom
        General
    End Enum

    Public Enum ImageAlign
        Left
        [Default]
    End Enum

    Public Enum NumberNegative
        Sign
    End Enum

    Public Enum NegativeMode
        MinusPrefix
    End Enum

    Public Enum PercentMode
        Auto
    End Enum

    ''' <summary>Look-and-feel members shared by all Compona editors; they only store their value,
    ''' except BorderStyle, which maps onto the text box's own border.</summary>
    Public MustInherit Class EditControlBase
        Inherits Global.System.Windows.Forms.TextBox

        Private _borderStyle As BorderStyle = BorderStyle.Fixed3D

        Public Property BorderColor As Global.System.Drawing.Color
        Public Property ButtonColor As Global.System.Drawing.Color
        Public Property CustomBorder As Boolean
        Public Property ImageAlign As ImageAlign
        Public Property Style As Global.Compona.Drawing.ControlPaint.ControlStyle
        Public Property TextAreaEnabled As Boolean = True

        Public Shadows Property BorderStyle As BorderStyle
            Get
                Return _borderStyle
            End Get
            Set(value As BorderStyle)
                _borderStyle = value
                MyBase.BorderStyle = If(value = BorderStyle.Custom,
                    Global.System.Windows.Forms.BorderStyle.FixedSingle,
                    Global.System.Windows.Forms.BorderStyle.Fixed3D)
            End Set
        End Property
    End Class

    ''' <summary>A plain text editor (House.exe's result box).</summary>
    Public Class TextEditControl
        Inherits EditControlBase
    End Class

    ''' <summary>A number editor: Value is the number, Text shows it the way the programs parse it.</summary>
    Public MustInherit Class NumberEditControlBase
        Inherits EditControlBase

        Private _value As Double
        Private _null As Boolean
        Private _showing As Boolean

        Public Sub New()
            TextAlign = Global.System.Windows.Forms.HorizontalAlignment.Right
            ShowValue()
        End Sub

        Public Property AllowNull As Boolean
        Public Property FormatMode As FormatMode
        Public Property GroupSize As Integer
        Public Property GroupSymbol As Char
        Public Property Increment As Double = 1
        Public Property MaxValue As Double
        Public Property MinValue As Double
        Public Property NegativeForeColor As Global.System.Drawing.Color
        Public Property NegativeMode As NumberNegative
        Public Property NullString As String = ""
        Public Property ShowSpinButton As Boolean
        Public Property ValuePrefix As String = ""
        Public Property ValuePostfix As String = ""

        Public Property Value As Double
            Get
                Return _value
            End Get
            Set(value As Double)
                _value = value
                _null = False
                ShowValue()
            End Set
        End Property

        ''' <summary>Setting Text reads the number in it (empty is 0) and shows it formatted; text
        ''' that holds no number leaves the value as it was.</summary>
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                Dim number As Double
                If TryRead(value, number) Then _value = number : _null = AllowNull AndAlso IsEmpty(value)
                ShowValue()
            End Set
        End Property

        ''' <summary>Decimal places shown; the percent editor counts them on the percent figure.</summary>
        Protected MustOverride ReadOnly Property Decimals As Integer

        ''' <summary>Displayed figure per unit of Value: 100 for percent, else 1.</summary>
        Protected Overridable ReadOnly Property ShownPerUnit As Double
            Get
                Return 1
            End Get
        End Property

        Protected Overridable ReadOnly Property Suffix As String
            Get
                Return ""
            End Get
        End Property

        ''' <summary>The culture's number format; editors with decimals use their DecimalSymbol.</summary>
        Protected Overridable ReadOnly Property Format As NumberFormatInfo
            Get
                Return CultureInfo.CurrentCulture.NumberFormat
            End Get
        End Property

        Private Sub ShowValue()
            If _showing Then Return
            _showing = True
            Try
                If _null Then
                    MyBase.Text = NullString
                    Return
                End If
                Dim shown As Double = _value * ShownPerUnit
                If Decimals >= 0 Then shown = Math.Round(shown, Decimals, MidpointRounding.AwayFromZero)
                Dim pattern As String = If(Decimals > 0, "0." & New String("0"c, Decimals), If(Decimals = 0, "0", "0.##########"))
                MyBase.Text = shown.ToString(pattern, Format) & Suffix
            Finally
                _showing = False
            End Try
        End Sub

        Private Function Bare(text As String) As String
            Dim s As String = If(text, "")
            If ValuePrefix <> "" Then s = s.Replace(ValuePrefix, "")
            If ValuePostfix <> "" Then s = s.Replace(ValuePostfix, "")
            s = s.Replace("%", "").Replace(ChrW(160), "").Trim()
            If GroupSymbol <> ChrW(0) AndAlso GroupSymbol <> Format.NumberDecimalSeparator(0) Then
                s = s.Replace(GroupSymbol, "")
            End If
            Return s
        End Function

        ''' <summary>Empty, or showing NullString: no number.</summary>
        Private Function IsEmpty(text As String) As Boolean
            Dim s As String = Bare(text)
            Return s = "" OrElse (NullString <> "" AndAlso s = NullString)
        End Function

        Private Function TryRead(text As String, ByRef number As Double) As Boolean
            If IsEmpty(text) Then
                number = 0
                Return True
            End If
            Dim parsed As Double
            If Not Double.TryParse(Bare(text), NumberStyles.Number, Format, parsed) Then Return False
            If Decimals >= 0 Then parsed = Math.Round(parsed, Decimals, MidpointRounding.AwayFromZero)
            number = parsed / ShownPerUnit
            Return True
        End Function

        ''' <summary>What the user typed becomes the value as the field is left.</summary>
        Protected Overrides Sub OnLeave(e As EventArgs)
            Text = MyBase.Text
            MyBase.OnLeave(e)
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            Dim number As Double
            If Not _showing AndAlso TryRead(MyBase.Text, number) Then _value = number : _null = AllowNull AndAlso IsEmpty(MyBase.Text)
            MyBase.OnTextChanged(e)
        End Sub

        ''' <summary>Takes digits, the decimal separator (not for whole numbers), a minus sign
        ''' and editing keys.</summary>
        Protected Overrides Sub OnKeyPress(e As Global.System.Windows.Forms.KeyPressEventArgs)
            Dim c As Char = e.KeyChar
            Dim separator As String = Format.NumberDecimalSeparator
            If Not (Char.IsControl(c) OrElse Char.IsDigit(c) OrElse c = "-"c OrElse c = "%"c OrElse c = " "c _
                    OrElse (Decimals <> 0 AndAlso separator.IndexOf(c) >= 0)) Then
                e.Handled = True
            End If
            MyBase.OnKeyPress(e)
        End Sub
    End Class

    ''' <summary>Editors with decimal places (currency, decimal, percent).</summary>
    Public MustInherit Class FractionEditControlBase
        Inherits NumberEditControlBase

        Public Property DecimalSymbol As Char = "."c
        Public Property FormatDecimals As Boolean = True

        Protected Overrides ReadOnly Property Format As NumberFormatInfo
            Get
                Dim f As NumberFormatInfo = CType(CultureInfo.CurrentCulture.NumberFormat.Clone(), NumberFormatInfo)
                f.NumberDecimalSeparator = DecimalSymbol
                If GroupSymbol <> ChrW(0) Then f.NumberGroupSeparator = GroupSymbol
                Return f
            End Get
        End Property

        Protected Overrides ReadOnly Property Decimals As Integer
            Get
                Return If(FormatDecimals, 2, -1)
            End Get
        End Property
    End Class

    Public Class CurrencyEditControl
        Inherits FractionEditControlBase
    End Class

    Public Class DecimalEditControl
        Inherits FractionEditControlBase
    End Class

    Public Class IntegerEditControl
        Inherits NumberEditControlBase

        Protected Overrides ReadOnly Property Decimals As Integer
            Get
                Return 0
            End Get
        End Property
    End Class

    ''' <summary>Value is a fraction (0.3); Text shows it as a percentage ("30.00 %"), and a typed
    ''' figure is read as a percentage.</summary>
    Public Class PercentEditControl
        Inherits FractionEditControlBase

        Public Property Mode As PercentMode
        Public Property ShowDropDownButton As Boolean

        Protected Overrides ReadOnly Property ShownPerUnit As Double
            Get
                Return 100
            End Get
        End Property

        Protected Overrides ReadOnly Property Suffix As String
            Get
                Return " %"
            End Get
        End Property
    End Class

End Namespace
