' Stand-in for FarPoint.Win.Input, the commercial numeric input boxes (FpDouble, FpInteger) that no
' registry serves. Only the members that BRINERA's designers and code use: each box is a TextBox
' whose Value is the number that its Text shows.
Imports System.Globalization

Namespace FarPoint.Win.Input

    Public Enum HorizontalAlignment
        Left
        Center
        Right
        Far
    End Enum

    Public Enum LeadZero
        No
        Yes
    End Enum

    ''' <summary>A border that draws nothing.</summary>
    Public Class EmptyBorder
    End Class

    Public MustInherit Class FpNumber
        Inherits TextBox

        Public Property ButtonMarginColor As Color
        Public Property MinValue As Double = Double.MinValue
        Public Property AllowNull As Boolean

        Public Sub New()
            ' The bar readouts sit on the graph with a transparent background.
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        Public WriteOnly Property AlignHorz As HorizontalAlignment
            Set(ByVal value As HorizontalAlignment)
                Select Case value
                    Case HorizontalAlignment.Center : TextAlign = Windows.Forms.HorizontalAlignment.Center
                    Case HorizontalAlignment.Right, HorizontalAlignment.Far : TextAlign = Windows.Forms.HorizontalAlignment.Right
                    Case Else : TextAlign = Windows.Forms.HorizontalAlignment.Left
                End Select
            End Set
        End Property

        Public Property AllowClipboardKeys As Boolean
            Get
                Return ShortcutsEnabled
            End Get
            Set(ByVal value As Boolean)
                ShortcutsEnabled = value
            End Set
        End Property

        Public WriteOnly Property Border As EmptyBorder
            Set(ByVal value As EmptyBorder)
                BorderStyle = Windows.Forms.BorderStyle.None
            End Set
        End Property

        ''' <summary>The number in Text (0 for an empty box); a string set here gives its leading number.</summary>
        Public Property Value As Object
            Get
                Return Val(Text)
            End Get
            Set(ByVal value As Object)
                Dim d As Double = If(TypeOf value Is String, Val(value), CDbl(value))
                Text = Format(Math.Max(d, MinValue))
            End Set
        End Property

        Protected MustOverride Function Format(ByVal d As Double) As String
    End Class

    Public Class FpDouble
        Inherits FpNumber

        Public Property DecimalPlaces As Integer
        Public Property FixedPoint As Boolean
        Public Property LeadZero As LeadZero

        Protected Overrides Function Format(ByVal d As Double) As String
            Return d.ToString(If(FixedPoint, "F" & DecimalPlaces, "R"), CultureInfo.InvariantCulture)
        End Function
    End Class

    Public Class FpInteger
        Inherits FpNumber

        Public Shadows Property Value As Object
            Get
                Return CInt(MyBase.Value)
            End Get
            Set(ByVal value As Object)
                MyBase.Value = value
            End Set
        End Property

        Protected Overrides Function Format(ByVal d As Double) As String
            Return CInt(d).ToString(CultureInfo.InvariantCulture)
        End Function
    End Class

End Namespace
